Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Rows xRow-2 and xRow-1 are read, so xRow must be at least 2.
    ''' </summary>
    Public Function TradingExpense(ByVal xRow, ByVal CaseNumber, ByVal CashPrevious) As Double

        Dim A As Object
        Dim B As Object
        Dim D As Object
        Dim E As Object
        Dim F As Object
        Dim J As Object
        Dim K As Object
        Dim N As Object
        Dim Nshare As Object
        Dim P As Object
        Dim Q As Object

        ' Val reads only a leading number, so blank or non-numeric text gives a rate of 0.
        Dim DlrRate As Object = Val(Me.ComboBox1.Text)
        Dim StockRate As Object = Val(Me.ComboBox2.Text)
        Dim DCloseB4 As Object = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", xRow - 2).Value
        Dim NCloseB4 As Object = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", xRow - 2).Value
        Dim DAdjCloseB4 As Object = DataGridView1.Item("JDSUAdjCloseDataGridViewTextBoxColumn", xRow - 2).Value
        Dim NAdjCloseB4 As Object = DataGridView1.Item("NTAdjCloseDataGridViewTextBoxColumn", xRow - 2).Value
        J = DCloseB4
        K = NCloseB4
        N = DataGridView1.Item("SharesDSUDataGridViewTextBoxColumn", xRow - 2).Value
        Nshare = DataGridView1.Item("SharesNTDataGridViewTextBoxColumn", xRow - 2).Value

        Dim FromDshareToNshare As Double
        F = DataGridView1.Item("JDSUCloseDataGridViewTextBoxColumn", xRow - 1).Value
        E = DataGridView1.Item("NTCloseDataGridViewTextBoxColumn", xRow - 1).Value
        ' A CaseNumber outside 1 to 6 matches no branch and returns 0.
        Select Case CaseNumber
            Case 1
                A = Math.Abs(F)
                B = Math.Abs(E)
                D = Math.Abs(CashPrevious)
                ' Solves x = 0.5*DlrRate*(D-x)/A + 0.5*DlrRate*(D-x)/B + 2*StockRate, so the
                ' expense comes out of the cash before it is split evenly between the two stocks.
                ' Example: D=1000, DlrRate=0.01, A=10, B=20, StockRate=5 gives 10.75/1.00075 ≈
                ' 10.742.
                FromDshareToNshare = ((0.5 * D * DlrRate) / A + (0.5 * D * DlrRate) / B + 2 * StockRate) / (1 + (0.5 * DlrRate) / A + (0.5 * DlrRate) / B)

            Case 2
                A = Math.Abs(F)
                B = Math.Abs(E)
                D = Math.Abs(CashPrevious)

                FromDshareToNshare = ((0.5 * D * DlrRate) / A + (0.5 * D * DlrRate) / B + 2 * StockRate) / (1 + (0.5 * DlrRate) / A + (0.5 * DlrRate) / B)

            Case 3 To 6
                ' Scales shares by adjusted over plain close, e.g. N=100, 9/10 gives 90.
                P = N * DAdjCloseB4 / J
                Q = Nshare * NAdjCloseB4 / K
                ' Abs makes a negative share count cost the same as a positive one.
                FromDshareToNshare = DlrRate * (Math.Abs(P) + Math.Abs(Q)) + 2 * StockRate
        End Select

        TradingExpense = FromDshareToNshare

    End Function
End Class
