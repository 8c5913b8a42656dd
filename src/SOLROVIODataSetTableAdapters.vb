Namespace SOLROVIODataSetTableAdapters

    ''' <summary>
    ''' Reads and writes the ABTable of SOLROVIO.db, in row order, over SQLite.
    ''' </summary>
    Partial Public Class ABTableTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' When True, Fill clears the table first, so a reload replaces its contents instead of
        ''' adding to them.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>
        ''' The command builder derives the INSERT, UPDATE and DELETE commands from this SELECT.
        ''' OverwriteChanges makes them match rows on the key alone rather than on every original
        ''' value, so a row changed elsewhere is overwritten without a concurrency error. ORDER BY
        ''' ID1 keeps grid rows in ID order.
        ''' </summary>
        Private Function NewAdapter(ByVal connection As Mono.Data.Sqlite.SqliteConnection) As Mono.Data.Sqlite.SqliteDataAdapter
            Dim adapter As New Mono.Data.Sqlite.SqliteDataAdapter("SELECT ID1, Date1, NTClose, NTAdjClose, NTAdjFactor, JDSUClose, JDSUAdjClose, JDSUAdjFactor, SharesNT, SharesDSU, Cash1, Value1, Signal1, DR, Lo, FR, Hi FROM ABTable ORDER BY ID1", connection)
            Dim builder As New Mono.Data.Sqlite.SqliteCommandBuilder(adapter)
            builder.ConflictOption = ConflictOption.OverwriteChanges
            Return adapter
        End Function

        Public Function Fill(ByVal dataTable As SOLROVIODataSet.ABTableDataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Using connection As New Mono.Data.Sqlite.SqliteConnection(My.Settings.SOLROVIOConnectionString)
                Return NewAdapter(connection).Fill(dataTable)
            End Using
        End Function

        ''' <summary>
        ''' Writes every added, changed or deleted row of the table through a fresh adapter and
        ''' returns how many rows were written.
        ''' </summary>
        Public Function Update(ByVal dataTable As SOLROVIODataSet.ABTableDataTable) As Integer
            Using connection As New Mono.Data.Sqlite.SqliteConnection(My.Settings.SOLROVIOConnectionString)
                Return NewAdapter(connection).Update(dataTable)
            End Using
        End Function
    End Class

End Namespace
