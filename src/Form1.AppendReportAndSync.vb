Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Position is not reset for each row, so a signal that matches none of the texts keeps the
    ''' colors of the last matched row. Before any match, the cell gets the default empty Color.
    ''' </summary>
    Private Sub LoadDataBaseColors()

        'This procedure is used to color the Signal1 cells to help identify their interpretation.

        Dim Position As Object
        Dim Signal As Object
        Dim PosIndic As Object
        Dim ForeColorIndic As System.Drawing.Color
        Dim BackColorIndic As System.Drawing.Color

        Dim DSUShares As Object
        Dim count As Object
        For count = 1 To ABTableBindingSource.Count
            Signal = DataGridView1("Signal1DataGridViewTextBoxColumn", count - 1).Value
            ' Any signal whose first seven characters are "Locked:" matches case 4, whatever
            ' follows.
            PosIndic = Mid(Signal, 1, 7)
            DSUShares = DataGridView1("SharesDSUDataGridViewTextBoxColumn", count - 1).Value 'Used for shares only

            'Setup Colors and Indicators
            'Money Market Account
            If Signal = "100% Cash" Then Position = 1

            'Ratio Buy/Sell
            If Signal = "Buy Ratio: Open" Then Position = 2
            ' The signal texts are matched exactly as written, including their spacing.
            If Signal = "Sell Ratio:Open" Then Position = 3

            'Locked Ratio
            If PosIndic = "Locked:" Then Position = 4

            'Held positions
            If Signal = "Hold Positions" And DSUShares > 0 Then Position = 5
            ' A Hold Positions row with zero DSU shares matches neither case and keeps the
            ' previous Position.
            If Signal = "Hold Positions" And DSUShares < 0 Then Position = 6

            'Profitable nets non-ratio
            If Signal = "Close: Profit" Then Position = 7
            If Signal = "Close: Loss" Then Position = 8

            Select Case Position
                Case 1
                    'Money Market Account
                    ForeColorIndic = System.Drawing.Color.Black
                    BackColorIndic = System.Drawing.Color.Honeydew

                Case 2
                    'Long Ratio
                    ForeColorIndic = System.Drawing.Color.Red
                    BackColorIndic = System.Drawing.Color.LightCyan

                Case 3
                    'Short Ratio
                    ForeColorIndic = System.Drawing.Color.Red
                    BackColorIndic = System.Drawing.Color.Beige

                Case 4
                    'Ratio Lock
                    ForeColorIndic = System.Drawing.Color.White
                    BackColorIndic = System.Drawing.Color.Black

                Case 5
                    'Long and Hold
                    ForeColorIndic = System.Drawing.Color.Black
                    BackColorIndic = System.Drawing.Color.LightCyan

                Case 6
                    'Short and hold
                    ForeColorIndic = System.Drawing.Color.Black
                    BackColorIndic = System.Drawing.Color.LightPink
                    BackColorIndic = System.Drawing.Color.Beige

                Case 7
                    'Close: Profit
                    ForeColorIndic = System.Drawing.Color.Black
                    BackColorIndic = System.Drawing.Color.LightGreen

                Case 8
                    'Close: Loss
                    ForeColorIndic = System.Drawing.Color.Red
                    BackColorIndic = System.Drawing.Color.Yellow
            End Select

            'Assign colors
            DataGridView1.Item("Signal1DataGridViewTextBoxColumn", count - 1).Style.BackColor = BackColorIndic
            DataGridView1.Item("Signal1DataGridViewTextBoxColumn", count - 1).Style.ForeColor = ForeColorIndic

        Next
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        'Perform a percent difference on two fixed ratios, a difference of 1 = 100%

        On Error GoTo L0

        Dim first As Double
        Dim second As Double
        first = Double.Parse(TextBox10.Text)
        second = Double.Parse(TextBox11.Text)
        If first <= 0 Or second <= 0 Then GoTo L0
        Dim difference As Double
        ' A result of 0.2 means 20%. For example, first 0.8 and second 1.0 give 1 - 0.8 = 0.2.
        ' Non-positive or unparsable input jumps to L0 and leaves TextBox7 unchanged.
        difference = 1 - first / second
        TextBox7.Text = difference

        GoTo L1
