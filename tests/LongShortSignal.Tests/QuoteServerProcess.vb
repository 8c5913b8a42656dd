''' <summary>
''' Runs the stand-in quote server (stubs/QuoteServer) on this machine and points the program's
''' web requests at it through http_proxy, before the first request reads that variable.
''' </summary>
Public Class QuoteServerProcess
    Implements IDisposable

    Public Const Port As Integer = 18931
    Private Shared Running As Diagnostics.Process

    Public Sub New()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Port)
        Start()
    End Sub

    Public Shared Sub Start()
        If Running IsNot Nothing AndAlso Not Running.HasExited Then Return
        Dim exe As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/QuoteServer/bin/Debug/net48/QuoteServer.exe"))
        Running = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & exe & """ " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Running.StandardOutput.ReadLine()
    End Sub

    Public Shared Sub [Stop]()
        Running.Kill()
        Running.WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Running.HasExited Then [Stop]()
    End Sub
End Class
