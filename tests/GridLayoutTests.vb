Imports AngleSharp.Dom

' Jobs 13 to 16: the external links grid (RadGrid2), the grid layout actions of both grids,
' Edit Host and the page's Refresh.
<Collection("host")>
Public Class GridLayoutTests
    Private ReadOnly Host As HostFixture
    Private Const DocFeature As String = "Host Document and External Link Permissions"

    Public Sub New(host As HostFixture)
        Me.Host = host
    End Sub

    <Fact>
    Public Sub ExternalLinksGridShowsLinksWithTheirMenuRules()
        Host.AddHost(3101, 0)
        ' Host 3102 belongs to site 3101, making it a host of a remote site.
        Host.AddHost(3102, 3101)
        AddLink(3101, 3101, "https://t3.example/b", "Bravo")
        AddLink(3102, 3101, "https://t3.example/a", "Alpha")
        AddLink(3103, 3102, "https://t3.example/r", "Remote")
        Host.AddUser("t3links", "", DocFeature)
        Host.AddUser("t3linksnf", "")
        Host.AddUser("t3linksim", "ImpersonatingUser = 'True'", DocFeature)

        Dim b As Browser = New Browser(Host, "t3links").OpenHost(3101)
        ' Alpha comes first though inserted second, so the grid orders rows rather than following
        ' LinkID; link 3103 belongs to the other host and is absent.
        Assert.Equal({"https://t3.example/a|Alpha", "https://t3.example/b|Bravo"}, b.Rows("RadGrid2").Select(Function(r) r(0) & "|" & r(1)))
        Assert.Equal("Delete|Edit Properties", b.EnabledItems("RadGrid2$r0$RadMenu2"))
        Assert.Equal("", New Browser(Host, "t3linksnf").OpenHost(3101).EnabledItems("RadGrid2$r0$RadMenu2"))
        Assert.Equal("", New Browser(Host, "t3linksim").OpenHost(3101).EnabledItems("RadGrid2$r0$RadMenu2"))
        ' Unlike the documents grid, a remote-site host leaves no link item enabled.
        Assert.Equal("", New Browser(Host, "t3links").OpenHost(3102).EnabledItems("RadGrid2$r0$RadMenu2"))
    End Sub

    <Fact>
    Public Sub ExternalLinkDeleteAndEditProperties()
        Host.AddHost(3110, 0)
        AddLink(3110, 3110, "https://t3.example/keep", "Keep")
        AddLink(3111, 3110, "https://t3.example/gone", "Gone")
        Host.AddUser("t3linkedit", "", DocFeature)

        Dim b As Browser = New Browser(Host, "t3linkedit").OpenHost(3110)
        ' Delete removes the database row, and the rebound grid shows only the other link.
        b.ClickMenu(3111, "Delete")
        Assert.Equal({"Keep"}, b.Rows("RadGrid2").Select(Function(r) r(1)))
        Assert.Equal(0L, Host.Execute("SELECT COUNT(*) FROM ExternalLinks WHERE LinkID = 3111"))

        b.ClickMenu(3110, "Edit Properties")
        ' Edit Properties opens the link edit page; unlike documents, no DocumentType is passed.
        Assert.Contains("top.openMyRadWindow('/hosts/externallinks/edithostlink.aspx', 600, 410);", b.StartupScripts())
    End Sub

    <Fact>
    Public Sub DocumentsPageSizeIsSavedPerUserAndAppliedOnTheNextVisit()
        Host.AddHost(3120, 0)
        For i As Integer = 0 To 11
            ' Twelve documents exceed the default page of 10, so a larger page size shows in the
            ' row count.
            Host.Execute("INSERT OR REPLACE INTO Documents (DocumentID, HostID, DocumentName) VALUES (?, 3120, ?)", 3120 + i, "d" & i.ToString("00") & ".txt")
        Next
        ' Saved settings are keyed by user, grid name and this ScreenResolution.
        Host.AddUser("t3layout", "ScreenResolution = '1280x720'")
        Host.AddUser("t3layoutb", "")

        Dim b As Browser = New Browser(Host, "t3layout").OpenHost(3120)
        Assert.Equal(10, b.Rows("RadGrid1").Count)
        ' Posting a number through the grid actions combo both saves it as the page size and
        ' applies it at once.
        b.PostBack("GridActionsComboBox", "", "GridActionsComboBox", "20")
        Assert.Equal(20L, SavedPageSize("t3layout", "HostFolderDocuments", "1280x720"))
        Assert.Equal(12, b.Rows("RadGrid1").Count)
        Assert.Contains("displayPopupMessage('Grid Settings Successfully Saved.');", b.StartupScripts())

        ' Reopening the host loads the saved size.
        Assert.Equal(12, b.OpenHost(3120).Rows("RadGrid1").Count)
        ' "Save" keeps the page size the grid has, here the one loaded from the saved settings.
        Host.Execute("DELETE FROM GridSettings WHERE UserID = 't3layout'")
        ' With the row gone, a saved 20 can only come from the grid's current page size being
        ' written again.
        b.PostBack("GridActionsComboBox", "", "GridActionsComboBox", "Save")
        Assert.Equal(20L, SavedPageSize("t3layout", "HostFolderDocuments", "1280x720"))

        ' Another user gets the default page size, so the setting is per user.
        Assert.Equal(10, New Browser(Host, "t3layoutb").OpenHost(3120).Rows("RadGrid1").Count)
    End Sub

    <Fact>
    Public Sub LinksShowAllRowsIsSavedAndAppliedOnTheNextVisit()
        Host.AddHost(3130, 0)
        For i As Integer = 0 To 11
            AddLink(3130 + i, 3130, "https://t3.example/" & i, "L" & i.ToString("00"))
        Next
        Host.AddUser("t3layoutl", "")

        Dim b As Browser = New Browser(Host, "t3layoutl").OpenHost(3130)
        Assert.Equal(10, b.Rows("RadGrid2").Count)
        ' The value "0" shows all rows and is stored as page size 0.
        b.PostBack("GridActionsComboBox2", "", "GridActionsComboBox2", "0")
        ' A user with no ScreenResolution set has the setting stored under "1920x1080".
        Assert.Equal(0L, SavedPageSize("t3layoutl", "HostFolderExternalLinks", "1920x1080"))
        Assert.Equal(12, b.Rows("RadGrid2").Count)
        Assert.Contains("displayPopupMessage('Grid Settings Successfully Saved.');", b.StartupScripts())
        Assert.Equal(12, b.OpenHost(3130).Rows("RadGrid2").Count)
        ' The documents grid keeps its own setting.
        Assert.Null(SavedPageSize("t3layoutl", "HostFolderDocuments", "1920x1080"))
    End Sub

    <Fact>
    Public Sub EditHostRedirectsToTheHostEditPage()
        Host.AddHost(3140, 0)
        Host.AddUser("t3edithost", "")

        Dim b As Browser = New Browser(Host, "t3edithost").OpenHost(3140)
        b.PostBack("EditHostButton", "")
        ' AllowAutoRedirect makes the response the redirect's target, so the final request URI
        ' holds the host's ID, the SiteID 0 given by AddHost, and NavFrom.
        Assert.Equal("/hosts/hosts/edit.aspx?HostID=3140&SiteID=0&NavFrom=HostScreen", b.Response.RequestMessage.RequestUri.PathAndQuery)
    End Sub

    <Fact>
    Public Sub RefreshRebindsBothGrids()
        Host.AddHost(3150, 0)
        Host.AddUser("t3refresh", "")

        Dim b As Browser = New Browser(Host, "t3refresh").OpenHost(3150)
        ' Rows added after the page loaded only appear once Refresh rebinds.
        Assert.Empty(b.Rows("RadGrid1"))
        Host.Execute("INSERT OR REPLACE INTO Documents (DocumentID, HostID, DocumentName) VALUES (3150, 3150, 'late.txt')")
        AddLink(3150, 3150, "https://t3.example/late", "Late")
        ' "Refresh" posted as the argument to RadAjaxManager1 rebinds both grids without reopening
        ' the page.
        b.PostBack("RadAjaxManager1", "Refresh")
        Assert.Equal("late.txt", b.Rows("RadGrid1").Single()(0))
        Assert.Equal("Late", b.Rows("RadGrid2").Single()(1))
    End Sub

    ' --- helpers ---

    Private Sub AddLink(id As Integer, hostID As Integer, url As String, description As String)
        Host.Execute("INSERT OR REPLACE INTO ExternalLinks (LinkID, HostID, URL, Description) VALUES (?, ?, ?, ?)", id, hostID, url, description)
    End Sub

    ''' <summary>
    ''' Returns the saved PageSize as a Long, or Nothing when the user has no row for that grid and
    ''' resolution.
    ''' </summary>
    Private Function SavedPageSize(user As String, grid As String, resolution As String) As Object
        Return Host.Execute("SELECT PageSize FROM GridSettings WHERE UserID = ? AND GridName = ? AND ScreenResolution = ?", user, grid, resolution)
    End Function
End Class
