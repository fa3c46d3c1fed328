Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports System.Globalization
Imports Ganss.XSS

Partial Class hosts_host
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Loads the host named by Session("HostID") and fills the page's labels from it. It also
    ''' stores the host's SiteID, HostName and RemoteConnectionType in session for QuerySites,
    ''' DeleteDocument and the grid menus. It then works out Session("RecordSessions"). If several
    ''' rows come back, each one overwrites the labels and session values, so the last row wins.
    ''' </summary>
    Public Sub PopulateFields()


        Dim PortNumber As String = ""
        Dim HostsDataTable As New DataTable
        ' The host ID is the only criterion given; every other filter argument is empty or False.
        HostsDataTable = Passwordstate.Host.QueryHosts(Session("HostID"), "", "", "", "", False, "")

        Dim ServerTitleLabel As String

        ' No matching host sends the user to the record-not-found page. The method name and page
        ' path are saved in session first, so that page can report where the lookup failed.
        If HostsDataTable.Rows.Count = 0 Then
            HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & MethodInfo.GetCurrentMethod.Name.ToString()
            ' Passing False stops Redirect from ending the response, so execution carries on to
            ' the Dispose call at the end of this method.
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else

            For Each r As DataRow In HostsDataTable.Rows

                ' Each database value is HTML-encoded before it reaches a label, because the
                ' labels render their Text as raw markup.
                ServerTitleLabel = HttpUtility.HtmlEncode(r("HostName").ToString())

                ' The title is added in brackets only when it is not empty. For example, HostName
                ' "web01" with Title "Prod" gives "web01 (Prod)", and with an empty title gives
                ' just "web01".
                If r("Title").ToString <> "" Then
                    ServerTitleLabel = ServerTitleLabel & " (" & HttpUtility.HtmlEncode(r("Title").ToString()) & ")"
                End If

                TitleLabel.Text = ServerTitleLabel
                HostName.Text = ServerTitleLabel
                Permalink.Text = HttpUtility.HtmlEncode(Session("SiteURL") & "/hid=" & Session("HostID"))

                ' These session values are read later. QuerySites uses SiteID, and so does the
                ' remote-licence check in RadGrid1_ItemDataBound. DeleteDocument and the document
                ' menu values use HostName.
                Session("SiteID") = r("SiteID").ToString()
                Session("HostName") = r("HostName").ToString()
                Session("RemoteConnectionType") = r("RemoteConnectionType").ToString()
                HostType.Text = HttpUtility.HtmlEncode(r("HostType").ToString())
                OperatingSystem.Text = HttpUtility.HtmlEncode(r("OperatingSystem").ToString())
                RemoteConnectionType.Text = HttpUtility.HtmlEncode(r("RemoteConnectionType").ToString())


                ' Notes go into the tooltip through HtmlSanitizer rather than HtmlEncode, so
                ' permitted formatting markup survives while other markup is filtered out. The
                ' notes icon is shown only when there is something to display.
                If r("Notes").ToString() <> "" Then
                    Dim sanitizer As New HtmlSanitizer()
                    RadToolTip1.Text = sanitizer.Sanitize(r("Notes").ToString)
                    NotesImage.Visible = True
                Else
                    NotesImage.Visible = False
                End If

                ' Set icon image shown to user 
                Dim Type As String = r("RemoteConnectionType").ToString()

                ' Chooses the launch icon from the connection type. Only RDP and SSH also set the
                ' browser-launch icon. For a type not listed here, both images keep whatever Src
                ' they already had.
                Select Case Type
                    Case "RDP"
                        LaunchImage.Src = "/images/rsl_rdp.png"
                        BrowserLaunchImage.Src = "/images/rsl_rdp.png"
                    Case "SSH"
                        LaunchImage.Src = "/images/rsl_putty.png"
                        BrowserLaunchImage.Src = "/images/rsl_putty.png"
                    Case "Teamviewer"
                        LaunchImage.Src = "/images/rsl_teamviewer.png"
                    Case "Telnet"
                        LaunchImage.Src = "/images/rsl_putty.png"
                    Case "VNC"
                        LaunchImage.Src = "/images/rsl_vnc.png"
                End Select

                ' The flag is compared as text, so only the exact string "False" counts as a
                ' physical machine. A virtual machine with no recorded type is shown as "Not
                ' Applicable".
                If r("VirtualMachine").ToString() = "False" Then
                    VirtualMachine.Text = "No"
                    VirtualMachineType.Text = "Not Applicable"
                Else
                    VirtualMachine.Text = "Yes"
                    If r("VirtualMachineType").ToString <> "" Then
                        VirtualMachineType.Text = HttpUtility.HtmlEncode(r("VirtualMachineType").ToString())
                    Else
                        VirtualMachineType.Text = "Not Applicable"
                    End If
                End If

                ' An empty database server type becomes "Not Applicable". That same string is then
                ' tested below to decide whether an instance name is relevant.
                Dim DBType As String = ""
                If r("DatabaseServerType").ToString() = "" Then
                    DBType = "Not Applicable"
                Else
                    DBType = r("DatabaseServerType").ToString()
                End If

                RemoteConnectionPortNumber.Text = HttpUtility.HtmlEncode(r("RemoteConnectionPortNumber").ToString())
                DatabasePortNumber.Text = HttpUtility.HtmlEncode(r("DatabasePortNumber").ToString())
                InternalIP.Text = HttpUtility.HtmlEncode(r("InternalIP").ToString())
                ExternalIP.Text = HttpUtility.HtmlEncode(r("ExternalIP").ToString())
                MACAddress.Text = HttpUtility.HtmlEncode(r("MACAddress").ToString())
                DatabaseServer.Text = HttpUtility.HtmlEncode(DBType)

                ' The SQL instance label is filled only for hosts with a database server type.
                ' Otherwise it keeps its markup value.
                If DBType <> "Not Applicable" Then
                    SQLInstanceName.Text = HttpUtility.HtmlEncode(r("SQLInstanceName").ToString())
                End If

                ' A passive node never records sessions. On any other node, a host flagged for
                ' session recording forces recording on. Failing that, the value comes from
                ' whether the current user has the "Record Remote Sessions" feature.
                If Session("PassiveNode") = True Then
                    Session("RecordSessions") = "False"
                Else
                    If r("SessionRecording").ToString() = "True" Then
                        Session("RecordSessions") = "True"
                    Else
                        Session("RecordSessions") = Passwordstate.FeaturePermission.QueryFeaturesAccess("Record Remote Sessions", Session("UserID"))
                    End If
                End If

            Next

        End If

        HostsDataTable.Dispose()

    End Sub

    ''' <summary>
    ''' Handles a client-initiated AJAX request by dropping any sorting and grouping the user
    ''' applied to both grids. Each Rebind then raises the grid's NeedDataSource handler, which
    ''' reloads its rows from the database.
    ''' </summary>
    Protected Sub RadAjaxManager1_AjaxRequest(ByVal sender As Object, ByVal e As Telerik.Web.UI.AjaxRequestEventArgs) Handles RadAjaxManager1.AjaxRequest

        RadGrid1.MasterTableView.SortExpressions.Clear()
        RadGrid1.MasterTableView.GroupByExpressions.Clear()
        RadGrid1.Rebind()

        RadGrid2.MasterTableView.SortExpressions.Clear()
        RadGrid2.MasterTableView.GroupByExpressions.Clear()
        RadGrid2.Rebind()

    End Sub

    ''' <summary>
    ''' Shows the site name for Session("SiteID"), which PopulateFields stores, so this gives the
    ''' current host's site only when called after it. Site ID "0" is shown as "Internal" without
    ''' any query.
    ''' </summary>
    Public Sub QuerySites()

        If Session("SiteID") = "0" Then
            SiteLocation.Text = "Internal"
        Else
            ' A one-element array holding an empty search string is passed as the search terms,
            ' and every returned row is then scanned for the matching ID.
            Dim SearchTextArray(0) As String
            SearchTextArray(0) = ""

            Dim SitesDataTable As DataTable = Passwordstate.SiteLocation.QuerySiteLocations(SearchTextArray)

            For Each r As DataRow In SitesDataTable.Rows
                ' IDs are compared as strings. If no row matches, the label keeps its previous
                ' text, and if several match, the last one wins.
                If r("SiteID").ToString() = Session("SiteID") Then
                    SiteLocation.Text = HttpUtility.HtmlEncode(r("SiteLocation").ToString())
                End If
            Next

            SitesDataTable.Dispose()
        End If

    End Sub

