''' <summary>
''' Start, reload, save and the trading-expense combos, and the settings saved at exit.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheSeedRowsColouredAndLocksTheButtons()
        ' Harness builds a fresh database from SOLROVIO.sql and resets settings, so only the seed
        ' rows appear.
        Using h As New Harness()
            Assert.True(h.Form.Visible)
            Assert.Equal(2, h.Rows)
            Assert.Equal(New Date(1993, 11, 18), CDate(h.Cell("Date1", 1)))
            Assert.Equal(50.5, CDbl(h.Cell("NTClose", 1)))
            Assert.Equal(Color.Honeydew, h.Form.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", 1).Style.BackColor)
            Assert.Matches("^[MDHTJEKAPL]{14}$", h.Form.TextBox13.Text)
            Assert.False(h.Form.Button2.Enabled)
            ' Messages holds texts of boxes the Harness timer closes every 50 milliseconds, so a
            ' start without a licence can be checked by its box text.
            Assert.Contains(h.Messages, Function(m) m.StartsWith("Valid Password not found."))
        End Using
    End Sub

    <Fact>
    Public Sub SaveThenReloadKeepsAnEdit()
        Using h As New Harness()
            h.Cell("NTClose", 1) = 51.25
            h.Click("SaveButton_Click")
            Assert.Equal(51.25, CDbl(h.Stored("SELECT NTClose FROM ABTable WHERE ID1 = 2")))
            ' Overwriting the cell after the save lets the reload show that the value comes back
            ' from the database, not from the grid.
            h.Cell("NTClose", 1) = 99.0
            h.Click("LoadButton_Click")
            Assert.Equal(51.25, CDbl(h.Cell("NTClose", 1)))
            Assert.Equal(2, h.Rows)
        End Using
    End Sub

    <Fact>
    Public Sub ComboChoicesAreStoredAndRestoredAtTheNextStart()
        Using h As New Harness()
            h.Form.ComboBox1.SelectedIndex = 3
            h.Form.ComboBox2.SelectedIndex = 2
            h.Form.ComboBox5.SelectedIndex = 4
            ' ComboBox2 changes twice, so the second start must show only the last choice, 1.
            h.Form.ComboBox2.SelectedIndex = 1
        End Using
        ' keepState reuses the same DataDirectory folder and skips Settings.Reset, so this Form1
        ' reads what the first one left.
        Using h As New Harness(keepState:=True)
            Assert.Equal(3, h.Form.ComboBox1.SelectedIndex)
            Assert.Equal(1, h.Form.ComboBox2.SelectedIndex)
            Assert.Equal(4, h.Form.ComboBox5.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub ReportDatesAreSavedWhenTheProgramCloses()
        ' This empty run only sets up a fresh database folder and reset settings for the Main run
        ' below.
        Using h As New Harness()
        End Using
        ' The store starts with the default TO date; only the save at shutdown can change it.
        LongShortSignal.My.Settings.ReportToDateMS = New Date(1993, 11, 17)
        LongShortSignal.My.Settings.Save()
        Dim reported As Boolean = False
        ' The driver timer ticks inside the message loop Main starts: it closes boxes, waits until
        ' Form1 alone is open and visible, presses Button14 once, then closes the form, which ends
        ' Main.
        Dim driver As New Timer With {.Interval = 100}
        AddHandler driver.Tick,
            Sub()
                Harness.CloseMessageBoxes(New List(Of String))
                Dim form As LongShortSignal.Form1 = Application.OpenForms.OfType(Of LongShortSignal.Form1)().FirstOrDefault()
                If form Is Nothing OrElse Not form.Visible OrElse Application.OpenForms.Count > 1 Then Return
                If Not reported Then
                    form.DateTimePicker6.Value = New Date(1993, 11, 18)
                    Harness.Press(form, "Button14_Click")
                    reported = True
                End If
                form.Close()
            End Sub
        driver.Start()
        ' Invoking Main runs the program's own start and shutdown, so the save at exit happens.
        GetType(LongShortSignal.Form1).Assembly.GetType("LongShortSignal.My.MyApplication").GetMethod("Main", Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, New Object() {New String() {}})
        driver.Stop()
        ' Reload reads the stored settings again, so the check sees what shutdown saved rather
        ' than a value held only in memory.
        LongShortSignal.My.Settings.Reload()
        Assert.True(reported)
        Assert.Equal(New Date(1993, 11, 18), LongShortSignal.My.Settings.ReportToDateMS)
    End Sub

End Class
