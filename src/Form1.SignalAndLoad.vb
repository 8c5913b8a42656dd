' Works out one day of a paired long/short back test on two adjusted closing prices, and sets the
' form up from stored settings and database tables. Button2Clone reads the previous row's share
' counts, cash, value and smoothed ratio from DataGridView1. It smooths the new price ratio, then
' chooses to stay locked, open, hold or close, and returns the new row's figures and colors
' through its ByRef parameters. The exit levels set when a trade opens and the lock day count live
' in form fields. They are saved to My.Settings after each call that finishes without error and
' read back in Form1_Load, so a run carries on across restarts. Form1_Load sets GlobalThreshold
' and GlobalFRTC, which Button2Clone copies when it starts.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Band width in percent around the smoothed ratio. Form1_Load sets it to 5, so the bands sit
    ''' 5% below and above it.
    ''' </summary>
    Private GlobalThreshold As Double
    ''' <summary>
    ''' Smoothing weight for the ratio, 0.1 from Form1_Load. Each call moves the smoothed ratio a
    ''' tenth of the way toward the day's ratio.
    ''' </summary>
    Private GlobalFRTC As Double

    ''' <summary>
    ''' Exit levels fixed when a trade opens and tested on every later day while it stays open. They
    ''' are kept in My.Settings so an open trade outlives a restart.
    ''' </summary>
    Private NeutralToCloseLongForGain As Double
    Private VeryLowToCloseLongForLoss As Double
    Private NeutralToCloseShortForGain As Double
    Private VeryHighToCloseShortForLoss As Double
    ''' <summary>
    ''' Days left in the lock. While it is above zero each call keeps the last positions and takes
    ''' one off. A loss close or a value of 10 or less resets it to 5.
    ''' </summary>
    Private DaysLocked As Integer
    ''' <summary>
    ''' True while Form1_Load restores the combo boxes, so Button8 does not write them back.
    ''' </summary>
    Private DisableButton8 As Boolean
    ''' <summary>
    ''' The six combo indexes now stored in the Features table, passed to its Update as originals.
    ''' </summary>
    Private Aorg, Borg, Corg, Dorg, Eorg, Forg As Short

    Friend WithEvents DRDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FRDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn


    ''' <summary>
    ''' AppendOrReplace picks the source row: with 1 the previous row is LastNavigatorRow - 1, with
    ''' 2 it is LastNavigatorRow - 2, so the row being replaced is passed over. Any other value
    ''' reads no row, and the last-row values stay Nothing.
    ''' </summary>
    Public Sub Button2Clone(ByVal AppendOrReplace As Integer, _
                            ByVal LastNavigatorRow As Integer, _
                            ByVal apDate As Date, _
                            ByVal apNT As Double, _
                            ByVal apNTAdjClose As Double, _
                            ByVal apNTAdjFactor As Double, _
                            ByVal apJD As Double, _
                            ByVal apJDSUAdjClose As Double, _
                            ByVal apJDSUAdjFactor As Double, _
                            ByRef apQtyNT As Double, _
                            ByRef apQtyJD As Double, _
                            ByRef apCash As Double, _
                            ByRef apVal As Double, _
                            ByRef apStr As String, _
                            ByRef apDR As Double, _
                            ByRef apLo As Double, _
                            ByRef apFR As Double, _
                            ByRef apHi As Double, _
                            ByRef ForCol As Color, _
                            ByRef BackCol As Color)

        ' On any runtime error, such as a missing cell or a non-numeric value, control jumps to
        ' ErrorHandler, and none of the ByRef results or settings are written.
        On Error GoTo ErrorHandler

        Dim apFRTC As Double = GlobalFRTC
        Dim apThreshold As Double = GlobalThreshold

        Dim apQtyJDlast As Object
        Dim apQtyNTlast As Object
        Dim apCashlast As Object

        Dim apCase As Object
        Dim apFRlast As Object
        Dim apFR1 As Object

        Dim apRatio As Object
        Dim apLoBand As Object
        Dim apHiBand As Object

        Dim apJDQty As Object
        Dim apNTQty As Object
        Dim apCash1 As Object

        Dim apVallast As Object
        Dim apVal2 As Object
        Dim apJDPrc1 As Object
        Dim apNTPrc1 As Object

        Dim apExp As Object

        Dim apDaysLockedValue As Object

        Dim apAction As Object

        Dim apString1 As Object

        apDaysLockedValue = 5

        apJDQty = 0
        apNTQty = 0

        apFRlast = 0
        apCase = 0

        ' The adjusted closes are the prices for every quantity and value worked out below.
        apJDPrc1 = apJDSUAdjClose
        apNTPrc1 = apNTAdjClose

        If AppendOrReplace = 1 Then

            apCase = 1

        End If

        If AppendOrReplace = 2 Then

            apCase = 2

        End If

        Select Case apCase

            Case 1

                apQtyJDlast = DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", LastNavigatorRow - 1).Value
                apQtyNTlast = DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", LastNavigatorRow - 1).Value

                apCashlast = DataGridView1.Item("Cash1DataGridViewTextBoxColumn", LastNavigatorRow - 1).Value
                apVallast = DataGridView1.Item("Value1DataGridViewTextBoxColumn", LastNavigatorRow - 1).Value
                apFRlast = DataGridView1.Item("FRDataGridViewTextBoxColumn", LastNavigatorRow - 1).Value

            Case 2

                apQtyJDlast = DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", LastNavigatorRow - 2).Value
                apQtyNTlast = DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", LastNavigatorRow - 2).Value

                apCashlast = DataGridView1.Item("Cash1DataGridViewTextBoxColumn", LastNavigatorRow - 2).Value
                apVallast = DataGridView1.Item("Value1DataGridViewTextBoxColumn", LastNavigatorRow - 2).Value
                apFRlast = DataGridView1.Item("FRDataGridViewTextBoxColumn", LastNavigatorRow - 2).Value

        End Select



        ' Example: FRlast 2.0, ratio 2.5 and FRTC 0.1 give FR1 = 2.0 + 0.1 * 0.5 = 2.05. A
        ' threshold of 5 then gives LoBand 1.9475 and HiBand 2.1525.
        apRatio = apJDSUAdjClose / apNTAdjClose

        apFR1 = apFRlast + (apFRTC * (apRatio - apFRlast))

        apLoBand = apFR1 * (1 - (apThreshold / 100))
        apHiBand = apFR1 * (1 + (apThreshold / 100))


        ' A last value of 10 or less starts a five-day lock. This happens even if a lock is
        ' already running.
        If apVallast <= 10.0 Then

            DaysLocked = apDaysLockedValue

        End If

        ' The state is chosen again here and replaces the row choice made above. A lock comes
        ' first; otherwise the sign of the last first-leg quantity means flat (2), long ratio (3)
        ' or short ratio (4).
        If DaysLocked > 0 Then apCase = 1
        If ((apQtyJDlast = 0) And (DaysLocked = 0)) = True Then apCase = 2
        If ((apQtyJDlast > 0) And (DaysLocked = 0)) = True Then apCase = 3
        If ((apQtyJDlast < 0) And (DaysLocked = 0)) = True Then apCase = 4

        Select Case apCase

            Case 1

                apJDQty = apQtyJDlast
                apQtyJD = apJDQty
                apNTQty = apQtyNTlast
                apQtyNT = apNTQty
                apCash1 = apCashlast
                apCash = apCash1
                ' While locked the positions are carried over unchanged and revalued at today's
                ' prices. After a close both quantities are zero, so the value equals the cash.
                apVal2 = apCash1 + (apJDQty * apJDPrc1) + (apNTQty * apNTPrc1)
                apVal = apVal2

                apString1 = "Locked: " & Str(DaysLocked) & " Days"
                apStr = apString1
                ForCol = Color.White
                BackCol = Color.Black

                ' The count goes down after the label is built, so a new five-day lock shows 5, 4,
                ' 3, 2, 1 on the following days.
                DaysLocked = DaysLocked - 1

            Case 2

                ' When flat, a ratio strictly inside the bands keeps all cash. A ratio at or below
                ' LoBand opens a long ratio, and one at or above HiBand opens a short ratio.
                If (apRatio > apLoBand) And (apRatio < apHiBand) Then apAction = 1

                If (apRatio <= apLoBand) Then apAction = 2

                If (apRatio >= apHiBand) Then apAction = 3

                Select Case apAction

                    Case 1

                        apQtyJD = 0
                        apQtyNT = 0
                        apCash = apCashlast
                        apVal = apVallast
                        apStr = "100% Cash"
                        ForCol = Color.Black
                        BackCol = Color.Honeydew

                    Case 2

                        apExp = TradingExpense(LastNavigatorRow, 1, apCashlast)

                        ' Half of the cash left after costs goes long the first leg and half goes
                        ' short the second. Example: cash 1000, cost 10, prices 20 and 10 give
                        ' 24.75 and -49.5 shares. Value = 990 + 495 - 495 = 990.
                        apJDQty = (0.5 * (apCashlast - apExp)) / apJDPrc1
                        apQtyJD = apJDQty
                        apNTQty = (-0.5 * (apCashlast - apExp)) / apNTPrc1
                        apQtyNT = apNTQty

                        apCash1 = apCashlast - apExp
                        apCash = apCash1
                        apVal2 = apCash1 + (apJDQty * apJDPrc1) + (apNTQty * apNTPrc1)
                        apVal = apVal2

                        apString1 = "Buy Ratio: Open"
                        apStr = apString1
                        ForCol = Color.Red
                        BackCol = Color.LightCyan

                        ' The profit exit is the smoothed ratio at entry. The loss exit mirrors it
                        ' across the entry ratio: ratio 1.9 with FR1 2.05 gives 1.75, so the loss
                        ' distance equals the profit distance.
                        NeutralToCloseLongForGain = apFR1

                        VeryLowToCloseLongForLoss = (2 * apRatio) - (apFR1)


                    Case 3

                        apExp = TradingExpense(LastNavigatorRow, 2, apCashlast)

                        apJDQty = (-0.5 * (apCashlast - apExp)) / apJDPrc1
                        apQtyJD = apJDQty
                        apNTQty = (0.5 * (apCashlast - apExp)) / apNTPrc1
                        apQtyNT = apNTQty

                        apCash1 = apCashlast - apExp
                        apCash = apCash1
                        apVal2 = apCash1 + (apJDQty * apJDPrc1) + (apNTQty * apNTPrc1)
                        apVal = apVal2

                        apString1 = "Sell Ratio:Open"
                        apStr = apString1
                        ForCol = Color.Red
                        BackCol = Color.Beige

                        ' Mirror of the long case: the profit exit is FR1 and the loss exit is 2 *
                        ' ratio - FR1, which sits above the entry ratio when the ratio opened
                        ' above FR1.
                        NeutralToCloseShortForGain = apFR1

                        VeryHighToCloseShortForLoss = (2 * apRatio) - (apFR1)

                End Select

            Case 3

                ' The three tests run in order, so if the saved levels overlap and more than one
                ' holds, the last test that holds sets the action.
                If (apRatio > VeryLowToCloseLongForLoss) And (apRatio < NeutralToCloseLongForGain) Then
                    apAction = 1
                End If

                If (apRatio >= NeutralToCloseLongForGain) Then
                    apAction = 2
                End If

                If (apRatio <= VeryLowToCloseLongForLoss) Then
                    apAction = 3
                End If

                Select Case apAction

                    Case 1

                        apJDQty = apQtyJDlast
                        apQtyJD = apJDQty
                        apNTQty = apQtyNTlast
                        apQtyNT = apNTQty
                        apCash = apCashlast
                        apVal2 = apCashlast + (apJDQty * apJDPrc1) + (apNTQty * apNTPrc1)
                        apVal = apVal2

                        apString1 = "Hold Positions"
                        apStr = apString1
                        ForCol = Color.Black
                        BackCol = Color.LightCyan

                    Case 2

                        apExp = TradingExpense(LastNavigatorRow, 3, apCashlast)

                        apJDQty = 0
                        apQtyJD = apJDQty
                        apNTQty = 0
                        apQtyNT = apNTQty
                        ' Closing sells both legs at today's prices into cash and takes off the
                        ' cost. A short leg's negative quantity lowers the cash by its buy-back
                        ' amount.
                        apCash1 = apCashlast + (apQtyJDlast * apJDPrc1) + (apQtyNTlast * apNTPrc1) - apExp
                        apCash = apCash1
                        apVal2 = apCash1
                        apVal = apVal2

                        apStr = "Close: Profit"
                        ForCol = Color.Black
                        BackCol = Color.LightGreen

                        ' A profit close leaves no lock, so the next day can open again at once. A
                        ' loss close below starts a five-day lock.
                        DaysLocked = 0

                    Case 3

                        apExp = TradingExpense(LastNavigatorRow, 4, apCashlast)

                        apJDQty = 0
                        apQtyJD = apJDQty
                        apNTQty = 0
                        apQtyNT = apNTQty
                        apCash1 = apCashlast + (apQtyJDlast * apJDPrc1) + (apQtyNTlast * apNTPrc1) - apExp
                        apCash = apCash1
                        apVal2 = apCash1
                        apVal = apVal2

                        apStr = "Close: Loss"
                        ForCol = Color.Red
                        BackCol = Color.Yellow

                        DaysLocked = apDaysLockedValue

                End Select


            Case 4

                ' Ratio tests for a short ratio are the reverse of the long ones: falling to the
                ' neutral level takes the profit, and rising to the high level takes the loss.
                If (apRatio > NeutralToCloseShortForGain) And (apRatio < VeryHighToCloseShortForLoss) Then
                    apAction = 1
                End If

                If (apRatio <= NeutralToCloseShortForGain) Then
                    apAction = 2
                End If

                If (apRatio >= VeryHighToCloseShortForLoss) Then
                    apAction = 3
                End If

                Select Case apAction

                    Case 1

                        apJDQty = apQtyJDlast
                        apQtyJD = apJDQty
                        apNTQty = apQtyNTlast
                        apQtyNT = apNTQty
                        apCash = apCashlast
                        apVal2 = apCashlast + (apJDQty * apJDPrc1) + (apNTQty * apNTPrc1)
                        apVal = apVal2

                        apString1 = "Hold Positions"
                        apStr = apString1
                        ForCol = Color.Black
                        BackCol = Color.Beige

                    Case 2

                        apExp = TradingExpense(LastNavigatorRow, 5, apCashlast)

                        apJDQty = 0
                        apQtyJD = apJDQty
                        apNTQty = 0
                        apQtyNT = apNTQty
                        apCash1 = apCashlast + (apQtyJDlast * apJDPrc1) + (apQtyNTlast * apNTPrc1) - apExp
                        apCash = apCash1
                        apVal2 = apCash1
                        apVal = apVal2

                        apStr = "Close: Profit"
                        ForCol = Color.Black
                        BackCol = Color.LightGreen

                        DaysLocked = 0

                    Case 3

                        apExp = TradingExpense(LastNavigatorRow, 6, apCashlast)

                        apJDQty = 0
                        apQtyJD = apJDQty
                        apNTQty = 0
                        apQtyNT = apNTQty
                        apCash1 = apCashlast + (apQtyJDlast * apJDPrc1) + (apQtyNTlast * apNTPrc1) - apExp
                        apCash = apCash1
                        apVal2 = apCash1
                        apVal = apVal2

                        apStr = "Close: Loss"
                        ForCol = Color.Red
                        BackCol = Color.Yellow

                        DaysLocked = apDaysLockedValue

                End Select



        End Select


        ' The ratio, bands and smoothed ratio go back to the caller on every path. The next call
        ' reads the smoothed ratio back from the FR column of the row before.
        apDR = apRatio
        apLo = apLoBand
        apFR = apFR1
        apHi = apHiBand

        ' Saved after every successful call so that Form1_Load can restore the exit levels and the
        ' lock count.
        My.Settings.NeutralToCloseLongForGainMS = NeutralToCloseLongForGain
        My.Settings.VeryLowToCloseLongForLossMS = VeryLowToCloseLongForLoss

        My.Settings.NeutralToCloseShortForGainMS = NeutralToCloseShortForGain
        My.Settings.VeryHighToCloseShortForLossMS = VeryHighToCloseShortForLoss

        My.Settings.DaysLockedMS = DaysLocked

        My.Settings.Save()
        ' Moves the binding source to the last row, where the caller puts the day's results.
        ABTableBindingSource.MoveLast()
        Exit Sub

ErrorHandler:
        ' On error the first row's cash is reset to 1000.0 and the grid is made editable, so the
        ' start can be entered by hand.
        DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = 1000.0
        DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        On Error GoTo 0

    End Sub

    Private Sub TextBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.Click



    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Features has to be filled before its combo indexes are queried below.
        Me.FeaturesTableAdapter.Fill(Me.SOLROVIODataSet1.Features)
        Call LoadButton_Click(sender, e)

        DisableButton8 = True
        Aorg = FeaturesTableAdapter.QueryCombo1IndexInFeaturesTable()
        Borg = FeaturesTableAdapter.QueryCombo2IndexInFeaturesTable()
        Corg = FeaturesTableAdapter.QueryCombo3IndexInFeaturesTable()
        Dorg = FeaturesTableAdapter.QueryCombo4IndexInFeaturesTable()
        Eorg = FeaturesTableAdapter.QueryCombo5IndexInFeaturesTable()
        Forg = FeaturesTableAdapter.QueryCombo6IndexInFeaturesTable()
        ComboBox1.SelectedIndex = Aorg
        ComboBox2.SelectedIndex = Borg
        ComboBox3.SelectedIndex = Corg
        ComboBox5.SelectedIndex = Eorg
        ComboBox6.SelectedIndex = Forg
        DisableButton8 = False

        MaskedTextBox1.Text = My.Settings.ResetInitialCashStrMS
        MaskedTextBox2.Text = My.Settings.ValueToSynchronizeBackTestStrMS
        DateTimePicker1.Value = My.Settings.DateToSynchronizeBackTestMS
        DateTimePicker5.Value = My.Settings.ReportFromDateMS
        DateTimePicker6.Value = My.Settings.ReportToDateMS
        TextBox40.Text = My.Settings.NameMS
        NagOnBackTest = My.Settings.NagOnBackTestMS
        NeutralToCloseLongForGain = My.Settings.NeutralToCloseLongForGainMS
        VeryLowToCloseLongForLoss = My.Settings.VeryLowToCloseLongForLossMS
        NeutralToCloseShortForGain = My.Settings.NeutralToCloseShortForGainMS
        VeryHighToCloseShortForLoss = My.Settings.VeryHighToCloseShortForLossMS
        DaysLocked = My.Settings.DaysLockedMS
        GlobalThreshold = 5
        GlobalFRTC = 0.1

        If QualifyNumericStr14(My.Settings.CID14NumericStr) = False Then
            My.Settings.CID14NumericStr = CreateNowStringOf14NumericChrs()
            My.Settings.Save()
        End If
        TextBox13.Text = Change14NumericsTo14Alphas(My.Settings.CID14NumericStr)
        ' Buttons are enabled only when the stored value, converted, matches the one made from the
        ' ID shown in TextBox13.
        If Change14NumericsTo14Alphas(My.Settings.Numeric14ChrPWDstr) = Make14ChrAlphaPasswordFrom14ChrAlphaComputerID(TextBox13.Text) Then
            ButtonsEnabled(True)
        Else
            ButtonsEnabled(False)
        End If
    End Sub

    Private Sub LoadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadButton.Click
        ' Mono's grid starts a pending new row when its list runs empty, and that row would stay in
        ' the table after the fill. The new-row line is switched off while the table is refilled.
        DataGridView1.AllowUserToAddRows = False
        Me.ABTableTableAdapter.Fill(Me.SOLROVIODataSet.ABTable)
        DataGridView1.AllowUserToAddRows = True
        ' Runs after the refill and after the new-row line is switched back on.
        LoadDataBaseColors()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Validate commits the focused control, and EndEdit pushes the current grid row into the
        ' table. Update then writes only the rows that changed.
        Me.Validate()
        Me.ABTableBindingSource.EndEdit()
        Me.ABTableTableAdapter.Update(Me.SOLROVIODataSet.ABTable)
    End Sub


End Class
