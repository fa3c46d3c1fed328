' Stand-in for the OLE DB provider (SQL Server's, SQLNCLI11) that Mono lacks. The SQL goes to
' SQLite unchanged, with its "?" parameters bound in the order they were added.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Private ReadOnly _sql As String
        Private ReadOnly _connection As OleDbConnection
        Private _inner As SqliteCommand

        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(sql As String, connection As OleDbConnection)
            _sql = sql
            _connection = connection
        End Sub

        Friend Function ToSqlite() As SqliteCommand
            If _inner IsNot Nothing Then _inner.Dispose()
            _inner = New SqliteCommand(_sql, _connection.Inner)
            For Each parameter As OleDbParameter In Parameters.Items
                ' Unnamed, so SQLite binds it to the next "?".
                Dim p As New SqliteParameter()
                p.Value = If(parameter.Value, DBNull.Value)
                _inner.Parameters.Add(p)
            Next
            Return _inner
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return ToSqlite().ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If _inner IsNot Nothing Then _inner.Dispose()
        End Sub

    End Class

End Namespace
