' Moves daily closing prices for two symbols into a trade-history grid and sizes trades from the
' grid's latest row. UpdateDatabaseFromFiles replays two local CSV histories line by line.
' Button13_Click fetches one delayed quote per symbol and decides from the date gap and weekday
' whether to append it. Button19_Click nudges the last row's prices and submits them again. Each
' of these three fills TextBox2, TextBox3, TextBox33, TextBox32 and DateTimePicker4, then calls
' Button4_Click, so those controls act as its input. Button13_Click and Button19_Click save the
' picker's date first and put it back afterwards. Button23_Click reads the last signal and cash to
' show share counts.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only read in this file: when True, Button13_Click shows a back-test warning at the end of
    ''' any run that is not cut short by cases 1 to 8.
    ''' </summary>
    Private NagOnBackTest As Boolean
    ''' <summary>
    ''' Set True once before UpdateDatabaseFromFiles starts appending, and checked after each
    ''' Button4_Click call in that loop. The loop stops when it reads False, and nothing in this
    ''' file sets it False.
    ''' </summary>
    Private GlobalAppendSuccess As Boolean

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ABTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The handlers look up cells with strings identical to these column field names, so renaming a
    ''' column means changing those strings too.
    ''' </summary>
    Friend WithEvents Date1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NTCloseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NTAdjCloseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JDSUCloseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JDSUAdjCloseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cash1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Signal1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Returns False when a file can't be opened, when the two files differ in line count, or when
    ''' a row has an empty field or mismatched dates. Otherwise it pushes each row through
    ''' Button4_Click, oldest index last.
    ''' </summary>
    Private Function UpdateDatabaseFromFiles() As Boolean
        Const MyNewLine As String = vbLf
        Const MyDelimeter As String = ","

        Dim ACsvReader As System.IO.StreamReader

        Dim ANT As Array

        Dim ArrayANTdate As System.Collections.ArrayList
        Dim ArrayANTAdj As System.Collections.ArrayList
        Dim ArrayANT As System.Collections.ArrayList

        ArrayANTdate = New Collections.ArrayList
        ArrayANTAdj = New Collections.ArrayList
        ArrayANT = New Collections.ArrayList

        Dim AJDSU As Array

        Dim ArrayJDSUdate As System.Collections.ArrayList
        Dim ArrayJDSU As System.Collections.ArrayList
        Dim ArrayJDSUAdj As System.Collections.ArrayList

        ArrayJDSUdate = New Collections.ArrayList
        ArrayJDSU = New Collections.ArrayList
        ArrayJDSUAdj = New Collections.ArrayList

        Dim AfileLines As String
        Dim AfileLinesSplit As Array

        Dim Apath As String
        Dim AmyString As String
        Dim Amyindex As Integer

        Dim AlastIndexANT As Integer
        Dim AindexANT As Integer

        Dim AlastIndexJDSU As Integer

        Dim Temp_Date As String
        Dim Temp_NTClose As String
        Dim Temp_NTAdjClose As String
        Dim Temp_JDSUDate As String
        Dim Temp_JDSUClose As String
        Dim Temp_JDSUAdjClose As String

        Dim Success As Boolean

        Success = True

        ' Load .csv file into cells.
        ' NT first.

        Apath = "C:\dbLongShortSignal\Temp_csv\NT.csv"

        ' If NT.csv can't be opened the method returns before anything is read or appended.
        Try
            ACsvReader = System.IO.File.OpenText(Apath)
        Catch ex As SystemException
            Return False
        End Try

        AfileLines = ACsvReader.ReadToEnd()
        ACsvReader.Close()

        ' The piece after the final line feed is skipped. For example, "h\nr1\nr2\n" splits into 4
        ' pieces, UBound is 3, and the loop keeps h, r1 and r2 at indexes 0 to 2.
        AfileLinesSplit = Split(AfileLines, MyNewLine)
        For Amyindex = 0 To UBound(AfileLinesSplit) - 1
            AmyString = AfileLinesSplit(Amyindex)
            ' Every kept line needs at least seven comma-separated fields, since fields 0, 4 and 6
            ' are read with no length check.
            ANT = Split(AmyString, MyDelimeter)
            ArrayANTdate.Add(ANT(0))
            ArrayANT.Add(ANT(4))
            ArrayANTAdj.Add(ANT(6))
        Next Amyindex

        ' Index of the last kept line, 2 in the example above; it is compared with the JDSU count
        ' below.
        AlastIndexANT = UBound(AfileLinesSplit) - 1

        ' Load .csv file into cells.
        ' JDSU second.

        Apath = "C:\dbLongShortSignal\Temp_csv\JDSU.csv"

        ' The NT data so far is held only in memory, so failing here also leaves the grid
        ' untouched.
        Try
            ACsvReader = System.IO.File.OpenText(Apath)
        Catch ex As SystemException
            Return False
        End Try

        AfileLines = ACsvReader.ReadToEnd()
        ACsvReader.Close()

        AfileLinesSplit = Split(AfileLines, MyNewLine)
        For Amyindex = 0 To UBound(AfileLinesSplit) - 1
            AmyString = AfileLinesSplit(Amyindex)
            AJDSU = Split(AmyString, MyDelimeter)
            ArrayJDSUdate.Add(AJDSU(0))
            ArrayJDSU.Add(AJDSU(4))
            ArrayJDSUAdj.Add(AJDSU(6))
        Next Amyindex

        AlastIndexJDSU = UBound(AfileLinesSplit) - 1
        ' Differing line counts end the method with False before any row is appended.
        If AlastIndexANT <> AlastIndexJDSU Then
            Success = False
        Else
            GlobalAppendSuccess = True
            ' NT is first because it has the trading history.
            For AindexANT = AlastIndexANT To 1 Step -1
                Try
                    Temp_Date = ArrayANTdate.Item(AindexANT)
                    Temp_NTClose = ArrayANT.Item(AindexANT)
                    Temp_NTAdjClose = ArrayANTAdj.Item(AindexANT)
                    Temp_JDSUDate = ArrayJDSUdate.Item(AindexANT)
                    Temp_JDSUClose = ArrayJDSU.Item(AindexANT)
                    Temp_JDSUAdjClose = ArrayJDSUAdj.Item(AindexANT)
                Catch ex As SystemException
                    Success = False
                    GoTo Done
                End Try
                ' A bad row stops the loop, but rows already passed to Button4_Click before it
                ' stay where that call put them.
                If Temp_Date = "" Or Temp_NTClose = "" Or Temp_JDSUDate = "" Or _
                Temp_JDSUClose = "" Or Temp_NTAdjClose = "" Or Temp_JDSUAdjClose = "" Or _
                Temp_Date <> Temp_JDSUDate Then
                    Success = False
                    GoTo Done
                End If
                ' These controls are the input Button4_Click reads for the row being appended.
                TextBox2.Text = Temp_NTClose
                TextBox3.Text = Temp_JDSUClose
                TextBox33.Text = Temp_NTAdjClose
                TextBox32.Text = Temp_JDSUAdjClose
                ' The date text is converted implicitly, so it must parse under the current
                ' culture.
                DateTimePicker4.Value = Temp_Date

                Button4_Click(Nothing, Nothing)
                ' The only early exit driven by Button4_Click; Success is left as it was.
                If GlobalAppendSuccess = False Then
                    GoTo Done
                End If
            Next AindexANT
        End If