L0:
L1:

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LastSignal As String, SharesNT As String, SharesJDSU As String

        On Error GoTo L0

        Dim Cash As Double, Value As Double
        Dim Hi As Double, Lo As Double, DR As Double, FRx As Double 'FR is changed to fifth root to avoid excel like form errors
        Dim Fore As Color = Color.Black
        Dim Back As Color = Color.White

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim newDate As Date, SignalNo As Integer
        newDate = DateTimePicker4.Value

        Dim NTClose As Double, JDSUClose As Double 'Temp variables for user entry calculations
        Dim NTAdjClose As Double, JDSUAdjClose As Double 'Temp variables for user entry calculations
        Dim NTAdjFactor As Double, JDSUAdjFactor As Double 'Temp variables for user entry calculations
        'Form1 value is the user entry on the form
        NTClose = Val(TextBox2.Text)
        JDSUClose = Val(TextBox3.Text)
        NTAdjClose = Val(TextBox33.Text)
        JDSUAdjClose = Val(TextBox32.Text)
        ' Val returns 0 for non-numeric text, so a blank adjusted close makes the factor Infinity
        ' or NaN rather than raising an error. For example, 20 / 10 gives a factor of 2.
        NTAdjFactor = NTClose / NTAdjClose
        JDSUAdjFactor = JDSUClose / JDSUAdjClose

        Dim Last_Date As Date, N As Integer 'Read from spreadsheet
        N = ABTableBindingSource.Count - 1
        ' N is the last row index. The check below also reads row N - 1, so a table with fewer
        ' than two rows raises an error and lands at L0. When the last two rows both have zero
        ' cash and zero value, the sub returns at once, skipping RidFiles, the cursor reset and
        ' GlobalAppendSuccess.
        Last_Date = DataGridView1.Item("Date1DataGridViewTextBoxColumn", N).Value

        'Set Signal No
        SignalNo = 0
        'First, if the user wants to append a row to the end of the database, compare the new row to the last row and the next to last row
        'Check last two rows to see if 100% cash
        If DataGridView1.Item("Cash1DataGridViewTextBoxColumn", N).Value = 0 And _
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", N).Value = 0 And _
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", N - 1).Value = 0 And _
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", N - 1).Value = 0 _
        Then Exit Sub

        'compare signal dates
        'allow new signal on the same date only because JDSU intraday data is not available to run it (checked)
        'this was a design decision not to allow same date signals twice

        If newDate > Last_Date Then SignalNo = 1
        ' A later date appends a new row (1), the same date overwrites the last row (2), and an
        ' earlier date changes nothing (3).
        If newDate = Last_Date Then SignalNo = 2
        If newDate < Last_Date Then SignalNo = 3

        SharesNT = 0 : SharesJDSU = 0 : LastSignal = "x"

        Me.Button2Clone(SignalNo, N + 1, newDate, NTClose, NTAdjClose, NTAdjFactor, JDSUClose, JDSUAdjClose, JDSUAdjFactor, _
           SharesNT, SharesJDSU, _
           Cash, Value, LastSignal, _
           DR, Lo, FRx, Hi, _
           Fore, Back)

        'This will update the datagrid and solrovio dataset for future dev.  However, the database file will not store the data unless SaveButton_Click is performed

        Select Case SignalNo
            Case 1

                ' The coloring below assumes the added row shows up in the grid at index N + 1.
                SOLROVIODataSet.ABTable.AddABTableRow(newDate, NTClose, NTAdjClose, NTAdjFactor, JDSUClose, JDSUAdjClose, JDSUAdjFactor, SharesNT, SharesJDSU, Cash, Value, LastSignal, DR, Lo, FRx, Hi)

                'Color the currenty row with its signal1 color and item color
                DataGridView1.Item("Signal1DataGridViewTextBoxColumn", N + 1).Style.ForeColor = Fore
                DataGridView1.Item("Signal1DataGridViewTextBoxColumn", N + 1).Style.BackColor = Back


            Case 2
                ' Overwriting in place keeps exactly one row per date.
                DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", N).Value = NTClose
                DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", N).Value = NTAdjClose
                DataGridView1.Item("NTAdjFactorDataGridViewTextBoxColumn", N).Value = NTAdjFactor
                DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", N).Value = JDSUClose
                DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", N).Value = JDSUAdjClose
                DataGridView1.Item("JDSUAdjFactorDataGridViewTextBoxColumn", N).Value = JDSUAdjFactor
                DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", N).Value = SharesNT
                DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", N).Value = SharesJDSU
                DataGridView1.Item("Cash1DataGridViewTextBoxColumn", N).Value = Cash
                DataGridView1.Item("Value1DataGridViewTextBoxColumn", N).Value = Value
                DataGridView1.Item("Signal1DataGridViewTextBoxColumn", N).Value = LastSignal
                DataGridView1.Item("DRDataGridViewTextBoxColumn", N).Value = DR
                DataGridView1.Item("LoDataGridViewTextBoxColumn", N).Value = Lo
                DataGridView1.Item("FRDataGridViewTextBoxColumn", N).Value = FRx
                DataGridView1.Item("HiDataGridViewTextBoxColumn", N).Value = Hi

                DataGridView1.Item("Signal1DataGridViewTextBoxColumn", N).Style.ForeColor = Fore
                DataGridView1.Item("Signal1DataGridViewTextBoxColumn", N).Style.BackColor = Back
                Exit Select


            ' Nothing is written here, but the save, the signal generator and RidFiles below still
            ' run, and GlobalAppendSuccess is set True.
            Case 3
                'Not allow because JDSU intraday data is unavailable
                Exit Select

        End Select

        Call SaveButton_Click(sender, e)
        ABTableBindingSource.MoveLast()
        'Call the signal generator
        Call Button23_Click(sender, e)

        GlobalAppendSuccess = True
        GoTo L1

