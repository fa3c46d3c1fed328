Imports AngleSharp.Dom
Imports AngleSharp.Html.Dom

' Jobs 3-5: the two credential lists of a host and choosing a credential that another user holds.
<Collection("host")>
Public Class CredentialTests
    ''' <summary>
    ''' The one HostFixture shared by every class in the "host" collection, so all rows land in one
    ''' database; these tests keep to IDs in the 2000s and user IDs starting with t2 so they do not
    ''' collide with other classes' rows.
    ''' </summary>
    Private ReadOnly Host As HostFixture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor runs before every test, and
    ''' INSERT OR REPLACE keeps the re-seeding repeatable on the shared database.
    ''' </summary>
    Public Sub New(host As HostFixture)
        Me.Host = host
        ' The third user has RSLMatchingPasswords set to 'False', which turns off the lookup of
        ' local accounts by host name used in the placeholder test.
        Host.Sql("INSERT OR REPLACE INTO Users (UserID, FirstName, Surname) VALUES ('t2alice', 'Alice', 'T2'), ('t2bob', 'Bob', 'T2')",
            "INSERT OR REPLACE INTO Users (UserID, RSLMatchingPasswords) VALUES ('t2carol', 'False')")
    End Sub

    <Fact>
    Public Sub LinkedCredentialsListedWithTooltipsIconsAndPrompt()
        ' Host 2001 is SSH; passwords 2001 and 2002 are linked through HostCredentials, while 2003
        ' is not linked but carries the host's name, so it would count as a matching local account
        ' if the linked list were empty.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, RemoteConnectionType, RemoteConnectionPortNumber) VALUES (2001, 't2-lin01', 'SSH', 22)",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList, TreePath) VALUES (2001, 'T2 Linux', 'T2Infra')",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, Title, UserName, Description, AccountType, ImageFileName, HostName) VALUES " &
            "(2001, 2001, 'Root', 'root', 'Root login', 'Linux', 'linux.png', ''), (2002, 2001, 'Deploy', 'deploy', '', '', '', ''), " &
            "(2003, 2001, 'Local', 'localonly', '', 'Linux', '', 't2-lin01')",
            "INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID) VALUES (2001, 2001, 2001), (2002, 2001, 2002)")

        Dim b As Browser = New Browser(Host, "t2alice").OpenHost(2001)

        ' Linked credentials only (the matching local account is not added), sorted, behind the prompt.
        Dim items = Options(b, "Credentials")
        Assert.Equal({"0|-- Select Authentication Credential --", "2002|\T2 Linux\deploy", "2001|\T2 Linux\root"},
                     items.Select(Function(o) o.Value & "|" & o.Text.Trim()).ToArray())
        ' The tooltip holds Path (tree path, backslash, list name), Title, Account Type and
        ' Description; the next assert shows that empty fields are left out rather than printed
        ' blank.
        Assert.Equal("Path: T2Infra\T2 Linux|Title: Root|Account Type: Linux|Description: Root login", Tip(items(2)))
        Assert.Equal("Path: T2Infra\T2 Linux|Title: Deploy", Tip(items(1)))
        ' A credential's ImageFileName is served from /images/LookupImages/; with an empty one the
        ' option falls back to the key bullet image.
        Assert.Equal("/images/LookupImages/linux.png", items(2).GetAttribute("data-image"))
        Assert.Equal("/images/bullet_key.png", items(1).GetAttribute("data-image"))
        ' The label and the node icon follow the host's RemoteConnectionType.
        Assert.Equal("SSH Linked Credential(s)", b.Document.GetElementById("LinkedCredentialsLabel").TextContent)
        Assert.Equal("/images/rsl_putty.png", b.Document.GetElementById("CredentialsNodeImage").GetAttribute("src"))
        ' With at least one credential listed, the launcher keeps its link.
        Assert.True(Enabled(b, "RemoteSessionButton"))
    End Sub

    <Fact>
    Public Sub MatchingLocalAccountsFilteredByConnectionType()
        ' An SSH host that is also a SQL Server: both lists fall back to its local accounts.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, RemoteConnectionType, DatabaseServerType) VALUES " &
            "(2002, 't2-lin02', 'SSH', 'SQL Server'), (2003, 't2-tv01', 'Teamviewer', ''), (2004, 't2-rdp01', 'RDP', '')",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList) VALUES (2002, 'T2 Local')",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, UserName, AccountType, HostName) VALUES " &
            "(2011, 2002, 'lroot', 'Linux', 't2-lin02'), (2012, 2002, 'win', 'Windows', 't2-lin02'), (2013, 2002, 'ad', 'Active Directory', 't2-lin02'), " &
            "(2014, 2002, 'tv', 'Teamviewer', 't2-lin02'), (2015, 2002, 'my', 'MySQL Server', 't2-lin02'), (2016, 2002, 'none', '', 't2-lin02'), " &
            "(2017, 2002, 'sa', 'SQL Server', 'T2-LIN02'), " &
            "(2021, 2002, 'tv1', 'Teamviewer', 't2-tv01'), (2022, 2002, 'tv2', 'Teamviewer', 't2-tv01'), (2023, 2002, 'win', 'Windows', 't2-tv01'), " &
            "(2024, 2002, 'lx', 'Linux', 't2-tv01'), " &
            "(2031, 2002, 'w', 'Windows', 't2-rdp01'), (2032, 2002, 'a', 'Active Directory', 't2-rdp01'), (2033, 2002, 'pg', 'PostgreSQL', 't2-rdp01'), " &
            "(2034, 2002, 'tv', 'Teamviewer', 't2-rdp01'), (2035, 2002, 'md', 'MariaDB', 't2-rdp01'), (2036, 2002, 'ora', 'Oracle DB Server', 't2-rdp01')")
        ' One browser serves all three hosts; each OpenHost replaces its document.
        Dim b As New Browser(Host, "t2alice")

        b.OpenHost(2002)
        ' The SSH list keeps only the account typed 'Linux'; the five other accounts on that host,
        ' the untyped one included, are dropped, and a single match is listed without the prompt.
        Assert.Equal({"\T2 Local\lroot"}, Texts(b, "Credentials"))
        ' The SQL list keeps only the account typed like the host's DatabaseServerType, and its
        ' HostName 'T2-LIN02' still matches 't2-lin02', so the host-name comparison ignores case.
        Assert.Equal({"\T2 Local\sa"}, Texts(b, "SQLCredentials"))
        Assert.True(Enabled(b, "RemoteSessionButton"))

        ' This host keeps only the two accounts typed like its own connection type, dropping the
        ' Windows and Linux ones; with two matches the prompt heads the list.
        b.OpenHost(2003)
        Assert.Equal({"-- Select Authentication Credential --", "\T2 Local\tv1", "\T2 Local\tv2"}, Texts(b, "Credentials"))
        Assert.Equal("Teamviewer Linked Credential(s)", b.Document.GetElementById("LinkedCredentialsLabel").TextContent)

        b.OpenHost(2004)
        ' The RDP host keeps three of its six accounts and drops the three database-typed ones;
        ' the kept ones are sorted by text, giving a, tv, w.
        Assert.Equal({"-- Select Authentication Credential --", "\T2 Local\a", "\T2 Local\tv", "\T2 Local\w"}, Texts(b, "Credentials"))
    End Sub

    <Fact>
    Public Sub NoCredentialsShowPlaceholderAndDisableLaunchers()
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, RemoteConnectionType, DatabaseServerType) VALUES (2005, 't2-vnc01', 'VNC', ''), (2006, 't2-ssh06', 'SSH', 'SQL Server'), (2009, 't2-tv09', 'Teamviewer', '')",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList) VALUES (2003, 'T2 Local5')",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, UserName, AccountType, HostName) VALUES (2041, 2003, 'w', 'Windows', 't2-vnc01'), (2042, 2003, 'w', 'Windows', 't2-tv09')")

        ' Matching local accounts are not looked for when the user's RSLMatchingPasswords is off.
        Dim b As Browser = New Browser(Host, "t2carol").OpenHost(2005)
        ' The placeholder is the only option, and the launcher loses its link.
        Assert.Equal({"-- No Linked Credentials Found --"}, Texts(b, "Credentials"))
        Assert.False(Enabled(b, "RemoteSessionButton"))
        Assert.Equal("VNC Linked Credential(s)", b.Document.GetElementById("LinkedCredentialsLabel").TextContent)
        ' A disabled launcher swaps to the black-and-white (_bw) variant of the connection type's
        ' image.
        Assert.Equal("/images/rsl_vnc_bw.png", b.Document.GetElementById("LaunchImage").GetAttribute("src"))

        ' Looked for, and none found: both lists show the placeholder, all their launchers disabled.
        b = New Browser(Host, "t2alice").OpenHost(2006)
        ' Host 2006 has no passwords at all, linked or local.
        Assert.Equal({"-- No Linked Credentials Found --"}, Texts(b, "Credentials"))
        Assert.Equal({"-- No Linked Credentials Found --"}, Texts(b, "SQLCredentials"))
        For Each id As String In {"RemoteSessionButton", "BrowserRemoteSessionButton", "RemoteSessionSQLButton", "ManualRemoteSessionSQLButton"}
            Assert.False(Enabled(b, id), id)
        Next
        ' The manual launcher is the one link that stays enabled without any stored credential.
        Assert.True(Enabled(b, "ManualRemoteSessionButton"))
        Assert.Equal("/images/rsl_putty_bw.png", b.Document.GetElementById("BrowserLaunchImage").GetAttribute("src"))

        ' Found, but the account-type filters drop every one: the same placeholder and disabled launchers.
        b.OpenHost(2009)
        Assert.Equal({"-- No Linked Credentials Found --"}, Texts(b, "Credentials"))
        Assert.False(Enabled(b, "RemoteSessionButton"))
        Assert.Equal("/images/rsl_teamviewer_bw.png", b.Document.GetElementById("LaunchImage").GetAttribute("src"))
    End Sub

    <Fact>
    Public Sub SQLCredentialsListedWithLoggedInADAccountItem()
        ' HostCredentials rows flagged SQLServer 'True' feed the SQL list and the one flagged
        ' 'False' feeds the normal list; the row with a NULL PasswordID becomes the logged-in AD
        ' account item.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, RemoteConnectionType, DatabaseServerType, SQLInstanceName, DatabasePortNumber) VALUES (2007, 't2-sql01', 'RDP', 'SQL Server', 'INST', 14330)",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList, TreePath) VALUES (2004, 'T2 SQL', 'T2DB')",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, Title, UserName, AccountType, ImageFileName) VALUES " &
            "(2051, 2004, 'SQL login', 'sqluser', 'SQL Server', 'mssql.gif'), (2052, 2004, 'RDP login', 'rdpuser', 'Windows', '')",
            "INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID, SQLServer) VALUES (2051, 2007, 2051, 'True'), (2052, 2007, NULL, 'True'), (2053, 2007, 2052, 'False')")

        Dim b As Browser = New Browser(Host, "t2alice").OpenHost(2007)

        Dim items = Options(b, "SQLCredentials")
        ' The data-value attributes give the order: the prompt with 0, the AD item with an empty
        ' value, then credential 2051.
        Assert.Equal({"0", "", "2051"}, items.Select(Function(o) o.GetAttribute("data-value")).ToArray())
        Assert.Equal({"-- Select Authentication Credential --", "-- Use Currently Logged in AD Account --", "\T2 SQL\sqluser"}, Texts(b, "SQLCredentials"))
        Assert.Equal("Path: T2DB\T2 SQL|Title: SQL login|Account Type: SQL Server", Tip(items(2)))
        Assert.Equal("/images/LookupImages/mssql.gif", items(2).GetAttribute("data-image"))
        ' The credential linked with SQLServer 'False' appears only in the normal list, alone and
        ' so without the prompt.
        Assert.Equal({"\T2 SQL\rdpuser"}, Texts(b, "Credentials"))
        Assert.NotNull(b.Document.GetElementById("SQLServerCredentials"))
        Assert.True(Enabled(b, "RemoteSessionSQLButton"))
    End Sub

    <Fact>
    Public Sub CredentialCheckedOutToAnotherUserDisablesItsLauncher()
        SeedCheckOutHost()
        Dim b As Browser = New Browser(Host, "t2alice").OpenHost(2008)

        ' 2061 sits in a list that requires check-out and is checked out to another user until a
        ' time far ahead, so choosing it shows the alert and disables both remote launchers.
        Choose(b, "Credentials", "2061")
        Assert.NotNull(b.Document.GetElementById("CredentialsCheckedOutAlert"))
        Assert.False(Enabled(b, "RemoteSessionButton"))
        Assert.False(Enabled(b, "BrowserRemoteSessionButton"))

        ' The SQL list applies the same check to 2065, with its own alert and launcher.
        Choose(b, "SQLCredentials", "2065")
        Assert.NotNull(b.Document.GetElementById("SQLCredentialsCheckedOutAlert"))
        Assert.False(Enabled(b, "RemoteSessionSQLButton"))
    End Sub

    <Fact>
    Public Sub OnlyALiveCheckOutByAnotherUserInACheckOutListBlocks()
        SeedCheckOutHost()
        Dim b As Browser = New Browser(Host, "t2alice").OpenHost(2008)
        ' Starting from the blocked credentials, with both alerts shown, makes the Null asserts
        ' below prove that the next choice removes the alert rather than that it was never
        ' rendered.
        Choose(b, "Credentials", "2061")
        Choose(b, "SQLCredentials", "2065")

        ' Checked out to the user, a check-out that has ended, a list that needs no check-out; and
        ' choosing another credential clears the alert of the one before.
        For Each id As String In {"2062", "2063", "2064"}
            Choose(b, "Credentials", id)
            Assert.Null(b.Document.GetElementById("CredentialsCheckedOutAlert"))
            Assert.True(Enabled(b, "RemoteSessionButton"), id)
            Assert.True(Enabled(b, "BrowserRemoteSessionButton"), id)
        Next
        ' 2066 lies in a list that needs no check-out and has no check-out user at all.
        Choose(b, "SQLCredentials", "2066")
        Assert.Null(b.Document.GetElementById("SQLCredentialsCheckedOutAlert"))
        Assert.True(Enabled(b, "RemoteSessionSQLButton"))
    End Sub

    ''' <summary>
    ''' Seeds host 2008 with one check-out list and one open list; 2061 to 2064 feed the normal list
    ''' and 2065 and 2066 the SQL list, covering check-out by another user, by the signed-in user,
    ''' one already ended, and one not required.
    ''' </summary>
    Private Sub SeedCheckOutHost()
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, RemoteConnectionType, DatabaseServerType) VALUES (2008, 't2-sql02', 'RDP', 'SQL Server')",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList, RequiresCheckOut) VALUES (2005, 'T2 Vault', 'True'), (2006, 'T2 Open', 'False')",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, UserName, AccountType, CheckOutUserID, CheckOutUntil) VALUES " &
            "(2061, 2005, 'bobs', 'Windows', 't2bob', '2099-12-31 23:59:59'), (2062, 2005, 'mine', 'Windows', 't2alice', '2099-12-31 23:59:59'), " &
            "(2063, 2005, 'ended', 'Windows', 't2bob', '2000-01-01 00:00:00'), (2064, 2006, 'open', 'Windows', 't2bob', '2099-12-31 23:59:59'), " &
            "(2065, 2005, 'sqlbobs', 'SQL Server', 't2bob', '2099-12-31 23:59:59'), (2066, 2006, 'sqlopen', 'SQL Server', NULL, NULL)",
            "INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID, SQLServer) VALUES " &
            "(2061, 2008, 2061, 'False'), (2062, 2008, 2062, 'False'), (2063, 2008, 2063, 'False'), (2064, 2008, 2064, 'False'), " &
            "(2065, 2008, 2065, 'True'), (2066, 2008, 2066, 'True')")
    End Sub

    ' The combo's change posted back as its onchange does.
    Private Shared Sub Choose(b As Browser, combo As String, value As String)
        ' FieldName turns the control ID into the full posted field name; posting that name as the
        ' event target, with the field set to the new value, reproduces the select's change.
        Dim name As String = b.FieldName(combo)
        b.PostBack(name, "", name, value)
    End Sub

    Private Shared Function Options(b As Browser, combo As String) As IHtmlOptionElement()
        ' Picks the options of the select whose name is the resolved field name.
        Return b.Document.QuerySelectorAll("select[name='" & b.FieldName(combo) & "'] option").OfType(Of IHtmlOptionElement)().ToArray()
    End Function

    Private Shared Function Texts(b As Browser, combo As String) As String()
        ' Trimmed option texts, in document order.
        Return Options(b, combo).Select(Function(o) o.Text.Trim()).ToArray()
    End Function

    ' The tooltip's lines joined by "|".
    Private Shared Function Tip(o As IElement) As String
        ' Splitting on both CR and LF with empty entries removed turns a CRLF break into one
        ' separator, so "Path: A" CRLF "Title: B" becomes "Path: A|Title: B".
        Return String.Join("|", o.GetAttribute("title").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    Private Shared Function Enabled(b As Browser, id As String) As Boolean
        Dim link As IElement = b.Document.GetElementById(id)
        ' A launcher counts as enabled only when it has an href and lacks the stLink2_Disabled
        ' class; a link with an href but that class is still disabled.
        Return link.HasAttribute("href") AndAlso Not link.ClassList.Contains("stLink2_Disabled")
    End Function
End Class
