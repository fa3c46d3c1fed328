Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

' Jobs 6-10: launching sessions with a chosen credential (client, browser, SQL) and manually.
<Collection("host")>
Public Class LaunchTests
    Private ReadOnly Host As HostFixture

    Public Sub New(host As HostFixture)
        Me.Host = host
        ' xUnit builds a new instance for each test, so this runs before every test; INSERT OR
        ' REPLACE lets the repeated seeding of users t2dave and t2erin succeed each time.
        Host.Execute("INSERT OR REPLACE INTO Users (UserID, FirstName, Surname) VALUES ('t2dave', 'Dave', 'T2'), ('t2erin', 'Erin', 'T2')")
    End Sub

    <Fact>
    Public Sub ClientLaunchAuditsChecksOutAndOpensConnection()
        ' List 2101 requires check-out and list 2102 does not; both credentials are linked to host
        ' 2101, and only credential 2101 is chosen below.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, Title, RemoteConnectionType, RemoteConnectionPortNumber, RemoteConnectionParameters) VALUES (2101, 't2-web01', 'T2 Web', 'RDP', 3389, '/admin')",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList, RequiresCheckOut, CheckInHour, CheckInMin) VALUES (2101, 'T2 Vault6', 'True', 1, 15), (2102, 'T2 Plain6', 'False', 1, 0)",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, UserName, AccountType) VALUES (2101, 2101, 'corp\t2admin', 'Windows'), (2102, 2102, 'other', 'Windows')",
            "INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID) VALUES (2101, 2101, 2101), (2102, 2101, 2102)")
        Dim b As Browser = New Browser(Host, "t2dave").OpenHost(2101)

        ' Posts value 2101 under the field name the page gives the Credentials list, so credential
        ' 2101 is the one launched.
        b.PostBack("RemoteSessionButton", "", b.FieldName("Credentials"), "2101")

        ' The rsl URL is built from the host and the credential: corp\t2admin becomes
        ' corp%5Ct2admin and the parameters /admin become %2Fadmin, while pid and hid carry the
        ' credential and host IDs.
        Assert.Equal("openConnection('rsl://rdp/?host=t2-web01&port=3389&user=corp%5Ct2admin&pid=2101&hid=2101&params=%2Fadmin');", Startup(b))
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM [Auditing] WHERE Activity = 'Remote Session Connection' AND HostID = 2101 AND PasswordID = 2101 AND UserID = 't2dave'"))
        ' List 2101 requires check-out, so the launch records t2dave as the credential's check-out
        ' user; the refused launch by t2erin below depends on this.
        Assert.Equal("t2dave", Host.Execute("SELECT CheckOutUserID FROM Passwords WHERE PasswordID = 2101"))

        ' Checked out to another user now: no session, no audit, the alert instead.
        b = New Browser(Host, "t2erin").OpenHost(2101)
        b.PostBack("RemoteSessionButton", "", b.FieldName("Credentials"), "2101")
        Assert.Equal("", Startup(b))
        Assert.NotNull(b.Document.GetElementById("CredentialsCheckedOutAlert"))
        ' Counts every audit row for t2erin on this host, so the refused launch must have logged
        ' no activity of any kind.
        Assert.Equal(0L, Host.Execute("SELECT COUNT(*) FROM [Auditing] WHERE HostID = 2101 AND UserID = 't2erin'"))
    End Sub

    <Fact>
    Public Sub BrowserLaunchOpensTabWithEncryptedValuesAndRecords()
        ' SessionRecording is on for this host, and the third value in the launch script is later
        ' looked up as a SessionRecordings row; the list needs no check-out.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, Title, RemoteConnectionType, RemoteConnectionPortNumber, SessionRecording) VALUES (2111, 't2-br01', 'T2 Browser', 'RDP', 3390, 'True')",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList) VALUES (2111, 'T2 Plain7')",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, UserName, AccountType) VALUES (2111, 2111, 'br user', 'Windows')",
            "INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID) VALUES (2111, 2111, 2111)")
        Dim b As Browser = New Browser(Host, "t2dave").OpenHost(2111)

        ' No Credentials value is posted, yet the assertions below expect credential 2111, the
        ' only one linked to host 2111.
        b.PostBack("BrowserRemoteSessionButton", "")

        ' Groups 1 and 2 are the two hex ciphertexts and group 3 is the numeric recording ID; the
        ' type, title, '0' and 'False' must match literally, and the anchors require the whole
        ' script to match.
        Dim m As Match = Regex.Match(Startup(b), "^openRSLTab\('([0-9a-f]+)', '([0-9a-f]+)', 'RDP', 'T2 Browser', '0','(\d+)','False'\);$")
        Assert.True(m.Success, Startup(b))
        Assert.Contains(DateTime.Now.Year.ToString(), Decrypt(m.Groups(1).Value))
        ' The second value is the connection URL: the space in 'br user' is escaped as %20, and
        ' the host's port 3390 follows the host name.
        Assert.Equal("rdp://br%20user@t2-br01:3390", Decrypt(m.Groups(2).Value))
        ' Joins four columns with '|' into one scalar, so a single assert checks the recording row
        ' whose ID came from group 3.
        Assert.Equal("t2-br01|t2dave|br user|RDP", Host.Execute("SELECT HostName || '|' || UserID || '|' || UserName || '|' || ConnectionType FROM SessionRecordings WHERE SessionRecordingID = ?", m.Groups(3).Value))
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM [Auditing] WHERE Activity = 'Remote Session Connection' AND HostID = 2111 AND PasswordID = 2111"))
    End Sub

    <Fact>
    Public Sub SQLLaunchWithNamedCredentialAndWithLoggedInADAccount()
        ' Credential link 2122 has no PasswordID; it is the logged-in AD account entry that this
        ' test chooses later.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, RemoteConnectionType, DatabaseServerType, SQLInstanceName, DatabasePortNumber) VALUES (2121, 't2-sql21', 'RDP', 'SQL Server', 'INST', 14330)",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList, RequiresCheckOut) VALUES (2121, 'T2 SQLVault', 'True')",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, UserName, AccountType) VALUES (2121, 2121, 'sqlu', 'SQL Server')",
            "INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID, SQLServer) VALUES (2121, 2121, 2121, 'True'), (2122, 2121, NULL, 'True')")
        Dim b As Browser = New Browser(Host, "t2dave").OpenHost(2121)
        Dim combo As String = b.FieldName("SQLCredentials")

        b.PostBack("RemoteSessionSQLButton", "", combo, "2121")
        ' The host part joins the host name, instance and port as t2-sql21\INST,14330, escaped to
        ' %5C and %2C; the port also appears on its own, and params is empty because the host sets
        ' none.
        Assert.Equal("openConnection('rsl://sql/?host=t2-sql21%5CINST%2C14330&port=14330&user=sqlu&pid=2121&hid=2121&params=');", Startup(b))
        ' List 2121 requires check-out, so this launch checks the credential out to t2dave, and
        ' that blocks t2erin on the next lines.
        Assert.Equal("t2dave", Host.Execute("SELECT CheckOutUserID FROM Passwords WHERE PasswordID = 2121"))

        Dim other As Browser = New Browser(Host, "t2erin").OpenHost(2121)
        other.PostBack("RemoteSessionSQLButton", "", other.FieldName("SQLCredentials"), "2121")
        Assert.Equal("", Startup(other))
        Assert.NotNull(other.Document.GetElementById("SQLCredentialsCheckedOutAlert"))

        ' Posting the prompt text itself as the selected value chooses the logged-in AD account,
        ' so the URL carries no user and no pid.
        b.PostBack("RemoteSessionSQLButton", "", combo, "-- Use Currently Logged in AD Account --")
        Assert.Equal("openConnection('rsl://sql/?host=t2-sql21%5CINST%2C14330&port=14330&user=&pid=&hid=2121&params=');", Startup(b))

        ' Three rows in all: one connection for credential 2121, one connection with no PasswordID
        ' for the AD account, and a single check-out, because t2erin's refused attempt added none.
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM [Auditing] WHERE Activity = 'Remote Session Connection' AND HostID = 2121 AND PasswordID = 2121"))
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM [Auditing] WHERE Activity = 'Remote Session Connection' AND HostID = 2121 AND PasswordID IS NULL AND Description LIKE '%logged in Active Directory account%'"))
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM [Auditing] WHERE Activity = 'Password Checked Out' AND HostID = 2121"))
    End Sub

    <Fact>
    Public Sub ManualLaunchClientAndBrowserFromHostRecord()
        ' Host 2131 has parameters with spaces, '=' and '&' to exercise query-string escaping;
        ' host 2132 has no title or parameters, so those fields come out empty.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, Title, HostType, RemoteConnectionType, RemoteConnectionPortNumber, RemoteConnectionParameters) VALUES (2131, 't2-lin31', 'T2 Linux box', 'Linux', 'SSH', 2222, '-v -o a=b&c')",
            "INSERT OR REPLACE INTO Hosts (HostID, HostName, HostType, RemoteConnectionType, RemoteConnectionPortNumber) VALUES (2132, 't2-win32', 'Windows', 'RDP', 3389)")
        Dim b As Browser = New Browser(Host, "t2dave").OpenHost(2131)

        b.PostBack("ManualRemoteSessionButton", "")
        ' The manual launch passes the host record as a query string, where spaces become '+', '='
        ' becomes %3d and '&' becomes %26 (lowercase hex, unlike the rsl URLs); FileTransfer is
        ' True for this SSH host and False for the RDP host below.
        Assert.Equal("OpenManualRemoteSession('HostID=2131&HostName=t2-lin31&RemoteConnectionType=SSH&RemoteConnectionPortNumber=2222&RemoteConnectionParameters=-v+-o+a%3db%26c&Title=T2+Linux+box&BrowserBased=False&FileTransfer=True');", Startup(b))

        ' Startup reads b on the next line, so this relies on OpenHost moving b itself to host
        ' 2132 and returning it.
        b.OpenHost(2132).PostBack("BrowserManualRemoteSessionButton", "")
        Assert.Equal("OpenManualRemoteSession('HostID=2132&HostName=t2-win32&RemoteConnectionType=RDP&RemoteConnectionPortNumber=3389&RemoteConnectionParameters=&Title=&BrowserBased=True&FileTransfer=False');", Startup(b))
    End Sub

    <Fact>
    Public Sub ManualSQLLaunchWithInstanceAndPort()
        ' The only SQL link is an AD-account entry (PasswordID NULL), and the manual button posts
        ' no credential at all.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, Title, RemoteConnectionType, RemoteConnectionPortNumber, RemoteConnectionParameters, DatabaseServerType, SQLInstanceName, DatabasePortNumber) VALUES (2141, 't2-sql41', 'T2 DB', 'RDP', 3389, '/v a&b', 'SQL Server', 'INST', 14330)",
            "INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID, SQLServer) VALUES (2141, 2141, NULL, 'True')")
        Dim b As Browser = New Browser(Host, "t2dave").OpenHost(2141)

        b.PostBack("ManualRemoteSessionSQLButton", "")

        ' HostName carries the instance and port as t2-sql41\INST,14330 with lowercase %5c and
        ' %2c; the SQL variant sends no BrowserBased or FileTransfer fields.
        Assert.Equal("OpenManualRemoteSessionSQL('HostID=2141&HostName=t2-sql41%5cINST%2c14330&RemoteConnectionType=RDP&RemoteConnectionPortNumber=3389&RemoteConnectionParameters=%2fv+a%26b&Title=T2+DB');", Startup(b))
    End Sub

    <Fact>
    Public Sub NoCredentialChosenOrReasonMissingLaunchesNothing()
        ' List 2151 asks for an access reason; 2151 and 2152 are client credentials, 2153 is a SQL
        ' one, and link 2154 is the AD-account entry.
        Host.Sql("INSERT OR REPLACE INTO Hosts (HostID, HostName, RemoteConnectionType, DatabaseServerType) VALUES (2151, 't2-rs51', 'RDP', 'SQL Server')",
            "INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList, ProvideAccessReason) VALUES (2151, 'T2 Reason', 'True')",
            "INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, UserName, AccountType) VALUES (2151, 2151, 'ru1', 'Windows'), (2152, 2151, 'ru2', 'Windows'), (2153, 2151, 'rsql', 'SQL Server')",
            "INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID, SQLServer) VALUES (2151, 2151, 2151, 'False'), (2152, 2151, 2152, 'False'), (2153, 2151, 2153, 'True'), (2154, 2151, NULL, 'True')")
        Dim b As Browser = New Browser(Host, "t2dave").OpenHost(2151)
        Dim credentials As String = b.FieldName("Credentials"), sqlCredentials As String = b.FieldName("SQLCredentials"), reason As String = b.FieldName("Reason")

        ' The prompt is selected in both lists.
        For Each button As String In {"RemoteSessionButton", "BrowserRemoteSessionButton", "RemoteSessionSQLButton"}
            ' Posts only the button, so each list stays on its prompt and every launch kind
            ' answers with the select-a-credential error instead of launching.
            b.PostBack(button, "")
            Assert.Equal("myError('Please first select the credential you would like to authenticate with.');", Startup(b))
        Next

        ' A credential is chosen but the reason is empty, so each of the three launch kinds only
        ' highlights the reason field.
        b.PostBack("RemoteSessionButton", "", credentials, "2151", reason, "")
        Assert.Equal("highlightReason();", Startup(b))
        b.PostBack("BrowserRemoteSessionButton", "", credentials, "2152", reason, "")
        Assert.Equal("highlightReason();", Startup(b))
        b.PostBack("RemoteSessionSQLButton", "", sqlCredentials, "2153", reason, "")
        Assert.Equal("highlightReason();", Startup(b))
        ' The refused launches must leave no audit rows and no session recordings for this host.
        Assert.Equal(0L, Host.Execute("SELECT COUNT(*) FROM [Auditing] WHERE HostID = 2151"))
        Assert.Equal(0L, Host.Execute("SELECT COUNT(*) FROM SessionRecordings WHERE HostName = 't2-rs51'"))

        b.PostBack("RemoteSessionButton", "", credentials, "2151", reason, "Patch night")
        Assert.StartsWith("openConnection('rsl://rdp/?host=t2-rs51&", Startup(b))
        ' The audit description ends with ' Reason = ' followed by the reason text, which is what
        ' the LIKE pattern matches.
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM [Auditing] WHERE HostID = 2151 AND PasswordID = 2151 AND Description LIKE '% Reason = Patch night'"))
    End Sub

    ' The launch call that the page registered as a startup script, "" when none.
    Private Shared Function Startup(b As Browser) As String
        ' Takes the first script block that starts with one of the launch functions. '.' stops at
        ' line ends, so the call must sit on one line, and the lazy '.*?' ends at the first ');'.
        ' OpenManualRemoteSession cannot shadow OpenManualRemoteSessionSQL, because '\(' must
        ' follow the name.
        Dim m As Match = Regex.Match(b.Text, "//<!\[CDATA\[\n((?:myError|highlightReason|openConnection|openRSLTab|OpenManualRemoteSession|OpenManualRemoteSessionSQL)\(.*?\);)")
        Return If(m.Success, m.Groups(1).Value, "")
    End Function

    ' Undoes the page's AES_Encrypt + ToHexString with the application's AESKey.
    Private Function Decrypt(hex As String) As String
        ' Reads the key from the application's web.config under Host.Top, using the value of the
        ' first add element whose key attribute is AESKey.
        Dim key As String = XDocument.Load(Path.Combine(Host.Top, "src", "web.config")).Descendants("add").
            First(Function(e) CStr(e.Attribute("key")) = "AESKey").Attribute("value").Value
        ' Each pair of hex digits becomes one byte, e.g. '0a1f' gives 10 and 31; an odd trailing
        ' digit is dropped by the integer division.
        Dim data As Byte() = Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray()
        Using sha As SHA256 = SHA256.Create(), aes As Aes = Aes.Create()
            ' The AES key is the SHA-256 hash of the UTF-8 key text, so it is always 32 bytes;
            ' Aes.Create defaults to CBC mode with PKCS7 padding.
            aes.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(key))
            ' The first 16 bytes are the IV and the rest is the ciphertext, so the input must hold
            ' more than 16 bytes.
            aes.IV = data.Take(16).ToArray()
            Using decryptor As ICryptoTransform = aes.CreateDecryptor()
                Return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(data, 16, data.Length - 16))
            End Using
        End Using
    End Function
End Class
