' Handles the price-nudging buttons, a solver for a starting amount, registration and link
' helpers, password-driven button enabling and a download check for the main form. The nudge
' handlers take the last row of DataGridView1, whose index is ABTableBindingSource.Count() minus
' one. They shift either the NT or the JDSU close and adjusted close by a fixed delta and put all
' four prices as Str text into TextBox2, TextBox3, TextBox33 and TextBox32. They then call
' Button4_Click while DateTimePicker4 holds that row's date, and restore the picker afterwards.
' Newton and Refine use the grid as their shared working state: they write a starting amount into
' row 0, call Button2_Click and read Value1 at row x back as the result. ButtonsEnabled keeps
' GlobalProgramEnabled in step with the Enabled state of the buttons it switches.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the flag last passed to ButtonsEnabled, matching the Enabled state of the buttons that
    ''' method switches.
    ''' </summary>
    Private GlobalProgramEnabled As Boolean

    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents SharesNTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SharesDSUDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Value1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Lowers the NT close and NT adjusted close of the last row by 0.01 and re-enters that row
    ''' through Button4_Click; the JDSU prices are carried through unchanged. Button21 and Button22
    ''' repeat these steps with +0.1 and -0.1.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim LastRow As Integer
        LastRow = ABTableBindingSource.Count()
        Dim delta As Double
        delta = -0.01
        Dim DateSaver As DateTime
        DateSaver = DateTimePicker4.Value
        Dim ADate As DateTime
        ' LastRow - 1 is the last row. With an empty binding source the index is -1, which the
        ' grid rejects.
        ADate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", LastRow - 1).Value
        ' .Date() drops the time part, so ToString ends in a midnight time, for example 12:00:00
        ' AM under a US culture.
        ADate = ADate.Date()

        Dim j2 As String
        j2 = ADate.ToString
        Dim j5 As Integer
        j5 = 0
        ' The checks run in order and each later match overwrites j5. So j5 ends as one less than
        ' the position of the last space within the first 15 characters, which is the length of
        ' the date part. For "3/14/2008 12:00:00 AM" the only space in that range is at 10, so j5
        ' = 9 and Mid keeps "3/14/2008".
        If Mid(j2, 1, 1) = " " Then j5 = 0
        If Mid(j2, 2, 1) = " " Then j5 = 1
        If Mid(j2, 3, 1) = " " Then j5 = 2
        If Mid(j2, 4, 1) = " " Then j5 = 3
        If Mid(j2, 5, 1) = " " Then j5 = 4
        If Mid(j2, 6, 1) = " " Then j5 = 5
        If Mid(j2, 7, 1) = " " Then j5 = 6
        If Mid(j2, 8, 1) = " " Then j5 = 7
        If Mid(j2, 9, 1) = " " Then j5 = 8
        If Mid(j2, 10, 1) = " " Then j5 = 9
        If Mid(j2, 11, 1) = " " Then j5 = 10
        If Mid(j2, 12, 1) = " " Then j5 = 11
        If Mid(j2, 13, 1) = " " Then j5 = 12
        If Mid(j2, 14, 1) = " " Then j5 = 13
        If Mid(j2, 15, 1) = " " Then j5 = 14

        j2 = Mid(j2, 1, j5)
        ' Assigning the String to the Date property converts it with the current culture, so the
        ' picker gets the row's date with no time part.
        DateTimePicker4.Value = j2


        Dim Today_NTClose As String
        Today_NTClose = " "
        Dim Today_JDSUClose As String
        Today_JDSUClose = " "

        Dim Today_NTAdjClose As String
        Today_NTAdjClose = " "
        Dim Today_JDSUAdjClose As String
        Today_JDSUAdjClose = " "

        Today_NTClose = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_NTAdjClose = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value

        Today_JDSUClose = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_JDSUAdjClose = DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value

        Dim Prices_NTClose As Double
        ' Cell values pass through String variables and are converted to Double implicitly, so a
        ' cell whose text is not a number throws an InvalidCastException here.
        Prices_NTClose = Today_NTClose
        Dim Prices_NTAdjClose As Double
        Prices_NTAdjClose = Today_NTAdjClose

        Dim Prices_JDSUClose As Double
        Prices_JDSUClose = Today_JDSUClose
        Dim Prices_JDSUAdjClose As Double
        Prices_JDSUAdjClose = Today_JDSUAdjClose

        ' Only the NT prices move; with delta -0.01 a close of 12.34 becomes about 12.33.
        Prices_NTClose = Prices_NTClose + delta
        Prices_NTAdjClose = Prices_NTAdjClose + delta

        ' Str always writes a period as the decimal separator and a leading space for non-negative
        ' numbers, so Str(12.34) gives " 12.34", which Button4_Click reads back with Val. The grid
        ' cells take the numbers themselves, the JDSU values unchanged.
        Today_NTClose = Str(Prices_NTClose)
        Today_NTAdjClose = Str(Prices_NTAdjClose)
        Today_JDSUClose = Str(Prices_JDSUClose)
        Today_JDSUAdjClose = Str(Prices_JDSUAdjClose)

        DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_NTClose
        DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_NTAdjClose

        DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_JDSUClose
        DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_JDSUAdjClose

        TextBox2.Text = Today_NTClose
        TextBox3.Text = Today_JDSUClose
        TextBox33.Text = Today_NTAdjClose
        TextBox32.Text = Today_JDSUAdjClose

        ' Button4_Click runs while DateTimePicker4 holds the last row's date. The next line puts
        ' back the value the user had selected, which was saved at the start.
        Button4_Click(sender, e)
        DateTimePicker4.Value = DateSaver
    End Sub

    ''' <summary>
    ''' Same steps as Button20_Click, with delta +0.1 on the two NT prices.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click

        Dim LastRow As Integer
        LastRow = ABTableBindingSource.Count()

        Dim delta As Double
        delta = 0.1
        Dim DateSaver As DateTime
        DateSaver = DateTimePicker4.Value
        Dim ADate As DateTime
        ADate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", LastRow - 1).Value
        ADate = ADate.Date()

        Dim j2 As String
        j2 = ADate.ToString
        Dim j5 As Integer
        j5 = 0
        If Mid(j2, 1, 1) = " " Then j5 = 0
        If Mid(j2, 2, 1) = " " Then j5 = 1
        If Mid(j2, 3, 1) = " " Then j5 = 2
        If Mid(j2, 4, 1) = " " Then j5 = 3
        If Mid(j2, 5, 1) = " " Then j5 = 4
        If Mid(j2, 6, 1) = " " Then j5 = 5
        If Mid(j2, 7, 1) = " " Then j5 = 6
        If Mid(j2, 8, 1) = " " Then j5 = 7
        If Mid(j2, 9, 1) = " " Then j5 = 8
        If Mid(j2, 10, 1) = " " Then j5 = 9
        If Mid(j2, 11, 1) = " " Then j5 = 10
        If Mid(j2, 12, 1) = " " Then j5 = 11
        If Mid(j2, 13, 1) = " " Then j5 = 12
        If Mid(j2, 14, 1) = " " Then j5 = 13
        If Mid(j2, 15, 1) = " " Then j5 = 14

        j2 = Mid(j2, 1, j5)
        DateTimePicker4.Value = j2

        Dim Today_NTClose As String
        Today_NTClose = " "
        Dim Today_JDSUClose As String
        Today_JDSUClose = " "

        Dim Today_NTAdjClose As String
        Today_NTAdjClose = " "
        Dim Today_JDSUAdjClose As String
        Today_JDSUAdjClose = " "

        Today_NTClose = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_NTAdjClose = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value

        Today_JDSUClose = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_JDSUAdjClose = DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value

        Dim Prices_NTClose As Double
        Prices_NTClose = Today_NTClose
        Dim Prices_NTAdjClose As Double
        Prices_NTAdjClose = Today_NTAdjClose

        Dim Prices_JDSUClose As Double
        Prices_JDSUClose = Today_JDSUClose
        Dim Prices_JDSUAdjClose As Double
        Prices_JDSUAdjClose = Today_JDSUAdjClose

        Prices_NTClose = Prices_NTClose + delta
        Prices_NTAdjClose = Prices_NTAdjClose + delta

        Today_NTClose = Str(Prices_NTClose)
        Today_NTAdjClose = Str(Prices_NTAdjClose)
        Today_JDSUClose = Str(Prices_JDSUClose)
        Today_JDSUAdjClose = Str(Prices_JDSUAdjClose)

        DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_NTClose
        DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_NTAdjClose

        DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_JDSUClose
        DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_JDSUAdjClose

        TextBox2.Text = Today_NTClose
        TextBox3.Text = Today_JDSUClose
        TextBox33.Text = Today_NTAdjClose
        TextBox32.Text = Today_JDSUAdjClose

        Button4_Click(sender, e)
        DateTimePicker4.Value = DateSaver
    End Sub

    ''' <summary>
    ''' Same steps as Button20_Click, with delta -0.1 on the two NT prices.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim LastRow As Integer
        LastRow = ABTableBindingSource.Count()

        Dim delta As Double
        delta = -0.1
        Dim DateSaver As DateTime
        DateSaver = DateTimePicker4.Value
        Dim ADate As DateTime
        ADate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", LastRow - 1).Value
        ADate = ADate.Date()

        Dim j2 As String
        j2 = ADate.ToString
        Dim j5 As Integer
        j5 = 0
        If Mid(j2, 1, 1) = " " Then j5 = 0
        If Mid(j2, 2, 1) = " " Then j5 = 1
        If Mid(j2, 3, 1) = " " Then j5 = 2
        If Mid(j2, 4, 1) = " " Then j5 = 3
        If Mid(j2, 5, 1) = " " Then j5 = 4
        If Mid(j2, 6, 1) = " " Then j5 = 5
        If Mid(j2, 7, 1) = " " Then j5 = 6
        If Mid(j2, 8, 1) = " " Then j5 = 7
        If Mid(j2, 9, 1) = " " Then j5 = 8
        If Mid(j2, 10, 1) = " " Then j5 = 9
        If Mid(j2, 11, 1) = " " Then j5 = 10
        If Mid(j2, 12, 1) = " " Then j5 = 11
        If Mid(j2, 13, 1) = " " Then j5 = 12
        If Mid(j2, 14, 1) = " " Then j5 = 13
        If Mid(j2, 15, 1) = " " Then j5 = 14

        j2 = Mid(j2, 1, j5)
        DateTimePicker4.Value = j2

        Dim Today_NTClose As String
        Today_NTClose = " "
        Dim Today_JDSUClose As String
        Today_JDSUClose = " "

        Dim Today_NTAdjClose As String
        Today_NTAdjClose = " "
        Dim Today_JDSUAdjClose As String
        Today_JDSUAdjClose = " "

        Today_NTClose = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_NTAdjClose = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value

        Today_JDSUClose = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value
        Today_JDSUAdjClose = DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value

        Dim Prices_NTClose As Double
        Prices_NTClose = Today_NTClose
        Dim Prices_NTAdjClose As Double
        Prices_NTAdjClose = Today_NTAdjClose

        Dim Prices_JDSUClose As Double
        Prices_JDSUClose = Today_JDSUClose
        Dim Prices_JDSUAdjClose As Double
        Prices_JDSUAdjClose = Today_JDSUAdjClose

        Prices_NTClose = Prices_NTClose + delta
        Prices_NTAdjClose = Prices_NTAdjClose + delta

        Today_NTClose = Str(Prices_NTClose)
        Today_NTAdjClose = Str(Prices_NTAdjClose)
        Today_JDSUClose = Str(Prices_JDSUClose)
        Today_JDSUAdjClose = Str(Prices_JDSUAdjClose)

        DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_NTClose
        DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_NTAdjClose

        DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_JDSUClose
        DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", LastRow - 1).Value = Prices_JDSUAdjClose

        TextBox2.Text = Today_NTClose
        TextBox3.Text = Today_JDSUClose
        TextBox33.Text = Today_NTAdjClose
        TextBox32.Text = Today_JDSUAdjClose

        Button4_Click(sender, e)
        DateTimePicker4.Value = DateSaver
    End Sub

    ''' <summary>
    ''' Button28, Button27, Button25 and Button24 pass +0.01, -0.01, +0.1 and -0.1 to
    ''' TweakJDSUPrice.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        TweakJDSUPrice(0.01, sender, e)
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        TweakJDSUPrice(-0.01, sender, e)
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        TweakJDSUPrice(0.1, sender, e)
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        TweakJDSUPrice(-0.1, sender, e)
    End Sub

    ''' <summary>
    ''' The JDSU twin of Button19 .. Button22: moves both JDSU prices of the last row by delta, leaves
    ''' NT as it is, and re-enters the row through Button4 with that row's date.
    ''' </summary>
    Private Sub TweakJDSUPrice(ByVal delta As Double, ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim j As Integer = ABTableBindingSource.Count() - 1
        Dim DateSaver As DateTime = DateTimePicker4.Value
        ' CDate(...).Date sets the picker to the row's date with the time dropped, without the
        ' string trimming the NT handlers use.
        DateTimePicker4.Value = CDate(DataGridView1.Item("Date1DataGridViewTextBoxColumn", j).Value).Date

        ' += on the cell Value is late bound: the cell's current value plus delta is written back.
        ' This puts the new JDSU prices in the grid before the text boxes are filled from it.
        DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", j).Value += delta
        DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", j).Value += delta

        ' All four boxes are read from the grid after the change, so the NT boxes show the
        ' unchanged NT prices and the JDSU boxes show the moved ones.
        TextBox2.Text = Str(DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", j).Value)
        TextBox3.Text = Str(DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", j).Value)
        TextBox33.Text = Str(DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", j).Value)
        TextBox32.Text = Str(DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", j).Value)

        Button4_Click(sender, e)
        DateTimePicker4.Value = DateSaver
    End Sub

    ''' <summary>
    ''' DataGridView1.CancelEdit drops the edit in the current cell, then
    ''' ABTableBindingSource.CancelEdit drops the pending edit of the current item in the data
    ''' source.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        DataGridView1.CancelEdit()
        ABTableBindingSource.CancelEdit()
    End Sub

    ''' <summary>
    ''' The registration details: name, comment, approximate purchase date and computer ID.
    ''' </summary>
    Private Function RegistrationInfo() As String
        ' Lines are joined with vbCrLf; the date uses ToShortDateString, so its format follows the
        ' current culture.
        Return "Name: " & TextBox40.Text & vbCrLf & "Comment: " & TextBox41.Text & vbCrLf & _
            "Approximate purchase date: " & DateTimePicker2.Value.ToShortDateString() & vbCrLf & "Computer ID: " & TextBox13.Text
    End Function

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Afterwards the clipboard holds just the text built by RegistrationInfo.
        Clipboard.Clear()
        Clipboard.SetText(RegistrationInfo())
    End Sub

    Private Sub Button17Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17Email.Click
        ' Subject and body are percent-encoded with Uri.EscapeDataString. The CR LF pairs from
        ' RegistrationInfo become %0D%0A, and an & or ? typed into the name or comment cannot
        ' split the mailto query.
        OpenAddress("mailto:support@mail.example?subject=" & Uri.EscapeDataString("Long Short Signal registration") & _
            "&body=" & Uri.EscapeDataString(RegistrationInfo()))
    End Sub

    ''' <summary>
    ''' Opens a mailto: or web address with the desktop's program for it. Mono's shell-execute gives up
    ''' before it reaches its own xdg-open fallback, so under Mono the address goes to xdg-open directly.
    ''' </summary>
    Private Sub OpenAddress(ByVal address As String)
        ' Type.GetType("Mono.Runtime") returns a type only under the Mono runtime, so on .NET
        ' Process.Start hands the address to the shell.
        If Type.GetType("Mono.Runtime") Is Nothing Then
            System.Diagnostics.Process.Start(address)
        Else
            ' The address is wrapped in double quotes so xdg-open receives it as one argument even
            ' when it contains spaces or & characters.
            System.Diagnostics.Process.Start("xdg-open", Chr(34) & address & Chr(34))
        End If
    End Sub

    Private Sub ButtonCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCopyright.Click
        MessageBox.Show(My.Application.Info.Copyright, "Copyright / Use")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The label shows the address with a space after "http://"; the browser is given it without.
        OpenAddress(Replace(LinkLabel1.Text, " ", ""))
    End Sub

    Private Sub BindingNavigator1_RefreshItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigator1.RefreshItems
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so this runs only if attached with AddHandler; it then turns the
    ''' timer off at its first tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables or disables the price buttons, Button2, Button3, Button6, Button12, Button13,
    ''' Button18 and SaveButton together. True also marks TextBox14 green with masked text, while
    ''' false shows a warning instead.
    ''' </summary>
    Private Sub ButtonsEnabled(ByVal ButtonBoo As Boolean)

        GlobalProgramEnabled = ButtonBoo


        Button12.Enabled = ButtonBoo
        Button2.Enabled = ButtonBoo
        Button3.Enabled = ButtonBoo
        Button18.Enabled = ButtonBoo
        Button13.Enabled = ButtonBoo
        Button19.Enabled = ButtonBoo
        Button20.Enabled = ButtonBoo
        Button21.Enabled = ButtonBoo
        Button22.Enabled = ButtonBoo
        Button24.Enabled = ButtonBoo
        Button25.Enabled = ButtonBoo
        Button27.Enabled = ButtonBoo
        Button28.Enabled = ButtonBoo
        Button6.Enabled = ButtonBoo
        SaveButton.Enabled = ButtonBoo

        If ButtonBoo = True Then
            TextBox14.BackColor = Color.LightGreen
            TextBox14.Text = "**************"
        Else
            Dim message As String
            ' Chr(10) & Chr(13) & Chr(13) gives a line feed and two carriage returns as the breaks
            ' between the parts of the message.
            message = "Valid Password not found." & Chr(10) & Chr(13) & Chr(13) & "Buttons" & _
                " will be disabled until a Valid Password is installed. " & Chr(10) & Chr(13) & Chr(13) & _
                "Click the Password Page to a install a Valid Password."
            ' MessageBoxOptions.ServiceNotification shows the box on the active desktop, without
            ' an owner window.
            MessageBox.Show(message, "Invalid Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, _
            MessageBoxOptions.ServiceNotification)
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when DateTimePicker4's date is later than the date in the last data row;
    ''' otherwise it shows a message and returns False.
    ''' </summary>
    Private Function AppendOrNot() As Boolean
        Dim Proceed As Boolean
        Dim DateSaver As DateTime
        DateSaver = DateTimePicker4.Value
        ' Only the picker's date loses its time part. A grid date of 3/14 00:00 against a picker
        ' at 3/14 15:30 compares equal after this line and is refused, while a picker at 3/15
        ' passes.
        DateSaver = DateSaver.Date()
        Dim GridDate As DateTime
        Dim rownumber As Integer
        ' When the grid lets users add rows, RowCount includes the new-row placeholder, so minus 2
        ' points at the last data row; the grid needs at least one data row.
        rownumber = DataGridView1.RowCount - 2

        GridDate = DataGridView1.Item("Date1DataGridViewTextBoxColumn", rownumber).Value
        If GridDate >= DateSaver Then
            Proceed = False
            MessageBox.Show("Cannot Append.  Selected date must be newer than last date in grid.")
        Else
            Proceed = True
        End If
        Return Proceed

    End Function



    ''' <summary>
    ''' Searches for the row 0 starting amount whose result at row x equals RequestValue, using
    ''' Newton's method with a forward-difference slope from a start of 10000. Each pass runs
    ''' Button2_Click twice, at guess and at guess + 0.1. With a linear result f(g) = 1.2 g and
    ''' RequestValue 15000, f(10000) = 12000 and f(10000.1) = 12000.12, so the slope is 1.2 and the
    ''' new guess is 10000 - (12000 - 15000) / 1.2 = 12500.
    ''' </summary>
    Private Function Newton(ByVal x As Integer, ByVal RequestValue As Double, ByVal iterations As Integer) As Double
        Dim delta As Double
        Dim startguess As Double
        startguess = 10000
        delta = 0.1
        Dim fprimeofguess As Double
        Dim guess As Double

        Dim newguess As Double
        ' Before the loop, row 0 is set to 10000 in value and cash with no shares; the loop
        ' overwrites these cells on every pass.
        DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", 0).Value = 0
        DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", 0).Value = 0
        DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = "10000"
        DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = "10000"
        Dim StringOutputValue As String
        StringOutputValue = DataGridView1.Item("Value1DataGridViewTextBoxColumn", x).Value
        Dim OutputValue As Double
        OutputValue = StringOutputValue

        Dim StringOutputValuefofguess As String
        Dim OutputValuefofguess As Double
        Dim guessplusdelta As Double

        guess = startguess
        ' After the last pass, row 0 and row x hold the results of the guess + delta run, not of
        ' the updated guess, which is returned.
        For n = 1 To iterations
            ' Each run starts row 0 as all cash: zero shares of both kinds, with Value1 and Cash1
            ' equal to the amount written as CStr text in the current culture.
            DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", 0).Value = 0
            DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", 0).Value = 0
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = CStr(guess)
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = CStr(guess)

            Call Button2_Click(Nothing, Nothing)
            ' After Button2_Click, Value1 at row x is taken as the result for this guess.
            StringOutputValuefofguess = DataGridView1.Item("Value1DataGridViewTextBoxColumn", x).Value
            OutputValuefofguess = StringOutputValuefofguess
            guessplusdelta = guess + delta

            DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", 0).Value = 0
            DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", 0).Value = 0
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = CStr(guessplusdelta)
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = CStr(guessplusdelta)

            Call Button2_Click(Nothing, Nothing)
            Dim StringOutputValuefofguessplusdelta As String
            StringOutputValuefofguessplusdelta = DataGridView1.Item("Value1DataGridViewTextBoxColumn", x).Value
            Dim OutputValuefofguessplusdelta As Double
            OutputValuefofguessplusdelta = StringOutputValuefofguessplusdelta
            fprimeofguess = (OutputValuefofguessplusdelta - OutputValuefofguess) / delta
            ' The Newton step moves the guess by the remaining gap to RequestValue divided by the
            ' slope measured over the 0.1 step.
            newguess = guess - (OutputValuefofguess - RequestValue) / fprimeofguess
            guess = newguess
        Next

        Newton = guess
    End Function
    ''' <summary>
    ''' Fine-tunes row 0's cash in steps of 0.01. The direction is chosen once from the sign of the
    ''' gap at row x, and at most ten steps are taken. Stepping stops at the first one that does not
    ''' bring Value1 at row x closer to RequestValue, and that step is undone.
    ''' </summary>
    Private Sub Refine(ByVal x As Integer, ByVal RequestValue As Double)
        Dim adj As Double
        Dim Cash As String
        Dim valCash As Double
        Cash = DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value
        valCash = Cash
        Dim StringOutputValue As String
        Dim OutputValue As Double
        StringOutputValue = DataGridView1.Item("Value1DataGridViewTextBoxColumn", x).Value
        OutputValue = StringOutputValue

        Dim diff As Double
        Dim diff1 As Double
        diff = OutputValue - RequestValue
        Dim cashadj As Double
        Dim cashadjStr As String
        ' A value above the target gives -0.01, otherwise +0.01. For example, 15000.03 at row x
        ' against 15000 gives diff 0.03, so a cash of 12500 becomes 12499.99.
        If diff > 0 Then adj = -0.01 Else adj = 0.01
        cashadj = valCash + adj
        ' Assigning the Double to a String converts it with the current culture before it goes
        ' into the cell.
        cashadjStr = cashadj
        DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = cashadjStr
        Call Button2_Click(Nothing, Nothing)
        StringOutputValue = DataGridView1.Item("Value1DataGridViewTextBoxColumn", x).Value
        OutputValue = StringOutputValue
        diff1 = OutputValue - RequestValue

        ' A step is kept only if it brings the value at row x closer to RequestValue. Otherwise
        ' the previous cash is restored and Button2_Click reruns, so the grid matches the
        ' restored cash.
        If Math.Abs(diff1) >= Math.Abs(diff) Then
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = Cash
            Call Button2_Click(Nothing, Nothing)
            Exit Sub
        End If

        ' Up to nine further steps go in the same direction, each measured against the value left
        ' by the step before. Unlike the first step, each writes the adjusted amount to both Cash1
        ' and Value1 of row 0, and a failed step restores both from the cash read at the top of
        ' that pass.
        For x2 = 1 To 9
            Cash = DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value
            valCash = Cash
            StringOutputValue = DataGridView1.Item("Value1DataGridViewTextBoxColumn", x).Value
            OutputValue = StringOutputValue
            diff = OutputValue - RequestValue
            cashadj = valCash + adj
            cashadjStr = cashadj
            DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = cashadjStr
            DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = cashadjStr

            Call Button2_Click(Nothing, Nothing)
            StringOutputValue = DataGridView1.Item("Value1DataGridViewTextBoxColumn", x).Value
            OutputValue = StringOutputValue
            diff1 = OutputValue - RequestValue

            If Math.Abs(diff1) >= Math.Abs(diff) Then
                DataGridView1.Item("Cash1DataGridViewTextBoxColumn", 0).Value = Cash
                DataGridView1.Item("Value1DataGridViewTextBoxColumn", 0).Value = Cash

                Call Button2_Click(Nothing, Nothing)
                Exit Sub
            End If
        Next
        Exit Sub
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Has no Handles clause; when attached, it replaces the clipboard contents with the fixed
        ' support address text.
        Clipboard.Clear()
        Clipboard.SetText("support@mail.example")
    End Sub

    ''' <summary>
    ''' Downloads urlToGet to the given path and returns True only when the download finishes and
    ''' leaves a non-empty file there.
    ''' </summary>
    Private Function HTTPreq(ByVal urlToGet As String, ByVal FilePathFileNameWhereToPutFile As String) As Boolean

        Dim exists As Boolean
        Dim FileLen As Long
        Try

            ' Removes any earlier copy first, so a file left from an earlier download cannot make
            ' a failed one pass the size check. Any exception here, such as for a missing file, is
            ' ignored.
            My.Computer.FileSystem.DeleteFile(FilePathFileNameWhereToPutFile)
        Catch ex As Exception

        End Try
        HTTPreq = False
        Try
            ' Uses an empty user name and password, shows the progress UI, sets a 100000 ms
            ' timeout and overwrites. ThrowException turns a cancel in the progress dialog into an
            ' exception, so the Catch returns False for cancels just as for network errors.
            My.Computer.Network.DownloadFile(urlToGet, FilePathFileNameWhereToPutFile, "", "", True, 100000, True, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
        Catch ex As Exception
            Exit Function
        End Try
        exists = My.Computer.FileSystem.FileExists(FilePathFileNameWhereToPutFile)
        FileLen = My.Computer.FileSystem.GetFileInfo(FilePathFileNameWhereToPutFile).Length
        If (exists = True) And (FileLen > 0) Then
            HTTPreq = True
        Else
            HTTPreq = False
        End If
        Exit Function
    End Function

    Private Sub ABTableBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ABTableBindingSource.CurrentChanged

    End Sub
End Class