#Region " RadGrid Methods "

    ''' <summary>
    ''' Telerik raises this whenever RadGrid1 needs rows, for example on first load, after Rebind,
    ''' or when paging and sorting. It delegates to Get_RadGrid1_Data.
    ''' </summary>
    Protected Sub RadGrid1_NeedDataSource(ByVal source As Object, ByVal e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles RadGrid1.NeedDataSource
        Get_RadGrid1_Data()
    End Sub

    ''' <summary>
    ''' Binds the current host's documents to RadGrid1 and sets the Modified column's date format
    ''' for the user. Any exception is stored in session and logged instead of being raised, which
    ''' leaves the grid without a new data source.
    ''' </summary>
    Protected Sub Get_RadGrid1_Data()

        Try
            Dim DocumentDataTable As New DataTable
            DocumentDataTable = Passwordstate.Document.QueryHostDocuments(Session("HostID"))
            RadGrid1.DataSource = DocumentDataTable

            ' Get Format for Modified Column 
            Dim gridBoundColumn As Telerik.Web.UI.GridBoundColumn = DirectCast(RadGrid1.Columns.FindByUniqueName("Modified"), Telerik.Web.UI.GridBoundColumn)
            ' The user's own culture takes precedence, with the site culture as the fallback. For
            ' example, en-US gives ShortDatePattern "M/d/yyyy" and LongTimePattern "h:mm:ss tt",
            ' so the column format becomes "{0:M/d/yyyy h:mm:ss tt}".
            If Session("UserCultureInfo").ToString() <> "" Then
                Dim DateTimeFormat As DateTimeFormatInfo = New CultureInfo(Session("UserCultureInfo").ToString(), False).DateTimeFormat
                gridBoundColumn.DataFormatString = "{0:" & DateTimeFormat.ShortDatePattern & " " & DateTimeFormat.LongTimePattern & "}"
            Else
                Dim DateTimeFormat As DateTimeFormatInfo = New CultureInfo(Session("CultureInfo").ToString(), False).DateTimeFormat
                gridBoundColumn.DataFormatString = "{0:" & DateTimeFormat.ShortDatePattern & " " & DateTimeFormat.LongTimePattern & "}"
            End If

        Catch ex As Exception
            HttpContext.Current.Session("ErrorCode") = ex.Message.ToString()
            HttpContext.Current.Session("stacktrace") = ex.StackTrace.ToString()
            Passwordstate.Common.AddDebugInfoData("General Error", "Error Code = " & ex.Message.ToString() & ", StackTrace = " & ex.StackTrace.ToString(), "Error")
        End Try

    End Sub

    Protected Sub RadGrid2_NeedDataSource(ByVal source As Object, ByVal e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles RadGrid2.NeedDataSource
        Get_RadGrid2_Data()
    End Sub

    ''' <summary>
    ''' Binds the current host's external links to RadGrid2. Errors are recorded in session and the
    ''' debug log in the same way as for the documents grid.
    ''' </summary>
    Protected Sub Get_RadGrid2_Data()

        Try
            Dim ExternalLinkDataTable As New DataTable
            ExternalLinkDataTable = Passwordstate.ExternalLink.QueryHostExternalLinks(Session("HostID"))
            RadGrid2.DataSource = ExternalLinkDataTable

        Catch ex As Exception
            HttpContext.Current.Session("ErrorCode") = ex.Message.ToString()
            HttpContext.Current.Session("stacktrace") = ex.StackTrace.ToString()
            Passwordstate.Common.AddDebugInfoData("General Error", "Error Code = " & ex.Message.ToString() & ", StackTrace = " & ex.StackTrace.ToString(), "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Trims RadGrid1's filter menu down to the listed text and comparison operators. When an item
    ''' is removed, i is not advanced, because the next item shifts into position i. For example,
    ''' [NoFilter, Between, Contains] keeps NoFilter at 0, removes Between at 1, then keeps
    ''' Contains, which has moved to 1.
    ''' </summary>
    Private Sub RadGrid1_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadGrid1.Init

        Dim FilterMenu As GridFilterMenu = RadGrid1.FilterMenu

        Dim i As Integer = 0
        While i < FilterMenu.Items.Count
            If FilterMenu.Items(i).Text = "NoFilter" Or FilterMenu.Items(i).Text = "Contains" Or FilterMenu.Items(i).Text = "DoesNotContain" Or FilterMenu.Items(i).Text = "StartsWith" Or FilterMenu.Items(i).Text = "EndsWith" Or FilterMenu.Items(i).Text = "EqualTo" Or FilterMenu.Items(i).Text = "NotEqualTo" Or FilterMenu.Items(i).Text = "GreaterThan" Or FilterMenu.Items(i).Text = "LessThan" Or FilterMenu.Items(i).Text = "GreaterThanOrEqualTo" Or FilterMenu.Items(i).Text = "LessThanOrEqualTo" Then
                i = i + 1
            Else
                FilterMenu.Items.RemoveAt(i)
            End If
        End While

    End Sub

    ''' <summary>
    ''' Applies the same filter-menu trimming to RadGrid2. Both lists must be changed together if
    ''' the allowed operators change.
    ''' </summary>
    Private Sub RadGrid2_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadGrid2.Init

        Dim FilterMenu As GridFilterMenu = RadGrid2.FilterMenu

        Dim i As Integer = 0
        While i < FilterMenu.Items.Count
            If FilterMenu.Items(i).Text = "NoFilter" Or FilterMenu.Items(i).Text = "Contains" Or FilterMenu.Items(i).Text = "DoesNotContain" Or FilterMenu.Items(i).Text = "StartsWith" Or FilterMenu.Items(i).Text = "EndsWith" Or FilterMenu.Items(i).Text = "EqualTo" Or FilterMenu.Items(i).Text = "NotEqualTo" Or FilterMenu.Items(i).Text = "GreaterThan" Or FilterMenu.Items(i).Text = "LessThan" Or FilterMenu.Items(i).Text = "GreaterThanOrEqualTo" Or FilterMenu.Items(i).Text = "LessThanOrEqualTo" Then
                i = i + 1
            Else
                FilterMenu.Items.RemoveAt(i)
            End If
        End While

    End Sub

    ''' <summary>
    ''' Runs a document row's menu command. The item Value was built in RadGrid1_ItemDataBound as
    ''' "DocumentID¿DocumentName¿HostID¿HostName", so ValueArray(0) is the document ID and
    ''' ValueArray(1) is its name. For example, "12¿Report.pdf¿5¿web01" splits into four parts.
    ''' </summary>
    Protected Sub RadMenu1_ItemClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadMenuEventArgs)

        Dim ValueArray() As String = e.Item.Value.ToString.Split("¿")
        Dim Command As String = e.Item.Text
        Select Case Command

            ' The document ID goes through session rather than through the script. The client-side
            ' function is registered to run after this postback completes.
            Case "Download Document"

                Session("DocumentID") = ValueArray(0)
                Dim scriptString As New System.Text.StringBuilder()
                scriptString.Append("initiateDownloadDocument();")
                ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", scriptString.ToString(), True)

            Case "Upload Updated Document"

                ' LinkID is cleared so the upload dialog works on the document itself and not on a
                ' previously selected link.
                Session("DocumentID") = ValueArray(0)
                Session("LinkID") = ""
                Dim scriptString As New System.Text.StringBuilder()
                scriptString.Append("UploadUpdatedDocument();")
                ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", scriptString.ToString(), True)

            Case "Edit Properties"
                Session("DocumentID") = ValueArray(0)
                Session("LinkID") = ""
                ' Opens the edit page in a 600 x 410 window through the top frame's
                ' openMyRadWindow. DocumentType=Host tells that page which kind of document it is
                ' editing.
                Dim NavigateURL As String = "/hosts/documents/editdocument.aspx?DocumentType=Host"
                Dim WindowHeight As Integer = 410
                Dim WindowWidth As Integer = 600
                Dim scriptString As New System.Text.StringBuilder()
                scriptString.Append("top.openMyRadWindow('")
                scriptString.Append(NavigateURL)
                scriptString.Append("', " & WindowWidth.ToString & ", ")
                scriptString.Append(WindowHeight.ToString)
                scriptString.Append(");")
                ' Every case registers its script under the same "OpenWindow" key, and a single
                ' click reaches at most one of these cases.
                ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", scriptString.ToString(), True)

            Case "Delete"
                ' Deletes using the ID and name carried in the menu value. DeleteDocument converts
                ' the ID text, such as "12", to an Integer.
                DeleteDocument(ValueArray(0), ValueArray(1))

                ' Call these two functions to refresh the grid and re-bind any changes
                Get_RadGrid1_Data()
                RadGrid1.Rebind()

        End Select

    End Sub

    ''' <summary>
    ''' Runs an external-link row's menu command. The link ID in ValueArray(0) is passed to the edit
    ''' page and to the delete call through Session("ExternalLinkID").
    ''' </summary>
    Protected Sub RadMenu2_ItemClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadMenuEventArgs)

        Dim ValueArray() As String = e.Item.Value.ToString.Split("¿")
        Dim Command As String = e.Item.Text
        Select Case Command

            Case "Edit Properties"
                Session("ExternalLinkID") = ValueArray(0)
                Dim NavigateURL As String = "/hosts/externallinks/edithostlink.aspx"
                Dim WindowHeight As Integer = 410
                Dim WindowWidth As Integer = 600
                Dim scriptString As New System.Text.StringBuilder()
                scriptString.Append("top.openMyRadWindow('")
                scriptString.Append(NavigateURL)
                scriptString.Append("', " & WindowWidth.ToString & ", ")
                scriptString.Append(WindowHeight.ToString)
                scriptString.Append(");")
                ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", scriptString.ToString(), True)

            Case "Delete"
                Session("ExternalLinkID") = ValueArray(0)
                Passwordstate.ExternalLink.DeleteExternalLink(Session("ExternalLinkID"))

                ' Call these two functions to refresh the grid and re-bind any changes
                Get_RadGrid2_Data()
                RadGrid2.Rebind()

        End Select

    End Sub

    ''' <summary>
    ''' Deletes a document attached to the current host. The host's ID and name come from session
    ''' values set in PopulateFields.
    ''' </summary>
    Sub DeleteDocument(ByVal DocumentID As Integer, ByVal DocumentName As String)
        Passwordstate.Document.DeleteHostDocument(DocumentID, Session("HostID"), Session("HostName"), DocumentName)
    End Sub


    ''' <summary>
    ''' For each data row, packs the row's document key values and the host into every menu item's
    ''' Value so the click handler can recover them. It then disables menu items according to
    ''' permissions and licensing.
    ''' </summary>
    Protected Sub RadGrid1_ItemDataBound(ByVal sender As Object, ByVal e As Telerik.Web.UI.GridItemEventArgs) Handles RadGrid1.ItemDataBound

        Try
            If TypeOf e.Item Is GridDataItem Then

                Dim RadMenu1 As RadMenu = DirectCast(e.Item.FindControl("RadMenu1"), RadMenu)

                Dim HostName As String = Session("HostName").ToString

                Dim DocumentName As String = DirectCast(e.Item, Telerik.Web.UI.GridDataItem).OwnerTableView.DataKeyValues(e.Item.ItemIndex)("DocumentName").ToString()
                Dim DocumentID As String = DirectCast(e.Item, Telerik.Web.UI.GridDataItem).OwnerTableView.DataKeyValues(e.Item.ItemIndex)("DocumentID").ToString()
                Dim HostID As String = Session("HostID").ToString()
                ' "¿" separates the fields because RadMenu1_ItemClick splits on that character.
                ' Changing one side requires changing the other.
                Dim ValueForRadMenu As String = DocumentID & "¿" & DocumentName & "¿" & HostID & "¿" & HostName

                RadMenu1.FindItemByText("Edit Properties").Value = ValueForRadMenu
                RadMenu1.FindItemByText("Delete").Value = ValueForRadMenu
                RadMenu1.FindItemByText("Download Document").Value = ValueForRadMenu
                RadMenu1.FindItemByText("Upload Updated Document").Value = ValueForRadMenu

                ' Check Folder Permissions for current user
                If Session("HostDocLinkPermissions") = "False" Then
                    RadMenu1.FindItemByText("Edit Properties").Enabled = False
                    RadMenu1.FindItemByText("Delete").Enabled = False
                    RadMenu1.FindItemByText("Upload Updated Document").Enabled = False
                    RadMenu1.FindItemByText("Edit Properties").ToolTip = "You do not have the appropriate permissions to this Folder for this feature."
                    RadMenu1.FindItemByText("Delete").ToolTip = "You do not have the appropriate permissions to this Folder for this feature."
                    RadMenu1.FindItemByText("Upload Updated Document").ToolTip = "You do not have the appropriate permissions to this Folder for this feature."
                End If

                ' Check Remote License status 
                If Session("RemoteSiteLicensesExpired") = "True" And Session("SiteID") <> "0" Then
                    RadMenu1.FindItemByText("Edit Properties").Enabled = False
                    RadMenu1.FindItemByText("Delete").Enabled = False
                    RadMenu1.FindItemByText("Upload Updated Document").Enabled = False
                    RadMenu1.FindItemByText("Edit Properties").ToolTip = "Your license subscription for this feature has expired."
                    RadMenu1.FindItemByText("Delete").ToolTip = "Your license subscription for this feature has expired."
                    RadMenu1.FindItemByText("Upload Updated Document").ToolTip = "Your license subscription for this feature has expired."
                End If

                ' Check Global Role permission
                If Session("AllowDocuments") = "False" Then
                    RadMenu1.FindItemByText("Download Document").Enabled = False
                    RadMenu1.FindItemByText("Upload Updated Document").Enabled = False
                    RadMenu1.FindItemByText("Edit Properties").Enabled = False
                    RadMenu1.FindItemByText("Delete").Enabled = False
                    RadMenu1.FindItemByText("Download Document").ToolTip = "This feature has been disabled by your Passwordstate Security Administrator(s)"
                    RadMenu1.FindItemByText("Upload Updated Document").ToolTip = "This feature has been disabled by your Passwordstate Security Administrator(s)"
                    RadMenu1.FindItemByText("Edit Properties").ToolTip = "This feature has been disabled by your Passwordstate Security Administrator(s)"
                    RadMenu1.FindItemByText("Delete").ToolTip = "This feature has been disabled by your Passwordstate Security Administrator(s)"
                End If

                ' Check to see if Current User is impersonating
                If Session("ImpersonatingUser") = "True" Then
                    RadMenu1.FindItemByText("Download Document").Enabled = False
                    RadMenu1.FindItemByText("Upload Updated Document").Enabled = False
                    RadMenu1.FindItemByText("Edit Properties").Enabled = False
                    RadMenu1.FindItemByText("Delete").Enabled = False
                    RadMenu1.FindItemByText("Download Document").ToolTip = "You cannot use this feature when impersonating another user's account."
                    RadMenu1.FindItemByText("Upload Updated Document").ToolTip = "You cannot use this feature when impersonating another user's account."
                    RadMenu1.FindItemByText("Edit Properties").ToolTip = "You cannot use this feature when impersonating another user's account."
                    RadMenu1.FindItemByText("Delete").ToolTip = "You cannot use this feature when impersonating another user's account."
                End If

                ' On a passive node, all four items are disabled without changing their tooltips,
                ' so any earlier message stays visible.
                If Session("PassiveNode") = True Then
                    RadMenu1.FindItemByText("Edit Properties").Enabled = False
                    RadMenu1.FindItemByText("Delete").Enabled = False
                    RadMenu1.FindItemByText("Download Document").Enabled = False
                    RadMenu1.FindItemByText("Upload Updated Document").Enabled = False
                End If

            End If
        Catch ex As Exception
            ' A message about an invalid 'Date' sends the user to the date error page. Every other
            ' exception is stored in session and logged, and binding continues.
            If ex.Message.Contains("'Date' is not valid") Then
                Response.Redirect("/error/dateerror.aspx")
            Else
                HttpContext.Current.Session("ErrorCode") = ex.Message.ToString()
                HttpContext.Current.Session("stacktrace") = ex.StackTrace.ToString()
                Passwordstate.Common.AddDebugInfoData("General Error", "Error Code = " & ex.Message.ToString() & ", StackTrace = " & ex.StackTrace.ToString(), "Error")
            End If
        End Try

    End Sub

#End Region

End Class
