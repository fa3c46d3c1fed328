' Stand-in for the OLE DB provider (SQL Server's, SQLNCLI11) that Mono lacks: a forward-only
' reader over SQLite's reader.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly _inner As SqliteDataReader

        Friend Sub New(inner As SqliteDataReader)
            _inner = inner
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return _inner.HasRows
            End Get
        End Property

        Public Function Read() As Boolean
            Return _inner.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return _inner(name)
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            _inner.Dispose()
        End Sub

    End Class

End Namespace
