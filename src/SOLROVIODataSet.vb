' Handles the ABTableDataTable ColumnChanging event, which is raised before a proposed column
' value is stored, and checks whether the changing column is Signal1 by comparing column names.
Partial Class SOLROVIODataSet
    Partial Class ABTableDataTable

        Private Sub ABTableDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.Signal1Column.ColumnName) Then
            End If

        End Sub

    End Class

End Class
