Imports System.Web
Imports AngleSharp.Dom

' Jobs 1 and 2: opening a host, and the rules that enable, disable or hide its buttons and panels.
' IDs 1000-1999, user names t1...
<Collection("host")>
Public Class OpenHostTests
    ''' <summary>
    ''' Shared fixture of the "host" collection; AddHost and AddUser use plain INSERTs into its
    ''' database, which is why each test uses its own host IDs and fresh user names.
    ''' </summary>
    Private ReadOnly Host As HostFixture

    ''' <summary>
    ''' Exact title texts that a disabled control carries, compared whole by AssertDisabled; which
    ''' text appears tells which rule disabled the button.
    ''' </summary>
    Private Const Licence As String = "Your license subscription for this feature has expired."
    Private Const NoPermission As String = "You do not have the correct permissions to access this feature."
    Private Const Impersonating As String = "You cannot use this feature when impersonating another user's account."
    Private Const NoAccess As String = "You have not been given access to this version of the Remote Session Launcher."
    Private Const NotInBrowser As String = "This type of Remote Session is not available with the Browser Based version of the Remote Session Launcher."
    ''' <summary>
    ''' Order matters: the first four IDs are the client launchers and the last two are the browser
    ''' ones, split by Take(4) and Skip(4) below.
    ''' </summary>
    Private Shared ReadOnly Launchers As String() = {"RemoteSessionButton", "ManualRemoteSessionButton", "RemoteSessionSQLButton",
        "ManualRemoteSessionSQLButton", "BrowserRemoteSessionButton", "BrowserManualRemoteSessionButton"}
    Private Shared ReadOnly ClientLaunchers As String() = Launchers.Take(4).ToArray()
    Private Shared ReadOnly BrowserLaunchers As String() = Launchers.Skip(4).ToArray()

    Public Sub New(host As HostFixture)
        Me.Host = host
    End Sub

    <Fact>
    Public Sub OpenHost_ShowsTheHostRecord()
        ' The angle brackets in the site name must come back from TextContent as literal text, not
        ' as markup.
        Host.Execute("INSERT INTO SiteLocations (SiteID, SiteLocation) VALUES (1001, 't1 <Paris>')")
        ' Pairs name Hosts columns and their values; Notes mixes allowed markup with a script
        ' block, and the value 'SQL Server' makes AddHost add a SQL credential link too.
        AddHost(1001, "t1web", "Title", "R&D web", "HostType", "Windows", "OperatingSystem", "Debian 12", "RemoteConnectionType", "SSH",
                "RemoteConnectionPortNumber", 2222, "VirtualMachine", "True", "VirtualMachineType", "Hyper-V <Gen 2>", "InternalIP", "10.9.0.1",
                "ExternalIP", "203.0.113.9", "MACAddress", "00:15:5D:09:00:01", "DatabaseServerType", "SQL Server",
                "SQLInstanceName", "SQLEXPRESS", "DatabasePortNumber", 1433, "SessionRecording", "True",
                "Notes", "<b>Patch</b> on Tuesdays<script>alert('x')</script>")
        AddHost(1002, "t1paris", "SiteID", 1001)
        ' Each entry is 'HostID:Activity', where Substring(0, 4) gives the host and Substring(5)
        ' the activity; e.g. '1002:Remote Session Connection' gives 1002 and 'Remote Session
        ' Connection'. Host 1001 gets three connections and one password retrieval, so
        ' TotalSessions expects 3, not 4.
        Dim audits = {"1001:Remote Session Connection", "1001:Remote Session Connection", "1001:Remote Session Connection",
                      "1001:Password Retrieved", "1002:Remote Session Connection"}
        For i As Integer = 0 To audits.Length - 1
            ' AuditIDs run from 1001 to 1005, one per entry.
            Host.Execute("INSERT INTO Auditing (AuditID, Activity, HostID, AuditDate) VALUES (?, ?, ?, '2024-01-01 10:00:00')",
                         1001 + i, audits(i).Substring(5), CInt(audits(i).Substring(0, 4)))
        Next

        ' SiteURL is set as a Users column for this user and is the base of the permalink asserted
        ' below.
        Dim b As Browser = Open("t1open", 1001, "SiteURL", "https://t1.example")
        ' Both the title label and the host name show the name followed by the Title in brackets.
        Assert.Equal("t1web (R&D web)", Text(b, "TitleLabel"))
        Assert.Equal("t1web (R&D web)", Text(b, "HostName"))
        Assert.Equal("https://t1.example/hid=1001", Text(b, "Permalink"))
        ' Host 1001 has no SiteID, so its site reads Internal.
        Assert.Equal("Internal", Text(b, "SiteLocation"))
        Assert.Equal("Windows", Text(b, "HostType"))
        Assert.Equal("Debian 12", Text(b, "OperatingSystem"))
        Assert.Equal("Yes", Text(b, "VirtualMachine"))
        Assert.Equal("Hyper-V <Gen 2>", Text(b, "VirtualMachineType"))
        Assert.Equal("10.9.0.1", Text(b, "InternalIP"))
        Assert.Equal("203.0.113.9", Text(b, "ExternalIP"))
        Assert.Equal("00:15:5D:09:00:01", Text(b, "MACAddress"))
        Assert.Equal("SQL Server", Text(b, "DatabaseServer"))
        Assert.Equal("SQLEXPRESS", Text(b, "SQLInstanceName"))
        Assert.Equal("1433", Text(b, "DatabasePortNumber"))
        Assert.Equal("2222", Text(b, "RemoteConnectionPortNumber"))
        ' The connection type's own label is invisible in the markup; the launcher icons show it.
        Assert.Equal("/images/rsl_putty.png", b.Document.GetElementById("LaunchImage").GetAttribute("src"))
        Dim notes As IElement = b.Document.GetElementById("RadToolTip1")
        ' The notes tooltip keeps the bold markup, while no 'script' text at all may remain.
        Assert.Contains("<b>Patch</b> on Tuesdays", notes.InnerHtml)
        Assert.DoesNotContain("script", notes.InnerHtml)
        Assert.Equal("3", Text(b, "TotalSessions"))
        ' The warning is present because SessionRecording is True for host 1001.
        Assert.NotNull(b.Document.GetElementById("RecordingWarning"))
        ' Opening a host stores its ID as the user's last navigation node; the next test covers
        ' the cases where it is not stored.
        Assert.Equal("1001", Host.Execute("SELECT LastHostsNavTreeNode FROM Users WHERE UserID = 't1open'"))

        ' A host of another site: its site's name, its own sessions, no recording, the new last node.
        b.OpenHost(1002)
        Assert.Equal("t1paris", Text(b, "TitleLabel"))
        Assert.Equal("t1 <Paris>", Text(b, "SiteLocation"))
        ' Host 1002 sets no virtual machine columns, so the type reads Not Applicable, and only
        ' the one connection audited for 1002 is counted.
        Assert.Equal("Not Applicable", Text(b, "VirtualMachineType"))
        Assert.Equal("1", Text(b, "TotalSessions"))
        Assert.Null(b.Document.GetElementById("RecordingWarning"))
        Assert.Equal("1002", Host.Execute("SELECT LastHostsNavTreeNode FROM Users WHERE UserID = 't1open'"))
    End Sub

    <Fact>
    Public Sub OpenHost_LastNavNodeKeptOnDemandPassiveOrImpersonating()
        AddHost(1003, "t1nav")
        ' Each row is a user name, a Users column and its value; with each setting on its own, the
        ' page must still open while LastHostsNavTreeNode is not written.
        Dim users = {New String() {"t1ondemand", "HostsLoadOnDemand", "True"}, New String() {"t1passivenav", "PassiveNode", "True"},
                     New String() {"t1impnav", "ImpersonatingUser", "True"}}
        For Each u As String() In users
            Assert.Equal("t1nav", Text(Open(u(0), 1003, u(1), u(2)), "TitleLabel"))
            Assert.Equal("", Host.Execute("SELECT LastHostsNavTreeNode FROM Users WHERE UserID = ?", u(0)))
        Next
    End Sub

    <Fact>
    Public Sub OpenHost_WithoutSessionGoesToSignInAndBack()
        AddHost(1004, "t1back")
        Host.Execute("INSERT INTO Users (UserID) VALUES ('t1back')")
        ' The empty user name opens the host without a session, so the request ends on the sign-in
        ' page.
        Dim b As Browser = New Browser(Host, "").OpenHost(1004)
        Dim uri As Uri = b.Response.RequestMessage.RequestUri
        Assert.Equal("/signin.aspx", uri.AbsolutePath)
        ' ReturnUrl must point back at the host page, addressed by Browser.SortSeed(1004) rather
        ' than by the host ID.
        Dim returnUrl As String = HttpUtility.ParseQueryString(uri.Query)("ReturnUrl")
        Assert.Equal("/hosts/host.aspx?SortSeed=" & Browser.SortSeed(1004), returnUrl)
        ' Signing in as t1back with that ReturnUrl escaped must land back on host 1004, which the
        ' title label confirms.
        b.Get("/signin.aspx?user=t1back&ReturnUrl=" & Uri.EscapeDataString(returnUrl))
        Assert.Equal("t1back", Text(b, "TitleLabel"))
    End Sub

    <Fact>
    Public Sub OpenHost_WithPendingAccessRequestsGoesToThem()
        AddHost(1005, "t1pending")
        ' A user with ViewAccessRequests set is sent to the pending access requests page instead
        ' of the host.
        Dim b As Browser = Open("t1pending", 1005, "ViewAccessRequests", "True")
        Assert.Equal("/passwords/shared/viewpendingaccessrequests.aspx", b.Response.RequestMessage.RequestUri.AbsolutePath)
    End Sub

    <Fact>
    Public Sub OpenHost_UnknownHostGoesToRecordNotFound()
        ' No test inserts host 1999, so opening it must end on the record-not-found page.
        Dim b As Browser = Open("t1unknown", 1999)
        Assert.Equal("/error/recordnotfound.aspx", b.Response.RequestMessage.RequestUri.AbsolutePath)
    End Sub

    <Fact>
    Public Sub Buttons_RemoteSiteLicenceExpired()
        Host.Execute("INSERT INTO SiteLocations (SiteID, SiteLocation) VALUES (1010, 't1 Lyon')")
        ' Host 1010 belongs to remote site 1010 and host 1011 to no site; both are RDP with a SQL
        ' Server, so all six launchers exist.
        AddHost(1010, "t1lyon", "SiteID", 1010, "RemoteConnectionType", "RDP", "DatabaseServerType", "SQL Server")
        AddHost(1011, "t1local", "RemoteConnectionType", "RDP", "DatabaseServerType", "SQL Server")
        ' The user holds only the document and link feature; on the remote-site host every
        ' launcher and every edit or add button is disabled with the licence text, while the same
        ' user gets all of them enabled on the local host.
        Dim b As Browser = Open("t1licence", 1010, "Feature", "Host Document and External Link Permissions")
        Assert.NotNull(b.Document.GetElementById("SubscriptionAlert"))
        AssertDisabled(b, Licence, Launchers)
        AssertDisabled(b, Licence, "EditHostButton", "AddButton", "AddLinkButton")

        b.OpenHost(1011)
        Assert.Null(b.Document.GetElementById("SubscriptionAlert"))
        AssertEnabled(b, Launchers)
        AssertEnabled(b, "EditHostButton", "AddButton", "AddLinkButton")
    End Sub

    <Fact>
    Public Sub Buttons_PermissionsAndDocumentSettingsDisableAdding()
        AddHost(1012, "t1adding")
        ' A user with no settings and no feature gets both add buttons disabled with the
        ' no-permission text.
        Dim b As Browser = Open("t1noperm", 1012)
        AssertDisabled(b, NoPermission, "AddButton", "AddLinkButton")
        ' The whole class list is compared, so the disabled LinkButton must carry exactly these
        ' two classes.
        Assert.Equal("aspNetDisabled stLink_Disabled", b.Document.GetElementById("AddLinkButton").ClassName)

        ' With the feature granted but AllowDocuments False, only AddButton is disabled; Nothing
        ' skips the exact title comparison because only part of that text is checked.
        b = Open("t1nodocs", 1012, "AllowDocuments", "False", "Feature", "Host Document and External Link Permissions")
        AssertDisabled(b, Nothing, "AddButton")
        Assert.Contains("has been disabled by your", b.Document.GetElementById("AddButton").GetAttribute("title"))
        AssertEnabled(b, "AddLinkButton", "EditHostButton")
    End Sub

    <Fact>
    Public Sub Buttons_ImpersonationAndPassiveNodeDisableChanges()
        AddHost(1013, "t1imp", "RemoteConnectionType", "RDP", "DatabaseServerType", "SQL Server")
        ' Impersonation disables every launcher and every change button with the impersonation
        ' text, and both grid action combos get a disabled attribute.
        Dim b As Browser = Open("t1imp", 1013, "ImpersonatingUser", "True", "Feature", "Host Document and External Link Permissions")
        AssertDisabled(b, Impersonating, Launchers)
        AssertDisabled(b, Impersonating, "EditHostButton", "AddButton", "AddLinkButton")
        Assert.True(b.Document.GetElementById("GridActionsComboBox").HasAttribute("disabled"))
        Assert.True(b.Document.GetElementById("GridActionsComboBox2").HasAttribute("disabled"))

        ' A passive node blocks the add buttons and the grid actions, but launching and editing
        ' the host stay enabled; the add buttons' title is not checked.
        b = Open("t1passive", 1013, "PassiveNode", "True", "Feature", "Host Document and External Link Permissions")
        AssertDisabled(b, Nothing, "AddButton", "AddLinkButton")
        Assert.True(b.Document.GetElementById("GridActionsComboBox").HasAttribute("disabled"))
        Assert.True(b.Document.GetElementById("GridActionsComboBox2").HasAttribute("disabled"))
        AssertEnabled(b, Launchers)
        AssertEnabled(b, "EditHostButton")
    End Sub

    <Fact>
    Public Sub Buttons_LauncherAccessAndHiding()
        Host.Execute("INSERT INTO SiteLocations (SiteID, SiteLocation) VALUES (1014, 't1 Nice')")
        AddHost(1014, "t1launch", "RemoteConnectionType", "RDP", "DatabaseServerType", "SQL Server")
        AddHost(1015, "t1nice", "SiteID", 1014, "RemoteConnectionType", "RDP", "DatabaseServerType", "SQL Server")

        ' ClientRSL or BrowserRSL set to False disables only that family, with the no-access text,
        ' and leaves the other family enabled.
        Dim b As Browser = Open("t1noclient", 1014, "ClientRSL", "False")
        AssertDisabled(b, NoAccess, ClientLaunchers)
        AssertEnabled(b, BrowserLaunchers)

        b = Open("t1nobrowser", 1014, "BrowserRSL", "False")
        AssertDisabled(b, NoAccess, BrowserLaunchers)
        AssertEnabled(b, ClientLaunchers)

        ' With HideRSLControls the denied family's container is removed instead of disabled, and
        ' NoRSLPermissions stays absent while the other family remains; only when both families
        ' are denied does the notice appear.
        b = Open("t1hideclient", 1014, "ClientRSL", "False", "HideRSLControls", "True")
        AssertAbsent(b, "ClientButtons", "SQLServerCredentials", "NoRSLPermissions")
        AssertEnabled(b, BrowserLaunchers)

        b = Open("t1hidebrowser", 1014, "BrowserRSL", "False", "HideRSLControls", "True")
        AssertAbsent(b, "BrowserButtons", "NoRSLPermissions")
        AssertEnabled(b, ClientLaunchers)

        b = Open("t1hideboth", 1014, "ClientRSL", "False", "BrowserRSL", "False", "HideRSLControls", "True")
        AssertAbsent(b, "ClientButtons", "BrowserButtons")
        Assert.NotNull(b.Document.GetElementById("NoRSLPermissions"))

        ' ManualLaunchButtons False removes the three manual launchers, while the three credential
        ' launchers stay enabled.
        b = Open("t1nomanual", 1014, "ManualLaunchButtons", "False")
        AssertAbsent(b, "ManualRemoteSessionButton", "ManualRemoteSessionSQLButton", "BrowserManualRemoteSessionButton")
        AssertEnabled(b, "RemoteSessionButton", "RemoteSessionSQLButton", "BrowserRemoteSessionButton")

        ' Client buttons hidden on remote sites only; with no browser launcher either, the notice.
        b = Open("t1hidesites", 1014, "HideClientButtonsRemoteSites", "True", "BrowserRSL", "False")
        AssertEnabled(b, ClientLaunchers)
        Assert.Null(b.Document.GetElementById("NoRSLPermissions"))
        ' Host 1015 belongs to site 1014 and so is the remote case; BrowserButtons still renders
        ' even though BrowserRSL is False.
        b.OpenHost(1015)
        AssertAbsent(b, "ClientButtons", "SQLServerCredentials")
        Assert.NotNull(b.Document.GetElementById("BrowserButtons"))
        Assert.NotNull(b.Document.GetElementById("NoRSLPermissions"))
    End Sub

    <Fact>
    Public Sub Buttons_ConnectionTypeAndDatabaseServerDecideLaunchers()
        ' Creates hosts 1016 to 1019, one per type, each named from the lowercased type, e.g. 1016
        ' is 't1teamviewer'; none of them has a SQL Server.
        Dim types = {"Teamviewer", "Telnet", "VNC", "SSH"}
        For i As Integer = 0 To types.Length - 1
            AddHost(1016 + i, "t1" & types(i).ToLower(), "RemoteConnectionType", types(i))
        Next
        AddHost(1020, "t1sql", "RemoteConnectionType", "RDP", "DatabaseServerType", "SQL Server")
        Dim b As New Browser(Host, AddUser("t1types"))
        ' Teamviewer, Telnet and VNC (1016 to 1018) allow only client launches, so both browser
        ' launchers are disabled with the not-in-browser text.
        For i As Integer = 0 To 2
            b.OpenHost(1016 + i)
            AssertDisabled(b, NotInBrowser, BrowserLaunchers)
            AssertEnabled(b, "RemoteSessionButton", "ManualRemoteSessionButton")
        Next
        ' SSH (1019) works in both families; with no database server the SQL controls are not
        ' rendered at all.
        b.OpenHost(1019)
        AssertEnabled(b, "RemoteSessionButton", "ManualRemoteSessionButton", "BrowserRemoteSessionButton", "BrowserManualRemoteSessionButton")
        AssertAbsent(b, "SQLServerCredentials", "RemoteSessionSQLButton", "ManualRemoteSessionSQLButton")
        ' Host 1020 is RDP with a SQL Server, so the SQL credential list appears and both SQL
        ' launchers are enabled.
        b.OpenHost(1020)
        Assert.NotNull(b.Document.GetElementById("SQLServerCredentials"))
        AssertEnabled(b, "RemoteSessionSQLButton", "ManualRemoteSessionSQLButton")
    End Sub

    ' A host with one linked credential, and one SQL credential for a SQL Server (so the launchers start enabled); columns and values in pairs.
    Private Sub AddHost(id As Integer, name As String, ParamArray pairs() As Object)
        ' Pairs alternate column name and value, and the loop stops at Length - 2, so an odd
        ' trailing name is ignored; e.g. AddHost(1002, "t1paris", "SiteID", 1001) inserts HostID,
        ' HostName and SiteID as 1002, 't1paris' and 1001.
        Dim columns As New List(Of String) From {"HostID", "HostName"}
        Dim values As New List(Of Object) From {id, name}
        For i As Integer = 0 To pairs.Length - 2 Step 2
            columns.Add(CStr(pairs(i)))
            values.Add(pairs(i + 1))
        Next
        Insert("Hosts", columns, values)
        ' List 1000 and password 1000 are shared by every host; INSERT OR IGNORE creates them on
        ' the first call and leaves them as they are on later calls.
        Host.Execute("INSERT OR IGNORE INTO PasswordLists (PasswordListID, PasswordList) VALUES (1000, 't1 list')")
        Host.Execute("INSERT OR IGNORE INTO Passwords (PasswordID, PasswordListID, Title, UserName, AccountType) VALUES (1000, 1000, 't1 admin', 't1admin', 'Windows')")
        ' The credential link takes the host's own ID and the SQL link takes that ID plus 500,
        ' e.g. host 1020 gets links 1020 and 1520.
        Host.Execute("INSERT INTO HostCredentials (HostCredentialID, HostID, PasswordID) VALUES (?, ?, 1000)", id, id)
        ' Contains checks every pair element, names and values alike, for the text 'SQL Server';
        ' in these tests that match is always the DatabaseServerType value.
        If pairs.Contains("SQL Server") Then Host.Execute("INSERT INTO HostCredentials (HostCredentialID, HostID, PasswordID, SQLServer) VALUES (?, ?, 1000, 'True')", id + 500, id)
    End Sub

    ' A user with the given Users columns set (pairs); a "Feature" pair grants that feature instead.
    Private Function AddUser(name As String, ParamArray pairs() As String) As String
        ' E.g. AddUser("t1nodocs", "AllowDocuments", "False", "Feature", "Host Document and
        ' External Link Permissions") writes one FeaturePermissions row and then the Users row
        ' ('t1nodocs', 'False'); the plain INSERT means each name is added once.
        Dim columns As New List(Of String) From {"UserID"}
        Dim values As New List(Of Object) From {name}
        For i As Integer = 0 To pairs.Length - 2 Step 2
            If pairs(i) = "Feature" Then
                Host.Execute("INSERT INTO FeaturePermissions (UserID, Feature) VALUES (?, ?)", name, pairs(i + 1))
            Else
                columns.Add(pairs(i))
                values.Add(pairs(i + 1))
            End If
        Next
        Insert("Users", columns, values)
        Return name
    End Function

    Private Function Open(user As String, hostID As Integer, ParamArray pairs() As String) As Browser
        ' Every call creates the user before opening the host, so each Open needs a user name not
        ' used before.
        Return New Browser(Host, AddUser(user, pairs)).OpenHost(hostID)
    End Function

    Private Sub Insert(table As String, columns As IEnumerable(Of String), values As IEnumerable(Of Object))
        ' Table and column names are joined into the SQL text and each value becomes one '?'
        ' parameter; e.g. Users with UserID and ClientRSL gives INSERT INTO Users (UserID,
        ' ClientRSL) VALUES (?, ?).
        Host.Execute("INSERT INTO " & table & " (" & String.Join(", ", columns) & ") VALUES (" &
                     String.Join(", ", values.Select(Function(v) "?")) & ")", values.ToArray())
    End Sub

    Private Shared Function Text(b As Browser, id As String) As String
        Dim element As IElement = b.Document.GetElementById(id)
        ' A missing element fails with its ID instead of a null reference; TextContent returns
        ' decoded text, so markup-like characters compare literally.
        Assert.True(element IsNot Nothing, id & " is not on the page")
        Return element.TextContent.Trim()
    End Function

    ' A disabled LinkButton renders without href, with a *_Disabled class and its tooltip as title.
    Private Shared Sub AssertDisabled(b As Browser, tooltip As String, ParamArray ids() As String)
        For Each id As String In ids
            Dim element As IElement = b.Document.GetElementById(id)
            Assert.True(element IsNot Nothing AndAlso Not element.HasAttribute("href") AndAlso element.ClassName.Contains("_Disabled"), id & " is not disabled")
            ' Nothing skips the title comparison; otherwise the title must equal the tooltip
            ' exactly, and the failure message shows the actual title.
            If tooltip IsNot Nothing Then Assert.True(tooltip = element.GetAttribute("title"), id & ": " & element.GetAttribute("title"))
        Next
    End Sub

    Private Shared Sub AssertEnabled(b As Browser, ParamArray ids() As String)
        For Each id As String In ids
            Dim element As IElement = b.Document.GetElementById(id)
            ' An element counts as enabled only when it exists, has an href and lacks a _Disabled
            ' class, which is the opposite of what AssertDisabled checks.
            Assert.True(element IsNot Nothing AndAlso element.HasAttribute("href") AndAlso Not element.ClassName.Contains("_Disabled"), id & " is not enabled")
        Next
    End Sub

    Private Shared Sub AssertAbsent(b As Browser, ParamArray ids() As String)
        For Each id As String In ids
            ' Passes only when no element with the ID is rendered, so a control that is present
            ' but disabled fails it.
            Assert.True(b.Document.GetElementById(id) Is Nothing, id & " is on the page")
        Next
    End Sub
End Class
