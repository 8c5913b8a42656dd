Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies a stock-split adjustment to the rows before a chosen date. It finds the grid row
    ''' whose date equals the date in DateTimePicker3, then, for every row before it, multiplies the
    ''' adjusted close by the multiplier and divides the adjustment factor by it. This is done for
    ''' the NT columns when RadioButton4 is checked and for the JDSU columns when RadioButton3 is
    ''' checked, or for both if both are checked.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Dim i, RowsInDataBase As Integer
        Dim SplitDate, DBDate, FirstDBDate, LastDBDate As Date
        Dim InSampleIndex As Integer
        Dim DateInDataBase As Boolean
        Dim Multiplier As Double
        Dim Temp As Double

        ' The time part is dropped so that comparisons with the grid dates depend only on the
        ' calendar day.
        SplitDate = DateTimePicker3.Value
        SplitDate = SplitDate.Date
        ' The range check takes row 0 as the earliest date and the last bound row as the latest,
        ' so it relies on the table being in ascending date order.
        FirstDBDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", 0).Value
        FirstDBDate = FirstDBDate.Date
        RowsInDataBase = ABTableBindingSource.Count
        LastDBDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", RowsInDataBase - 1).Value
        LastDBDate = LastDBDate.Date

        If SplitDate < FirstDBDate Or SplitDate > LastDBDate Then
            MessageBox.Show("Date outside database range.")
            Exit Sub
        End If

        DateInDataBase = False
        ' The loop does not exit on a match, so if a date appears twice, the last matching row is
        ' used.
        For i = 0 To RowsInDataBase - 1
            DBDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", i).Value
            DBDate = DBDate.Date
            If SplitDate = DBDate Then
                DateInDataBase = True
                InSampleIndex = i  'i is the row in the database table.
            End If
        Next

        If DateInDataBase = False Then
            MessageBox.Show("Date not in database.")
            Exit Sub
        End If

        ' Only rows strictly before the split date are adjusted. If the split date is in row 0,
        ' this becomes -1 and both loops below run zero times.
        InSampleIndex = InSampleIndex - 1  'Changes it to enter price 1 day prior to entry date.

        ' An empty box and non-numeric text are rejected before the string is converted to a
        ' Double.
        If TextBox7.Text = "" Then
            MessageBox.Show("Multiplier is empty")
            Exit Sub
        ElseIf Not IsNumeric(TextBox7.Text) Then
            MessageBox.Show("Multiplier must be a positive number")
            Exit Sub
        Else
            Multiplier = TextBox7.Text
        End If

        ' A zero multiplier would divide the factor by zero, and a negative one would flip the
        ' sign of the prices, so both are refused.
        If Multiplier <= 0 Then
            MessageBox.Show("Multiplier must be a positive number")
            Exit Sub
        End If

        Temp = 0
        ' The two radio-button checks are independent Ifs rather than an ElseIf chain.
        If RadioButton4.Checked = True Then

            ' Worked example: with a multiplier of 0.5, a row closing at 40 with factor 1 becomes
            ' close 20 and factor 2. The product close × factor stays 40 for each adjusted row.
            For i = 0 To InSampleIndex
                Temp = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", i).Value
                Temp = Temp * Multiplier
                ' The result is written back to the cell as a string.
                DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", i).Value = CStr(Temp)

                Temp = DataGridView1.Item("NTAdjFactorDataGridViewTextBoxColumn", i).Value
                Temp = Temp / Multiplier
                DataGridView1.Item("NTAdjFactorDataGridViewTextBoxColumn", i).Value = CStr(Temp)
            Next i
        End If

        If RadioButton3.Checked = True Then

            For i = 0 To InSampleIndex
                Temp = DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", i).Value
                Temp = Temp * Multiplier
                DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", i).Value = CStr(Temp)

                Temp = DataGridView1.Item("JDSUAdjFactorDataGridViewTextBoxColumn", i).Value
                Temp = Temp / Multiplier
                DataGridView1.Item("JDSUAdjFactorDataGridViewTextBoxColumn", i).Value = CStr(Temp)
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Resets the back-test columns and seeds the starting cash. Every row gets zero NT shares,
    ''' zero DSU shares, zero cash, zero value and the "100% Cash" signal. Row 0 then receives the
    ''' validated initial cash, and the database is saved and reloaded.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        ' The raw text is stored before validation. Every path below then overwrites it with
        ' either the fallback value or the normalised value.
        My.Settings.ResetInitialCashStrMS = MaskedTextBox1.Text

        Dim i, j As Integer
        Dim InitialCash As Double

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Edit mode is switched to programmatic for the bulk writes. Each exit path restores
        ' EditOnKeystrokeOrF2 and calls EndEdit.
        DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
        DataGridView1.BeginEdit(True)

        ' i runs from 1 to Count, so j is the zero-based row index.
        For i = 1 To ABTableBindingSource.Count
            j = i - 1
            DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", j).Value = 0.0
            DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", j).Value = 0.0
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", j).Value = 0.0
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", j).Value = 0.0
            DataGridView1.Item("Signal1DataGridViewTextBoxColumn", j).Value = "100% Cash"
        Next i

        InitialCash = 10000
        ' The three rejection branches are identical. Each puts 10000 into the text box, into the
        ' row 0 cash and value cells, and into the setting, then exits without recolouring, saving
        ' or reloading.
        If Len(MaskedTextBox1.Text) = 0 Then
            MessageBox.Show("Initial cash must be between 0.01 and 1,000,000.00. Alphabetic characters are not permitted.")
            MaskedTextBox1.Text = "10000.00"
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = "10000"
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = "10000"
            My.Settings.ResetInitialCashStrMS = "10000"
            DataGridView1.EndEdit()
            DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            Exit Sub
        End If
        Try
            ' Double.Parse throws on text it cannot read as a number, which sends control to the
            ' same fallback.
            InitialCash = Double.Parse(MaskedTextBox1.Text)
        Catch ex As Exception
            MessageBox.Show("Initial cash must be between 0.01 and 1,000,000.00. Alphabetic characters are not permitted.")
            MaskedTextBox1.Text = "10000.00"
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = "10000"
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = "10000"
            My.Settings.ResetInitialCashStrMS = "10000"
            DataGridView1.EndEdit()
            DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            Exit Sub
        End Try
        ' Accepted range is 0.01 through 1,000,000. For example, 0.001 or 2000000 falls back to
        ' 10000.
        If MaskedTextBox1.Text = "" Or InitialCash < 0.01 Or InitialCash > 1000000 Then
            MessageBox.Show("Initial cash must be between 0.01 and 1,000,000.00. Alphabetic characters are not permitted.")
            MaskedTextBox1.Text = "10000.00"
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = "10000"
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = "10000"
            My.Settings.ResetInitialCashStrMS = "10000"
            DataGridView1.EndEdit()
            DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            Exit Sub
        End If
        InitialCash = Double.Parse(MaskedTextBox1.Text)
        If InitialCash <= 0 Then InitialCash = 10000
        If InitialCash > 1000000 Then InitialCash = 1000000
        ' CStr normalises the displayed text. For example, "2500.50" is shown again as "2500.5",
        ' and that form is saved to settings.
        MaskedTextBox1.Text = CStr(InitialCash)
        My.Settings.ResetInitialCashStrMS = MaskedTextBox1.Text

        DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = InitialCash
        DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = InitialCash

        DataGridView1.EndEdit()
        DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2

        ' The steps run in order: recolour, then save the edited grid, then reload it, so the
        ' displayed rows reflect what was stored.
        LoadDataBaseColors()

        SaveButton_Click(sender, e)
        LoadButton_Click(sender, e)

        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the multiplier box with the ratio of TextBox8 to TextBox9. For example, 60 and 20 give
    ''' 3. Under On Error Resume Next, a failed parse leaves the variable at 0, so the positive
    ''' check exits and TextBox7 is left unchanged.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        On Error Resume Next

        Dim a As Double
        Dim b As Double

        a = Double.Parse(TextBox8.Text)
        b = Double.Parse(TextBox9.Text)
        If a <= 0 Or b <= 0 Then
            On Error GoTo 0
            Exit Sub
        End If
        TextBox7.Text = a / b
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same ratio calculation as Button15_Click, but using TextBox6 divided by TextBox5.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        On Error Resume Next

        Dim a As Double
        Dim b As Double

        a = Double.Parse(TextBox6.Text)
        b = Double.Parse(TextBox5.Text)
        If a <= 0 Or b <= 0 Then
            On Error GoTo 0
            Exit Sub
        End If
        TextBox7.Text = a / b
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds a 14-digit string from the current time, in this order: 3 millisecond digits, 1 year
    ''' digit, then 2 digits each for hour, day, second, month and minute. That makes 3 + 1 + 5 × 2
    ''' = 14 characters.
    ''' </summary>
    Private Function CreateNowStringOf14NumericChrs() As String

        Dim a, b, c, d, e, f, g As String
        Dim gDate As Date = Now
        Dim h As Integer
        Dim DayInt, MonthInt, HourInt, MinuteInt, SecondInt, MsInt As Integer
        h = gDate.Year()
        DayInt = gDate.Day()
        MonthInt = gDate.Month()
        HourInt = gDate.Hour()
        MinuteInt = gDate.Minute()
        SecondInt = gDate.Second()
        MsInt = gDate.Millisecond()
        a = Format(h, "0000")
        ' The year is padded to four digits, and only its last digit is kept.
        a = Mid(a, 4, 1)
        c = Format(MonthInt, "00")
        b = Format(DayInt, "00")
        d = Format(HourInt, "00")
        e = Format(MinuteInt, "00")
        f = Format(SecondInt, "00")
        g = Format(MsInt, "000")
        CreateNowStringOf14NumericChrs = g & a & d & b & f & c & e
    End Function

    ''' <summary>
    ''' Maps each digit of the first 14 characters to a letter using a fixed ten-letter table. Mid
    ''' returns an empty string past the end, and characters that are not digits add nothing, so a
    ''' short or non-digit input yields fewer than 14 letters.
    ''' </summary>
    Private Function Change14NumericsTo14Alphas(ByVal String14Alphas As String) As String
        Dim S14A, Digit As String
        S14A = ""
        For i = 1 To 14
            Digit = Mid(String14Alphas, i, 1)
            If Digit = "0" Then S14A = S14A & "M"
            If Digit = "1" Then S14A = S14A & "D"
            If Digit = "2" Then S14A = S14A & "H"
            If Digit = "3" Then S14A = S14A & "T"
            If Digit = "4" Then S14A = S14A & "J"
            If Digit = "5" Then S14A = S14A & "E"
            If Digit = "6" Then S14A = S14A & "K"
            If Digit = "7" Then S14A = S14A & "A"
            If Digit = "8" Then S14A = S14A & "P"
            If Digit = "9" Then S14A = S14A & "L"
        Next
        Change14NumericsTo14Alphas = S14A
    End Function

    ''' <summary>
    ''' Derives the 14-letter password for a 14-letter computer ID. The ID is converted to digits
    ''' and split into two 7-digit halves. Each half is turned into a 7-digit number through Rnd,
    ''' and the joined 14 digits are mapped back to letters.
    ''' </summary>
    Private Function Make14ChrAlphaPasswordFrom14ChrAlphaComputerID(ByVal ComputerIDAs14AlphaStr As String) As String
        Dim CID, FirstPart, SecondPart, NumericPwdStr, AlphaPwdStr As String
        Dim SingleA, SingleB As Single
        Dim IntA, IntB As Integer
        CID = Change14AlphasTo14Numerics(ComputerIDAs14AlphaStr)
        ' A wrong length after conversion means the ID had characters outside the letter table or
        ' was not 14 long. In that case a fixed string of 14 'A' characters is returned instead.
        If Len(CID) <> 14 Then
            Make14ChrAlphaPasswordFrom14ChrAlphaComputerID = "AAAAAAAAAAAAAA"
            Exit Function
        End If
        FirstPart = Mid(CID, 1, 7)
        SecondPart = Mid(CID, 8, 7)
        SingleA = CType(FirstPart, Single)
        SingleB = CType(SecondPart, Single)
        ' Calling Rnd with a negative argument reseeds it from that value, so the same half always
        ' yields the same number in [0, 1). Scaling by 10,000,000 and truncating gives 0 to
        ' 9,999,999, which the Format below pads to exactly 7 digits.
        SingleA = 10000000 * Rnd(-SingleA)
        SingleB = 10000000 * Rnd(-SingleB)
        IntA = CInt(Int(SingleA))
        IntB = CInt(Int(SingleB))
        FirstPart = CStr(Format(IntA, "0000000"))
        SecondPart = CStr(Format(IntB, "0000000"))
        NumericPwdStr = FirstPart & SecondPart
        AlphaPwdStr = Change14NumericsTo14Alphas(NumericPwdStr)
        Make14ChrAlphaPasswordFrom14ChrAlphaComputerID = AlphaPwdStr
    End Function

    ''' <summary>
    ''' Inverse of Change14NumericsTo14Alphas using the same table. Letters outside the table are
    ''' dropped, which callers detect through the resulting length.
    ''' </summary>
    Private Function Change14AlphasTo14Numerics(ByVal String14Numerics As String) As String
        Dim S14N, Digit As String
        S14N = ""
        For i = 1 To 14
            Digit = Mid(String14Numerics, i, 1)
            If Digit = "M" Then S14N = S14N & "0"
            If Digit = "D" Then S14N = S14N & "1"
            If Digit = "H" Then S14N = S14N & "2"
            If Digit = "T" Then S14N = S14N & "3"
            If Digit = "J" Then S14N = S14N & "4"
            If Digit = "E" Then S14N = S14N & "5"
            If Digit = "K" Then S14N = S14N & "6"
            If Digit = "A" Then S14N = S14N & "7"
            If Digit = "P" Then S14N = S14N & "8"
            If Digit = "L" Then S14N = S14N & "9"
        Next
        Change14AlphasTo14Numerics = S14N
    End Function

    ''' <summary>
    ''' Copies the computer ID to the clipboard. The clipboard is cleared first, so an empty box
    ''' leaves the clipboard empty.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Clipboard.Clear()
        If TextBox13.Text <> "" Then Clipboard.SetText(TextBox13.Text)
    End Sub

    ''' <summary>
    ''' Accepts a password pasted from the clipboard. Three special clipboard values clear the
    ''' stored settings and end the program. Otherwise the text must be 14 table letters equal to
    ''' the password derived from the ID in TextBox13; if so, the program is enabled and its numeric
    ''' form is saved.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim WC, PwdStr14AChr, PasswordStr14AChr, ClipBoardText As String
        Dim TempInt, AppInt As Integer

        If Clipboard.ContainsText() = False Then
            MessageBox.Show("Clipboard does not contain a valid password")
            Exit Sub
        End If

        ' AppInt starts at 0, so clipboard text that matches none of the three codes skips the
        ' Select below.
        If Clipboard.GetText() = "<PROGRAM_DISABLE_CODE>" Then AppInt = 1
        If Clipboard.GetText() = "<DATABASE_DISABLE_CODE>" Then AppInt = 2
        If Clipboard.GetText() = "<BOTH_DISABLE_CODE>" Then AppInt = 3

        Select Case AppInt
            Case 1
                My.Settings.Numeric14ChrPWDstr = ""
                ' Settings are saved before End, because End terminates the process at once.
                My.Settings.Save()
                End
            Case 2
                My.Settings.CID14NumericStr = ""
                My.Settings.Save()
                End
            Case 3
                My.Settings.Numeric14ChrPWDstr = ""
                My.Settings.CID14NumericStr = ""
                My.Settings.Save()
                End
        End Select

        ClipBoardText = Clipboard.GetText
        ' The format check rejects anything that is not 14 table letters before the password is
        ' recomputed.
        If QualifyAlphaStr14(ClipBoardText) = False Then
            MessageBox.Show("Clipboard does not contain a valid password")
            Exit Sub
        End If

        WC = TextBox13.Text
        PasswordStr14AChr = Make14ChrAlphaPasswordFrom14ChrAlphaComputerID(WC)
        If PasswordStr14AChr = ClipBoardText Then
            TextBox14.Text = PasswordStr14AChr
            GlobalProgramEnabled = True
            TextBox14.BackColor = Color.LightGreen
            TempInt = 1
            Select Case TempInt
                Case 1
                    ' The password is stored in digit form. Change14NumericsTo14Alphas turns it
                    ' back into the letter form.
                    PwdStr14AChr = Change14AlphasTo14Numerics(PasswordStr14AChr)
                    My.Settings.Numeric14ChrPWDstr = PwdStr14AChr
                    My.Settings.Save()
                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
                    MessageBox.Show("Valid Password accepted.  Thank you.")
                Case 2
                    PwdStr14AChr = Change14AlphasTo14Numerics(PasswordStr14AChr)
                    SaveSetting("ADOdb", "ADOConnect", "ADOparameters", PwdStr14AChr)
                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
                    MessageBox.Show("Valid Password accepted.  Thank you.")
            End Select
            ' The program buttons are enabled only on a successful match.
            ButtonsEnabled(True)
        Else
            MessageBox.Show("Clipboard does not contain a valid password")
        End If

    End Sub

    ''' <summary>
    ''' Returns True only for exactly 14 characters, all drawn from the ten-letter table. For
    ''' example, "MDHTJEKAPLMDHT" passes, while any 13-character string or one containing "B"
    ''' returns the initial False.
    ''' </summary>
    Private Function QualifyAlphaStr14(ByVal StrOf14Chr As String) As Boolean
        Dim CID, Digit As String
        Dim i As Integer
        QualifyAlphaStr14 = False
        If Len(StrOf14Chr) <> 14 Then Exit Function
        CID = StrOf14Chr
        For i = 1 To 14
            Digit = Mid(CID, i, 1)
            If Digit <> "M" And Digit <> "D" And Digit <> "H" And Digit <> "T" And Digit <> "J" And Digit <> "E" And Digit <> "K" And Digit <> "A" And Digit <> "P" And Digit <> "L" Then Exit Function
        Next
        QualifyAlphaStr14 = True
    End Function

    ''' <summary>
    ''' Digit counterpart of QualifyAlphaStr14: it returns True only for exactly 14 characters, each
    ''' from 0 to 9.
    ''' </summary>
    Private Function QualifyNumericStr14(ByVal StrOf14Chr As String) As Boolean
        Dim CID, Digit As String
        Dim i As Integer
        QualifyNumericStr14 = False
        If Len(StrOf14Chr) <> 14 Then Exit Function
        CID = StrOf14Chr
        For i = 1 To 14
            Digit = Mid(CID, i, 1)
            If Digit <> "0" And Digit <> "1" And Digit <> "2" And Digit <> "3" And Digit <> "4" And Digit <> "5" And Digit <> "6" And Digit <> "7" And Digit <> "8" And Digit <> "9" Then Exit Function
        Next
        QualifyNumericStr14 = True
    End Function

    ''' <summary>
    ''' Downloads a CSV to a fixed temp path through HTTPreq. "NT" goes to NT.csv, and any other
    ''' symbol goes to JDSU.csv. The result is True only when HTTPreq returns True without throwing.
    ''' </summary>
    Private Function DownloadStockCSV(ByVal URLstr As String, ByVal Symbol As String) As Boolean
        Dim SavePathName As String
        Dim Success, WriteSuccess As Boolean

        If Symbol = "NT" Then
            SavePathName = "C:\dbLongShortSignal\Temp_csv\NT.csv"
        Else
            SavePathName = "C:\dbLongShortSignal\Temp_csv\JDSU.csv"
        End If

        WriteSuccess = True
        DownloadStockCSV = False

        Try
            Success = HTTPreq(URLstr, SavePathName)
            If Success Then
                DownloadStockCSV = True
                WriteSuccess = True
            End If
        Catch ex As Exception
            DownloadStockCSV = False
            WriteSuccess = False
            MessageBox.Show("Unable to reach Yahoo database.")
        Finally
            ' Whenever the result is False, the Finally block forces WriteSuccess to False, so the
            ' final assignment mirrors the download result. For example, HTTPreq returning False
            ' gives False.
            If DownloadStockCSV = False Then WriteSuccess = False
        End Try

        DownloadStockCSV = WriteSuccess
    End Function

    ''' <summary>
    ''' Updates the database from downloaded quotes. Old temp files are cleared, both URLs are
    ''' built, and both CSVs are downloaded; if either download fails, nothing is imported. The
    ''' files are then imported and cleared again, Button13_Click runs, and a warning may follow.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        RidFiles()

        Dim SuccessNT, SuccessJDSU As Boolean
        Dim NTstr, JDSUstr As String

        NTstr = DownloadStr("NT")
        JDSUstr = DownloadStr("JDSU")

        ' DownloadStr returns "bad" when the range to download would start after its end date. In
        ' that case nothing is downloaded.
        If NTstr = "bad" Or JDSUstr = "bad" Then
            Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        SuccessNT = DownloadStockCSV(NTstr, "NT")
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        SuccessJDSU = DownloadStockCSV(JDSUstr, "JDSU")

        If SuccessNT = False Or SuccessJDSU = False Then
            ' Any file written by the download that succeeded is removed, so a one-sided update is
            ' not imported.
            RidFiles()
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show("Download from Yahoo historical quotes is not available")
            Exit Sub
        End If


        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


        ' The import runs only when both CSV files were written.
        UpdateDatabaseFromFiles()


        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        RidFiles()

        Button13_Click(sender, e)

        Dim Msg As String

        Cursor.Current = System.Windows.Forms.Cursors.Default

        ' The warning repeats on each update while NagOnBackTest is True.
        If NagOnBackTest = True Then
            Msg = "Signals are not valid until Back Test is run." _
       & Chr(10) & Chr(13) & Chr(13) & "This message will repeat until Back Test is run. "

            MessageBox.Show(Msg, "Back Test Signal Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
        End If

    End Sub

    ''' <summary>
    ''' Builds the quote-download URL. The range runs from the weekday after the date in the
    ''' second-to-last grid row up to today, with today moved back to Friday if it falls on a
    ''' weekend. Months are written zero-based, so March is sent as "2".
    ''' </summary>
    Private Function DownloadStr(ByVal StockSymbol As String) As String

        Dim StrDayStartBack, StrYearStartBack, StrMonthStartBack, StrDayEndBack, StrMonthEndBack As String
        Dim StrYearEndBack As String
        Dim ii As Integer
        Dim DBDate, BackDate As Date
        Dim NextDayAdjust, LagAdjust As Double

        BackDate = Now.Date()

        LagAdjust = 0
        NextDayAdjust = 0

        ' Saturday moves back one day and Sunday moves back two, landing on Friday.
        If BackDate.DayOfWeek = DayOfWeek.Saturday Then NextDayAdjust = 1
        If BackDate.DayOfWeek = DayOfWeek.Sunday Then NextDayAdjust = 2
        BackDate = BackDate.AddDays(-NextDayAdjust)

        ii = DataGridView1.Rows.Count()
        LagAdjust = 0
        NextDayAdjust = 0
        DBDate = CDate(DataGridView1.Item("Date1DataGridViewTextBoxColumn", ii - 2).Value)
        DBDate = DBDate.Date
        DBDate = DBDate.AddDays(1)
        ' The day after the last stored date is moved forward to Monday if it lands on a weekend.
        ' For example, a last stored Friday gives Saturday, and adding 2 gives Monday.
        If DBDate.DayOfWeek = DayOfWeek.Saturday Then LagAdjust = 2
        If DBDate.DayOfWeek = DayOfWeek.Sunday Then LagAdjust = 1
        DBDate = DBDate.AddDays(LagAdjust)

        ' Worked example: the last stored day is Friday and today is Sunday. The start becomes
        ' Monday and the end becomes Friday; because Monday is later, "bad" is returned.
        If DBDate > BackDate Then Return "bad"

        StrMonthEndBack = CStr(BackDate.Month - 1)
        StrDayEndBack = CStr(BackDate.Day)
        StrYearEndBack = CStr(BackDate.Year)

        StrMonthStartBack = CStr(DBDate.Month - 1)
        StrDayStartBack = CStr(DBDate.Day)
        StrYearStartBack = CStr(DBDate.Year)

        DownloadStr = "http://ichart.finance.yahoo.com/table.csv?s=" & StockSymbol _
            & "&d=" & StrMonthEndBack & "&e=" & StrDayEndBack & "&f=" & StrYearEndBack _
            & "&g=d&a=" & StrMonthStartBack & "&b=" & StrDayStartBack & "&c=" &
            StrYearStartBack & "&ignore=.csv"

    End Function

    ''' <summary>
    ''' Deletes the NT and JDSU temp CSVs and their "delayed" variants when they exist, so that each
    ''' download and import starts from an empty temp folder.
    ''' </summary>
    Private Function RidFiles() As Boolean
        Dim FilePathName As String

        FilePathName = "C:\dbLongShortSignal\Temp_csv\NT.csv"
        If System.IO.File.Exists(FilePathName) = True Then
            System.IO.File.Delete(FilePathName)
        End If
        FilePathName = "C:\dbLongShortSignal\Temp_csv\JDSU.csv"
        If System.IO.File.Exists(FilePathName) = True Then
            System.IO.File.Delete(FilePathName)
        End If
        FilePathName = "C:\dbLongShortSignal\Temp_csv\NTdelayed.csv"
        If System.IO.File.Exists(FilePathName) = True Then
            System.IO.File.Delete(FilePathName)
        End If


        FilePathName = "C:\dbLongShortSignal\Temp_csv\JDSUdelayed.csv"
        If System.IO.File.Exists(FilePathName) = True Then
            System.IO.File.Delete(FilePathName)
        End If

    End Function

End Class
