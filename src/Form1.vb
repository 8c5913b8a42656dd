Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the back-test over every grid row after the first. Row 0 is never written and seeds the
    ''' run. Each later row is derived from the row above it, so rows must be in date order.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        ' Any runtime error in the run jumps to ErrorHandler, not only a zero cash value.
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor
        ' Stops user edits while the loop rewrites cells. Only the error path switches keystroke
        ' editing back on.
        Me.DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
        Dim CashLong As Object
        Dim CashShort As Object
        Dim DaysLocked As Object
        Dim Expense As Object
        Dim FRTC As Double = GlobalFRTC
        Dim Position As Integer
        Dim SharesDSU As Object
        Dim SharesNT As Object
        Dim ThresholdPercent As Double = GlobalThreshold
        Dim EndDate As Integer = Me.ABTableBindingSource.Count - 1
        Dim ThresholdPercentLong As Object
        Dim ThresholdPercentShort As Object = ThresholdPercent
        Dim YearlyFR As Object
        ' Number of days trading stays locked after a loss is closed.
        Dim DaysLockedValue As Object = 5
    Dim TA As Object
    Dim VeryHighToCloseShortForVeryLateLoss As Object
    Dim VeryLowToCloseLongForVeryLateLoss As Object
    Dim T As Object
    Dim J As Object
    ' J is the row count, so the loop ends with A - 1 on the last row.
    J = EndDate + 1
    DaysLocked = 0
    SharesDSU = 0
    SharesNT = 0
    Position = 2
    ' Exit thresholds are cleared so levels from an earlier run are not reused. A fresh open in
    ' this run sets them.
    NeutralToCloseShortForGain = 0
    VeryHighToCloseShortForLoss = 0
    NeutralToCloseLongForGain = 0
    VeryLowToCloseLongForLoss = 0
    Dim A As Integer
    Dim C As Object
    Dim D As Object
    Dim E As Object
    Dim F As Object
    Dim H As Object
    Dim L As Object
    Dim O As Object
    Dim P As Object
    Dim S As Object
    Dim U As Object
    Dim V As Object
    Dim W As Object
    Dim X As Object
    Dim Z As Object
    ' For each A, row A - 1 is today and row A - 2 is yesterday. Yesterday's shares, cash and
    ' value drive today's decision.
    For A = 2 To J
        C = Me.DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", A - 1).Value
        D = Me.DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", A - 2).Value
        E = Me.DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", A - 1).Value
        F = Me.DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", A - 2).Value
        SharesDSU = Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value
        H = Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 2).Value
        SharesNT = Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value
        L = Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 2).Value
        CashLong = Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value
        CashShort = Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 2).Value
        O = Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value
        P = Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 2).Value
        W = Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value
        X = Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 2).Value
        S = Me.DataGridView1.Item("DRDataGridViewTextBoxColumn", A - 1).Value
        V = Me.DataGridView1.Item("DRDataGridViewTextBoxColumn", A - 2).Value
        U = Me.DataGridView1.Item("LoDataGridViewTextBoxColumn", A - 1).Value
        YearlyFR = Me.DataGridView1.Item("FRDataGridViewTextBoxColumn", A - 1).Value
        T = Me.DataGridView1.Item("HiDataGridViewTextBoxColumn", A - 1).Value
        ThresholdPercentLong = (ThresholdPercentShort / 100) * YearlyFR
        If A < Position Then
            DaysLocked = 1
        End If
        ' While yesterday's value is 10 or less, the lock is reset to 5 every day, so no trades
        ' are opened or closed.
        If P <= 10.0 Then
            DaysLocked = 5
        End If
        ' TA picks the branch: 1 locked, 2 flat, 3 long the first stock, 4 short the first stock.
        ' The sign of yesterday's first-stock shares (H) sets the last three.
        If DaysLocked > 0 Then
            TA = 1
        End If
        If (H = 0 And DaysLocked = 0) = True Then
            TA = 2
        End If
        If (H > 0 And DaysLocked = 0) = True Then
            TA = 3
        End If
        If (H < 0 And DaysLocked = 0) = True Then
            TA = 4
        End If
        Select Case TA
            ' Locked: carry yesterday's shares and cash forward and revalue them at today's
            ' prices.
            Case 1
                SharesDSU = H
                Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                SharesNT = L
                Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                CashLong = CashShort
                Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashLong
                O = CashLong + (SharesDSU * C) + (SharesNT * E)
                Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                ' Str puts a leading space before positive numbers, so the text reads "Locked:  5
                ' Days".
                W = "Locked: " & Str(DaysLocked) & " Days"
                Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = W
                Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.White
                Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Black
                ' The count shown is taken before this decrement, so a lock of 5 covers five rows,
                ' shown as 5, 4, 3, 2 and 1.
                DaysLocked = DaysLocked - 1

            Case 2
                ' The checks run in order and the last match wins. If the Lo band is at or above
                ' the Hi band, the Hi check overrides the Lo check.
                If (S > U) And S < T Then
                    Z = 1
                End If
                If S <= U Then
                    Z = 2
                End If
                If S >= T Then
                    Z = 3
                End If
                Select Case Z
                    Case 1
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = 0
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashShort
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = P
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "100% Cash"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Honeydew

                    ' Ratio at or below Lo: split the cash after expense into a long half and a
                    ' short half of equal size. Example: 10000 cash, 10 expense, prices 20 and 5
                    ' give 249.75 and -999 shares. The value is 9990, because the two legs cancel
                    ' at entry.
                    Case 2
                        Expense = TradingExpense(A, 1, CashShort)
                        SharesDSU = ((0.5 * (CashShort - Expense)) / C)
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = ((-0.5 * (CashShort - Expense)) / E)
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        CashLong = CashShort - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashLong
                        O = CashLong + (SharesDSU * C) + (SharesNT * E)
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                        W = "Buy Ratio: Open"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = W
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Red
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.LightCyan
                        ' The gain exit is FR. The loss exit is the entry ratio reflected about
                        ' FR: entry 0.90 with FR 1.00 gives 0.80.
                        VeryLowToCloseLongForVeryLateLoss = U
                        NeutralToCloseLongForGain = CDbl(YearlyFR)
                        VeryLowToCloseLongForLoss = CDbl(((2 * S) - YearlyFR))

                    ' Ratio at or above Hi: the mirror trade, short the first stock and long the
                    ' second, with equal halves.
                    Case 3
                        Expense = TradingExpense(A, 2, CashShort)
                        SharesDSU = ((-0.5 * (CashShort - Expense)) / C)
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = ((0.5 * (CashShort - Expense)) / E)
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        CashLong = CashShort - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashLong
                        O = CashLong + (SharesDSU * C) + (SharesNT * E)
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                        W = "Sell Ratio:Open"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = W
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Red
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Beige
                        VeryHighToCloseShortForVeryLateLoss = T
                        NeutralToCloseShortForGain = CDbl(YearlyFR)
                        ' Example: entry 1.10 with FR 1.00 gives a gain exit at or below 1.00 and
                        ' a loss exit at or above 1.20.
                        VeryHighToCloseShortForLoss = CDbl(((2 * S) - YearlyFR))
                End Select

            ' Long the ratio: hold between the thresholds and close at either one. If both
            ' thresholds match, the loss check runs last and wins.
            Case 3
                If (S > VeryLowToCloseLongForLoss) And S < NeutralToCloseLongForGain Then
                    Z = 1
                End If
                If S >= NeutralToCloseLongForGain Then
                    Z = 2
                End If
                If S <= VeryLowToCloseLongForLoss Then
                    Z = 3
                End If
                Select Case Z
                    Case 1
                        SharesDSU = H
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = L
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashShort
                        O = CashShort + (SharesDSU * C) + (SharesNT * E)
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                        W = "Hold Positions"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = W
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.LightCyan

                    Case 2
                        Expense = TradingExpense(A, 3, CashShort)
                        SharesDSU = 0
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        ' Closing sells yesterday's holdings at today's prices. With the short leg
                        ' negative, L * E pays to buy it back.
                        CashLong = CashShort + (H * C) + (L * E) - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashLong
                        O = CashLong
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "Close: Profit"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.LightGreen
                        ' A profitable close leaves no lock, so a new position may open on the
                        ' next row.
                        DaysLocked = 0

                    Case 3
                        Expense = TradingExpense(A, 4, CashShort)
                        SharesDSU = 0
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        CashLong = CashShort + (H * C) + (L * E) - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashLong
                        O = CashLong
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "Close: Loss"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Red
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Yellow
                        ' A losing close locks trading for DaysLockedValue rows.
                        DaysLocked = DaysLockedValue

                End Select
            ' Short the ratio: the thresholds are reversed, with gain at or below FR and loss at
            ' or above the reflected level.
            Case 4
                If (S > NeutralToCloseShortForGain) And S < VeryHighToCloseShortForLoss Then
                    Z = 1
                End If
                If S <= NeutralToCloseShortForGain Then
                    Z = 2
                End If
                If S >= VeryHighToCloseShortForLoss Then
                    Z = 3
                End If
                Select Case Z
                    Case 1
                        SharesDSU = H
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = L
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashShort
                        O = CashShort + (SharesDSU * C) + (SharesNT * E)
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                        W = "Hold Positions"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = W
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Beige

                    Case 2
                        Expense = TradingExpense(A, 5, CashShort)
                        SharesDSU = 0
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        CashLong = CashShort + (H * C) + (L * E) - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashLong
                        O = CashLong
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "Close: Profit"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.LightGreen
                        DaysLocked = 0

                    Case 3
                        Expense = TradingExpense(A, 6, CashShort)
                        SharesDSU = 0
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        CashLong = CashShort + (H * C) + (L * E) - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashLong
                        O = CashLong
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = O
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "Close: Loss"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Red
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Yellow
                        DaysLocked = DaysLockedValue

                End Select
        End Select

    Next
    ' Saves the thresholds of the last position opened in this run and the lock days left after
    ' the final row.
    My.Settings.NeutralToCloseLongForGainMS = NeutralToCloseLongForGain
    My.Settings.VeryLowToCloseLongForLossMS = VeryLowToCloseLongForLoss
    My.Settings.NeutralToCloseShortForGainMS = NeutralToCloseShortForGain
    My.Settings.VeryHighToCloseShortForLossMS = VeryHighToCloseShortForLoss
    My.Settings.DaysLockedMS = CInt(DaysLocked)
    My.Settings.Save()
    Call Button23_Click(sender, eventArgs)
    Call Me.SaveButton_Click(sender, eventArgs)
    Call LoadButton_Click(sender, eventArgs)
    My.Settings.NameMS = Me.TextBox40.Text
    ' A completed run turns the back-test prompt off, both in settings and in the form's field.
    My.Settings.NagOnBackTestMS = False
    NagOnBackTest = False
    My.Settings.Save()
    Exit Sub
' When row 0 cash, the seed every other row is built from, is empty or zero, it is reset to
' 10000; any other error is shown as it is. Either way editing goes back to the user.
ErrorHandler:
    If IsDBNull(Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value) OrElse Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = 0 Then
        MessageBox.Show("Cash must have a non-zero value.")
        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = 10000.0
    Else
        MessageBox.Show(Err.Description)
    End If
    Me.DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
    On Error GoTo 0

    End Sub

End Class
