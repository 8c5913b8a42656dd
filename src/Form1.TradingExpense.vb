' Works out a trading expense for a row of DataGridView1, using a dollar rate and a flat stock fee
' parsed from the text of ComboBox1 and ComboBox2. Cases 1 and 2 take closes from row xRow-1 and
' spread the expense over cash split evenly between the two stocks. Cases 3 to 6 charge the dollar
' rate on each share held in row xRow-2 and add two flat fees.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The untyped parameters are late bound. Only the size of CashPrevious matters, because its
    ''' sign is dropped.
    ''' </summary>
    Public Function TradingExpense(ByVal xRow, ByVal CaseNumber, ByVal CashPrevious) As Double

        Dim AbsDClose As Object
        Dim AbsNClose As Object
        Dim AbsCash As Object
        Dim NClose As Object
        Dim DClose As Object
        Dim DShareB4 As Object
        Dim NShareB4 As Object
        Dim DShareAdj As Object
        Dim NShareAdj As Object

        ' Val reads only the leading number in the text, so a blank or non-numeric box gives a
        ' rate of 0.
        Dim DlrRate As Object = Val(Me.ComboBox1.Text)
        Dim StockRate As Object = Val(Me.ComboBox2.Text)
        ' Row xRow-2 must exist, so xRow must be at least 2.
        Dim DCloseB4 As Object = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", xRow - 2).Value
        Dim NCloseB4 As Object = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", xRow - 2).Value
        Dim DAdjCloseB4 As Object = DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", xRow - 2).Value
        Dim NAdjCloseB4 As Object = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", xRow - 2).Value
        DShareB4 = DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", xRow - 2).Value
        NShareB4 = DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", xRow - 2).Value

        Dim Expense As Double
        DClose = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", xRow - 1).Value
        NClose = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", xRow - 1).Value
        Select Case CaseNumber
            Case 1
                AbsDClose = Math.Abs(DClose)
                AbsNClose = Math.Abs(NClose)
                AbsCash = Math.Abs(CashPrevious)
                ' Solves x = 0.5*DlrRate*(AbsCash-x)/AbsDClose + 0.5*DlrRate*(AbsCash-x)/AbsNClose +
                ' 2*StockRate, so the expense comes out of the cash before it is split evenly between
                ' the two stocks. Example: AbsCash=1000, DlrRate=0.01, AbsDClose=10, AbsNClose=20,
                ' StockRate=5 gives 10.75/1.00075 ≈ 10.742.
                Expense = ((0.5 * AbsCash * DlrRate) / AbsDClose + (0.5 * AbsCash * DlrRate) / AbsNClose + 2 * StockRate) / (1 + (0.5 * DlrRate) / AbsDClose + (0.5 * DlrRate) / AbsNClose)

            Case 2
                AbsDClose = Math.Abs(DClose)
                AbsNClose = Math.Abs(NClose)
                AbsCash = Math.Abs(CashPrevious)

                ' This uses the same formula as case 1.
                Expense = ((0.5 * AbsCash * DlrRate) / AbsDClose + (0.5 * AbsCash * DlrRate) / AbsNClose + 2 * StockRate) / (1 + (0.5 * DlrRate) / AbsDClose + (0.5 * DlrRate) / AbsNClose)

            Case 3 To 6
                ' Scales shares by adjusted over plain close, e.g. DShareB4=100, 9/10 gives 90.
                DShareAdj = DShareB4 * DAdjCloseB4 / DCloseB4
                NShareAdj = NShareB4 * NAdjCloseB4 / NCloseB4
                ' For example, DlrRate=0.01, adjusted shares 90 and -50, and StockRate=5 give
                ' 0.01*140+10=11.4.
                Expense = DlrRate * (Math.Abs(DShareAdj) + Math.Abs(NShareAdj)) + 2 * StockRate
        End Select

        ' Any CaseNumber outside 1 to 6 leaves Expense at 0.
        TradingExpense = Expense

    End Function
End Class
