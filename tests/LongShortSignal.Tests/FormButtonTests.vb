''' <summary>
''' Cancel a row edit, tweak JDSU, registration and the about controls.
''' </summary>
Public Class FormButtonTests

    <Fact>
    Public Sub TweakJdsuMovesOnlyTheLastRowsJdsuPricesAndReentersIt()
        Using h As New Harness()
            h.Form.DateTimePicker4.Value = New Date(2001, 1, 2)
            ' After these two clicks, the last row's JDSU close and stored adjusted close must
            ' both be 25.19, NT must stay 50.5, and DR must be recomputed as 25.19 / 50.5.
            h.Click("Button25_Click")
            h.Click("Button27_Click")
            Assert.Equal(2, h.Rows)
            Assert.Equal(25.19, CDbl(h.Cell("JDSUClose", 1)), 9)
            Assert.Equal(25.19, CDbl(h.Stored("SELECT JDSUAdjClose FROM ABTable WHERE ID1 = 2")), 9)
            Assert.Equal(50.5, CDbl(h.Cell("NTClose", 1)))
            Assert.Equal(25.19 / 50.5, CDbl(h.Cell("DR", 1)), 9)
            Assert.Equal(New Date(2001, 1, 2), h.Form.DateTimePicker4.Value)
        End Using
    End Sub

    <Fact>
    Public Sub CancelRowEditReturnsAnEditedCellToItsStoredValue()
        Using h As New Harness()
            ' Position 1 is the second row. The edit is begun directly on its DataRowView, so the
            ' cancel handler has a pending edit to undo.
            h.Form.ABTableBindingSource.Position = 1
            Dim row As DataRowView = CType(h.Form.ABTableBindingSource.Current, DataRowView)
            row.BeginEdit()
            row("NTClose") = 77.0
            h.Click("CancelButton_Click")
            Assert.Equal(50.5, CDbl(h.Cell("NTClose", 1)))
        End Using
    End Sub

    <Fact>
    Public Sub RegistrationInfoGoesToTheClipboard()
        Using h As New Harness()
            h.Form.TextBox40.Text = "Ann Lee"
            h.Form.TextBox41.Text = "Paid by cheque"
            h.Form.DateTimePicker2.Value = New Date(2007, 3, 4)
            h.Click("Button17_Click")
            Dim info As String = Clipboard.GetText()
            ' The date is compared through ToShortDateString, so the check follows whichever
            ' culture the test runs under.
            For Each part As String In {"Ann Lee", "Paid by cheque", New Date(2007, 3, 4).ToShortDateString(), h.Form.TextBox13.Text}
                Assert.Contains(part, info)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CopyrightShowsTheProgramsCopyright()
        Using h As New Harness()
            h.Click("ButtonCopyright_Click")
            Assert.Contains("Copyright © E. Soldario 2007", h.Messages)
        End Using
    End Sub

End Class
