' Runs a row-by-row backtest of a long/short trade between two stocks whose price ratio is in the
' grid. Row 0 is the seed and is never rewritten. Each later row is computed from the row just
' above it, so the pass must go top to bottom. Each row's state (locked, flat, long or short the
' first stock) decides whether to hold, open at the Lo/Hi bands, or close against exit thresholds
' fixed at the opening row. Exit thresholds and the remaining lock count live in form-level fields
' that carry across rows and are saved to settings when the pass ends.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        ' Any runtime error in the pass, including a failed cell conversion or an error raised
        ' inside TradingExpense, jumps to the handler at the end.
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor
        ' Stops keystroke edits while the loop writes cells, so the user cannot change a row that
        ' later rows are being built from.
        Me.DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
        Dim Cash As Object
        Dim CashYesterday As Object
        Dim DaysLocked As Object
        Dim Expense As Object
        Dim FirstRowNumber As Integer
        Dim SharesDSU As Object
        Dim SharesNT As Object
        Dim ThresholdPercent As Double = GlobalThreshold
        ' Index of the last data row, taken from the binding source rather than the grid.
        Dim LastRow As Integer = Me.ABTableBindingSource.Count - 1
        Dim ThresholdPercentLong As Object
        Dim ThresholdPercentShort As Object = ThresholdPercent
        Dim FR As Object
        ' Number of rows a lock lasts, applied after a losing close or when yesterday's value
        ' falls to 10 or below.
        Dim DaysLockedValue As Object = 5
    Dim State As Object
    Dim Hi As Object
    Dim RowCount As Object
    ' The loop ends with A - 1 on the last row.
    RowCount = LastRow + 1
    ' DaysLocked carries from one row to the next, so a lock set in one row shapes the rows after
    ' it.
    DaysLocked = 0
    SharesDSU = 0
    SharesNT = 0
    FirstRowNumber = 2
    ' The four exit thresholds are reset on each pass. If row 0 already holds shares, states 3 and
    ' 4 compare against these zeros until an open sets them. For example, a long position with a
    ' ratio of 0.9 meets Ratio >= 0 and closes for profit on row 1.
    NeutralToCloseShortForGain = 0
    VeryHighToCloseShortForLoss = 0
    NeutralToCloseLongForGain = 0
    VeryLowToCloseLongForLoss = 0
    Dim A As Integer
    Dim JDSUPrice As Object
    Dim NTPrice As Object
    Dim SharesDSUYesterday As Object
    Dim SharesNTYesterday As Object
    Dim Value As Object
    Dim ValueYesterday As Object
    Dim Ratio As Object
    Dim Lo As Object
    Dim Signal As Object
    Dim Action As Object
    ' A - 1 is today's row and A - 2 is the row written in the previous iteration, or row 0 on the
    ' first pass.
    For A = 2 To RowCount
        JDSUPrice = Me.DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", A - 1).Value
        NTPrice = Me.DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", A - 1).Value
        SharesDSU = Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value
        SharesDSUYesterday = Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 2).Value
        SharesNT = Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value
        SharesNTYesterday = Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 2).Value
        Cash = Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value
        CashYesterday = Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 2).Value
        Value = Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value
        ValueYesterday = Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 2).Value
        Signal = Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value
        Ratio = Me.DataGridView1.Item("DRDataGridViewTextBoxColumn", A - 1).Value
        Lo = Me.DataGridView1.Item("LoDataGridViewTextBoxColumn", A - 1).Value
        FR = Me.DataGridView1.Item("FRDataGridViewTextBoxColumn", A - 1).Value
        Hi = Me.DataGridView1.Item("HiDataGridViewTextBoxColumn", A - 1).Value
        ThresholdPercentLong = (ThresholdPercentShort / 100) * FR
        If A < FirstRowNumber Then
            DaysLocked = 1
        End If
        ' This runs even while already locked, so the count restarts at DaysLockedValue on every
        ' row where yesterday's value stays at or below 10.
        If ValueYesterday <= 10.0 Then
            DaysLocked = DaysLockedValue
        End If
        ' State picks the branch: 1 locked, 2 flat, 3 long the first stock, 4 short the first
        ' stock. The sign of yesterday's first-stock shares sets the last three.
        If DaysLocked > 0 Then
            State = 1
        End If
        If (SharesDSUYesterday = 0 And DaysLocked = 0) = True Then
            State = 2
        End If
        If (SharesDSUYesterday > 0 And DaysLocked = 0) = True Then
            State = 3
        End If
        If (SharesDSUYesterday < 0 And DaysLocked = 0) = True Then
            State = 4
        End If
        Select Case State
            Case 1
                SharesDSU = SharesDSUYesterday
                Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                SharesNT = SharesNTYesterday
                Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                Cash = CashYesterday
                Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = Cash
                Value = Cash + (SharesDSU * JDSUPrice) + (SharesNT * NTPrice)
                Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                Signal = "Locked: " & Str(DaysLocked) & " Days"
                Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = Signal
                Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.White
                Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Black
                ' Counts the lock down once per locked row. After a losing close on row r, rows
                ' r+1 to r+5 show 5, 4, 3, 2, 1. Row r+6 is then flat and may open again.
                DaysLocked = DaysLocked - 1

            Case 2
                ' The three tests are separate Ifs, so the last one that matches wins. If Lo >=
                ' Hi, a ratio can meet both later tests and Action ends as 3.
                If (Ratio > Lo) And Ratio < Hi Then
                    Action = 1
                End If
                If Ratio <= Lo Then
                    Action = 2
                End If
                If Ratio >= Hi Then
                    Action = 3
                End If
                Select Case Action
                    Case 1
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = 0
                        ' Staying flat makes no trade, so no expense is charged and cash and value
                        ' carry over unchanged.
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashYesterday
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = ValueYesterday
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "100% Cash"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Honeydew

                    Case 2
                        ' The expense is taken off yesterday's cash before sizing, so both legs
                        ' are sized on what remains.
                        Expense = TradingExpense(A, 1, CashYesterday)
                        ' Each leg gets half the remaining cash. With 10000 cash and an expense of
                        ' 20, this buys 4990 / JDSUPrice shares and shorts 4990 / NTPrice shares.
                        SharesDSU = ((0.5 * (CashYesterday - Expense)) / JDSUPrice)
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = ((-0.5 * (CashYesterday - Expense)) / NTPrice)
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        ' Short-sale proceeds are not added to cash. At entry prices the two legs
                        ' cancel, so Value equals Cash on the opening row. In the example above,
                        ' both are 9980.
                        Cash = CashYesterday - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = Cash
                        Value = Cash + (SharesDSU * JDSUPrice) + (SharesNT * NTPrice)
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                        Signal = "Buy Ratio: Open"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = Signal
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Red
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.LightCyan
                        ' The gain exit is the FR value at opening, and the loss exit mirrors it
                        ' the same distance on the other side of the entry ratio. With Ratio 0.8
                        ' and FR 1.0, the position closes for profit at 1.0 or above and for loss
                        ' at 0.6 or below.
                        NeutralToCloseLongForGain = CDbl(FR)
                        VeryLowToCloseLongForLoss = CDbl(((2 * Ratio) - FR))

                    Case 3
                        ' This mirrors the Action 2 branch, with the first stock short and the
                        ' second long.
                        Expense = TradingExpense(A, 2, CashYesterday)
                        SharesDSU = ((-0.5 * (CashYesterday - Expense)) / JDSUPrice)
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = ((0.5 * (CashYesterday - Expense)) / NTPrice)
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        Cash = CashYesterday - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = Cash
                        Value = Cash + (SharesDSU * JDSUPrice) + (SharesNT * NTPrice)
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                        Signal = "Sell Ratio:Open"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = Signal
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Red
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Beige
                        ' With Ratio 1.2 and FR 1.0, the position closes for profit at 1.0 or
                        ' below and for loss at 1.4 or above.
                        NeutralToCloseShortForGain = CDbl(FR)
                        VeryHighToCloseShortForLoss = CDbl(((2 * Ratio) - FR))
                End Select

            Case 3
                ' The bounds here are the ones stored when the long position was opened, possibly
                ' on a row far above this one.
                If (Ratio > VeryLowToCloseLongForLoss) And Ratio < NeutralToCloseLongForGain Then
                    Action = 1
                End If
                If Ratio >= NeutralToCloseLongForGain Then
                    Action = 2
                End If
                If Ratio <= VeryLowToCloseLongForLoss Then
                    Action = 3
                End If
                Select Case Action
                    Case 1
                        SharesDSU = SharesDSUYesterday
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = SharesNTYesterday
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        ' On a hold, cash does not change and only the value moves with today's
                        ' prices on the unchanged share counts.
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashYesterday
                        Value = CashYesterday + (SharesDSU * JDSUPrice) + (SharesNT * NTPrice)
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                        Signal = "Hold Positions"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = Signal
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.LightCyan

                    Case 2
                        ' Action codes 3 to 6 passed to TradingExpense tell the four closing cases
                        ' apart, just as 1 and 2 mark the two openings.
                        Expense = TradingExpense(A, 3, CashYesterday)
                        SharesDSU = 0
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        ' Closing sells yesterday's holdings at today's prices. With the short leg
                        ' negative, SharesNTYesterday * NTPrice pays to buy it back.
                        Cash = CashYesterday + (SharesDSUYesterday * JDSUPrice) + (SharesNTYesterday * NTPrice) - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = Cash
                        ' With both share counts now zero, the whole value is in cash.
                        Value = Cash
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "Close: Profit"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.LightGreen
                        ' A profitable close sets no lock, so the next row is flat and can reopen
                        ' at once if the ratio is outside Lo/Hi.
                        DaysLocked = 0

                    Case 3
                        Expense = TradingExpense(A, 4, CashYesterday)
                        SharesDSU = 0
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        Cash = CashYesterday + (SharesDSUYesterday * JDSUPrice) + (SharesNTYesterday * NTPrice) - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = Cash
                        Value = Cash
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "Close: Loss"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Red
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Yellow
                        ' A losing close locks trading for DaysLockedValue rows, during which the
                        ' zero share counts and the cash are carried forward.
                        DaysLocked = DaysLockedValue

                End Select
            Case 4
                ' For a short position the gain exit lies below the entry ratio and the loss exit
                ' lies above it, which is the reverse of state 3.
                If (Ratio > NeutralToCloseShortForGain) And Ratio < VeryHighToCloseShortForLoss Then
                    Action = 1
                End If
                If Ratio <= NeutralToCloseShortForGain Then
                    Action = 2
                End If
                If Ratio >= VeryHighToCloseShortForLoss Then
                    Action = 3
                End If
                Select Case Action
                    Case 1
                        SharesDSU = SharesDSUYesterday
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = SharesNTYesterday
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        ' Cash carries over unchanged, and the value is revalued at today's
                        ' prices.
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = CashYesterday
                        Value = CashYesterday + (SharesDSU * JDSUPrice) + (SharesNT * NTPrice)
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                        Signal = "Hold Positions"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = Signal
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Beige

                    Case 2
                        Expense = TradingExpense(A, 5, CashYesterday)
                        SharesDSU = 0
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        ' The first-stock leg is negative here, so SharesDSUYesterday * JDSUPrice
                        ' is the cost to buy it back. The long second-stock leg adds its sale
                        ' proceeds.
                        Cash = CashYesterday + (SharesDSUYesterday * JDSUPrice) + (SharesNTYesterday * NTPrice) - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = Cash
                        Value = Cash
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "Close: Profit"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Black
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.LightGreen
                        ' No lock after a profitable close, the same as in state 3.
                        DaysLocked = 0

                    Case 3
                        Expense = TradingExpense(A, 6, CashYesterday)
                        SharesDSU = 0
                        Me.DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", A - 1).Value = SharesDSU
                        SharesNT = 0
                        Me.DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", A - 1).Value = SharesNT
                        Cash = CashYesterday + (SharesDSUYesterday * JDSUPrice) + (SharesNTYesterday * NTPrice) - Expense
                        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", A - 1).Value = Cash
                        Value = Cash
                        Me.DataGridView1.Item("Value1DataGridViewTextBoxColumn", A - 1).Value = Value
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Value = "Close: Loss"
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.ForeColor = Color.Red
                        Me.DataGridView1.Item("Signal1DataGridViewTextBoxColumn", A - 1).Style.BackColor = Color.Yellow
                        ' Locks trading for DaysLockedValue rows after a losing short close.
                        DaysLocked = DaysLockedValue

                End Select
        End Select

    Next
    ' Saves the thresholds from the last opening in the pass, or zeros if nothing opened, together
    ' with the lock count left after the last row.
    My.Settings.NeutralToCloseLongForGainMS = NeutralToCloseLongForGain
    My.Settings.VeryLowToCloseLongForLossMS = VeryLowToCloseLongForLoss
    My.Settings.NeutralToCloseShortForGainMS = NeutralToCloseShortForGain
    My.Settings.VeryHighToCloseShortForLossMS = VeryHighToCloseShortForLoss
    ' DaysLocked is an Object, so it is converted to the integer type the setting uses.
    My.Settings.DaysLockedMS = CInt(DaysLocked)
    My.Settings.Save()
    ' These run only after the settings above are saved, in this order: Button23, save, then load.
    Call Button23_Click(sender, eventArgs)
    Call Me.SaveButton_Click(sender, eventArgs)
    Call LoadButton_Click(sender, eventArgs)
    My.Settings.NameMS = Me.TextBox40.Text
    ' Clears both the saved setting and the in-memory flag, so the nag stays off in this session
    ' and later ones.
    My.Settings.NagOnBackTestMS = False
    NagOnBackTest = False
    My.Settings.Save()
    Exit Sub
' When row 0 cash, the seed every other row is built from, is empty or zero, it is reset to
' 10000; any other error is shown as it is. Either way editing goes back to the user.
ErrorHandler:
    ' OrElse stops the = 0 comparison from running on a DBNull cell, which would otherwise raise
    ' another error inside the handler.
    If IsDBNull(Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value) OrElse Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = 0 Then
        MessageBox.Show("Cash must have a non-zero value.")
        ' Row 0 is only reseeded here. The pass is not rerun, so the rows below keep whatever was
        ' written before the error.
        Me.DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = 10000.0
    Else
        MessageBox.Show(Err.Description)
    End If
    ' EditOnKeystrokeOrF2 is the mode set in this handler when editing is handed back.
    Me.DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
    ' Turns off the handler for the rest of the method, so an error after this point is not caught
    ' here.
    On Error GoTo 0

    End Sub

End Class
