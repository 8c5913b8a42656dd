''' <summary>
''' The rules the back test and synchronise rest on: trading expenses and the Newton path.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub TradingExpenseOpenAndCloseFormulas()
        Using h As New Harness()
            h.Form.ComboBox1.SelectedIndex = 2
            h.Form.ComboBox2.SelectedIndex = 5
            h.Cell("JDSUClose", 1) = 10.0
            h.Cell("NTClose", 1) = 20.0
            Assert.Equal(10.75 / 1.00075, h.Form.TradingExpense(2, 1, 1000.0), 9)
            Assert.Equal(10.75 / 1.00075, h.Form.TradingExpense(2, 2, -1000.0), 9)
            h.Cell("SharesDSU", 0) = 100.0
            h.Cell("JDSUAdjClose", 0) = 9.0
            h.Cell("JDSUClose", 0) = 10.0
            h.Cell("SharesNT", 0) = -50.0
            h.Cell("NTAdjClose", 0) = 50.0
            h.Cell("NTClose", 0) = 50.0
            Assert.Equal(0.01 * (90 + 50) + 10, h.Form.TradingExpense(2, 4, 1000.0), 9)
            Assert.Equal(0.0, h.Form.TradingExpense(2, 7, 1000.0))
        End Using
    End Sub

    <Fact>
    Public Sub SynchroniseWithExpensesTakesTheNewtonPath()
        Using h As New Harness()
            h.Form.ComboBox1.SelectedIndex = 1
            h.Form.MaskedTextBox2.Text = "15000"
            h.Form.DateTimePicker1.Value = New Date(1993, 11, 18)
            h.Click("Button3_Click")
            ' Newton leaves the guess + 0.1 run in the grid and Refine moves it by at most ten cents.
            Assert.InRange(CDbl(h.Cell("Value1", 1)), 14999.85, 15000.15)
            Assert.Equal(CDbl(h.Cell("Value1", 0)), CDbl(h.Form.MaskedTextBox1.Text), 6)
            Assert.InRange(CDbl(h.Stored("SELECT Cash1 FROM ABTable WHERE ID1 = 1")), 14999.85, 15000.15)
        End Using
    End Sub

End Class