Done:

        Return Success
    End Function

    ''' <summary>
    ''' Downloads one delayed quote per symbol to temp files, reads the price and date back, and
    ''' classifies the quote against the last grid date. It appends through Button4_Click only in
    ''' cases 9 and 10, then restores the picker date and calls RidFiles.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        Dim ACsvReader As System.IO.StreamReader

        Dim ANTdelayed As Array
        Dim JDSUdelayed As Array

        Dim ArrayANTdelayed As System.Collections.ArrayList
        Dim ArrayJDSUdelayed As System.Collections.ArrayList

        Dim AfileLines As String

        Dim Apath As String

        Dim HTTPreqReportedSuccess As Boolean

        Dim URL As String
        Dim Delimeter As String

        Dim ANTclose As String
        Dim JDSUclose As String

        Dim ANTdate As String
        Dim JDSUdate As String

        Dim DownloadSuccess_NT As Boolean
        Dim DownloadSuccess_JDSU As Boolean

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Apath = "C:\dbLongShortSignal\Temp_csv\NTdelayed.csv"
        URL = "http://download.finance.yahoo.com/d/quotes.csv?s=NT" & _
        "&f=sl1d1t1c1ohgv&e=.csv"

        DownloadSuccess_NT = True
        DownloadSuccess_JDSU = True

        HTTPreqReportedSuccess = False
        ' Either an exception or a False return from HTTPreq marks that download as failed; the
        ' Finally block covers the False case.
        Try
            If HTTPreq(URL, Apath) Then
                HTTPreqReportedSuccess = True
            End If
        Catch ex As Exception
            DownloadSuccess_NT = False
            HTTPreqReportedSuccess = False
        Finally
            If HTTPreqReportedSuccess = False Then
                DownloadSuccess_NT = False
            End If
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Apath = "C:\dbLongShortSignal\Temp_csv\JDSUdelayed.csv"
        URL = "http://download.finance.yahoo.com/d/quotes.csv?s=JDSU" & _
        "&f=sl1d1t1c1ohgv&e=.csv"

        HTTPreqReportedSuccess = False
        Try
            If HTTPreq(URL, Apath) Then
                HTTPreqReportedSuccess = True
            End If
        Catch ex As Exception
            DownloadSuccess_JDSU = False
            HTTPreqReportedSuccess = False
        Finally
            If HTTPreqReportedSuccess = False Then
                DownloadSuccess_JDSU = False
            End If
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Any failed download stops the handler here with a message, before any temp file is read.
        If DownloadSuccess_NT = False Or DownloadSuccess_JDSU = False Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
            System.Windows.Forms.MessageBox.Show("Unable to reach Yahoo server.")
            Exit Sub
        Else
            DownloadSuccess_NT = True
            DownloadSuccess_JDSU = True
        End If

        ArrayJDSUdelayed = New Collections.ArrayList
        ArrayANTdelayed = New Collections.ArrayList

        Delimeter = ","

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Load NT delayed .csv file into Array;
        Apath = "C:\dbLongShortSignal\Temp_csv\NTdelayed.csv"

        Try
            ACsvReader = System.IO.File.OpenText(Apath)
        Catch ex As SystemException
            DownloadSuccess_NT = False
            Exit Sub
        End Try

        AfileLines = ACsvReader.ReadToEnd()
        ACsvReader.Close()

        ' The whole file is split on commas, so fields 1 and 2 come from the first record: the
        ' price text and the quoted date.
        ANTdelayed = Split(AfileLines, Delimeter)
        ANTclose = ANTdelayed(1)
        ANTdate = ANTdelayed(2)

        ' Load JDSU delayed .csv file into Array;
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Apath = "C:\dbLongShortSignal\Temp_csv\JDSUdelayed.csv"

        Try
            ACsvReader = System.IO.File.OpenText(Apath)
        Catch ex As SystemException
            DownloadSuccess_JDSU = False
            Exit Sub
        End Try

        AfileLines = ACsvReader.ReadToEnd()
        ACsvReader.Close()

        JDSUdelayed = Split(AfileLines, Delimeter)
        JDSUclose = JDSUdelayed(1)
        JDSUdate = JDSUdelayed(2)

        'Download succes or failure is known for each file now.

        'Remaining task:
        ' Check dates, create signal.
        ' Delete temp .csv files.

        Dim NewDateStr As String
        Dim DateLength As Object

        Dim NewPriceDate As Date

        Dim HoldFunctionalDate As Date
        ' Calculate number of trading days missing (if any)
        Dim Num_of_Days_Since_Trade_History_Was_Updated As Long
        Dim MyCase As Integer

        Dim LastTradeHistoryDateNT As DateTime

        Dim LastRow As Integer
        ' The grid must hold at least one row, or index LastRow - 1 is -1 and the lookup throws.
        LastRow = Me.ABTableBindingSource.Count
        LastTradeHistoryDateNT = DataGridView1.Item("Date1DataGridViewTextBoxColumn", LastRow - 1).Value
        ' Do NOT use time values.
        LastTradeHistoryDateNT = LastTradeHistoryDateNT.Date

        ' Strip the quotes around the downloaded date.
        NewDateStr = ANTdate
        ' Drops the first and last characters. A 12-character quoted value keeps its inner 10
        ' characters.
        NewDateStr = Mid(NewDateStr, 2)
        DateLength = Len(NewDateStr)
        NewDateStr = Mid(NewDateStr, 1, DateLength - 1)

        ' Text not in month/day/year form makes ParseExact throw, and nothing in this handler
        ' catches it.
        NewPriceDate = Date.ParseExact(NewDateStr, "M/d/yyyy", Globalization.CultureInfo.InvariantCulture)
        ' Do NOT use time values.
        NewPriceDate = NewPriceDate.Date
        ' Saved so the picker can be put back after cases 9 and 10 move it to the quote date.
        HoldFunctionalDate = DateTimePicker4.Value
        ' Also prevent spurious date changes for other purposes.
        HoldFunctionalDate = HoldFunctionalDate.Date

        ' Criteria for updating:
        MyCase = 0
        Num_of_Days_Since_Trade_History_Was_Updated = 0

        Dim SpareDays As Integer

        SpareDays = 1
        ' Counts calendar days between the two dates. A history ending on a Friday with a Tuesday
        ' quote gives 4.
        Num_of_Days_Since_Trade_History_Was_Updated = DateDiff(DateInterval.DayOfYear, LastTradeHistoryDateNT, NewPriceDate)

        If DownloadSuccess_NT = False Or DownloadSuccess_JDSU = False Then
            MyCase = 1
        End If
        ' With SpareDays at 1, a Monday quote counts as a gap only above 4 days and any other
        ' weekday only above 2. Each test overwrites MyCase, so order matters: the equal-date
        ' tests at the end win over every gap, weekend and download case.
        If Num_of_Days_Since_Trade_History_Was_Updated > 3 + SpareDays And NewPriceDate.DayOfWeek = DayOfWeek.Monday Then
            MyCase = 2
        End If
        If Num_of_Days_Since_Trade_History_Was_Updated > 1 + SpareDays And NewPriceDate.DayOfWeek = DayOfWeek.Tuesday Then
            MyCase = 3
        End If
        If Num_of_Days_Since_Trade_History_Was_Updated > 1 + SpareDays And NewPriceDate.DayOfWeek = DayOfWeek.Wednesday Then
            MyCase = 4
        End If
        If Num_of_Days_Since_Trade_History_Was_Updated > 1 + SpareDays And NewPriceDate.DayOfWeek = DayOfWeek.Thursday Then
            MyCase = 5
        End If
        If Num_of_Days_Since_Trade_History_Was_Updated > 1 + SpareDays And NewPriceDate.DayOfWeek = DayOfWeek.Friday Then
            MyCase = 6
        End If
        If NewPriceDate.DayOfWeek = DayOfWeek.Saturday Then
            MyCase = 7
        End If
        If NewPriceDate.DayOfWeek = DayOfWeek.Sunday Then
            MyCase = 8
        End If
        ' ANTdate and JDSUdate are compared as raw quoted text, while NewPriceDate comes from NT
        ' alone.
        If ANTdate = JDSUdate And LastTradeHistoryDateNT = NewPriceDate Then
            MyCase = 9
        End If
        If ANTdate = JDSUdate And LastTradeHistoryDateNT < NewPriceDate Then
            MyCase = 10
        End If

        ' Worked case: Friday history and a Tuesday quote whose two dates agree set MyCase to 3,
        ' and then 10, so the row is appended. MyCase 0 (dates that differ with no other match)
        ' appends nothing but still falls through to the cleanup below.
        Select Case MyCase
            Case 1 To 8
                ' These cases clean up and leave early, so the back-test warning is not shown.
                Call RidFiles()

                DateTimePicker4.Value = HoldFunctionalDate
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            Case 9
                ' We want to repeat a trading day's ave price if we are getting it .. 
                '       primarily because data is unavailable.
                TextBox2.Text = ANTclose
                TextBox3.Text = JDSUclose
                ' The delayed quote carries one price, so the adjusted-close boxes get the same
                ' close text.
                TextBox33.Text = ANTclose
                TextBox32.Text = JDSUclose
                DateTimePicker4.Value = NewPriceDate
                Call Button4_Click(sender, e)

            Case 10
                TextBox2.Text = ANTclose
                TextBox3.Text = JDSUclose
                TextBox33.Text = ANTclose
                TextBox32.Text = JDSUclose
                DateTimePicker4.Value = NewPriceDate
                Call Button4_Click(sender, e)

        End Select

        ' Restores only the date part saved above, since the time was dropped.
        DateTimePicker4.Value = HoldFunctionalDate
        Call RidFiles()

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' Display a warning that the user is using data before they have performed a back test and click signal recommended button.
        If NagOnBackTest = True Then
            Const StrQ As String = "Signals are not valid until Back Test is run." & vbLf & vbCr & _
            vbCr & "This message will repeat until Back Test is run. "

            System.Windows.Forms.MessageBox.Show(StrQ, "Back Test Signal Warning", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
            MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
        End If
    End Sub

    ''' <summary>
    ''' Shows how many shares of each symbol the last signal implies, and which side to buy and
    ''' which to sell short. It uses half the usable cash per symbol, after the per-order fee, at
    ''' the last close plus the per-share fee.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        ' Any runtime error, such as an empty fee selection or a grid with fewer than two rows,
        ' jumps to Done and ends the handler silently. The output boxes then keep their old
        ' values.
        On Error GoTo Done

        Dim LastSignal As String

        Dim SignalAppSignal As Integer

        Dim CashBegin As Double

        Dim FeePerOrderDouble As Double
        Dim FeePerOrderStr As String
        Dim CashStr As String
        Dim CashDouble As Double

        Dim FeePerShareDouble As Double
        Dim FeePerShareStr As String

        Dim TempPriceOfNTShareDouble As Double
        Dim TempPriceOfJDSUShareDouble As Double
        Dim CostOfNTShare As Object
        Dim CostOfJDSUShare As Object

        Dim JDSUSharesToTrade As Double
        Dim NTSharesToTrade As Double

        Dim LastRow As Integer

        LastRow = Me.ABTableBindingSource.Count
        LastSignal = DataGridView1.Item("Signal1DataGridViewTextBoxColumn", LastRow - 1).Value

        ' The selected fee text converts to Double implicitly, so it must parse under the current
        ' culture.
        FeePerOrderStr = ComboBox5.SelectedItem
        FeePerOrderDouble = FeePerOrderStr

        FeePerShareStr = ComboBox6.SelectedItem
        FeePerShareDouble = FeePerShareStr

        Dim InvestCash As Object

        Dim CashBase As Double
        CashBegin = 0

        ' ABtable should be the Trade History Table (ideally)
        CashStr = DataGridView1.Item("Cash1DataGridViewTextBoxColumn", LastRow - 2).Value
        ' Both hold the cash from the row before the last one, so the Case 1, 2 and 3 branches
        ' below all start from the same amount.
        CashDouble = CashStr
        CashBase = CashStr

        CashStr = DataGridView1.Item("Cash1DataGridViewTextBoxColumn", LastRow - 1).Value

        SignalAppSignal = 0
        ' The matches are exact, spacing included; any other signal text leaves 0 and yields zero
        ' shares.
        If LastSignal = "Buy Ratio: Open" Then SignalAppSignal = 1
        If LastSignal = "Sell Ratio:Open" Then SignalAppSignal = 2
        If LastSignal = "100% Cash" Then SignalAppSignal = 3

        Select Case SignalAppSignal
            Case 0
                'Do_Nothing
                CashBegin = 0
            Case 1
                CashBegin = CashDouble
            Case 2
                CashBegin = CashDouble
            Case 3
                CashBegin = CashBase
        End Select

        ' If cash is below the order fee this goes negative, which the clamp below turns into zero
        ' shares.
        InvestCash = CashBegin - FeePerOrderDouble

        Dim today_NTclose As String
        Dim today_JDSUclose As String
        today_NTclose = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        today_JDSUclose = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value

        TempPriceOfNTShareDouble = today_NTclose
        TempPriceOfJDSUShareDouble = today_JDSUclose
        CostOfNTShare = TempPriceOfNTShareDouble + FeePerShareDouble
        CostOfJDSUShare = TempPriceOfJDSUShareDouble + FeePerShareDouble

        SignalAppSignal = 0
        If LastSignal = "Buy Ratio: Open" Then SignalAppSignal = 1
        If LastSignal = "Sell Ratio:Open" Then SignalAppSignal = 2
        If LastSignal = "100% Cash" Then SignalAppSignal = 3

        Select Case SignalAppSignal
            Case 0
                'Do_Nothing
                NTSharesToTrade = 0
                JDSUSharesToTrade = 0
            Case 1, 2, 3
                ' Example: cash 10000, order fee 10 and per-share fee 0.01 give InvestCash 9990.
                ' An NT close of 2.49 gives 4995 / 2.50 = 1998 shares, and a JDSU close of 4.99
                ' gives 4995 / 5.00 = 999.
                NTSharesToTrade = (0.5 * InvestCash) / (CostOfNTShare)
                JDSUSharesToTrade = (0.5 * InvestCash) / (CostOfJDSUShare)
        End Select

        ' Stops negative cash from showing negative share counts.
        If NTSharesToTrade < 0 Then NTSharesToTrade = 0
        If JDSUSharesToTrade < 0 Then JDSUSharesToTrade = 0

        ' Generate Sell Short Text for Number_of_units
        SignalAppSignal = 0
        If LastSignal = "Buy Ratio: Open" Then SignalAppSignal = 1
        If LastSignal = "Sell Ratio:Open" Then SignalAppSignal = 2

        ' "100% Cash" is not mapped here, so the direction boxes are hidden while the share counts
        ' computed above are still shown.
        Select Case SignalAppSignal
            Case 0
                'Do_Nothing
                TextBox35.Text = " "
                TextBox34.Text = " "
                TextBox35.Visible = False
                TextBox34.Visible = False
            Case 1
                TextBox35.Text = "Buy"
                TextBox34.Text = "Sell Short"
                TextBox35.Visible = True
                TextBox34.Visible = True
            Case 2
                'Do_Sell_Short
                TextBox35.Text = "Sell Short"
                TextBox34.Text = "Buy"
                TextBox35.Visible = True
                TextBox34.Visible = True

        End Select

        ' One decimal place with group separators; 1998 shows as "1,998.0".
        TextBox27.Text = Format(NTSharesToTrade, "###,###,###,###,##0.0")
        TextBox28.Text = Format(JDSUSharesToTrade, "###,###,###,###,##0.0")
        Exit Sub

' Both the error path and nothing else end here, since the normal path exits just above.
Done:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Resubmits the last grid row through Button4_Click with NT's close and adjusted close raised
    ''' by 0.01 and JDSU's left as they were. It writes the new values into the grid and the entry
    ''' boxes first, then puts the picker's saved date and time back.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        Const delta As Double = 0.01

        Dim ADate As Date
        Dim HoldFunctionalDate As Date

        Dim Today_NTClose As String
        Dim Prices_NTClose As Double
        Dim Today_NTAdjClose As String
        Dim Prices_NTAdjClose As Double
        Dim Today_JDSUClose As String
        Dim Prices_JDSUClose As Double
        Dim Today_JDSUAdjClose As String
        Dim Prices_JDSUAdjClose As Double

        Dim LastSpace As Integer
        Dim DateText As String
        Dim IsSpace As Boolean

        Dim LastRow As Integer
        LastRow = Me.ABTableBindingSource.Count
        ' Preserve day and time information.
        HoldFunctionalDate = DateTimePicker4.Value
        ' Needs at least one grid row, as LastRow - 1 is the row index.
        ADate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", LastRow - 1).Value
        ' Do NOT use time values.
        ADate = ADate.Date
        DateText = ADate.ToString
        LastSpace = 0

        ' Finds the last space among the first 15 characters of the date text. The text is then
        ' cut just before it, which drops the time part. If those 15 characters hold no space,
        ' LastSpace stays 0 and nothing is kept.
        IsSpace = Mid(DateText, 1, 1) = " "
        If IsSpace = True Then LastSpace = 0
        IsSpace = Mid(DateText, 2, 1) = " "
        If IsSpace = True Then LastSpace = 1
        IsSpace = Mid(DateText, 3, 1) = " "
        If IsSpace = True Then LastSpace = 2
        IsSpace = Mid(DateText, 4, 1) = " "
        If IsSpace = True Then LastSpace = 3
        IsSpace = Mid(DateText, 5, 1) = " "
        If IsSpace = True Then LastSpace = 4
        IsSpace = Mid(DateText, 6, 1) = " "
        If IsSpace = True Then LastSpace = 5
        IsSpace = Mid(DateText, 7, 1) = " "
        If IsSpace = True Then LastSpace = 6
        IsSpace = Mid(DateText, 8, 1) = " "
        If IsSpace = True Then LastSpace = 7
        IsSpace = Mid(DateText, 9, 1) = " "
        If IsSpace = True Then LastSpace = 8
        IsSpace = Mid(DateText, 10, 1) = " "
        If IsSpace = True Then LastSpace = 9
        IsSpace = Mid(DateText, 11, 1) = " "
        If IsSpace = True Then LastSpace = 10
        IsSpace = Mid(DateText, 12, 1) = " "
        If IsSpace = True Then LastSpace = 11
        IsSpace = Mid(DateText, 13, 1) = " "
        If IsSpace = True Then LastSpace = 12
        IsSpace = Mid(DateText, 14, 1) = " "
        If IsSpace = True Then LastSpace = 13
        IsSpace = Mid(DateText, 15, 1) = " "
        If IsSpace = True Then LastSpace = 14

        ' Example: if the first space is the 9th character, LastSpace is 8 and the first 8
        ' characters, the date alone, are kept.
        DateText = Mid(DateText, 1, LastSpace)

        ' Converted implicitly, so the cut text must parse as a date under the current culture.
        DateTimePicker4.Value = DateText

        Today_NTClose = " "
        Today_JDSUClose = " "
        Today_NTAdjClose = " "
        Today_JDSUAdjClose = " "

        Today_NTClose = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_NTAdjClose = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_JDSUClose = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_JDSUAdjClose = DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value

        Prices_NTClose = Today_NTClose
        Prices_NTAdjClose = Today_NTAdjClose
        Prices_JDSUClose = Today_JDSUClose
        Prices_JDSUAdjClose = Today_JDSUAdjClose

        ' Only the NT values are nudged; the JDSU prices are written back unchanged.
        Prices_NTClose = Prices_NTClose + delta
        Prices_NTAdjClose = Prices_NTAdjClose + delta
        ' Str always uses a period as the decimal mark and puts a leading space before positive
        ' numbers, so 2.5 becomes " 2.5".
        Today_NTClose = Str(Prices_NTClose)
        Today_NTAdjClose = Str(Prices_NTAdjClose)
        Today_JDSUClose = Str(Prices_JDSUClose)
        Today_JDSUAdjClose = Str(Prices_JDSUAdjClose)

        'Simulate user entry. 1/3
        DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_NTClose
        ' The grid receives the Double values, while the text boxes below receive the Str text.
        DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_NTAdjClose

        DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_JDSUClose
        DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_JDSUAdjClose

        'Simulate user entry. 2/3
        TextBox2.Text = Today_NTClose
        TextBox3.Text = Today_JDSUClose
        TextBox33.Text = Today_NTAdjClose
        TextBox32.Text = Today_JDSUAdjClose

        'Simulate user entry. 3/3
        Call Button4_Click(sender, e)

        ' Restores the full value saved at the start, time included, undoing the date-only value
        ' set above.
        DateTimePicker4.Value = HoldFunctionalDate

    End Sub
End Class
