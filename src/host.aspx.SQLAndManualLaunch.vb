' Starts remote sessions to the page's current host by reading host or credential rows. It builds
' a launch URL or query string from them and passes it to client-side JavaScript through
' ScriptManager startup scripts. The SQL credential path may check out the password and records a
' host audit entry before it calls openConnection. The two manual paths only read host columns and
' call OpenManualRemoteSession or OpenManualRemoteSessionSQL. Every path takes the host from
' Session("HostID") and relies on session values set elsewhere on the page. The two combo-box
' handlers resize their selector, show the chosen item's icon, then refresh checkout state and
' button enablement.
Imports System.Data.OleDb
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI
Imports System.IO
Imports System.Web.Security.AntiXss
Imports System.Security

Partial Public Class hosts_host
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Opens a session with the credential chosen in SQLCredentials. For each returned row it
    ''' applies the checkout rules, builds the audit text, and then either asks the client to
    ''' highlight the reason box or records the audit and opens LaunchURL. Every startup script here
    ''' uses the key "OpenWindow" with the page type, and ScriptManager keeps only the first
    ''' registration for a given key and type. So if several rows come back, only the first script
    ''' reaches the client, although each passing row is still audited.
    ''' </summary>
    Public Sub LaunchSQLRemoteSession(HostID As String, PasswordID As String)

        Dim HostName As String = ""
        Dim HostType As String = ""
        Dim OperatingSystem As String = ""
        Dim RemoteConnectionPortNumber As String = ""
        Dim RemoteConnectionType As String = ""
        Dim RemoteConnectionParameters As String = ""
        Dim LaunchURL As String = ""
        Dim HostCount As Integer = 0

        ' A selected value of "0" means no credential was picked, so the client shows an error and
        ' nothing is queried, checked out or audited.
        If SQLCredentials.SelectedValue = "0" Then
            Dim startscript As String = "myError('Please first select the credential you would like to authenticate with.');"
            ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", startscript, True)
            Exit Sub
        End If

        Dim queryTable = New DataTable

        ' The flag is compared with the string "True"; any other value, including a missing
        ' session entry, takes the local-account query instead.
        If Session("SQLLinkedCredentialsFound") = "True" Then
            queryTable = Passwordstate.RemoteSessionCredential.QueryRemoteSessionCredentialsForSQLServerHost(HostID, PasswordID)
        Else
            queryTable = Passwordstate.RemoteSessionCredential.QueryLocalAccountCredentialsForHost(HostID, False, False, PasswordID, True)
        End If

        HostCount = queryTable.Rows.Count()

        For Each sqlCredentialRow As DataRow In queryTable.Rows

            ' HostID is reset from the session on every row, so the audit entry below records
            ' Session("HostID"), not the value passed in.
            HostID = Session("HostID")
            HostName = sqlCredentialRow("HostName").ToString
            HostType = sqlCredentialRow("HostType").ToString
            OperatingSystem = sqlCredentialRow("OperatingSystem").ToString
            RemoteConnectionType = sqlCredentialRow("RemoteConnectionType").ToString
            RemoteConnectionPortNumber = sqlCredentialRow("RemoteConnectionPortNumber").ToString
            RemoteConnectionParameters = sqlCredentialRow("RemoteConnectionParameters").ToString
            LaunchURL = sqlCredentialRow("LaunchURL").ToString

            ' A checkout is made only when the credential requires one and nobody holds it yet. If
            ' another user holds it, nothing is audited or launched.
            If Session("SQLRequiresCheckOut") = "True" Then
                If Session("SQLCheckOutUserID") <> "" Then
                    ' The stored holder ID is lower-cased before it is compared with the session
                    ' UserID. Exit Sub ends the whole loop, not just this row.
                    If Session("SQLCheckOutUserID").ToString.ToLower() <> Session("UserID") Then
                        SQLCredentialsCheckedOutAlert.Visible = True
                        Exit Sub
                    End If
                Else
                    ' The check-in hour, minute, list ID and link ID all come from session values
                    ' that the page must have filled in before this call.
                    Passwordstate.Password.CheckOutPassword(PasswordID, Session("SQLPasswordListID"), Session("SQLCheckInHour"), Session("SQLCheckInMin"), Session("SQLLinkID"))
                End If
            End If

            Dim auditDescription = ""
            Dim credentialText = ""

            ' An empty UserName makes the audit say the logged-in Active Directory account is
            ' used. Otherwise the credential is named by tree path and user name, for example
            ' "using credential 'Databases -> sa'.".
            If sqlCredentialRow("UserName").ToString <> "" Then
                credentialText = "using credential '" & sqlCredentialRow("TreePath").ToString & " -> " & sqlCredentialRow("UserName").ToString & "'."
            Else
                credentialText = "using currently logged in Active Directory account credentials."
            End If

            Dim hostTitle = sqlCredentialRow("HostTitle").ToString

            ' A non-empty host title is added in parentheses after the quoted host name, e.g.
            ' "...to Host 'SQL01' (Finance DB) using credential ...".
            If hostTitle <> "" Then
                auditDescription = HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") initiated a Remote Session connection To Host '" & HostName & "' (" & hostTitle & ") "
            Else
                auditDescription = HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") initiated a Remote Session connection to Host '" & HostName & "' "
            End If

            auditDescription = auditDescription & credentialText

            ' The reason is appended here, but it is only stored if the check below lets the audit
            ' go ahead.
            If Reason.Text <> "" Then
                auditDescription = auditDescription & " Reason = " & Reason.Text
            End If

            ' When the credential demands a reason and none was typed, nothing is audited or
            ' launched. The user has to submit again with a reason.
            If sqlCredentialRow("ProvideAccessReason").ToString = "True" And Reason.Text = "" Then

                Dim startscript As String = "highlightReason();"
                ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", startscript, True)

            Else

                Passwordstate.Audit.AddHostAuditing("Remote Session Connection", auditDescription, sqlCredentialRow("PasswordListID").ToString, sqlCredentialRow("PasswordID").ToString, HostID)
                ' The reason box is cleared only after a successful audit, so an unsent reason
                ' survives the highlight round-trip.
                Reason.Text = ""

                ' JavaScriptStringEncode escapes quotes and backslashes so LaunchURL stays inside
                ' the single-quoted JavaScript literal.
                Dim startscript As String = "openConnection('" & HttpUtility.JavaScriptStringEncode(LaunchURL) & "');"
                ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", startscript, True)

            End If

        Next
        queryTable.Dispose()

    End Sub

    ''' <summary>
    ''' Both manual buttons share ManualRemoteSession; the flag is passed to the client as
    ''' BrowserBased.
    ''' </summary>
    Private Sub ManualRemoteSessionButton_Click(sender As Object, e As EventArgs) Handles ManualRemoteSessionButton.Click
        ManualRemoteSession(False)
    End Sub

    Private Sub BrowserManualRemoteSessionButton_Click(sender As Object, e As EventArgs) Handles BrowserManualRemoteSessionButton.Click
        ManualRemoteSession(True)
    End Sub

    ''' <summary>
    ''' Builds a query string from the host's row and hands it to OpenManualRemoteSession. If no row
    ''' is found, it stores the page path and method name in Session("FunctionCall") and redirects.
    ''' Because the redirect passes False, the response is not ended, and the rest of the method
    ''' still runs with the empty defaults.
    ''' </summary>
    Public Sub ManualRemoteSession(ByVal BrowserBased As Boolean)

        Dim HostID As String = Session("HostID")
        Dim HostName As String = ""
        Dim HostTitle As String = ""
        Dim HostType As String = ""
        Dim OperatingSystem As String = ""
        Dim RemoteConnectionPortNumber As String = ""
        Dim RemoteConnectionType As String = ""
        Dim RemoteConnectionParameters As String = ""
        Dim fileTransfer As Boolean = False

        Dim queryTable = New DataTable
        queryTable = Passwordstate.Host.QueryHosts(Session("HostID"), "", "", "", "", "False", "")

        If queryTable.Rows.Count = 0 Then
            HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " + System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            For Each hostRow As DataRow In queryTable.Rows

                HostID = Session("HostID")
                HostName = hostRow("HostName").ToString
                HostTitle = hostRow("Title").ToString
                HostType = hostRow("HostType").ToString
                OperatingSystem = hostRow("OperatingSystem").ToString
                RemoteConnectionType = hostRow("RemoteConnectionType").ToString
                RemoteConnectionPortNumber = hostRow("RemoteConnectionPortNumber").ToString
                RemoteConnectionParameters = hostRow("RemoteConnectionParameters").ToString

                ' Only Linux and Unix hosts set fileTransfer; once set, it stays True for any
                ' later rows.
                If HostType = "Linux" Or HostType = "Unix" Then
                    fileTransfer = True
                End If

            Next
        End If
        queryTable.Dispose()

        ' HostName, the parameters and Title are URL-encoded here. The whole query string is then
        ' escaped again for the JavaScript literal.
        Dim url As String = "HostID=" & HostID & "&HostName=" & HttpContext.Current.Server.UrlEncode(HostName) & "&RemoteConnectionType=" & RemoteConnectionType & "&RemoteConnectionPortNumber=" & RemoteConnectionPortNumber & "&RemoteConnectionParameters=" & HttpContext.Current.Server.UrlEncode(RemoteConnectionParameters) & "&Title=" & HttpContext.Current.Server.UrlEncode(HostTitle) & "&BrowserBased=" & BrowserBased.ToString & "&FileTransfer=" & fileTransfer
        ' Both Booleans render as "True" or "False", e.g.
        ' "...&BrowserBased=False&FileTransfer=True" for a Linux host opened with the non-browser
        ' button.
        Dim startscript As String = "OpenManualRemoteSession('" & HttpUtility.JavaScriptStringEncode(url) & "');"

        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", startscript, True)

    End Sub

    ''' <summary>
    ''' Works like ManualRemoteSession but for database connections. HostName is rewritten into a
    ''' server-name form before it is sent to OpenManualRemoteSessionSQL, and a missing host row is
    ''' handled with the same non-ending redirect.
    ''' </summary>
    Private Sub ManualRemoteSessionSQLButton_Click(sender As Object, e As EventArgs) Handles ManualRemoteSessionSQLButton.Click

        Dim HostID As String = Session("HostID")
        Dim HostName As String = ""
        Dim HostTitle As String = ""
        Dim HostType As String = ""
        Dim OperatingSystem As String = ""
        Dim RemoteConnectionType As String = ""
        Dim RemoteConnectionPortNumber As String = ""
        Dim RemoteConnectionParameters As String = ""
        Dim SQLServer As Boolean = False
        Dim SQLInstanceName As String = ""
        Dim DatabasePortNumber As String = ""

        Dim queryTable = New DataTable
        queryTable = Passwordstate.Host.QueryHosts(Session("HostID"), "", "", "", "", "False", "")

        If queryTable.Rows.Count = 0 Then
            HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " + System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            For Each hostRow As DataRow In queryTable.Rows

                HostID = Session("HostID")
                HostName = hostRow("HostName").ToString
                HostTitle = hostRow("Title").ToString
                HostType = hostRow("HostType").ToString
                OperatingSystem = hostRow("OperatingSystem").ToString
                RemoteConnectionType = hostRow("RemoteConnectionType").ToString
                RemoteConnectionPortNumber = hostRow("RemoteConnectionPortNumber").ToString
                RemoteConnectionParameters = hostRow("RemoteConnectionParameters").ToString

                If hostRow("DatabaseServerType").ToString = "SQL Server" Then
                    SQLServer = True
                Else
                    SQLServer = False
                End If

                SQLInstanceName = hostRow("SQLInstanceName").ToString
                DatabasePortNumber = hostRow("DatabasePortNumber").ToString

                ' The instance and port are appended as host\instance,port, the SQL Server
                ' server-name form. For example, SQL01 with instance PROD and port 1433 gives
                ' SQL01\PROD,1433; with no instance it gives SQL01,1433.
                If SQLInstanceName <> "" Then
                    HostName = HostName & "\" & SQLInstanceName
                End If

                If DatabasePortNumber <> "" Then
                    HostName = HostName & "," & DatabasePortNumber
                End If
            Next
        End If
        queryTable.Dispose()

        ' This query string carries no BrowserBased or FileTransfer values. The backslash and
        ' comma added to HostName are URL-encoded along with it.
        Dim url As String = "HostID=" & HostID & "&HostName=" & HttpContext.Current.Server.UrlEncode(HostName) & "&RemoteConnectionType=" & RemoteConnectionType & "&RemoteConnectionPortNumber=" & RemoteConnectionPortNumber & "&RemoteConnectionParameters=" & HttpContext.Current.Server.UrlEncode(RemoteConnectionParameters) & "&Title=" & HttpContext.Current.Server.UrlEncode(HostTitle)
        Dim startscript As String = "OpenManualRemoteSessionSQL('" & HttpUtility.JavaScriptStringEncode(url) & "');"

        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", startscript, True)


    End Sub

    ''' <summary>
    ''' The values "-" and "" mean no credential is selected, so the combo is widened to 422 and the
    ''' icon is hidden. A real selection narrows it to 392 and shows the selected item's image
    ''' beside it.
    ''' </summary>
    Private Sub Credentials_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadComboBoxSelectedIndexChangedEventArgs) Handles Credentials.SelectedIndexChanged
        If Credentials.SelectedValue = "-" Or Credentials.SelectedValue = "" Then
            Credentials.Width = "422"
            CredentialsNodeImage.Visible = False
        Else
            Credentials.Width = "392"
            CredentialsNodeImage.ImageUrl = Credentials.SelectedItem.ImageUrl
            CredentialsNodeImage.Visible = True
        End If
        QueryIfPasswordCheckedOut()
        EnableDisableButtonsAsAppropriate()
    End Sub

    ''' <summary>
    ''' Mirrors the Credentials handler for the SQL selector, with the same widths, but calls the
    ''' SQL checkout query before re-evaluating the buttons.
    ''' </summary>
    Private Sub SQLCredentials_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadComboBoxSelectedIndexChangedEventArgs) Handles SQLCredentials.SelectedIndexChanged
        If SQLCredentials.SelectedValue = "-" Or SQLCredentials.SelectedValue = "" Then
            SQLCredentials.Width = "422"
            SQLCredentialsNodeImage.Visible = False
        Else
            SQLCredentials.Width = "392"
            SQLCredentialsNodeImage.ImageUrl = SQLCredentials.SelectedItem.ImageUrl
            SQLCredentialsNodeImage.Visible = True
        End If
        QueryIfSQLPasswordCheckedOut()
        EnableDisableButtonsAsAppropriate()
    End Sub

End Class
