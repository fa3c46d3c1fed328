Imports AngleSharp.Dom

' Jobs 11 and 12: the documents grid (RadGrid1) and the actions of its rows' menus.
<Collection("host")>
Public Class DocumentTests
    Private ReadOnly Host As HostFixture
    Private Const DocFeature As String = "Host Document and External Link Permissions"

    Public Sub New(host As HostFixture)
        Me.Host = host
    End Sub

    <Fact>
    Public Sub DocumentsGridShowsDocumentsInTheUsersCultureAndPages()
        AddHost(3001, 0)
        For i As Integer = 1 To 11
            AddDocument(3000 + i, 3001, "doc" & i.ToString("00") & ".txt", New String("x"c, i), "Description " & i)
        Next
        Host.Execute("UPDATE Documents SET Modified = '2024-03-01 14:05:09', ModifiedBy = 't3author' WHERE DocumentID = 3001")
        AddUser("t3grid", "UserCultureInfo = 'de-DE', ShowPasswordListIDs = 'True'")
        AddUser("t3gridb", "UserCultureInfo = '', CultureInfo = 'en-GB', ShowPasswordListIDs = 'False'")

        Dim b As Browser = New Browser(Host, "t3grid").OpenHost(3001)
        Assert.Equal({"Actions", "DocumentID", "Document Name", "Description", "Modified", "Modified By", "File Size"}, Headers(b))
        Assert.Equal(10, Rows(b).Count)
        Assert.Equal({"3001", "doc01.txt", "Description 1", "01.03.2024 14:05:09", "t3author", "1"}, Rows(b)(0))
        b.PostBack("RadGrid1", "Page$Next")
        Assert.Equal("doc11.txt", Rows(b).Single()(1))

        b = New Browser(Host, "t3gridb").OpenHost(3001)
        Assert.DoesNotContain("DocumentID", Headers(b))
        Assert.Equal({"doc01.txt", "Description 1", "01/03/2024 14:05:09", "t3author", "1"}, Rows(b)(0))
    End Sub

    <Fact>
    Public Sub DocumentMenuItemsFollowTheRules()
        AddHost(3010, 0)
        AddHost(3011, 3001)
        AddDocument(3010, 3010, "rules.txt", "r")
        AddDocument(3011, 3011, "remote.txt", "r")
        AddUser("t3rules", "", DocFeature)
        AddUser("t3rulesnf", "")
        AddUser("t3rulesnd", "AllowDocuments = 'False'", DocFeature)
        AddUser("t3rulesim", "ImpersonatingUser = 'True'", DocFeature)
        AddUser("t3rulespn", "PassiveNode = 'True'", DocFeature)
        Dim all As String = "Delete|Download Document|Edit Properties|Upload Updated Document"

        Assert.Equal(all, EnabledItems(New Browser(Host, "t3rules").OpenHost(3010)))
        Assert.Equal("Download Document", EnabledItems(New Browser(Host, "t3rulesnf").OpenHost(3010)))
        Assert.Equal("", EnabledItems(New Browser(Host, "t3rulesnd").OpenHost(3010)))
        Assert.Equal("", EnabledItems(New Browser(Host, "t3rulesim").OpenHost(3010)))
        Assert.Equal("", EnabledItems(New Browser(Host, "t3rulespn").OpenHost(3010)))
        ' A host of a remote site: no licence is held, so only the download stays.
        Assert.Equal("Download Document", EnabledItems(New Browser(Host, "t3rules").OpenHost(3011)))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheDocumentAndAuditsIt()
        AddHost(3020, 0)
        AddDocument(3020, 3020, "keep.txt", "k")
        AddDocument(3021, 3020, "remove.txt", "r")
        AddUser("t3delete", "", DocFeature)

        Dim b As Browser = New Browser(Host, "t3delete").OpenHost(3020)
        ClickMenu(b, 3021, "Delete")
        Assert.Equal({"keep.txt"}, Rows(b).Select(Function(r) r(0)))
        Assert.Equal(0L, Host.Execute("SELECT COUNT(*) FROM Documents WHERE DocumentID = 3021"))
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM Auditing WHERE Activity = 'Document Deleted' AND HostID = 3020 AND UserID = 't3delete' AND Description LIKE '%''remove.txt''%'"))
    End Sub

    <Fact>
    Public Sub DownloadDocumentStreamsItSanitizedAndAuditsIt()
        AddHost(3030, 0)
        AddDocument(3030, 3030, "page.html", "<h1>Hi</h1><script>alert(1)</script>")
        AddUser("t3download", "")

        Dim b As Browser = New Browser(Host, "t3download").OpenHost(3030)
        ClickMenu(b, 3030, "Download Document")
        Assert.Contains("initiateDownloadDocument();", StartupScripts(b))
        b.PostBack("DownloadDocumentButton", "")
        Assert.Equal("<h1>Hi</h1>", b.Text)
        Assert.Equal("text/html", b.Response.Content.Headers.ContentType.MediaType)
        Assert.Equal("inline", b.Response.Content.Headers.ContentDisposition.DispositionType)
        Assert.Equal("""page.html""", b.Response.Content.Headers.ContentDisposition.FileName)
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM Auditing WHERE Activity = 'Document Viewed' AND HostID = 3030 AND UserID = 't3download'"))
    End Sub

    <Fact>
    Public Sub OpeningADocumentByItsNameStreamsThatDocument()
        AddHost(3040, 0)
        AddDocument(3040, 3040, "a.txt", "alpha")
        AddDocument(3041, 3040, "b.txt", "bravo")
        AddUser("t3open", "")

        Dim b As Browser = New Browser(Host, "t3open").OpenHost(3040)
        Dim link As IElement = b.Document.QuerySelectorAll("#RadGrid1 a.GridHyperlink").First(Function(a) a.TextContent.Trim() = "b.txt")
        b.PostBack(link.GetAttribute("href").Split("'"c)(1), "")
        Assert.Contains("openInNewTab();", StartupScripts(b))
        b.PostBack("DownloadDocumentButton", "")
        Assert.Equal("bravo", b.Text)
        Assert.Equal("text/plain", b.Response.Content.Headers.ContentType.MediaType)
    End Sub

    <Fact>
    Public Sub EditPropertiesAndUploadUpdatedDocumentOpenTheirPagesForThatDocument()
        AddHost(3050, 0)
        AddDocument(3050, 3050, "a.txt", "alpha")
        AddDocument(3051, 3050, "b.txt", "bravo")
        AddUser("t3edit", "", DocFeature)

        Dim b As Browser = New Browser(Host, "t3edit").OpenHost(3050)
        ClickMenu(b, 3051, "Edit Properties")
        Assert.Contains("top.openMyRadWindow('/hosts/documents/editdocument.aspx?DocumentType=Host', 600, 410);", StartupScripts(b))
        ' The session's DocumentID is the one the next page works on: the download shows it.
        Assert.Equal("bravo", b.PostBack("DownloadDocumentButton", "").Text)

        b.OpenHost(3050)
        ClickMenu(b, 3050, "Upload Updated Document")
        Assert.Contains("UploadUpdatedDocument();", StartupScripts(b))
        Assert.Equal("alpha", b.PostBack("DownloadDocumentButton", "").Text)
    End Sub

    ' Rule: HTML documents (.htm/.html, any case) are sanitized; other documents are sent as stored.
    <Fact>
    Public Sub OnlyHtmlDocumentsAreSanitized()
        Dim unsafe As String = "<p onclick=""steal()"">Hi</p><a href=""javascript:alert(1)"">x</a><script>bad()</script>"
        AddHost(3060, 0)
        AddDocument(3060, 3060, "lower.htm", unsafe)
        AddDocument(3061, 3060, "UPPER.HTML", unsafe)
        AddDocument(3062, 3060, "plain.txt", unsafe)
        AddUser("t3sanitize", "")

        Dim b As New Browser(Host, "t3sanitize")
        For Each id As Integer In {3060, 3061}
            ClickMenu(b.OpenHost(3060), id, "Download Document")
            Assert.Equal("<p>Hi</p><a>x</a>", b.PostBack("DownloadDocumentButton", "").Text)
        Next
        ClickMenu(b.OpenHost(3060), 3062, "Download Document")
        Assert.Equal(unsafe, b.PostBack("DownloadDocumentButton", "").Text)
    End Sub

    ' --- helpers ---

    Private Sub AddHost(id As Integer, siteID As Integer)
        Host.Execute("INSERT OR REPLACE INTO Hosts (HostID, HostName, SiteID, RemoteConnectionType) VALUES (?, ?, ?, 'RDP')", id, "t3host" & id, siteID)
    End Sub

    Private Sub AddDocument(id As Integer, hostID As Integer, name As String, content As String, Optional description As String = "")
        Host.Execute("INSERT OR REPLACE INTO Documents (DocumentID, HostID, DocumentName, DocumentDescription, DocumentContent) VALUES (?, ?, ?, ?, ?)",
                     id, hostID, name, description, content)
    End Sub

    Private Sub AddUser(name As String, settings As String, ParamArray features() As String)
        Host.Execute("INSERT OR REPLACE INTO Users (UserID) VALUES (?)", name)
        If settings <> "" Then Host.Execute("UPDATE Users SET " & settings & " WHERE UserID = ?", name)
        For Each feature As String In features
            Host.Execute("INSERT OR REPLACE INTO FeaturePermissions (UserID, Feature) VALUES (?, ?)", name, feature)
        Next
    End Sub

    Private Shared Function Headers(b As Browser) As String()
        Return b.Document.QuerySelectorAll("#RadGrid1_ctl00 > thead th").Select(Function(c) c.TextContent.Trim()).ToArray()
    End Function

    ' The data rows' cells after the Actions cell.
    Private Shared Function Rows(b As Browser) As List(Of String())
        Return b.Document.QuerySelectorAll("#RadGrid1_ctl00 > tbody > tr.rgRow, #RadGrid1_ctl00 > tbody > tr.rgAltRow").
            Select(Function(r) r.Children.Skip(1).Select(Function(c) c.TextContent.Trim()).ToArray()).ToList()
    End Function

    ' The enabled items of the first row's menu, joined by "|".
    Private Shared Function EnabledItems(b As Browser) As String
        Return String.Join("|", b.Document.QuerySelectorAll("div[data-rm-uid='RadGrid1$r0$RadMenu1'] .rmGroup a.rmLink").
            Where(Function(a) a.GetAttribute("data-disabled") Is Nothing).Select(Function(a) a.GetAttribute("data-text")))
    End Function

    ' Clicks the menu item of the row whose value starts with the record's ID, as the menu's script posts it back.
    Private Shared Sub ClickMenu(b As Browser, id As Integer, text As String)
        Dim item As IElement = b.Document.QuerySelectorAll("a.rmLink[data-arg]").
            First(Function(a) a.GetAttribute("data-text") = text AndAlso a.GetAttribute("data-value").StartsWith(id & "¿"))
        b.PostBack(item.Closest("[data-rm-uid]").GetAttribute("data-rm-uid"), item.GetAttribute("data-arg"))
    End Sub

    ' The startup scripts the code registered (inline scripts after the grids).
    Private Shared Function StartupScripts(b As Browser) As String
        Return String.Join(vbLf, b.Document.QuerySelectorAll("form script:not([src])").Select(Function(s) s.TextContent).
            Where(Function(s) Not s.Contains("function ")))
    End Function
End Class
