Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports System.Web.SessionState
Imports Mono.Data.Sqlite
Imports Passwordstate

' The own classes on a fresh SQLite database made from src/App_Data/schema.sql, with an
' HttpContext whose session holds the signed-in user "alice". All facts are in this one class,
' so xunit runs them one at a time (the database folder is AppDomain-wide).
Public Class OwnClassesTests
    Implements IDisposable

    ''' <summary>
    ''' Each fact gets a fresh instance of this class, so each fact gets its own empty folder and
    ''' host.db, and Dispose removes them afterwards.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "owntests-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Dim top As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test binary folder until a folder holding src/App_Data/schema.sql is
        ' found; if none is found, GetDirectoryName finally returns Nothing and Path.Combine
        ' throws, so the constructor fails.
        Do Until File.Exists(Path.Combine(top, "src", "App_Data", "schema.sql"))
            top = Path.GetDirectoryName(top)
        Loop
        ' Execute opens the file by its full path, so the schema is written before DataDirectory
        ' is set; SQLite creates host.db on first open, and the whole script runs as one
        ' ExecuteNonQuery.
        Execute(File.ReadAllText(Path.Combine(top, "src", "App_Data", "schema.sql")))
        ' Makes the connection string's |DataDirectory|host.db point at the same file that Execute
        ' filled.
        AppDomain.CurrentDomain.SetData("DataDirectory", Folder)
        ' With an HttpContext, Mono's ConfigurationManager reads the web configuration (machine
        ' level only here, the application's ".appPath" is not hosted); the connection string is
        ' added to it once.
        AppDomain.CurrentDomain.SetData(".appPath", Folder & Path.DirectorySeparatorChar)
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        ' The context must exist before ConfigurationManager is first read, or the web
        ' configuration described above is not used.
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/", ""), New HttpResponse(New StringWriter()))
        Dim connectionStrings As ConnectionStringSettingsCollection = ConfigurationManager.ConnectionStrings
        If connectionStrings("PasswordstateConnectionString") Is Nothing Then
            ' The loaded collection is read-only, so Add would throw; clearing the private
            ' readOnly flag by reflection lets the entry be added in place.
            GetType(ConfigurationElement).GetField("readOnly", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(connectionStrings, False)
            connectionStrings.Add(New ConnectionStringSettings("PasswordstateConnectionString", "Data Source=|DataDirectory|host.db"))
        End If
        ' An in-process, writable session with a 20-minute timeout, attached to the current
        ' context so that Session("UserID") works.
        Dim session As New HttpSessionStateContainer("test", New SessionStateItemCollection(), New HttpStaticObjectsCollection(),
                                                     20, True, HttpCookieMode.UseCookies, SessionStateMode.InProc, False)
        SessionStateUtility.AddHttpSessionStateToContext(HttpContext.Current, session)
        HttpContext.Current.Session("UserID") = "alice"
    End Sub

    Private Sub Execute(sql As String, ParamArray values() As Object)
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(Folder, "host.db"))
            connection.Open()
            Using command As New SqliteCommand(sql, connection)
                For Each value As Object In values
                    ' Parameters have no names, so they bind by position to the placeholders in
                    ' the SQL.
                    command.Parameters.Add(New SqliteParameter With {.Value = value})
                Next
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' The links' encoding: each character XOR the key's character (i mod key length), two hex digits.
    Private Shared Function XorEncode(key As String, text As String) As String
        ' Worked example: "3" with key "9119" is &H33 Xor &H39 = &H0A, giving "0A".
        Return String.Concat(text.Select(Function(c, i) (AscW(c) Xor AscW(key(i Mod key.Length))).ToString("X2")))
    End Function

    <Fact>
    Public Sub XORDecryptionGivesBackTheHostID()
        Assert.Equal("0A", XorEncode("9119", "3"))
        Assert.Equal("3", Crypto.XORDecryption("9119", "0A"))
        ' Seven characters against a four-character key checks the wrap: index 4 uses key(0)
        ' again.
        Assert.Equal("1234567", Crypto.XORDecryption("9119", XorEncode("9119", "1234567")))
    End Sub

    <Fact>
    Public Sub LocalAccountsAreSplitIntoSQLServerAndOtherAccounts()
        Execute("INSERT INTO Hosts (HostID, HostName, RemoteConnectionType) VALUES (6, 'sql01', 'RDP'), (7, 'other', 'RDP')")
        Execute("INSERT INTO PasswordLists (PasswordListID, PasswordList) VALUES (4, 'Local Accounts')")
        ' Host 6 is sql01; row 110 names it as "SQL01" in a different case, and row 111 belongs to
        ' another host.
        Execute("INSERT INTO Passwords (PasswordID, PasswordListID, UserName, AccountType, HostName) VALUES " &
                "(109, 4, 'sa', 'SQL Server', 'sql01'), (110, 4, 'sql01\Administrator', 'Windows', 'SQL01'), (111, 4, 'x', 'Windows', 'other')")

        ' The calls differ only in their flags; the assertions expect the SQL Server account from
        ' the first call and the Windows account from the second.
        Dim sqlRows As DataTable = RemoteSessionCredential.QueryLocalAccountCredentialsForHost("6", False, False, "", True)
        Dim otherRows As DataTable = RemoteSessionCredential.QueryLocalAccountCredentialsForHost("6", True, False, "", False)

        Assert.Equal({"sa"}, sqlRows.Rows.Cast(Of DataRow).Select(Function(r) r("UserName").ToString()).ToArray())
        Assert.Equal({"sql01\Administrator"}, otherRows.Rows.Cast(Of DataRow).Select(Function(r) r("UserName").ToString()).ToArray())
        Assert.Equal("Local Accounts", otherRows.Rows(0)("PasswordList").ToString())
        ' Row 110 matches despite the case difference in HostName, and row 111 is left out.
        Assert.Equal("110", otherRows.Rows(0)("PasswordID").ToString())
    End Sub

    <Fact>
    Public Sub GridSettingsZeroTurnsPagingOffAndNoneSavedLeavesTheGridAsBuilt()
        Dim grid As New Telerik.Web.UI.RadGrid With {.AllowPaging = True, .PageSize = 25}
        ' With nothing saved, loading must keep paging on and the page size at 25.
        GridSetting.LoadGridSettings("HostFolderDocuments", "1920x1080", grid)
        Assert.True(grid.AllowPaging)
        Assert.Equal(25, grid.PageSize)

        ' A saved page size of 0 is the case that turns paging off on the next load.
        GridSetting.SaveGridSettings("HostFolderDocuments", "1920x1080", grid, 0)
        GridSetting.LoadGridSettings("HostFolderDocuments", "1920x1080", grid)
        Assert.False(grid.AllowPaging)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears the shared context so the next fact's constructor builds its own; the recursive
        ' delete removes host.db.
        HttpContext.Current = Nothing
        Directory.Delete(Folder, True)
    End Sub
End Class
