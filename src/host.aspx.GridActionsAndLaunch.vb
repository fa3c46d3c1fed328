' Handles the host page's row menus, document opening, grid layout saving, feature permission
' flags and remote session launches. Much of the work passes through session state.
' QueryHostFeaturePermissions sets the HostDocLinkPermissions flag that RadGrid2_ItemDataBound
' reads to disable menu items. RadGrid1_ItemCommand stores the DocumentID and DocumentType values
' that DownloadDocument reads. The remote session buttons route to LaunchRemoteSession, which
' queries the credential rows for the host, applies check-out and reason rules, audits the
' connection and registers a client script that opens either a browser-based or a launched
' connection.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Partial Class hosts_host
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs for every item as RadGrid2 binds, but only data rows are changed. Each row's Edit
    ''' Properties and Delete items receive that row's keys. Four independent session checks can
    ''' then disable them. Each check that sets a tooltip overwrites the previous one, so when
    ''' several apply the user sees the text of the last such check.
    ''' </summary>
    Protected Sub RadGrid2_ItemDataBound(sender As Object, e As GridItemEventArgs) Handles RadGrid2.ItemDataBound

        Try

            If TypeOf e.Item Is GridDataItem Then ' Check the item is a Data item

                Dim Description As String
                Dim LinkID As String
                Dim menu As RadMenu = DirectCast(e.Item.FindControl("RadMenu2"), RadMenu)
                ' LinkID and Description are read from the table view's DataKeyValues at this
                ' item's index, so both must be among the grid's data key names for these lookups
                ' to return values.
                LinkID = DirectCast(e.Item, GridDataItem).OwnerTableView.DataKeyValues(e.Item.ItemIndex)("LinkID").ToString
                Description = DirectCast(e.Item, GridDataItem).OwnerTableView.DataKeyValues(e.Item.ItemIndex)("Description").ToString
                ' Both keys are packed into one menu value with ¿ as the separator; for example,
                ' LinkID 42 and Description Docs give 42¿Docs, and whatever reads the value must
                ' split on that same character.
                Dim Value As String = LinkID & "¿" & Description
                menu.FindItemByText("Edit Properties").Value = Value
                menu.FindItemByText("Delete").Value = Value

                ' Session values are compared as strings, so a flag that was never set does not
                ' equal False and the items stay enabled.
                If Session("HostDocLinkPermissions") = "False" Then
                    menu.FindItemByText("Edit Properties").Enabled = False
                    menu.FindItemByText("Delete").Enabled = False
                    menu.FindItemByText("Edit Properties").ToolTip = "You do not have the appropriate permissions to this Folder for this feature."
                    menu.FindItemByText("Delete").ToolTip = "You do not have the appropriate permissions to this Folder for this feature."
                End If

                ' Only the license check excludes SiteID 0; And evaluates both comparisons before
                ' deciding.
                If Session("RemoteSiteLicensesExpired") = "True" And Session("SiteID") <> "0" Then
                    menu.FindItemByText("Edit Properties").Enabled = False
                    menu.FindItemByText("Delete").Enabled = False
                    menu.FindItemByText("Edit Properties").ToolTip = "Your license subscription for this feature has expired."
                    menu.FindItemByText("Delete").ToolTip = "Your license subscription for this feature has expired."
                End If

                If Session("ImpersonatingUser") = "True" Then
                    menu.FindItemByText("Edit Properties").Enabled = False
                    menu.FindItemByText("Delete").Enabled = False
                    menu.FindItemByText("Edit Properties").ToolTip = "You cannot use this feature when impersonating another user's account."
                    menu.FindItemByText("Delete").ToolTip = "You cannot use this feature when impersonating another user's account."
                End If

                'If this server is a Passive Node, then don't allow this feature to occur on it
                If Session("PassiveNode") = True Then
                    ' Unlike the checks above, no tooltip is set here, so a tooltip from an
                    ' earlier matching check stays in place.
                    menu.FindItemByText("Edit Properties").Enabled = False
                    menu.FindItemByText("Delete").Enabled = False
                End If

            End If

        Catch ex As Exception

            ' An exception stops the menu setup for this row only. A message about an invalid Date
            ' sends the user to the date error page instead of logging.
            If ex.Message.Contains("'Date' is not valid") Then
                Response.Redirect("/error/dateerror.aspx")
            Else
                ' The message and stack trace are kept in session and written to the debug log,
                ' and the request continues with no redirect.
                HttpContext.Current.Session("ErrorCode") = ex.Message.ToString
                HttpContext.Current.Session("stacktrace") = ex.StackTrace.ToString
                Passwordstate.Common.AddDebugInfoData("General Error", "Error Code = " + ex.Message.ToString + ", StackTrace = " + ex.StackTrace.ToString, "Error")
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Only the OpenDocument command is handled. It stores the clicked document's id and the type
    ''' Folder in session, which is where DownloadDocument reads the id. It then registers a script
    ''' that opens a new tab.
    ''' </summary>
    Protected Sub RadGrid1_ItemCommand(ByVal source As Object, ByVal e As Telerik.Web.UI.GridCommandEventArgs) Handles RadGrid1.ItemCommand

        If e.CommandName = "OpenDocument" Then

            Session("DocumentID") = e.CommandArgument
            Session("DocumentType") = "Folder"

            Dim startscript As String = "openInNewTab();"
            ' ScriptManager ignores a second startup script with the same type and key in one
            ' request, so only the first CloseWindow registration takes effect.
            ScriptManager.RegisterStartupScript(Me, Me.GetType(), "CloseWindow", startscript, True)

        End If

    End Sub

    ''' <summary>
    ''' Streams the document found by the session DocumentID straight into the response. When no row
    ''' is found, it records the page path and method name in session and redirects to the
    ''' record-not-found page. When a row is found, it audits the view, chooses a content
    ''' disposition, writes the content and ends the response, so the loop never gets past the first
    ''' row.
    ''' </summary>
    Sub DownloadDocument()

        Dim DocumentTable As New DataTable
        Dim DocumentID As String = Session("DocumentID")

        DocumentTable = Passwordstate.Document.QueryHostDocument(DocumentID)

        If DocumentTable.Rows.Count = 0 Then
            HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            ' Passing False lets the current request keep running instead of aborting it, so
            ' execution continues to the Dispose below.
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            For Each row As DataRow In DocumentTable.Rows

                Passwordstate.Audit.AddHostAuditing("Document Viewed", HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") viewed the document '" & row("DocumentName") & "' for the Host record '" & Session("HostName") & "'.", 0, 0, Session("HostID"))

                ' Clearing drops any page output already buffered, so the document bytes become
                ' the whole body.
                Response.Clear()
                Response.Buffer = True
                Dim MIMEType As String
                ' MimeMapping decides by file extension; for example, report.pdf gives
                ' application/pdf and the file is sent inline with that content type. An empty
                ' result takes the attachment branch with no content type set.
                MIMEType = MimeMapping.GetMimeMapping(row("DocumentName").ToString)

                If MIMEType <> "" Then
                    Response.ContentType = MIMEType
                    Response.AppendHeader("Content-Disposition", "inline; filename=""" + row("DocumentName") + """")
                Else
                    Response.AppendHeader("Content-Disposition", "attachment; filename=""" + row("DocumentName") + """")
                End If

                Dim IsHTMLFile As Boolean = False

                IsHTMLFile = Passwordstate.Common.CheckIfHTMLTypeFile(row("DocumentName").ToString)

                ' HTML-type files go through HtmlSanitizer before they are written, so stored
                ' markup is filtered before the browser renders it inline. All other content is
                ' written as stored.
                If IsHTMLFile Then
                    Dim sanitizer As New Ganss.XSS.HtmlSanitizer
                    ' The sanitized text is turned into bytes with the server's default encoding.
                    Response.BinaryWrite(System.Text.Encoding.Default.GetBytes(sanitizer.Sanitize(CType(row("DocumentContent"), String))))
                Else
                    Response.BinaryWrite(System.Text.Encoding.Default.GetBytes(row("DocumentContent")))
                End If

                ' Response.End sends the buffered output and stops the request here, which ends
                ' the loop after its first row.
                Response.End()
                Response.Flush()

            Next row
        End If

        DocumentTable.Dispose()

    End Sub

    Protected Sub RadGrid1_PreRender(sender As Object, e As EventArgs) Handles RadGrid1.PreRender

        'This functionality ensures that the expander button is not visible in the Nested Grid subitems, if there is no data to display
        Dim mainTable As GridTableView = RadGrid1.MasterTableView

        For Each item As Telerik.Web.UI.GridNestedViewItem In mainTable.GetItems(Telerik.Web.UI.GridItemType.NestedView)
            Dim Label1 As Label = CType(item.FindControl("Label1"), Label)
            ' An empty Label1 means the nested view has nothing to show. Clearing the controls of
            ' that parent row's ExpandColumn cell removes its expander without affecting other
            ' rows.
            If Label1.Text = "" Then
                Dim parentItem As GridDataItem = item.ParentItem
                Dim ExpandCell As TableCell = parentItem("ExpandColumn")
                ExpandCell.Controls.Clear()
            End If
        Next

        ' Visibility is set again on every PreRender, so the DocumentID column follows the current
        ' session flag rather than any state the grid kept.
        If Session("ShowPasswordListIDs") = True Then
            RadGrid1.MasterTableView.GetColumn("DocumentID").Visible = True
        Else
            RadGrid1.MasterTableView.GetColumn("DocumentID").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' A combo value of 0 turns paging off and saves 0. Save keeps the current page size and saves
    ''' it; for example, a PageSize of 50 saves 50. Any other value is parsed as the new page size,
    ''' so choosing 25 enables paging with 25 rows and saves 25. A value that is not a number makes
    ''' CInt throw.
    ''' </summary>
    Protected Sub GridActionsComboBox_SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs) Handles GridActionsComboBox.SelectedIndexChanged

        Dim selectedValue As String = GridActionsComboBox.SelectedValue

        If selectedValue = "0" Then    ' Display All Rows
            RadGrid1.AllowPaging = False

        Else
            If selectedValue = "Save" Then     'User wants to save existing layout
                ' The current page size goes into the String variable so the shared CInt call
                ' below can parse it back.
                selectedValue = RadGrid1.PageSize
            Else
                RadGrid1.AllowPaging = True
                RadGrid1.PageSize = CInt(selectedValue)
            End If
        End If


        ' Save Settings for this User, for this Grid
        Passwordstate.GridSetting.SaveGridSettings("HostFolderDocuments", Session("ScreenResolution"), RadGrid1, CInt(selectedValue))

        ' Redisplay the Grid with new settings
        RadGrid1.CurrentPageIndex = 0
        ' Returning to page 0 before Rebind keeps the page index in range when the page size grows
        ' or paging is switched off.
        RadGrid1.Rebind()

        GridActionsComboBox.SelectedValue = "Grid Layout Actions..."

        Dim startscript As String = "displayPopupMessage('Grid Settings Successfully Saved.');"
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", startscript, True)

    End Sub

    ''' <summary>
    ''' Follows the same flow as the documents grid handler, applied to RadGrid2 and saved under its
    ''' own grid name. Changes to one handler need matching changes in the other.
    ''' </summary>
    Protected Sub GridActionsComboBox2_SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs) Handles GridActionsComboBox2.SelectedIndexChanged

        Dim selectedValue As String = GridActionsComboBox2.SelectedValue

        If selectedValue = "0" Then    ' Display All Rows
            RadGrid2.AllowPaging = False

        Else
            If selectedValue = "Save" Then     'User wants to save existing layout
                selectedValue = RadGrid2.PageSize
            Else
                RadGrid2.AllowPaging = True
                RadGrid2.PageSize = CInt(selectedValue)
            End If
        End If

        ' Save Settings for this User, for this Grid
        Passwordstate.GridSetting.SaveGridSettings("HostFolderExternalLinks", Session("ScreenResolution"), RadGrid2, CInt(selectedValue))

        ' Redisplay the Grid with new settings
        RadGrid2.CurrentPageIndex = 0
        RadGrid2.Rebind()

        GridActionsComboBox2.SelectedValue = "Grid Layout Actions..."

        Dim startscript As String = "displayPopupMessage('Grid Settings Successfully Saved.');"
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", startscript, True)

    End Sub

    ''' <summary>
    ''' Fills four session flags with the strings True or False, which is the form that
    ''' RadGrid2_ItemDataBound compares against. Each flag becomes True only when a row in the
    ''' feature access table names its feature exactly. A feature absent from the table leaves its
    ''' flag False.
    ''' </summary>
    Sub QueryHostFeaturePermissions()

        ' Defaults are written before the query so that an empty table leaves every flag denied
        ' rather than keeping a value from an earlier request.
        Session("HostDocLinkPermissions") = "False"
        Session("HostFolderPermissions") = "False"
        Session("HostPermissions") = "False"
        Session("RemoteSessionCredentialsPermissions") = "False"

        Dim FeaturePermissionTable As New DataTable
        FeaturePermissionTable = Passwordstate.FeaturePermission.QueryAllFeaturesAccess()

        For Each row As DataRow In FeaturePermissionTable.Rows

            If row("Feature") = "Host Document and External Link Permissions" Then
                Session("HostDocLinkPermissions") = "True"
            End If

            If row("Feature") = "Hosts Folder Permissions" Then
                Session("HostFolderPermissions") = "True"
            End If

            If row("Feature") = "Host Permissions" Then
                Session("HostPermissions") = "True"
            End If

            If row("Feature") = "Host Permissions" Then
                Session("HostPermissions") = "True"
            End If

            If row("Feature") = "Remote Session Credential Permissions" Then
                Session("RemoteSessionCredentialsPermissions") = "True"
            End If

        Next row

        FeaturePermissionTable.Dispose()

    End Sub

    Private Sub EditHostButton_Click(sender As Object, e As EventArgs) Handles EditHostButton.Click
        ' The host and site ids come from session. NavFrom=HostScreen tells the edit page which
        ' screen made the request.
        Response.Redirect("/hosts/hosts/edit.aspx?HostID=" & Session("HostID") & "&SiteID=" & Session("SiteID") & "&NavFrom=HostScreen")
    End Sub

    Private Sub RemoteSessionButton_Click(sender As Object, e As EventArgs) Handles RemoteSessionButton.Click

        ' False selects the launched connection. This flag is the only difference from the browser
        ' button's call.
        LaunchRemoteSession(Session("HostID"), Credentials.SelectedValue, False)

    End Sub

    Private Sub BrowserRemoteSessionButton_Click(sender As Object, e As EventArgs) Handles BrowserRemoteSessionButton.Click

        LaunchRemoteSession(Session("HostID"), Credentials.SelectedValue, True)

    End Sub

    ''' <summary>
    ''' Looks up connection details for the chosen credential on this host. Linked remote session
    ''' credentials are used when the LinkedCredentialsFound flag is True, and local account
    ''' credentials otherwise. For each row it handles check-out, requires a reason when the row
    ''' demands one, audits the connection and registers the opening script. Every script in this
    ''' method uses the key OpenWindow, so within one request only the first one registered runs.
    ''' </summary>
    Sub LaunchRemoteSession(HostID As String, PasswordID As String, BrowserBased As Boolean)

        Dim Macintosh As Boolean
        Dim HostName As String = ""
        Macintosh = False

        Dim HostType As String = ""
        Dim Remote_OperatingSystem As String = ""
        Dim Remote_ConnectionParameters As String
        Dim Remote_ConnectionPortNumber As String
        Dim Remote_ConnectionType As String = ""
        Remote_ConnectionPortNumber = ""
        Remote_ConnectionParameters = ""

        Dim HostCount As Integer
        Dim LaunchURL As String = ""
        HostCount = 0
        Dim ScreenName As String

        ' Make sure that they have actually selected a password, from the Dropdown list. Otherwise throw an error message
        If Credentials.SelectedValue = "0" Then
            Dim startscript As String = "myError('Please first select the credential you would like to authenticate with.');"
            ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", startscript, True)

        Else
            Dim HostsTable As New DataTable

            ' Get host details to be used for initiating the remote session
            If Session("LinkedCredentialsFound") = "True" Then
                HostsTable = Passwordstate.RemoteSessionCredential.QueryRemoteSessionCredentialsForHost(HostID, BrowserBased, True, PasswordID)
            Else
                HostsTable = Passwordstate.RemoteSessionCredential.QueryLocalAccountCredentialsForHost(HostID, BrowserBased, True, PasswordID, False)
            End If

            HostCount = HostsTable.Rows.Count

            For Each row As DataRow In HostsTable.Rows

                ' HostID is reset from session on every row, replacing the argument; both callers
                ' pass that same session value.
                HostID = Session("HostID")
                HostName = row("HostName").ToString
                HostType = row("HostType").ToString
                Remote_OperatingSystem = row("OperatingSystem").ToString
                Remote_ConnectionType = row("RemoteConnectionType").ToString
                Remote_ConnectionPortNumber = row("RemoteConnectionPortNumber").ToString
                Remote_ConnectionParameters = row("RemoteConnectionParameters").ToString
                LaunchURL = row("LaunchURL").ToString

                ' Linux and Unix hosts set the Macintosh flag, which the browser session script
                ' receives as its last argument.
                If HostType = "Linux" Or HostType = "Unix" Then
                    Macintosh = True
                End If

                ' When the SQL credential panel is visible, the password's check-out settings are
                ' queried before the check below reads RequiresCheckOut.
                If SQLServerCredentials.Visible = True Then
                    'If this password is an SQL one, then make sure we check the account name of the password
                    Passwordstate.Password.QueryPasswordCheckOutSettings(PasswordID, False)
                End If

                ' Check the password out to the user, so no one else can use it
                If Session("RequiresCheckOut") = "True" Then
                    'First make sure no other user has checked out the password
                    If Session("CheckOutUserID") <> "" Then
                        ' The stored id is lower-cased and compared with UserID as it is held in
                        ' session. A mismatch shows the checked-out alert and leaves the method
                        ' before anything is audited or launched.
                        If Session("CheckOutUserID").ToString.ToLower <> Session("UserID") Then
                            CredentialsCheckedOutAlert.Visible = True
                            Exit Sub
                        End If
                    Else
                        Passwordstate.Password.CheckOutPassword(PasswordID, Session("PasswordListID"), Session("CheckInHour"), Session("CheckInMin"), Session("LinkID"))
                    End If
                End If

                ' Ok, all good, go and initiate the remote connection
                Dim LogMessage = ""

                ' A non-empty HostTitle appears in the audit message next to the host name and
                ' becomes the browser tab label in place of the host name.
                ScreenName = row("HostTitle").ToString
                If ScreenName <> "" Then
                    LogMessage = HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") initiated a Remote Session connection to Host '" & HostName & "' (" & ScreenName & ") using credential '" & row("TreePath").ToString & " -> " & row("UserName").ToString & "'."
                Else
                    LogMessage = HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") initiated a Remote Session connection to Host '" & HostName & "' using credential '" & row("TreePath").ToString & " -> " & row("UserName").ToString & "'."
                End If

                If Reason.Text <> "" Then
                    LogMessage = LogMessage & " Reason = " & Reason.Text
                End If

                ' When the row requires an access reason and none was entered, the page only
                ' highlights the Reason box. Nothing is audited or launched, and the user has to
                ' submit again.
                If row("ProvideAccessReason").ToString = "True" And Reason.Text = "" Then

                    Dim startscript As String = "highlightReason();"
                    ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", startscript, True)

                Else

                    ' Audit it, either rdp or ssh
                    Passwordstate.Audit.AddHostAuditing("Remote Session Connection", LogMessage, CInt(row("PasswordListID").ToString), CInt(row("PasswordID").ToString), HostID)

                    ' Clear out the Reason text box
                    Reason.Text = ""


                    If BrowserBased Then
                        ' Build the encrypted values passed to the browser based session
                        Dim ExpiryDateTimeString As String = Passwordstate.Common.GetCurrentDateTime().ToString

                        ' Token carries the encrypted current date-time and Expiry carries the
                        ' encrypted launch URL. Both are turned into text by ToHexString so they
                        ' can sit inside the script's quoted arguments.
                        Dim QueryString_Token_byte As Byte() = Passwordstate.Crypto.AES_Encrypt(ExpiryDateTimeString)
                        Dim QueryString_Expiry_byte As Byte() = Passwordstate.Crypto.AES_Encrypt(LaunchURL)
                        Dim QueryString_Token As String = Passwordstate.Crypto.ToHexString(QueryString_Token_byte)
                        Dim QueryString_Expiry As String = Passwordstate.Crypto.ToHexString(QueryString_Expiry_byte)

                        ' Session timeout is measured in minutes, so 1440 keeps the session for 24
                        ' hours.
                        Session.Timeout = "1440"

                        ' #### Start of Session Recording - this needs to occur before the Control or Console window is displayed on the screen, otherwise the Screen Height and Width will not be captured ###
                        If Session("RecordSessions") = "True" Then
                            Passwordstate.SessionRecording.StartSessionRecording(HostName, Session("UserID"), row("UserName").ToString, Remote_ConnectionType, Session("SiteID"))
                        Else
                            ' Clearing the id means the script below passes an empty recording id
                            ' instead of one left over from an earlier session.
                            Session("SessionRecordingID") = ""
                        End If
                        ' #### End of Session Recording ###

                        Dim sessionScript As String = ""
                        ' Host-supplied text is escaped with JavaScriptStringEncode before it goes
                        ' inside single quotes. The label is the host name when there is no
                        ' HostTitle and the title otherwise. Macintosh is concatenated as the text
                        ' True or False.
                        If ScreenName = "" Then
                            sessionScript = "openRSLTab('" + QueryString_Token + "', '" + QueryString_Expiry + "', '" + HttpUtility.JavaScriptStringEncode(Remote_ConnectionType) + "', '" + HttpUtility.JavaScriptStringEncode(HostName) + "', '" & Session("KeySleep") & "','" & Session("SessionRecordingID") & "','" & Macintosh & "');"
                        Else
                            sessionScript = "openRSLTab('" + QueryString_Token + "', '" + QueryString_Expiry + "', '" + HttpUtility.JavaScriptStringEncode(Remote_ConnectionType) + "', '" + HttpUtility.JavaScriptStringEncode(ScreenName) + "', '" & Session("KeySleep") & "','" & Session("SessionRecordingID") & "','" & Macintosh & "');"
                        End If
                        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", sessionScript, True)

                    Else
                        ' The launch URL is escaped and handed to the page's openConnection
                        ' function.
                        Dim startscript As String = "openConnection('" + HttpUtility.JavaScriptStringEncode(LaunchURL) + "');"
                        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", startscript, True)
                    End If
                End If

            Next row

            HostsTable.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' The SQL button passes the SQL credential dropdown's selection rather than the Credentials
    ''' dropdown used by the other launch buttons.
    ''' </summary>
    Private Sub RemoteSessionSQLButton_Click(sender As Object, e As EventArgs) Handles RemoteSessionSQLButton.Click

        LaunchSQLRemoteSession(Session("HostID"), SQLCredentials.SelectedValue)

    End Sub

End Class
