' Stand-in for the OLE DB provider (SQL Server's, SQLNCLI11) that Mono lacks: Mono's own
' System.Data.OleDb throws NotImplementedException. This connection drops the "Provider=" part of
' the connection string and opens the rest as a SQLite database through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Inner As SqliteConnection

        Public Sub New(connectionString As String)
            Inner = New SqliteConnection(ToSqlite(connectionString))
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

        ' "Provider=SQLNCLI11;Data Source=|DataDirectory|host.db" -> "Data Source=/path/App_Data/host.db"
        Private Shared Function ToSqlite(connectionString As String) As String
            Dim parts As New List(Of String)
            For Each part As String In connectionString.Split(";"c)
                If part.Trim() = "" OrElse part.Trim().StartsWith("Provider=", StringComparison.OrdinalIgnoreCase) Then Continue For
                parts.Add(part.Trim())
            Next
            Dim result As String = String.Join(";", parts)
            If result.Contains("|DataDirectory|") Then
                Dim dataDirectory As String = Convert.ToString(AppDomain.CurrentDomain.GetData("DataDirectory"))
                If dataDirectory <> "" AndAlso Not dataDirectory.EndsWith(IO.Path.DirectorySeparatorChar) Then
                    dataDirectory &= IO.Path.DirectorySeparatorChar
                End If
                result = result.Replace("|DataDirectory|", dataDirectory)
            End If
            Return result
        End Function

    End Class

End Namespace
