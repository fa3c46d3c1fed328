' Stand-in for the OLE DB provider (SQL Server's, SQLNCLI11) that Mono lacks. Fill adds one
' column per result column, named as the SQL names it and typed Object (SQLite's values have no
' fixed type per column), and one row per result row.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbDataAdapter

        Private ReadOnly _selectCommand As OleDbCommand

        Public Sub New(selectCommand As OleDbCommand)
            _selectCommand = selectCommand
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            Dim count As Integer = 0
            Using reader As SqliteDataReader = _selectCommand.ToSqlite().ExecuteReader()
                For i As Integer = 0 To reader.FieldCount - 1
                    If Not dataTable.Columns.Contains(reader.GetName(i)) Then
                        dataTable.Columns.Add(reader.GetName(i), GetType(Object))
                    End If
                Next
                While reader.Read()
                    Dim row As DataRow = dataTable.NewRow()
                    For i As Integer = 0 To reader.FieldCount - 1
                        row(reader.GetName(i)) = reader.GetValue(i)
                    Next
                    dataTable.Rows.Add(row)
                    count += 1
                End While
            End Using
            Return count
        End Function

    End Class

End Namespace
