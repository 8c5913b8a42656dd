''' <summary>
''' Jobs 1, 2, 3 and 10: start, reload, save and the trading-expense combos.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheSeedRowsColouredAndLocksTheButtons()
        Using h As New Harness()
            Assert.True(h.Form.Visible)
            Assert.Equal(2, h.Rows)
            Assert.Equal(New Date(1993, 11, 18), CDate(h.Cell("Date1", 1)))
            Assert.Equal(50.5, CDbl(h.Cell("NTClose", 1)))
            Assert.Equal(Color.Honeydew, h.Form.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", 1).Style.BackColor)
            Assert.Matches("^[MDHTJEKAPL]{14}$", h.Form.TextBox13.Text)
            Assert.False(h.Form.Button2.Enabled)
            Assert.Contains(h.Messages, Function(m) m.StartsWith("Valid Password not found."))
        End Using
    End Sub

    <Fact>
    Public Sub SaveThenReloadKeepsAnEdit()
        Using h As New Harness()
            h.Cell("NTClose", 1) = 51.25
            h.Click("SaveButton_Click")
            Assert.Equal(51.25, CDbl(h.Stored("SELECT NTClose FROM ABTable WHERE ID1 = 2")))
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
            h.Form.ComboBox2.SelectedIndex = 1
        End Using
        Using h As New Harness(keepState:=True)
            Assert.Equal(3, h.Form.ComboBox1.SelectedIndex)
            Assert.Equal(1, h.Form.ComboBox2.SelectedIndex)
            Assert.Equal(4, h.Form.ComboBox5.SelectedIndex)
        End Using
    End Sub

End Class
