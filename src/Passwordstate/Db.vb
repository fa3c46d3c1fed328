Imports System.Configuration
Imports System.Data.OleDb
Imports System.Web

Namespace Passwordstate

    ''' <summary>
    ''' The data access the classes of this folder share: a connection as CountTotalRemoteSessions
    ''' opens it, and SQL with "?" parameters bound in order.
    ''' </summary>
    Friend NotInheritable Class Db

        ''' <summary>
        ''' Prepends the OLE DB provider to the configured connection string. The connection is
        ''' returned open, and the caller must dispose it.
        ''' </summary>
        Public Shared Function Open() As OleDbConnection
            Dim connection As New OleDbConnection("Provider=SQLNCLI11;" & ConfigurationManager.ConnectionStrings("PasswordstateConnectionString").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' Each call opens and closes its own connection. Fill copies every row into a disconnected
        ''' DataTable, so the result is still usable after the Using block closes the connection.
        ''' </summary>
        Public Shared Function Query(sql As String, ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As OleDbConnection = Open(), command As OleDbCommand = NewCommand(sql, connection, values)
                Dim adapter As New OleDbDataAdapter(command)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Returns the affected-row count; DeleteHostDocument uses a count of 0 to skip its audit.
        ''' </summary>
        Public Shared Function Execute(sql As String, ParamArray values() As Object) As Integer
            Using connection As OleDbConnection = Open(), command As OleDbCommand = NewCommand(sql, connection, values)
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>Runs an INSERT and returns the new row's ID.</summary>
        Public Shared Function Insert(sql As String, ParamArray values() As Object) As Long
            Using connection As OleDbConnection = Open(), command As OleDbCommand = NewCommand(sql, connection, values)
                command.ExecuteNonQuery()
                ' The ID is read right after the INSERT on the same still-open connection. A
                ' connection from a fresh Open call would be a different session.
                Using idCommand As New OleDbCommand("SELECT last_insert_rowid()", connection)
                    Return CLng(idCommand.ExecuteScalar())
                End Using
            End Using
        End Function

        ''' <summary>
        ''' OLE DB binds "?" by position, so the names p0, p1 and so on are only labels, and the
        ''' values must come in placeholder order. An empty array adds no parameters, as when
        ''' QuerySiteLocations gets only blank texts.
        ''' </summary>
        Private Shared Function NewCommand(sql As String, connection As OleDbConnection, values() As Object) As OleDbCommand
            Dim command As New OleDbCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return command
        End Function

        ''' <summary>The signed-in user's ID, "" when none.</summary>
        Public Shared Function CurrentUserID() As String
            Dim context As HttpContext = HttpContext.Current
            ' Outside a request, or where session state is off, this counts as nobody signed in.
            If context Is Nothing OrElse context.Session Is Nothing Then Return ""
            ' Convert.ToString turns a missing "UserID" (Nothing) into "", which
            ' QuerySessionStatus treats as signed out.
            Return Convert.ToString(context.Session("UserID"))
        End Function

        ''' <summary>Local time as stored in the text date columns.</summary>
        Public Shared Function Stamp(value As DateTime) As String
            ' Uses a fixed-width, 24-hour format in the invariant culture, so 9:05:03 PM becomes
            ' "21:05:03". Because of this, text comparisons such as CheckOutUntil > ? follow time
            ' order.
            Return value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
