Imports AngleSharp.Dom

' Jobs 11 and 12: the documents grid (RadGrid1) and the actions of its rows' menus.
<Collection("host")>
Public Class DocumentTests
    Private ReadOnly Host As HostFixture
    ''' <summary>
    ''' The feature permission that, granted through AddUser, unlocks the menu items that change a
    ''' record.
    ''' </summary>
    Private Const DocFeature As String = "Host Document and External Link Permissions"

    Public Sub New(host As HostFixture)
        Me.Host = host
    End Sub

    <Fact>
    Public Sub DocumentsGridShowsDocumentsInTheUsersCultureAndPages()
        Host.AddHost(3001, 0)
        ' Content of i x characters gives document i a file size of i, and the two-digit name
        ' keeps doc11 sorted last, so it alone moves to page two.
        For i As Integer = 1 To 11
            AddDocument(3000 + i, 3001, "doc" & i.ToString("00") & ".txt", New String("x"c, i), "Description " & i)
        Next
        ' Only document 3001 gets a modified time and author, so the first row can be checked
        ' field by field.
        Host.Execute("UPDATE Documents SET Modified = '2024-03-01 14:05:09', ModifiedBy = 't3author' WHERE DocumentID = 3001")
        ' 'de-DE' formats the modified time as day.month.year, and ShowPasswordListIDs 'True' adds
        ' the DocumentID column.
        Host.AddUser("t3grid", "UserCultureInfo = 'de-DE', ShowPasswordListIDs = 'True'")
        Host.AddUser("t3gridb", "UserCultureInfo = '', CultureInfo = 'en-GB', ShowPasswordListIDs = 'False'")

        Dim b As Browser = New Browser(Host, "t3grid").OpenHost(3001)
        Assert.Equal({"Actions", "DocumentID", "Document Name", "Description", "Modified", "Modified By", "File Size"}, Headers(b))
        ' The default page holds 10 rows, so the eleventh document goes to page two.
        Assert.Equal(10, b.Rows("RadGrid1").Count)
        Assert.Equal({"3001", "doc01.txt", "Description 1", "01.03.2024 14:05:09", "t3author", "1"}, b.Rows("RadGrid1")(0))
        ' "Page$Next" as the grid's event argument moves to the next page.
        b.PostBack("RadGrid1", "Page$Next")
        Assert.Equal("doc11.txt", b.Rows("RadGrid1").Single()(1))

        ' With UserCultureInfo empty the CultureInfo 'en-GB' is used, giving day/month/year;
        ' ShowPasswordListIDs 'False' drops the DocumentID column, so each cell moves one place
        ' left.
        b = New Browser(Host, "t3gridb").OpenHost(3001)
        Assert.DoesNotContain("DocumentID", Headers(b))
        Assert.Equal({"doc01.txt", "Description 1", "01/03/2024 14:05:09", "t3author", "1"}, b.Rows("RadGrid1")(0))
    End Sub

    <Fact>
    Public Sub DocumentMenuItemsFollowTheRules()
        Host.AddHost(3010, 0)
        Host.AddHost(3011, 3001)
        AddDocument(3010, 3010, "rules.txt", "r")
        AddDocument(3011, 3011, "remote.txt", "r")
        ' One user per rule: with the feature, without it, with AllowDocuments off, impersonating,
        ' and on a passive node.
        Host.AddUser("t3rules", "", DocFeature)
        Host.AddUser("t3rulesnf", "")
        Host.AddUser("t3rulesnd", "AllowDocuments = 'False'", DocFeature)
        Host.AddUser("t3rulesim", "ImpersonatingUser = 'True'", DocFeature)
        Host.AddUser("t3rulespn", "PassiveNode = 'True'", DocFeature)
        Dim all As String = "Delete|Download Document|Edit Properties|Upload Updated Document"

        Assert.Equal(all, New Browser(Host, "t3rules").OpenHost(3010).EnabledItems("RadGrid1$r0$RadMenu1"))
        ' Without the feature only the download stays; each of the three other flags empties the
        ' menu even though the feature is held.
        Assert.Equal("Download Document", New Browser(Host, "t3rulesnf").OpenHost(3010).EnabledItems("RadGrid1$r0$RadMenu1"))
        Assert.Equal("", New Browser(Host, "t3rulesnd").OpenHost(3010).EnabledItems("RadGrid1$r0$RadMenu1"))
        Assert.Equal("", New Browser(Host, "t3rulesim").OpenHost(3010).EnabledItems("RadGrid1$r0$RadMenu1"))
        Assert.Equal("", New Browser(Host, "t3rulespn").OpenHost(3010).EnabledItems("RadGrid1$r0$RadMenu1"))
        ' A host of a remote site: no licence is held, so only the download stays.
        Assert.Equal("Download Document", New Browser(Host, "t3rules").OpenHost(3011).EnabledItems("RadGrid1$r0$RadMenu1"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheDocumentAndAuditsIt()
        Host.AddHost(3020, 0)
        AddDocument(3020, 3020, "keep.txt", "k")
        AddDocument(3021, 3020, "remove.txt", "r")
        Host.AddUser("t3delete", "", DocFeature)

        Dim b As Browser = New Browser(Host, "t3delete").OpenHost(3020)
        ' ClickMenu posts the row menu's item; the grid is then rebound with the remaining
        ' document.
        b.ClickMenu(3021, "Delete")
        Assert.Equal({"keep.txt"}, b.Rows("RadGrid1").Select(Function(r) r(0)))
        Assert.Equal(0L, Host.Execute("SELECT COUNT(*) FROM Documents WHERE DocumentID = 3021"))
        ' The doubled quotes are SQL escapes, so the LIKE looks for the file name wrapped in
        ' single quotes inside the audit description.
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM Auditing WHERE Activity = 'Document Deleted' AND HostID = 3020 AND UserID = 't3delete' AND Description LIKE '%''remove.txt''%'"))
    End Sub

    <Fact>
    Public Sub DownloadDocumentStreamsItSanitizedAndAuditsIt()
        Host.AddHost(3030, 0)
        AddDocument(3030, 3030, "page.html", "<h1>Hi</h1><script>alert(1)</script>")
        Host.AddUser("t3download", "")

        Dim b As Browser = New Browser(Host, "t3download").OpenHost(3030)
        b.ClickMenu(3030, "Download Document")
        ' The menu action only registers a script that starts the download; the test posts
        ' DownloadDocumentButton itself to fetch the content.
        Assert.Contains("initiateDownloadDocument();", b.StartupScripts())
        b.PostBack("DownloadDocumentButton", "")
        ' The script element is stripped from the HTML body while the heading stays.
        Assert.Equal("<h1>Hi</h1>", b.Text)
        Assert.Equal("text/html", b.Response.Content.Headers.ContentType.MediaType)
        ' The document is sent inline, with a quoted file name and a media type that follows its
        ' extension.
        Assert.Equal("inline", b.Response.Content.Headers.ContentDisposition.DispositionType)
        Assert.Equal("""page.html""", b.Response.Content.Headers.ContentDisposition.FileName)
        Assert.Equal(1L, Host.Execute("SELECT COUNT(*) FROM Auditing WHERE Activity = 'Document Viewed' AND HostID = 3030 AND UserID = 't3download'"))
    End Sub

    <Fact>
    Public Sub OpeningADocumentByItsNameStreamsThatDocument()
        Host.AddHost(3040, 0)
        AddDocument(3040, 3040, "a.txt", "alpha")
        AddDocument(3041, 3040, "b.txt", "bravo")
        Host.AddUser("t3open", "")

        Dim b As Browser = New Browser(Host, "t3open").OpenHost(3040)
        Dim link As IElement = b.Document.QuerySelectorAll("#RadGrid1 a.GridHyperlink").First(Function(a) a.TextContent.Trim() = "b.txt")
        ' The link's href is split on single quotes and the second piece, its first quoted
        ' argument, is posted back as the event target.
        b.PostBack(link.GetAttribute("href").Split("'"c)(1), "")
        Assert.Contains("openInNewTab();", b.StartupScripts())
        b.PostBack("DownloadDocumentButton", "")
        ' "bravo" shows the clicked document was served, not the first one in the grid.
        Assert.Equal("bravo", b.Text)
        Assert.Equal("text/plain", b.Response.Content.Headers.ContentType.MediaType)
    End Sub

    <Fact>
    Public Sub EditPropertiesAndUploadUpdatedDocumentOpenTheirPagesForThatDocument()
        Host.AddHost(3050, 0)
        AddDocument(3050, 3050, "a.txt", "alpha")
        AddDocument(3051, 3050, "b.txt", "bravo")
        Host.AddUser("t3edit", "", DocFeature)

        Dim b As Browser = New Browser(Host, "t3edit").OpenHost(3050)
        b.ClickMenu(3051, "Edit Properties")
        ' Edit Properties registers a script that opens the edit page in a window; its URL carries
        ' no document ID.
        Assert.Contains("top.openMyRadWindow('/hosts/documents/editdocument.aspx?DocumentType=Host', 600, 410);", b.StartupScripts())
        ' The session's DocumentID is the one the next page works on: the download shows it.
        Assert.Equal("bravo", b.PostBack("DownloadDocumentButton", "").Text)

        ' The download replaced Document with the file's text, so the page is reopened to get the
        ' menus back before the next click.
        b.OpenHost(3050)
        b.ClickMenu(3050, "Upload Updated Document")
        Assert.Contains("UploadUpdatedDocument();", b.StartupScripts())
        Assert.Equal("alpha", b.PostBack("DownloadDocumentButton", "").Text)
    End Sub

    ' Rule: HTML documents (.htm/.html, any case) are sanitized; other documents are sent as stored.
    <Fact>
    Public Sub OnlyHtmlDocumentsAreSanitized()
        ' The sample holds an event-handler attribute, a javascript: link and a script element,
        ' all of which sanitizing removes.
        Dim unsafe As String = "<p onclick=""steal()"">Hi</p><a href=""javascript:alert(1)"">x</a><script>bad()</script>"
        Host.AddHost(3060, 0)
        AddDocument(3060, 3060, "lower.htm", unsafe)
        AddDocument(3061, 3060, "UPPER.HTML", unsafe)
        AddDocument(3062, 3060, "plain.txt", unsafe)
        Host.AddUser("t3sanitize", "")

        Dim b As New Browser(Host, "t3sanitize")
        For Each id As Integer In {3060, 3061}
            ' Each pass reopens the host because the previous download left the browser on the
            ' file's text, not the page.
            b.OpenHost(3060).ClickMenu(id, "Download Document")
            Assert.Equal("<p>Hi</p><a>x</a>", b.PostBack("DownloadDocumentButton", "").Text)
        Next
        b.OpenHost(3060).ClickMenu(3062, "Download Document")
        ' The .txt document comes back exactly as stored, markup included.
        Assert.Equal(unsafe, b.PostBack("DownloadDocumentButton", "").Text)
    End Sub

    ' --- helpers ---

    Private Sub AddDocument(id As Integer, hostID As Integer, name As String, content As String, Optional description As String = "")
        ' The values bind to the ? placeholders in order.
        Host.Execute("INSERT OR REPLACE INTO Documents (DocumentID, HostID, DocumentName, DocumentDescription, DocumentContent) VALUES (?, ?, ?, ?, ?)",
                     id, hostID, name, description, content)
    End Sub

    Private Shared Function Headers(b As Browser) As String()
        ' Header cells of the grid's master table, used to see which columns are shown.
        Return b.Document.QuerySelectorAll("#RadGrid1_ctl00 > thead th").Select(Function(c) c.TextContent.Trim()).ToArray()
    End Function
End Class
