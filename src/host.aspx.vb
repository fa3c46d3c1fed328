Imports Telerik.Web.UI
Imports System.Data.OleDb
Imports System.Configuration
Imports System.Data.SqlClient
Imports Passwordstate

Partial Class hosts_host
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Builds the host page on the first request only, and postbacks skip straight to clearing the
    ''' launcher keys at the end. The order of steps matters: the check-out queries run before
    ''' EnableDisableButtonsAsAppropriate, so its later disabling wins over their re-enabling. The
    ''' black-and-white icons are picked only after every rule that can disable a button has run.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Everything in this block runs on the first request only. Postbacks reuse whatever the
        ' controls already hold.
        If Page.IsPostBack = False Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            ' Response.Redirect with only a URL ends the response, so none of the page setup below
            ' runs while this session flag is "True".
            If Session("ViewAccessRequests") = "True" Then
                Response.Redirect("/passwords/shared/viewpendingaccessrequests.aspx")
            End If

            ' When SortSeed is absent or empty, HostID keeps whatever value the session already
            ' held, and every query below uses that value.
            If Request.QueryString("SortSeed") <> "" Then
                ' The query value is decoded with the fixed key shown. The result becomes the host
                ' identifier that CountTotalRemoteSessions later binds as its query parameter.
                Session("HostID") = Crypto.XORDecryption("9119", Request.QueryString("SortSeed"))

                ' The last tree node is recorded only when all three conditions hold: the node is
                ' not passive, hosts are not loaded on demand, and no impersonation value is set.
                If System.Web.HttpContext.Current.Session("PassiveNode") = False Then
                    If Session("HostsLoadOnDemand") = "False" Then
                        ' Nothing and an empty string both count as not impersonating here,
                        ' whereas EnableDisableButtonsAsAppropriate treats only the exact value
                        ' "True" as impersonating.
                        If IsNothing(Session("ImpersonatingUser")) = True Or Session("ImpersonatingUser") = "" Then
                            Passwordstate.User.UpdateLastHostsNavTreeNode(Session("HostID"))
                        End If
                    End If
                End If

            End If

            ' Each grid loads its saved layout under its own key, chosen by the session's screen
            ' resolution.
            GridSetting.LoadGridSettings("HostFolderDocuments", Session("ScreenResolution"), RadGrid1)
            GridSetting.LoadGridSettings("HostFolderExternalLinks", Session("ScreenResolution"), RadGrid2)

            ' Later steps read control values such as the DatabaseServer text and the credential
            ' selections, so these loading calls stay ahead of the checks that follow.
            PopulateFields()

            QuerySites()

            CountTotalRemoteSessions()

            QueryHostFeaturePermissions()

            ' Form Validations
            QueryRemoteSessionCredentials()

            ' The warning shows only when both session flags are exactly "True". Any other value,
            ' including a missing one, hides it.
            If Session("SessionRecordingWarning") = "True" And Session("RecordSessions") = "True" Then
                RecordingWarning.Visible = True
            Else
                RecordingWarning.Visible = False
            End If

            ' Runs before EnableDisableButtonsAsAppropriate because it may set the launch buttons
            ' back to enabled; that later call then reapplies license, permission and
            ' impersonation restrictions on top.
            QueryIfPasswordCheckedOut()

            ' SQL Server Credential Handling
            If DatabaseServer.Text = "SQL Server" Then
                ' QueryIfSQLPasswordCheckedOut reads the SQLCredentials selection, so it runs
                ' after the SQL credential query.
                QuerySQLServerRemoteSessionCredentials()
                QueryIfSQLPasswordCheckedOut()
            End If

            ' Must run after both check-out queries and before the icon swaps below, since the
            ' swaps test each button's final Enabled value.
            EnableDisableButtonsAsAppropriate()

            ' Disables the link and document buttons when permission is "False". The
            ' AllowDocuments block that follows can disable AddButton again and replace its
            ' tooltip, so when both apply the administrator message is the one shown.
            If Session("HostDocLinkPermissions") = "False" Then
                AddLinkButton.Enabled = False
                AddLinkButton.OnClientClick = Nothing
                AddLinkButton.CssClass = "stLink_Disabled"
                AddLinkButton.ToolTip = "You do not have the correct permissions to access this feature."

                AddButton.Enabled = False
                AddButton.OnClientClick = Nothing
                AddButton.CssClass = "stLink_Disabled"
                AddButton.ToolTip = "You do not have the correct permissions to access this feature."
            End If


            ' if the Host Documnets Add Button has been disabled, overwrite the current permission settings from above
            If Session("AllowDocuments") = "False" Then
                AddButton.Enabled = False
                AddButton.OnClientClick = Nothing
                AddButton.CssClass = "stLink_Disabled"
                AddButton.ToolTip = "This feature has been disabled by your Passwordstate Security Administrator(s)."
            End If


            ' now check if we need to hide any controls
            Dim RemoteConnectionTypeText As String

            ' A missing session value leaves this Nothing, and then no Select case matches, so the
            ' icons stay unchanged.
            RemoteConnectionTypeText = Session("RemoteConnectionType")

            ' A disabled launcher gets the _bw icon for its connection type. A type outside these
            ' five leaves the current image in place.
            If RemoteSessionButton.Enabled = False Then
                Select Case RemoteConnectionTypeText
                    Case Is = "RDP"
                        LaunchImage.Src = "/images/rsl_rdp_bw.png"
                    Case Is = "SSH"
                        LaunchImage.Src = "/images/rsl_putty_bw.png"
                    Case Is = "Teamviewer"
                        LaunchImage.Src = "/images/rsl_teamviewer_bw.png"
                    Case Is = "Telnet"
                        LaunchImage.Src = "/images/rsl_putty_bw.png"
                    Case Is = "VNC"
                        LaunchImage.Src = "/images/rsl_vnc_bw.png"
                End Select
            End If

            ' The manual, SQL and SQL manual launchers each have a single disabled icon, whatever
            ' the connection type.
            If ManualRemoteSessionButton.Enabled = False Then
                ManualLaunchImage.Src = "/images/rsl_manual_bw.png"
            End If

            If RemoteSessionSQLButton.Enabled = False Then
                SQLLaunchImage.Src = "/images/rsl_sql_bw.png"
            End If

            If ManualRemoteSessionSQLButton.Enabled = False Then
                SQLManualLaunchImage.Src = "/images/rsl_sql_bw.png"
            End If

            ' Only RDP and SSH get browser icons here; for Teamviewer, Telnet and VNC the browser
            ' launchers are disabled but keep their current image.
            If BrowserRemoteSessionButton.Enabled = False Then
                Select Case RemoteConnectionTypeText
                    Case Is = "RDP"
                        BrowserLaunchImage.Src = "/images/rsl_rdp_bw.png"
                    Case Is = "SSH"
                        BrowserLaunchImage.Src = "/images/rsl_putty_bw.png"
                End Select

                ' Nested inside the check above, so the browser manual icon changes only when the
                ' browser launcher is disabled as well.
                If BrowserManualRemoteSessionButton.Enabled = False Then
                    BrowserManualLaunchImage.Src = "/images/rsl_manual_bw.png"
                End If
            End If


            ' Applies only when SiteID is anything other than "0". The client buttons and SQL
            ' credentials are hidden, and the no-permissions notice appears if the browser
            ' launcher is also turned off.
            If Session("HideClientButtonsRemoteSites") = "True" And Session("SiteID") <> "0" Then
                ClientButtons.Visible = False
                SQLServerCredentials.Visible = False

                If Session("BrowserRSL") = "False" Then
                    NoRSLPermissions.Visible = True
                End If
            End If

        End If  ' PostBack 

        ' These three keys are cleared on every request, postbacks included, because they sit
        ' outside the first-load block.
        Session("RSL_PasswordID") = ""
        Session("RSL_HostID") = ""
        Session("RSL_SiteID") = ""

    End Sub

    ''' <summary>
    ''' Sets visibility and enabled state of the launchers and action buttons from session flags,
    ''' block by block, so a later block overwrites the tooltip of an earlier one. For example, with
    ''' an expired license and impersonation both in effect, RemoteSessionButton ends with the
    ''' impersonation tooltip. Each disabled button also loses its OnClientClick and takes a
    ''' _Disabled CSS class.
    ''' </summary>
    Sub EnableDisableButtonsAsAppropriate()

        ' The SQL launchers and credential area show only for the exact text "SQL Server"; any
        ' other server type hides them.
        If Me.DatabaseServer.Text = "SQL Server" Then
            Me.RemoteSessionSQLButton.Visible = True
            Me.ManualRemoteSessionSQLButton.Visible = True
            Me.SQLServerCredentials.Visible = True
        Else
            Me.RemoteSessionSQLButton.Visible = False
            Me.ManualRemoteSessionSQLButton.Visible = False
            Me.SQLServerCredentials.Visible = False
        End If

        ' Expired licenses affect only hosts whose SiteID is not "0". The alert shows, and every
        ' launcher plus the edit, link and document buttons are disabled.
        If Session("RemoteSiteLicensesExpired") = "True" And Session("SiteID") <> "0" Then
            SubscriptionAlert.Visible = True

            ' Main Page Buttons
            RemoteSessionButton.Enabled = False
            RemoteSessionButton.ToolTip = "Your license subscription for this feature has expired."
            RemoteSessionButton.OnClientClick = Nothing
            RemoteSessionButton.CssClass = "stLink2_Disabled"

            ManualRemoteSessionButton.Enabled = False
            ManualRemoteSessionButton.ToolTip = "Your license subscription for this feature has expired."
            ManualRemoteSessionButton.OnClientClick = Nothing
            ManualRemoteSessionButton.CssClass = "stLink2_Disabled"

            RemoteSessionSQLButton.Enabled = False
            RemoteSessionSQLButton.ToolTip = "Your license subscription for this feature has expired."
            RemoteSessionSQLButton.OnClientClick = Nothing
            RemoteSessionSQLButton.CssClass = "stLink2_Disabled"

            ManualRemoteSessionSQLButton.Enabled = False
            ManualRemoteSessionSQLButton.ToolTip = "Your license subscription for this feature has expired."
            ManualRemoteSessionSQLButton.OnClientClick = Nothing
            ManualRemoteSessionSQLButton.CssClass = "stLink2_Disabled"

            ' Browser combo
            BrowserRemoteSessionButton.Enabled = False
            BrowserRemoteSessionButton.ToolTip = "Your license subscription for this feature has expired."
            BrowserRemoteSessionButton.OnClientClick = Nothing
            BrowserRemoteSessionButton.CssClass = "stLink2_Disabled"

            BrowserManualRemoteSessionButton.Enabled = False
            BrowserManualRemoteSessionButton.ToolTip = "Your license subscription for this feature has expired."
            BrowserManualRemoteSessionButton.OnClientClick = Nothing
            BrowserManualRemoteSessionButton.CssClass = "stLink2_Disabled"

            ' Edit, link and document buttons take stLink_Disabled, whereas launchers take
            ' stLink2_Disabled.
            EditHostButton.Enabled = False
            EditHostButton.ToolTip = "Your license subscription for this feature has expired."
            EditHostButton.OnClientClick = Nothing
            EditHostButton.CssClass = "stLink_Disabled"

            AddLinkButton.Enabled = False
            AddLinkButton.ToolTip = "Your license subscription for this feature has expired."
            AddLinkButton.OnClientClick = Nothing
            AddLinkButton.CssClass = "stLink_Disabled"

            AddButton.Enabled = False
            AddButton.ToolTip = "Your license subscription for this feature has expired."
            AddButton.OnClientClick = Nothing
            AddButton.CssClass = "stLink_Disabled"
        End If

        ' HideRSLControls chooses between hiding and disabling. With "True" the client area is
        ' hidden; with "False" the next block leaves it visible but disables each client launcher.
        If Session("ClientRSL") = "False" And Session("HideRSLControls") = "True" Then
            ClientButtons.Visible = False
            Me.SQLServerCredentials.Visible = False
        End If

        If Session("ClientRSL") = "False" And Session("HideRSLControls") = "False" Then
            RemoteSessionButton.Enabled = False
            RemoteSessionButton.ToolTip = "You have not been given access to this version of the Remote Session Launcher."
            RemoteSessionButton.OnClientClick = Nothing
            RemoteSessionButton.CssClass = "stLink2_Disabled"

            ManualRemoteSessionButton.Enabled = False
            ManualRemoteSessionButton.ToolTip = "You have not been given access to this version of the Remote Session Launcher."
            ManualRemoteSessionButton.OnClientClick = Nothing
            ManualRemoteSessionButton.CssClass = "stLink2_Disabled"

            RemoteSessionSQLButton.Enabled = False
            RemoteSessionSQLButton.ToolTip = "You have not been given access to this version of the Remote Session Launcher."
            RemoteSessionSQLButton.OnClientClick = Nothing
            RemoteSessionSQLButton.CssClass = "stLink2_Disabled"

            ManualRemoteSessionSQLButton.Enabled = False
            ManualRemoteSessionSQLButton.ToolTip = "You have not been given access to this version of the Remote Session Launcher."
            ManualRemoteSessionSQLButton.OnClientClick = Nothing
            ManualRemoteSessionSQLButton.CssClass = "stLink2_Disabled"
        End If

        ' Makes the same hide-or-disable choice for the browser launchers.
        If Session("BrowserRSL") = "False" And Session("HideRSLControls") = "True" Then
            BrowserButtons.Visible = False
        End If

        If Session("BrowserRSL") = "False" And Session("HideRSLControls") = "False" Then
            BrowserRemoteSessionButton.Enabled = False
            BrowserRemoteSessionButton.ToolTip = "You have not been given access to this version of the Remote Session Launcher."
            BrowserRemoteSessionButton.OnClientClick = Nothing
            BrowserRemoteSessionButton.CssClass = "stLink2_Disabled"

            BrowserManualRemoteSessionButton.Enabled = False
            BrowserManualRemoteSessionButton.ToolTip = "You have not been given access to this version of the Remote Session Launcher."
            BrowserManualRemoteSessionButton.OnClientClick = Nothing
            BrowserManualRemoteSessionButton.CssClass = "stLink2_Disabled"
        End If

        ' if both the Client and Browser Based RSL are disabled and hidden, show the no permissions notice
        If Session("ClientRSL") = "False" And Session("BrowserRSL") = "False" And Session("HideRSLControls") = "True" Then
            ' Shown only when both launcher kinds are off and hidden, so the page is never left
            ' with neither buttons nor an explanation.
            NoRSLPermissions.Visible = True
        End If

        ' Teamviewer, Telnet and VNC connection types are not supported with the Browser Based RSL
        If Session("RemoteConnectionType") = "Teamviewer" Or Session("RemoteConnectionType") = "Telnet" Or Session("RemoteConnectionType") = "VNC" Then
            ' This test ignores the permission flags, so for these three connection types the
            ' browser launchers are disabled even for users allowed to use them.
            BrowserRemoteSessionButton.Enabled = False
            BrowserRemoteSessionButton.ToolTip = "This type of Remote Session is not available with the Browser Based version of the Remote Session Launcher."
            BrowserRemoteSessionButton.OnClientClick = Nothing
            BrowserRemoteSessionButton.CssClass = "stLink2_Disabled"

            BrowserManualRemoteSessionButton.Enabled = False
            BrowserManualRemoteSessionButton.ToolTip = "This type of Remote Session is not available with the Browser Based version of the Remote Session Launcher."
            BrowserManualRemoteSessionButton.OnClientClick = Nothing
            BrowserManualRemoteSessionButton.CssClass = "stLink2_Disabled"
        End If

        ' Impersonation blocks every launcher, the edit, add and link buttons, and both grid
        ' action combos. Its tooltips replace any set by the blocks above.
        If Session("ImpersonatingUser") = "True" Then
            AddButton.Enabled = False
            AddButton.OnClientClick = Nothing
            AddButton.CssClass = "stLink_Disabled"
            AddButton.ToolTip = "You cannot use this feature when impersonating another user's account."

            AddLinkButton.Enabled = False
            AddLinkButton.OnClientClick = Nothing
            AddLinkButton.CssClass = "stLink_Disabled"
            AddLinkButton.ToolTip = "You cannot use this feature when impersonating another user's account."

            Me.GridActionsComboBox.Enabled = False
            Me.GridActionsComboBox2.Enabled = False

            RemoteSessionButton.Enabled = False
            RemoteSessionButton.ToolTip = "You cannot use this feature when impersonating another user's account."
            RemoteSessionButton.OnClientClick = Nothing
            RemoteSessionButton.CssClass = "stLink2_Disabled"

            RemoteSessionSQLButton.Enabled = False
            RemoteSessionSQLButton.ToolTip = "You cannot use this feature when impersonating another user's account."
            RemoteSessionSQLButton.OnClientClick = Nothing
            RemoteSessionSQLButton.CssClass = "stLink2_Disabled"

            ManualRemoteSessionButton.Enabled = False
            ManualRemoteSessionButton.ToolTip = "You cannot use this feature when impersonating another user's account."
            ManualRemoteSessionButton.OnClientClick = Nothing
            ManualRemoteSessionButton.CssClass = "stLink2_Disabled"

            ManualRemoteSessionSQLButton.Enabled = False
            ManualRemoteSessionSQLButton.ToolTip = "You cannot use this feature when impersonating another user's account."
            ManualRemoteSessionSQLButton.OnClientClick = Nothing
            ManualRemoteSessionSQLButton.CssClass = "stLink2_Disabled"

            BrowserRemoteSessionButton.Enabled = False
            BrowserRemoteSessionButton.ToolTip = "You cannot use this feature when impersonating another user's account."
            BrowserRemoteSessionButton.OnClientClick = Nothing
            BrowserRemoteSessionButton.CssClass = "stLink2_Disabled"

            BrowserManualRemoteSessionButton.Enabled = False
            BrowserManualRemoteSessionButton.ToolTip = "You cannot use this feature when impersonating another user's account."
            BrowserManualRemoteSessionButton.OnClientClick = Nothing
            BrowserManualRemoteSessionButton.CssClass = "stLink2_Disabled"

            EditHostButton.Enabled = False
            EditHostButton.ToolTip = "You cannot use this feature when impersonating another user's account."
            EditHostButton.OnClientClick = Nothing
            EditHostButton.CssClass = "stLink_Disabled"
        End If


        ' Hiding happens whatever the enabled state, so a manual launcher disabled above can also
        ' end up invisible.
        If Session("ManualLaunchButtons") = "False" Then
            ManualRemoteSessionButton.Visible = False
            ManualRemoteSessionSQLButton.Visible = False
            BrowserManualRemoteSessionButton.Visible = False
        End If


        ' PassiveNode is compared with a Boolean, as in Page_Load. A passive node disables adding
        ' documents and links and the grid actions, but leaves the launchers alone.
        If Session("PassiveNode") = True Then
            AddButton.Enabled = False
            AddButton.OnClientClick = Nothing
            AddButton.CssClass = "stLink_Disabled"

            AddLinkButton.Enabled = False
            AddLinkButton.OnClientClick = Nothing
            AddLinkButton.CssClass = "stLink_Disabled"

            Me.GridActionsComboBox.Enabled = False
            Me.GridActionsComboBox2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Decides whether the chosen credential may launch a client or browser session, going by its
    ''' check-out state. On a first load with no credential chosen it changes nothing, so the
    ''' buttons keep the state they already had. Otherwise it first re-enables both launchers and
    ''' hides the alert, then disables them again only if another user holds the credential.
    ''' </summary>
    Sub QueryIfPasswordCheckedOut()

        Dim PasswordIDCredential As String = Credentials.SelectedValue

        ' On the first load nothing chosen means no credentials: the launchers stay as the listing left them.
        If PasswordIDCredential = "" And Not IsPostBack Then Exit Sub

        '' reset the Button Settings ... due to an AJAX postback
        CredentialsCheckedOutAlert.Visible = False
        ' The reset clears the click attribute and restores the stLink2 style, so a credential
        ' change starts from an enabled launcher before the check-out test below.
        RemoteSessionButton.Enabled = True
        RemoteSessionButton.Attributes("OnClick") = ""
        RemoteSessionButton.CssClass = "stLink2"
        BrowserRemoteSessionButton.Enabled = True
        BrowserRemoteSessionButton.Attributes("OnClick") = ""
        BrowserRemoteSessionButton.CssClass = "stLink2"

        ' With nothing chosen on a postback, the launchers stay enabled and no check-out lookup is
        ' made.
        If PasswordIDCredential = "" Then
            Exit Sub
        End If

        ' get the password details
        Password.QueryPasswordCheckOutSettings(PasswordIDCredential, False)

        ' now check if a Password is checked out or not
        If Session("RequiresCheckOut") = "True" Then

            If Session("CheckOutUserID") <> "" Then

                ' if another user has this password checked out, don't allow this user to launch a session with it
                If Session("CheckOutUserID").ToString.ToLower <> Session("UserID") Then
                    ' Blocks only when check-out is required, a holder is recorded, and that
                    ' holder differs from the current user. The stored ID is lower-cased but
                    ' UserID is compared as stored, so they match only if UserID is already lower
                    ' case; for example, "abc" holding a credential that user "abc" selects keeps
                    ' the buttons enabled.
                    RemoteSessionButton.Enabled = False
                    RemoteSessionButton.ToolTip = "The selected Credential is checked out to another user, and you cannot authenticate with it until it's checked back in."
                    RemoteSessionButton.OnClientClick = Nothing
                    RemoteSessionButton.CssClass = "stLink2_Disabled"

                    BrowserRemoteSessionButton.Enabled = False
                    BrowserRemoteSessionButton.ToolTip = "The selected Credential is checked out to another user, and you cannot authenticate with it until it's checked back in."
                    BrowserRemoteSessionButton.OnClientClick = Nothing
                    BrowserRemoteSessionButton.CssClass = "stLink2_Disabled"

                    CredentialsCheckedOutAlert.Visible = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs the same check as QueryIfPasswordCheckedOut, but only for the SQL launcher. It reads
    ''' SQLCredentials and the SQL-prefixed session keys, passing True as the lookup's second
    ''' argument. The manual SQL launcher is never changed here.
    ''' </summary>
    Sub QueryIfSQLPasswordCheckedOut()

        Dim PasswordIDCredential As String = SQLCredentials.SelectedValue

        ' On the first load nothing chosen means no credentials (or the AD account item): the launcher stays as the listing left it.
        If PasswordIDCredential = "" And Not IsPostBack Then Exit Sub

        '' reset the Button Settings ... due to an AJAX postback
        SQLCredentialsCheckedOutAlert.Visible = False
        RemoteSessionSQLButton.Enabled = True
        RemoteSessionSQLButton.Attributes("OnClick") = ""
        RemoteSessionSQLButton.CssClass = "stLink2"

        ' On a postback with an empty selection, the reset above stands and no lookup is made.
        If PasswordIDCredential = "" Then
            Exit Sub
        End If

        ' get the password details
        Password.QueryPasswordCheckOutSettings(PasswordIDCredential, True)

        ' now check if a Password is checked out or not
        If Session("SQLRequiresCheckOut") = "True" Then

            If Session("SQLCheckOutUserID") <> "" Then

                ' if another user has this password checked out, don't allow this user to launch a session with it
                If Session("SQLCheckOutUserID").ToString.ToLower <> Session("UserID") Then
                    ' Follows the same lower-casing rule as for client credentials: the stored
                    ' holder ID is lowered, UserID is not.
                    RemoteSessionSQLButton.Enabled = False
                    RemoteSessionSQLButton.ToolTip = "The selected Credential is checked out to another user, and you cannot authenticate with it until it's checked back in."
                    RemoteSessionSQLButton.OnClientClick = Nothing
                    RemoteSessionSQLButton.CssClass = "stLink2_Disabled"

                    SQLCredentialsCheckedOutAlert.Visible = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Counts audited remote session connections for the current host and writes the number to
    ''' TotalSessions. Exceptions are not caught here; they reach the caller after the Finally block
    ''' disposes what was created.
    ''' </summary>
    Sub CountTotalRemoteSessions()

        Dim sqlConnection As OleDbConnection
        Dim sqlCmd As OleDbCommand
        Dim sqlReader As OleDbDataReader
        Dim strSQL As String = ""
        Dim err As String = ""

        ' The provider prefix is prepended to the configured connection string, so that string is
        ' expected to carry only the remaining settings.
        sqlConnection = New OleDbConnection("Provider=SQLNCLI11;" & ConfigurationManager.ConnectionStrings("PasswordstateConnectionString").ConnectionString)
        Try
            sqlConnection.Open()

            ' OLE DB binds ? placeholders by position, so the parameter name passed below is
            ' ignored and only the order of parameters counts.
            strSQL = "Select COUNT(*) As TotalSessions FROM [Auditing] WHERE (Activity = 'Remote Session Connection') AND (HostID = ?)"

            sqlCmd = New OleDbCommand(strSQL, sqlConnection)
            ' The value is the session HostID decoded from SortSeed in Page_Load, or an earlier
            ' one still held in the session.
            sqlCmd.Parameters.AddWithValue("HostID", Session("HostID"))
            sqlReader = sqlCmd.ExecuteReader()

            ' COUNT(*) without GROUP BY yields one row, so the loop reads that single value; for
            ' example, 12 audited connections shows "12".
            If sqlReader.HasRows Then

                While sqlReader.Read
                    TotalSessions.Text = sqlReader("TotalSessions")
                End While

            Else
                TotalSessions.Text = "0"
            End If

        Finally
            ' Reader and command are declared without values, so if Open or ExecuteReader throws
            ' they may still be Nothing. These checks keep disposal from failing in that case.
            If sqlReader IsNot Nothing Then sqlReader.Dispose()
            If sqlCmd IsNot Nothing Then sqlCmd.Dispose()
            sqlConnection.Dispose()
        End Try

    End Sub

End Class
