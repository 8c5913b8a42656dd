''' <summary>
''' The registration e-mail and the web link reach the desktop's opener (the stand-in
''' stubs/DesktopOpener, first on PATH) with the right address.
''' </summary>
Public Class DesktopOpenerTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so a fresh file name per instance stops one test
    ''' from reading an address another test logged.
    ''' </summary>
    Private ReadOnly Log As String = IO.Path.Combine(IO.Path.GetTempPath(), "opened" & Guid.NewGuid().ToString("N") & ".txt")

    Public Sub New()
        ' The path climbs five directories from the test output folder to reach the repository's
        ' stubs/DesktopOpener. It breaks if the build output moves.
        Dim opener As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/DesktopOpener"))
        ' The folder is prepended only once, so PATH does not grow with every instance. Because it
        ' comes first, its xdg-open is found before any other. The ':' separator is the Unix form.
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(opener) Then
            Environment.SetEnvironmentVariable("PATH", opener & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Log)
    End Sub

    ''' <summary>
    ''' Polls every 100 ms for up to about ten seconds, then waits 200 ms more so the write can
    ''' finish. If the log never appears, ReadAllText throws.
    ''' </summary>
    Private Function Opened() As String
        Dim waited As Integer = 0
        Do Until IO.File.Exists(Log) OrElse waited > 10000
            Threading.Thread.Sleep(100)
            waited += 100
        Loop
        Threading.Thread.Sleep(200)
        Return IO.File.ReadAllText(Log).Trim()
    End Function

    <Fact>
    Public Sub EmailOpensAMailtoAddressForSupportWithTheRegistrationInfo()
        Using h As New Harness()
            h.Form.TextBox40.Text = "Ann Lee"
            h.Form.TextBox41.Text = "Paid by cheque"
            h.Click("Button17Email_Click")
            Dim address As String = Opened()
            Assert.StartsWith("mailto:support@mail.example?subject=Long%20Short%20Signal%20registration&body=", address)
            ' "&body=" is six characters long, so adding 6 starts the substring at the body's
            ' first encoded character.
            Dim body As String = Uri.UnescapeDataString(address.Substring(address.IndexOf("&body=") + 6))
            For Each part As String In {"Ann Lee", "Paid by cheque", h.Form.TextBox13.Text}
                Assert.Contains(part, body)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub WebLinkOpensTheLabelsAddressWithoutItsSpace()
        Using h As New Harness()
            h.CallPrivate("LinkLabel1_LinkClicked", Nothing, New LinkLabelLinkClickedEventArgs(Nothing))
            Assert.Equal("http://www.product-site.example", Opened())
        End Using
    End Sub

End Class
