Imports System.Web

Namespace Passwordstate

    ''' <summary>
    ''' The credentials a remote session to a host can use. Every member returns the same columns:
    ''' PasswordID, PasswordList, UserName, TreePath, Title (the password's), AccountType,
    ''' PasswordDescription, ImageFileName, PasswordListID, ProvideAccessReason ("True"/"False",
    ''' from the password list), the host's HostID, HostName, HostTitle, HostType, OperatingSystem,
    ''' RemoteConnectionType, RemoteConnectionPortNumber, RemoteConnectionParameters,
    ''' SQLInstanceName, DatabasePortNumber, and LaunchURL.
    '''
    ''' LaunchURL, what the page hands to its launcher script (it never holds a password):
    ''' - client launcher:  rsl://&lt;type&gt;/?host=&lt;HostName&gt;&amp;port=&lt;port&gt;&amp;user=&lt;UserName&gt;&amp;pid=&lt;PasswordID&gt;&amp;hid=&lt;HostID&gt;&amp;params=&lt;RemoteConnectionParameters&gt;
    '''   with &lt;type&gt; the connection type in lower case (rdp, ssh, teamviewer, telnet, vnc), or
    '''   "sql" for the SQL Server members, whose host is HostName\SQLInstanceName,DatabasePortNumber
    '''   (instance and port only when set) and whose port is the database port. Values are
    '''   URL-encoded; empty ones are still written (user= and pid= are empty for the logged in
    '''   AD account item).
    ''' - browser launcher (BrowserBased True): &lt;type&gt;://&lt;UserName&gt;@&lt;HostName&gt;:&lt;port&gt;
    '''   (":&lt;port&gt;" only when the host has one), user name URL-encoded.
    ''' </summary>
    Public Class RemoteSessionCredential

        Private Const CredentialColumns As String =
            "SELECT COALESCE(p.PasswordID, '') AS PasswordID, COALESCE(pl.PasswordList, '') AS PasswordList, COALESCE(p.UserName, '') AS UserName, " &
            "COALESCE(pl.TreePath, '') AS TreePath, COALESCE(p.Title, '') AS Title, COALESCE(p.AccountType, '') AS AccountType, " &
            "COALESCE(p.Description, '') AS PasswordDescription, COALESCE(p.ImageFileName, '') AS ImageFileName, " &
            "COALESCE(p.PasswordListID, '') AS PasswordListID, COALESCE(pl.ProvideAccessReason, 'False') AS ProvideAccessReason, " &
            "h.HostID, h.HostName, h.Title AS HostTitle, h.HostType, h.OperatingSystem, h.RemoteConnectionType, " &
            "h.RemoteConnectionPortNumber, h.RemoteConnectionParameters, h.SQLInstanceName, h.DatabasePortNumber "

        ''' <summary>
        ''' The credentials linked to the host (non-SQL links). For a launch (ForLaunch True, or a
        ''' PasswordID given) only the rows of that PasswordID.
        ''' </summary>
        Public Shared Function QueryRemoteSessionCredentialsForHost(HostID As String, BrowserBased As Boolean, ForLaunch As Boolean, PasswordID As String) As DataTable
            Dim sql As String = CredentialColumns &
                "FROM HostCredentials hc JOIN Hosts h ON h.HostID = hc.HostID " &
                "JOIN Passwords p ON p.PasswordID = hc.PasswordID JOIN PasswordLists pl ON pl.PasswordListID = p.PasswordListID " &
                "WHERE hc.HostID = ? AND hc.SQLServer = 'False'"
            Return Finish(sql, HostID, ForLaunch OrElse PasswordID <> "", PasswordID, BrowserBased, False)
        End Function

        ''' <summary>
        ''' The local accounts of the host: passwords whose HostName is the host's HostName. With
        ''' SQLServerAccounts True only AccountType 'SQL Server', else every other account type.
        ''' For a launch (ForLaunch True, or a PasswordID given) only the rows of that PasswordID.
        ''' </summary>
        Public Shared Function QueryLocalAccountCredentialsForHost(HostID As String, BrowserBased As Boolean, ForLaunch As Boolean, PasswordID As String, SQLServerAccounts As Boolean) As DataTable
            Dim sql As String = CredentialColumns &
                "FROM Hosts h JOIN Passwords p ON lower(p.HostName) = lower(h.HostName) " &
                "JOIN PasswordLists pl ON pl.PasswordListID = p.PasswordListID " &
                "WHERE h.HostID = ? AND " & If(SQLServerAccounts, "p.AccountType = 'SQL Server'", "p.AccountType <> 'SQL Server'")
            Return Finish(sql, HostID, ForLaunch OrElse PasswordID <> "" OrElse IsPostBack(), PasswordID, BrowserBased And Not SQLServerAccounts, SQLServerAccounts)
        End Function

        ''' <summary>
        ''' The SQL Server credentials linked to the host; a link with no password gives a row with
        ''' an empty UserName and PasswordID (the "currently logged in AD account" item).
        ''' The listing (first load of the page) and the launch of the AD account item (a postback)
        ''' both pass PasswordID "": on a postback, "" means that item, so only the no-password link
        ''' comes back; otherwise "" lists them all.
        ''' </summary>
        Public Shared Function QueryRemoteSessionCredentialsForSQLServerHost(HostID As String, PasswordID As String) As DataTable
            Dim sql As String = CredentialColumns &
                "FROM HostCredentials hc JOIN Hosts h ON h.HostID = hc.HostID " &
                "LEFT JOIN Passwords p ON p.PasswordID = hc.PasswordID LEFT JOIN PasswordLists pl ON pl.PasswordListID = p.PasswordListID " &
                "WHERE hc.HostID = ? AND hc.SQLServer = 'True'"
            Return Finish(sql, HostID, PasswordID <> "" OrElse IsPostBack(), PasswordID, False, True)
        End Function

        Private Shared Function Finish(sql As String, HostID As String, OnlyPasswordID As Boolean, PasswordID As String, BrowserBased As Boolean, SQLServer As Boolean) As DataTable
            Dim table As DataTable
            If OnlyPasswordID Then
                table = Db.Query(sql & " AND COALESCE(CAST(p.PasswordID AS TEXT), '') = ? ORDER BY PasswordList, UserName", HostID, If(PasswordID, "").Trim())
            Else
                table = Db.Query(sql & " ORDER BY PasswordList, UserName", HostID)
            End If
            table.Columns.Add("LaunchURL", GetType(String))
            For Each row As DataRow In table.Rows
                row("LaunchURL") = LaunchURL(row, BrowserBased, SQLServer)
            Next
            Return table
        End Function

        Private Shared Function LaunchURL(row As DataRow, BrowserBased As Boolean, SQLServer As Boolean) As String
            Dim hostName As String = row("HostName").ToString()
            Dim port As String = row("RemoteConnectionPortNumber").ToString()
            Dim type As String = row("RemoteConnectionType").ToString().ToLowerInvariant()
            If SQLServer Then
                type = "sql"
                If row("SQLInstanceName").ToString() <> "" Then hostName &= "\" & row("SQLInstanceName").ToString()
                port = row("DatabasePortNumber").ToString()
                If port <> "" Then hostName &= "," & port
            End If

            If BrowserBased Then
                Return type & "://" & Uri.EscapeDataString(row("UserName").ToString()) & "@" & hostName & If(port <> "", ":" & port, "")
            End If
            Return "rsl://" & type & "/?host=" & Uri.EscapeDataString(hostName) & "&port=" & Uri.EscapeDataString(port) &
                   "&user=" & Uri.EscapeDataString(row("UserName").ToString()) & "&pid=" & Uri.EscapeDataString(row("PasswordID").ToString()) &
                   "&hid=" & Uri.EscapeDataString(row("HostID").ToString()) & "&params=" & Uri.EscapeDataString(row("RemoteConnectionParameters").ToString())
        End Function

        Private Shared Function IsPostBack() As Boolean
            Dim page As UI.Page = TryCast(HttpContext.Current?.Handler, UI.Page)
            Return page IsNot Nothing AndAlso page.IsPostBack
        End Function

    End Class

End Namespace
