Namespace SOLROVIODataSet1TableAdapters

    ''' <summary>
    ''' Reads and writes the one row of stored combo indexes in the Features table of SOLROVIO.db.
    ''' </summary>
    Partial Public Class FeaturesTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' When True, Fill empties the table before loading, so afterwards the table holds only
        ''' what the query returned.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>
        ''' Returns the number of rows loaded. The data adapter opens the closed connection itself
        ''' and closes it again, so there is no Open call here; the Using block disposes the
        ''' connection afterwards.
        ''' </summary>
        Public Function Fill(ByVal dataTable As SOLROVIODataSet1.FeaturesDataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Using connection As New Mono.Data.Sqlite.SqliteConnection(My.Settings.SOLROVIOConnectionString)
                ' The SELECT has no WHERE clause, so every row in Features is loaded.
                Dim adapter As New Mono.Data.Sqlite.SqliteDataAdapter("SELECT ID, ComboBox1SelectedItemIndex, ComboBox2SelectedItemIndex, ComboBox3SelectedItemIndex, ComboBox4SelectedItemIndex, ComboBox5SelectedItemIndex, ComboBox6SelectedItemIndex FROM Features", connection)
                Return adapter.Fill(dataTable)
            End Using
        End Function

        ''' <summary>
        ''' Writes six new indexes to row Original_ID only while that row still holds the six
        ''' original indexes. Returns the number of rows written.
        ''' </summary>
        Public Function Update(ByVal ComboBox1SelectedItemIndex As Short, ByVal ComboBox2SelectedItemIndex As Short, ByVal ComboBox3SelectedItemIndex As Short, ByVal ComboBox4SelectedItemIndex As Short, ByVal ComboBox5SelectedItemIndex As Short, ByVal ComboBox6SelectedItemIndex As Short, ByVal Original_ID As Integer, ByVal Original_ComboBox1SelectedItemIndex As Short, ByVal Original_ComboBox2SelectedItemIndex As Short, ByVal Original_ComboBox3SelectedItemIndex As Short, ByVal Original_ComboBox4SelectedItemIndex As Short, ByVal Original_ComboBox5SelectedItemIndex As Short, ByVal Original_ComboBox6SelectedItemIndex As Short) As Integer
            ' The WHERE clause matches the ID and all six original values. If any stored index has
            ' changed since the caller read it, no row matches and 0 comes back instead of the row
            ' being overwritten. For example, with originals 0,0,0,0,0,0 still stored and new
            ' values 1 to 6, the result is 1.
            Using connection As New Mono.Data.Sqlite.SqliteConnection(My.Settings.SOLROVIOConnectionString)
                Dim command As New Mono.Data.Sqlite.SqliteCommand("UPDATE Features SET ComboBox1SelectedItemIndex = @C1, ComboBox2SelectedItemIndex = @C2, ComboBox3SelectedItemIndex = @C3, ComboBox4SelectedItemIndex = @C4, ComboBox5SelectedItemIndex = @C5, ComboBox6SelectedItemIndex = @C6 WHERE ID = @ID AND ComboBox1SelectedItemIndex = @O1 AND ComboBox2SelectedItemIndex = @O2 AND ComboBox3SelectedItemIndex = @O3 AND ComboBox4SelectedItemIndex = @O4 AND ComboBox5SelectedItemIndex = @O5 AND ComboBox6SelectedItemIndex = @O6", connection)
                Dim values() As Object = {ComboBox1SelectedItemIndex, ComboBox2SelectedItemIndex, ComboBox3SelectedItemIndex, ComboBox4SelectedItemIndex, ComboBox5SelectedItemIndex, ComboBox6SelectedItemIndex}
                Dim originals() As Object = {Original_ComboBox1SelectedItemIndex, Original_ComboBox2SelectedItemIndex, Original_ComboBox3SelectedItemIndex, Original_ComboBox4SelectedItemIndex, Original_ComboBox5SelectedItemIndex, Original_ComboBox6SelectedItemIndex}
                ' The names @C1 to @C6 and @O1 to @O6 are built from i + 1 to match the
                ' placeholders in the SQL. Both arrays must stay in column order 1 to 6, or one
                ' combo's index lands in another combo's column.
                For i As Integer = 0 To 5
                    command.Parameters.AddWithValue("@C" & (i + 1), values(i))
                    command.Parameters.AddWithValue("@O" & (i + 1), originals(i))
                Next
                command.Parameters.AddWithValue("@ID", Original_ID)
                ' Unlike the adapter in Fill, a command needs an explicitly opened connection.
                ' ExecuteNonQuery returns the count of rows changed.
                connection.Open()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The column must be 1 to 6; any other number names a column that does not exist, and the
        ''' query fails. ExecuteScalar reads only the first column of the first row returned. An
        ''' empty table gives Nothing, which CShort turns into 0.
        ''' </summary>
        Private Function QueryIndex(ByVal column As Integer) As Short
            Using connection As New Mono.Data.Sqlite.SqliteConnection(My.Settings.SOLROVIOConnectionString)
                Dim command As New Mono.Data.Sqlite.SqliteCommand("SELECT ComboBox" & column & "SelectedItemIndex FROM Features", connection)
                connection.Open()
                Return CShort(command.ExecuteScalar())
            End Using
        End Function

        ''' <summary>
        ''' Each of the six wrappers passes a fixed column number and opens its own connection, so
        ''' reading all six indexes takes six queries.
        ''' </summary>
        Public Function QueryCombo1IndexInFeaturesTable() As Short
            Return QueryIndex(1)
        End Function

        Public Function QueryCombo2IndexInFeaturesTable() As Short
            Return QueryIndex(2)
        End Function

        Public Function QueryCombo3IndexInFeaturesTable() As Short
            Return QueryIndex(3)
        End Function

        Public Function QueryCombo4IndexInFeaturesTable() As Short
            Return QueryIndex(4)
        End Function

        Public Function QueryCombo5IndexInFeaturesTable() As Short
            Return QueryIndex(5)
        End Function

        Public Function QueryCombo6IndexInFeaturesTable() As Short
            Return QueryIndex(6)
        End Function
    End Class

End Namespace