L0:
        GlobalAppendSuccess = False
        ' On the success path the L0 handler is still active, so an error raised inside RidFiles
        ' jumps back to L0, marks the append as failed and runs RidFiles a second time with the
        ' handler switched off.
        On Error GoTo 0
L1:


        'Remove old files to save space
        Call RidFiles()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Sub

    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click

    End Sub

    Private Sub BindingNavigatorMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

    End Sub

    Private Sub BindingNavigator1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigator1.Click

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

        Dim path As String
        ' GetFullPath resolves against the current working directory, not the program folder.
        path = System.IO.Path.GetFullPath("Long_Short_Signal_help.chm")

        HelpProvider1.HelpNamespace = path

        'Display the help file

        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim LastidxDate As Date, ABtableSize As Integer
        ABtableSize = ABTableBindingSource.Count
        LastidxDate = CDate(DataGridView1.Item("Date1DataGridViewTextBoxColumn", ABtableSize - 1).Value)

        DateTimePicker6.Value = LastidxDate

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        DateTimePicker5.Value = CDate(DataGridView1.Item("Date1DataGridViewTextBoxColumn", 0).Value)
    End Sub

    Private Sub DateTimePicker6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker6.ValueChanged

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        Dim newDatetrd As Date
        Dim Year1 As Integer, Month1 As Integer, Day1 As Integer, Year2 As Integer

        'Protect MyDate variable by copying the DateTimePicker6.value to a local variable

        Dim MyDate As DateTime

        ' The combo indexes are persisted even when ComboBox3 is empty and the sub exits.
        Call Button8_Click(sender, e)

        If ComboBox3.Text = "" Then
            Exit Sub
        End If

        MyDate = DateTimePicker6.Value

        Year1 = MyDate.Year : Month1 = MyDate.Month : Day1 = MyDate.Day

        ' Non-numeric text here raises an InvalidCastException, because this sub has no handler.
        Year2 = ComboBox3.Text

        'Return to calendar normal date faster
        newDatetrd = DateSerial(Year1 - Year2, Month1, Day1)

        ' DateSerial rolls an invalid day forward, so going back from February 29 to a non-leap
        ' year gives March 1. The result may also fall on a weekend or holiday, which Button14
        ' then rejects.
        DateTimePicker5.Value = newDatetrd

    End Sub

    Private Sub DateTimePicker5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker5.ValueChanged

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim IdxLast As Integer, IdxLastDate As Date, IdxRow As Integer
        Dim IdxFirst As Integer, IdxFirstDate As Date

        Dim IdxFirstValue As Double, CHIdxPrice As Double
        Dim IdxFactor As Double, CHPRX As Double, CHPercentChange As Double
        Dim LastValue As Double, FirstValue As Double, ARR As Double
        Dim idxFirst_Row As Integer
        Dim idxLast_Row As Integer
        'Bug fix: db does not like dates with time stamp
        Dim dateFromRaw As Date, dateToRaw As Date
        Dim dateFrom As Date, dateTo As Date


        'Store the values for startup
        My.Settings.ReportToDateMS = DateTimePicker6.Value
        My.Settings.ReportFromDateMS = DateTimePicker5.Value

        'Check for illogical usage

        'Bug fix: db does not like dates with time stamp
        dateFrom = Me.DateTimePicker5.Value.Date
        dateTo = Me.DateTimePicker6.Value.Date

        ''''First, find the first index number
        IdxFirstDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", 0).Value
        'Bug fix: db does not like dates (had to remove dates with timestamp)
        IdxFirstDate = IdxFirstDate.Date

        ''''Second, find the last index number
        Dim IdxRows As Integer
        IdxRows = ABTableBindingSource.Count
        IdxLastDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", IdxRows - 1).Value
        'Bug fix: db does not like dates (had to remove dates with timestamp)
        IdxLastDate = IdxLastDate.Date

        '''Third check to make sure the dates are within the database range. '''
        If dateFrom < IdxFirstDate Or dateFrom > IdxLastDate Then MessageBox.Show("FROM date outside database range.") : Exit Sub
        If dateTo < IdxFirstDate Or dateTo > IdxLastDate Then MessageBox.Show("TO date outside database range.") : Exit Sub

        ''' Scan for the selected date being a business day '''
        Dim FoundFromDate As Boolean
        FoundFromDate = False
        ' The loop does not stop at the first match, so if a date appears twice, the last matching
        ' row is used. The TO search below behaves the same way.
        For idxFirst_Row = 0 To IdxRows - 1
            dateFromRaw = DataGridView1.Item("Date1DataGridViewTextBoxColumn", idxFirst_Row).Value
            'SEE comments above on dates stamps...Bug fix: db does not like dates with time stamp
            dateFromRaw = dateFromRaw.Date
            If dateFrom = dateFromRaw Then
                FoundFromDate = True : IdxFirst = idxFirst_Row
            End If
        Next

        If FoundFromDate = False Then MessageBox.Show("FROM date not in database.  Avoid weekends and holidays") : Exit Sub

        '########Now search for ToDate
        Dim FoundToDate As Boolean
        FoundToDate = False
        For idxLast_Row = 0 To IdxRows - 1
            'Bug fix: db does not like dates with time stamp
            dateToRaw = DataGridView1.Item("Date1DataGridViewTextBoxColumn", idxLast_Row).Value
            dateToRaw = dateToRaw.Date
            If dateTo = dateToRaw Then
                FoundToDate = True : IdxLast = idxLast_Row
            End If
        Next

        If FoundToDate = False Then MessageBox.Show("TO date not in database.  Avoid weekends and holidays") : Exit Sub

        If dateTo <= dateFrom Then MessageBox.Show("'FROM date' is not older than 'TO date'.") : Exit Sub

        'Copy the portfolio values in to textbox15 and 16
        FirstValue = DataGridView1.Item("Value1DataGridViewTextBoxColumn", IdxFirst).Value
        TextBox15.Text = Format(FirstValue, "###,###,###,##0.00")

        LastValue = DataGridView1.Item("Value1DataGridViewTextBoxColumn", IdxLast).Value
        TextBox16.Text = Format(LastValue, "###,###,###,##0.00")

        'Calculate the DataRow to DataRow adjust close factor
        IdxFirstValue = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", IdxFirst).Value
        ' IdxFactor is the number of NT adjusted-close units the starting portfolio value would
        ' buy. With FirstValue 10000 and adj close 20 the factor is 500, and a last adj close of
        ' 25 gives CHPRX 12500, a 25% change.
        IdxFactor = FirstValue / IdxFirstValue

        'Find CH Index Price
        CHIdxPrice = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", IdxLast).Value
        TextBox19.Text = TextBox15.Text

        'Find the portfolio block adjusted value
        CHPRX = CHIdxPrice * IdxFactor
        'CHPRX is the value of the portfolio using the block adjust factor and current portfolio value
        TextBox20.Text = Format(CHPRX, "###,###,###,##0.00")

        'Calculate the percent change of the portfolio
        ARR = 100 * (LastValue / FirstValue) - 100
        TextBox17.Text = Format(ARR, "###,###,###,##0.00")

        'Calculate the percent change with the block adjustment factor
        CHPercentChange = 100 * (CHPRX / FirstValue) - 100
        TextBox21.Text = Format(CHPercentChange, "###,###,###,##0.00")

        'Calculate the YR variable for the compounded return calculation
        'Working in calendar days is easier because the terminating or beginning weekend/holiday days are lost.
        Dim Diff1 As Long, YR As Double
        Diff1 = DateDiff(DateInterval.Day, dateFrom, dateTo)
        ' For example, 1827 calendar days gives YR of about 5.0022. Because dateTo must be later
        ' than dateFrom, YR is always positive here.
        YR = Diff1 / 365.2425
        '365.2425 is the average Gregorian calendar length of the year
        TextBox26.Text = Format(YR, "###,###,###,##0.000000")

        'Calculate the amount of time the portfolios were at 100% cash
        'When a portfolio is positioned at 100% cash (per snapshot), the shares are zero
        Dim NT_Shares As Double, JDSU_Shares As Double, SignalCount As Double

        Dim cashSum As Double
        cashSum = 0
        NT_Shares = 0
        JDSU_Shares = 0
        For IdxRow = IdxFirst To IdxLast
            NT_Shares = DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", IdxRow).Value
            JDSU_Shares = DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", IdxRow).Value
            If NT_Shares = 0 And JDSU_Shares = 0 Then cashSum = cashSum + 1
        Next

        Dim percent100Cash As Double, percentInvested As Double
        ' The cash share is measured in table rows, not calendar days. For example, 50 all-cash
        ' rows out of 250 gives 20.000 cash and 80.000 invested.
        percent100Cash = (100 * cashSum) / (IdxLast - IdxFirst + 1)
        percentInvested = 100 - percent100Cash
        TextBox25.Text = Format(percent100Cash, "##0.000")
        TextBox31.Text = Format(percentInvested, "##0.000")

        Dim SignalText, stringChopped As String
        'Add one to IdxFirst to catch buys, sells and closed signals (no hold signals allowed in the calculation)
        SignalText = "x"
        SignalCount = 0

        ' The scan starts one row after IdxFirst, so a signal on the FROM row itself is not
        ' counted. Only texts starting with "Buy", "Sel" or "Clo" count; Hold, Locked and 100%
        ' Cash rows do not.
        For IdxRow = IdxFirst + 1 To IdxLast
            SignalText = DataGridView1.Item("Signal1DataGridViewTextBoxColumn", IdxRow).Value
            stringChopped = Mid(SignalText, 1, 3)
            If _
                stringChopped = "Buy" Or _
               stringChopped = "Sel" Or _
               stringChopped = "Clo" Then

                SignalCount = SignalCount + 1
            End If
        Next

        Dim SignalsPerYear As Double
        'Number of signals per year
        SignalsPerYear = SignalCount * (365.2425) / (IdxLast - IdxFirst + 1)
        ' This is signals per calendar year. For example, 12 signals over YR 2 gives 6.00.
        SignalsPerYear = SignalCount / YR
        TextBox24.Text = Format(SignalsPerYear, "##0.00")

        Dim Top1 As Double, Bottom1 As Double

        'Calculate annualized ROR'
        Top1 = LastValue : Bottom1 = FirstValue
        ' Each Exit Sub in this part leaves the later text boxes showing values from the previous
        ' run.
        If YR = 0 Or Bottom1 = 0 Then Exit Sub

        Dim Recip As Double
        Recip = 1 / YR

        ARR = Top1 / Bottom1
        ' Annualized return is (Last/First)^(1/YR) - 1. For example, 10000 growing to 16105.10
        ' over YR 5 gives 1.61051^0.2 = 1.10, shown as 10.00. A negative value ratio with a
        ' fractional exponent yields NaN.
        ARR = ARR ^ Recip
        ARR = ARR - 1
        ARR = 100 * ARR
        ' The 00 placeholders force at least two integer digits, so 5.3 shows as 05.30.
        TextBox18.Text = Format(ARR, "###,###,#00.00")

        'Calculate CHIdx yearly ROR'
        Top1 = CHPRX : Bottom1 = FirstValue
        If Bottom1 = 0 Then Exit Sub
        Recip = 1 / YR

        ARR = Top1 / Bottom1
        ARR = ARR ^ Recip
        ARR = ARR - 1
        ARR = 100 * ARR
        TextBox22.Text = Format(ARR, "###,###,#00.00")

        'Calculate investment ROR percent over the time invested
        Top1 = LastValue : Bottom1 = FirstValue
        ' This block reuses YR scaled to the invested share of rows. For example, YR 5 at 80%
        ' invested gives 4. At 0% invested YR becomes 0 and Recip is Infinity, because only
        ' Bottom1 is checked here.
        YR = YR * percentInvested / 100
        TextBox30.Text = Format(YR, "###,###,###,##0.000000")

        If Bottom1 = 0 Then Exit Sub
        Recip = 1 / YR
        ARR = Top1 / Bottom1
        ARR = ARR ^ Recip
        ARR = ARR - 1
        ARR = 100 * ARR
        TextBox12.Text = Format(ARR, "###,###,#00.00")

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Dim idx1, idx2, idx3, idx4, idx5, idx6 As Integer

        'Check to see if Button8 is disabled,  purpose is to eliminate infinite loops
        If DisableButton8 = True Then Exit Sub

        idx1 = ComboBox1.SelectedIndex
        idx2 = ComboBox2.SelectedIndex
        idx3 = ComboBox3.SelectedIndex
        idx4 = 0
        idx5 = ComboBox5.SelectedIndex
        idx6 = ComboBox6.SelectedIndex
        FeaturesTableAdapter.Update(idx1, idx2, idx3, idx4, idx5, idx6, 1, Aorg, Borg, Corg, Dorg, Eorg, Forg)

        ' The stored indexes are re-read after every Update, so the next call passes the values
        ' now in the table.
        Aorg = FeaturesTableAdapter.QueryCombo1IndexInFeaturesTable()
        Borg = FeaturesTableAdapter.QueryCombo2IndexInFeaturesTable()
        Corg = FeaturesTableAdapter.QueryCombo3IndexInFeaturesTable()
        Dorg = FeaturesTableAdapter.QueryCombo4IndexInFeaturesTable()
        Eorg = FeaturesTableAdapter.QueryCombo5IndexInFeaturesTable()
        Forg = FeaturesTableAdapter.QueryCombo6IndexInFeaturesTable()

    End Sub

    ''' <summary>
    ''' Every selection change is written to the Features table at once through Button8.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Call Button8_Click(sender, e)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Call Button8_Click(sender, e)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Set the starting cash on initial date

        'Check for valid input
        If Len(MaskedTextBox2.Text) = 0 Then MessageBox.Show("Input box does not have valid data") : Exit Sub

        'Check data's integrity.
        Dim RequestValue As Double
        Try
            RequestValue = Double.Parse(MaskedTextBox2.Text)
        Catch ex As Exception
            MessageBox.Show("Re-set value must between 100.00 and 10,000,000.00. Alphabetic characters are not permitted.")
            Exit Sub
        End Try

        ' An out-of-range value is replaced with 10000.00 before the message is shown.
        If MaskedTextBox2.Text = "" Or RequestValue < 100 Or RequestValue > 10000000 Then MaskedTextBox2.Text = "10000.00" : MessageBox.Show("Re-set value must between 100.00 and 10,000,000.00. Alphabetic characters are not permitted.") : Exit Sub

        RequestValue = Double.Parse(MaskedTextBox2.Text)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'Bug fix: db does not like dates (had to remove dates with timestamp)
        Dim SyncDate As Date, FirstDate As Date, LastDate As Date
        SyncDate = DateTimePicker1.Value : SyncDate = SyncDate.Date
        FirstDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", 0).Value : FirstDate = FirstDate.Date
        Dim n As Integer
        n = ABTableBindingSource.Count
        LastDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", n - 1).Value : LastDate = LastDate.Date

        If SyncDate < FirstDate Or SyncDate > LastDate Then MessageBox.Show("Date outside database range.") : Exit Sub

        'Check to see if the selected date is in the database
        Dim RowDate As Date, rowFound As Boolean, idx As Integer
        Dim SyncDateRow As Integer
        rowFound = False
        For idx = 0 To n - 1
            'Bug fix: db does not like dates (had to remove dates with timestamp)
            RowDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", idx).Value : RowDate = RowDate.Date

            If SyncDate = RowDate Then rowFound = True : SyncDateRow = idx
        Next

        If rowFound = False Then MessageBox.Show("Date not in database.") : Exit Sub

        ' The settings are saved only after the date has been found in the table.
        My.Settings.DateToSynchronizeBackTestMS = DateTimePicker1.Value

        My.Settings.ValueToSynchronizeBackTestStrMS = MaskedTextBox2.Text

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'Determine if the data is 100% position
        'Otherwise use Newtons method

        'Choose the formula according to the ComboBox settings
        Dim CBoxChoice As Integer

        CBoxChoice = 0
        'The below check is for all buys occurring on same day as all sells
        If ComboBox1.SelectedIndex = 0 And ComboBox2.SelectedIndex = 0 Then CBoxChoice = 1

        'PUT all buy1/sell1 or buy0/sell1 or buy1/sell0 below
        If ComboBox1.SelectedIndex <> 0 Or ComboBox2.SelectedIndex <> 0 Then CBoxChoice = 2

        Select Case CBoxChoice
            Case 1
                'Buy and sell 100% on same date
                MaskedTextBox1.Text = "1000"
                'Start from scratch
                Call Button12_Click(sender, e)
                Call Button2_Click(sender, e)
                Dim value_needed, syncDateValue As Double
                syncDateValue = DataGridView1.Item("Value1DataGridViewTextBoxColumn", SyncDateRow).Value
                'Basis is 1000 at start
                value_needed = (1000) * (RequestValue / syncDateValue)

                ' A zero sync row value makes value_needed Infinity, which this upper bound
                ' rejects. On rejection the grid keeps the 1000-basis run and the cursor is not
                ' reset.
                If value_needed < 1 Or value_needed > 10000000 Then MessageBox.Show("The new starting cash on 11/17/1993 was less than 1.00 or greater than 10,000,000. Adjust your request and try again. (Do not use commas)") : Exit Sub

                MaskedTextBox1.Text = value_needed

                Call Button12_Click(sender, e)
                Call Button2_Click(sender, e)

            Case 2
                Dim NewtonIterations As Integer
                NewtonIterations = 6

                Newton(SyncDateRow, RequestValue, NewtonIterations)
                Refine(SyncDateRow, RequestValue)

                Dim value_needed As Double
                ' After Newton and Refine, row 0's value is taken as the new starting cash and
                ' then saved and reloaded.
                value_needed = DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value
                MaskedTextBox1.Text = value_needed
                My.Settings.ResetInitialCashStrMS = MaskedTextBox1.Text
                Call SaveButton_Click(sender, e)
                Call LoadButton_Click(sender, e)

        End Select

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

End Class
