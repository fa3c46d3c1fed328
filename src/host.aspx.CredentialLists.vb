' Fills the host page's two credential drop-downs from DataTables returned by
' RemoteSessionCredential queries keyed on Session("HostID"): one for remote sessions and one for
' SQL sessions. Each list has a primary query and a local-account fallback. The primary query
' calls the fallback only when it got no rows and Session("RSLMatchingPasswords") is the string
' "True". Rows become RadComboBoxItems with a \List\User text, the PasswordID as value and a
' multi-line tooltip, and an empty result inserts a placeholder and disables the launch buttons. A
' shared tail then adds a select prompt when more than one item was listed, or adjusts the node
' image from the current selection.
Imports AngleSharp.Parser.Html
Imports System.Web.Script.Serialization
Imports Telerik.Web.UI
Imports Passwordstate

Partial Class hosts_host
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

#Region "Page Events"

    ''' <summary>
    ''' Builds the remote-session list in Credentials from credentials linked to the host, using
    ''' Session("HostID") and Session("BrowserRSL"). It records in Session("LinkedCredentialsFound")
    ''' whether any rows came back, as the string "True" or "False". The method only inserts into
    ''' Credentials and never clears it.
    ''' </summary>
    Public Sub QueryRemoteSessionCredentials()
        Dim LinkedCredentialCount As Integer = 0
        ' Counts the items actually added. It is also the insert index and picks the tail branch.
        ' It stays 0 when the fallback is taken, because the fallback keeps its own count.
        Dim CredentialCount As Integer = 0
        Dim RSLPasswordsDT As New DataTable
        Dim DetailsFound As String = ""
        Dim RemoteConnectionTypeText As String = ""

        LinkedCredentialCount = 0
        CredentialCount = 0

        RSLPasswordsDT = RemoteSessionCredential.QueryRemoteSessionCredentialsForHost(Session("HostID"), Session("BrowserRSL"), False, "")

        ' Only the zero test below reads this row count; the list size comes from CredentialCount.
        LinkedCredentialCount = RSLPasswordsDT.Rows.Count

        Dim zeroResultsItem As Telerik.Web.UI.RadComboBoxItem
        Dim credentialItem As Telerik.Web.UI.RadComboBoxItem

        ' With no linked rows the method either hands over to the local-account search or shows
        ' the empty state itself. The session flag is set to "False" in both cases.
        If LinkedCredentialCount = 0 Then
            Session("LinkedCredentialsFound") = "False"

            If Session("RSLMatchingPasswords") = "True" Then
                ' The fallback fills Credentials and runs its own empty handling and tail.
                ' Afterwards this method's tail still runs with CredentialCount at 0, so it goes
                ' to the SelectedValue checks against whatever the fallback inserted.
                QueryLocalAccountCredentials()
            Else
                'Handling No Credentials/Matching Password Record Found

                zeroResultsItem = New RadComboBoxItem
                zeroResultsItem.Text = "-- No Linked Credentials Found --"
                zeroResultsItem.Value = ""
                ' Value "" is one of the values the tail treats as no real choice, so the node
                ' image is only made visible, not copied from this item.
                Credentials.Items.Insert(CredentialCount, zeroResultsItem)

                ' Both launch buttons lose their client click script as well as being disabled, so
                ' no client script stays wired to them.
                RemoteSessionButton.Enabled = False
                RemoteSessionButton.OnClientClick = Nothing
                RemoteSessionButton.CssClass = "stLink2_Disabled"
                RemoteSessionButton.ToolTip = "No matching credentials found for this host record."

                BrowserRemoteSessionButton.Enabled = False
                BrowserRemoteSessionButton.OnClientClick = Nothing
                BrowserRemoteSessionButton.CssClass = "stLink2_Disabled"
                BrowserRemoteSessionButton.ToolTip = "No matching credentials found for this host record."

                ' The grey _bw launch images and the label are chosen from the connection type
                ' text. Only RDP and SSH also set BrowserLaunchImage, and an unmatched text leaves
                ' every image and the label unchanged.
                RemoteConnectionTypeText = RemoteConnectionType.Text
                Select Case RemoteConnectionTypeText
                    Case "RDP"
                        LaunchImage.Src = "/images/rsl_rdp_bw.png"
                        BrowserLaunchImage.Src = "/images/rsl_rdp_bw.png"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_rdp.png"
                        LinkedCredentialsLabel.Text = "RDP Linked Credential(s)"
                    Case "SSH"
                        LaunchImage.Src = "/images/rsl_putty_bw.png"
                        BrowserLaunchImage.Src = "/images/rsl_putty_bw.png"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_putty.png"
                        LinkedCredentialsLabel.Text = "SSH Linked Credential(s)"
                    Case "Teamviewer"
                        LaunchImage.Src = "/images/rsl_teamviewer_bw.png"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_teamviewer.png"
                        LinkedCredentialsLabel.Text = "Teamviewer Linked Credential(s)"
                    Case "Telnet"
                        LaunchImage.Src = "/images/rsl_putty_bw.png"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_putty.png"
                        LinkedCredentialsLabel.Text = "Telnet Linked Credential(s)"
                    Case "VNC"
                        LaunchImage.Src = "/images/rsl_vnc_bw.png"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_vnc.png"
                        LinkedCredentialsLabel.Text = "VNC Linked Credential(s)"
                End Select
            End If
        Else
            Session("LinkedCredentialsFound") = "True"
            ' Each row becomes one item. The switch inside the loop depends only on
            ' RemoteConnectionType.Text, so every pass sets the same node image and label.
            For Each RSLPasswordRow As DataRow In RSLPasswordsDT.Rows

                RemoteConnectionTypeText = RemoteConnectionType.Text

                Select Case RemoteConnectionTypeText
                    Case "RDP"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_rdp.png"
                        LinkedCredentialsLabel.Text = "RDP Linked Credential(s)"
                    Case "SSH"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_putty.png"
                        LinkedCredentialsLabel.Text = "SSH Linked Credential(s)"
                    Case "Teamviewer"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_teamviewer.png"
                        LinkedCredentialsLabel.Text = "Teamviewer Linked Credential(s)"
                    Case "Telnet"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_putty.png"
                        LinkedCredentialsLabel.Text = "Telnet Linked Credential(s)"
                    Case "VNC"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_vnc.png"
                        LinkedCredentialsLabel.Text = "VNC Linked Credential(s)"
                End Select

                credentialItem = New RadComboBoxItem
                ' Text takes the form \List\User; for example, list "Servers" and user "admin"
                ' give "\Servers\admin". The value carries the row's PasswordID.
                credentialItem.Text = "\" & RSLPasswordRow("PasswordList").ToString & "\" & RSLPasswordRow("UserName").ToString
                credentialItem.Value = RSLPasswordRow("PasswordID")

                ' Tooltip lines are joined with vbCr. A row with TreePath "A\B", list "L", title
                ' "T", no account type and description "D" gives "Path: A\B\L", "Title: T" and
                ' "Description: D" on three lines. An empty account type or description adds no
                ' line.
                DetailsFound = "Path: " & RSLPasswordRow("TreePath").ToString & "\" & RSLPasswordRow("PasswordList").ToString & vbCr
                DetailsFound += "Title: " & RSLPasswordRow("Title").ToString

                If RSLPasswordRow("AccountType").ToString <> "" Then
                    DetailsFound += vbCr & "Account Type: " & RSLPasswordRow("AccountType").ToString
                End If
                If RSLPasswordRow("PasswordDescription").ToString <> "" Then
                    DetailsFound += vbCr & "Description: " & RSLPasswordRow("PasswordDescription").ToString
                End If

                credentialItem.ToolTip = DetailsFound

                ' Rows without an image file get the generic key bullet; otherwise the file name
                ' is appended to the LookupImages folder.
                If RSLPasswordRow("ImageFileName").ToString = "" Then
                    credentialItem.ImageUrl = "/images/bullet_key.png"
                Else
                    credentialItem.ImageUrl = "/images/LookupImages/" & RSLPasswordRow("ImageFileName").ToString
                End If

                ' Inserting at the running count keeps query order and places these items ahead of
                ' anything the combo held before the call.
                Credentials.Items.Insert(CredentialCount, credentialItem)
                CredentialCount = CredentialCount + 1

            Next
        End If

        ' Every row has been turned into an item by this point, so the table is disposed before
        ' the tail.
        RSLPasswordsDT.Dispose()

        ' With two or more credentials, a prompt with value "0" goes to index 0, so the list opens
        ' on the prompt rather than on a credential. With one or none, the selection is tested for
        ' the placeholder-style values "-", "" and "0".
        If CredentialCount > 1 Then
            Dim selectAccountItem As Telerik.Web.UI.RadComboBoxItem
            selectAccountItem = New RadComboBoxItem
            selectAccountItem.Text = "-- Select Authentication Credential --"
            selectAccountItem.Value = "0"
            Credentials.Items.Insert(0, selectAccountItem)
            CredentialsNodeImage.Visible = True
        ElseIf Credentials.SelectedValue = "-" Or Credentials.SelectedValue = "" Or Credentials.SelectedValue = "0" Then
            CredentialsNodeImage.Visible = True
        Else
            ' Reached when the selected item's value is none of the placeholder values. The combo
            ' widens to 392 and the node image copies that item's icon, either its LookupImages
            ' file or the key bullet.
            Credentials.Width = "392"
            CredentialsNodeImage.ImageUrl = Credentials.SelectedItem.ImageUrl
            CredentialsNodeImage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This is the fallback for QueryRemoteSessionCredentials. It lists local-account credentials
    ''' matching the host and drops account types that cannot serve the current connection type.
    ''' When no rows come back, or none is left after the filters, it handles the placeholder and
    ''' disabled buttons itself.
    ''' </summary>
    Public Sub QueryLocalAccountCredentials()
        Dim CredentialCount As Integer = 0
        Dim LinkedCredentialCount As Integer = 0
        Dim DetailsFound As String = ""
        Dim CredentialsDT As New DataTable
        Dim RemoteConnectionTypeText As String = ""
        ' Per-row inclusion flag. The filters below can only clear it, and it is set back to True
        ' at the end of each pass, so one dropped row does not drop the next.
        Dim IncludeCredential As Boolean = True

        CredentialCount = 0
        LinkedCredentialCount = 0

        ' Uses the same host and BrowserRSL inputs as the linked query, with False as the last
        ' argument. The SQL fallback calls this query with True there and False in the BrowserRSL
        ' position.
        CredentialsDT = RemoteSessionCredential.QueryLocalAccountCredentialsForHost(Session("HostID"), Session("BrowserRSL"), False, "", False)
        LinkedCredentialCount = CredentialsDT.Rows.Count

        Dim zeroResultsItem As Telerik.Web.UI.RadComboBoxItem
        Dim credentialItem As Telerik.Web.UI.RadComboBoxItem

        If LinkedCredentialCount <> 0 Then
            For Each CredentialRow As DataRow In CredentialsDT.Rows

                RemoteConnectionTypeText = RemoteConnectionType.Text

                Select Case RemoteConnectionTypeText
                    Case "RDP"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_rdp.png"
                        LinkedCredentialsLabel.Text = "RDP Linked Credential(s)"
                    Case "SSH"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_putty.png"
                        LinkedCredentialsLabel.Text = "SSH Linked Credential(s)"
                    Case "Teamviewer"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_teamviewer.png"
                        LinkedCredentialsLabel.Text = "Teamviewer Linked Credential(s)"
                    Case "Telnet"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_putty.png"
                        LinkedCredentialsLabel.Text = "Telnet Linked Credential(s)"
                    Case "VNC"
                        CredentialsNodeImage.ImageUrl = "/images/rsl_vnc.png"
                        LinkedCredentialsLabel.Text = "VNC Linked Credential(s)"
                End Select

                ' An item is built for every row before the filters decide, so an item can be
                ' built and then thrown away.
                credentialItem = New RadComboBoxItem
                credentialItem.Text = "\" & CredentialRow("PasswordList").ToString & "\" & CredentialRow("UserName").ToString
                credentialItem.Value = CredentialRow("PasswordID")

                DetailsFound = "Path: " & CredentialRow("TreePath").ToString & "\" & CredentialRow("PasswordList").ToString & vbCr
                DetailsFound += "Title: " & CredentialRow("Title").ToString

                If CredentialRow("AccountType").ToString <> "" Then
                    DetailsFound += vbCr & "Account Type: " & CredentialRow("AccountType").ToString
                End If
                If CredentialRow("PasswordDescription").ToString <> "" Then
                    DetailsFound += vbCr & "Description: " & CredentialRow("PasswordDescription").ToString
                End If

                credentialItem.ToolTip = DetailsFound

                If CredentialRow("ImageFileName").ToString = "" Then
                    credentialItem.ImageUrl = "/images/bullet_key.png"
                Else
                    credentialItem.ImageUrl = "/images/LookupImages/" & CredentialRow("ImageFileName").ToString
                End If

                ' Rows with any of the four database account types, or with no account type at
                ' all, are dropped whatever the connection type is.
                If CredentialRow("AccountType").ToString = "MariaDB" _
                    Or CredentialRow("AccountType").ToString = "MySQL Server" _
                    Or CredentialRow("AccountType").ToString = "Oracle DB Server" _
                    Or CredentialRow("AccountType").ToString = "PostgreSQL" _
                    Or CredentialRow("AccountType").ToString = "" Then

                    IncludeCredential = False
                End If

                ' For SSH and Telnet, three more account types are dropped. For example, a row of
                ' one of these types is listed under RDP but not under SSH.
                If (RemoteConnectionTypeText = "SSH" _
                Or RemoteConnectionTypeText = "Telnet") _
                AndAlso (CredentialRow("AccountType").ToString = "Active Directory" _
                Or CredentialRow("AccountType").ToString = "Teamviewer" _
                Or CredentialRow("AccountType").ToString = "Windows") Then
                    IncludeCredential = False
                End If

                ' For this connection type only an exact account-type match is kept, so every
                ' other type is dropped, including types the rules above allowed.
                If RemoteConnectionTypeText = "Teamviewer" Then
                    If CredentialRow("AccountType").ToString <> "Teamviewer" Then IncludeCredential = False
                End If

                If IncludeCredential = True Then
                    ' Only included rows advance CredentialCount, so dropped rows leave no gap in
                    ' the insert index and do not count toward the prompt threshold.
                    Credentials.Items.Insert(CredentialCount, credentialItem)
                    CredentialCount = CredentialCount + 1
                End If

                IncludeCredential = True
            Next
        End If

        ' No rows came back, or the filters above dropped every one of them.
        If CredentialCount = 0 Then
            'Handling No Credentials/Matching Password Record Found

            zeroResultsItem = New RadComboBoxItem
            zeroResultsItem.Text = "-- No Linked Credentials Found --"
            zeroResultsItem.Value = ""
            Credentials.Items.Insert(CredentialCount, zeroResultsItem)

            ' Session("LinkedCredentialsFound") is not touched here; when this is reached through
            ' the linked method, the flag is already "False".
            RemoteSessionButton.Enabled = False
            RemoteSessionButton.OnClientClick = Nothing
            RemoteSessionButton.CssClass = "stLink2_Disabled"
            RemoteSessionButton.ToolTip = "No matching credentials found for this host record."

            BrowserRemoteSessionButton.Enabled = False
            BrowserRemoteSessionButton.OnClientClick = Nothing
            BrowserRemoteSessionButton.CssClass = "stLink2_Disabled"
            BrowserRemoteSessionButton.ToolTip = "No matching credentials found for this host record."

            ' As in the linked method, only RDP and SSH set BrowserLaunchImage, and an unmatched
            ' connection type changes neither image nor label.
            RemoteConnectionTypeText = RemoteConnectionType.Text
            Select Case RemoteConnectionTypeText
                Case "RDP"
                    LaunchImage.Src = "/images/rsl_rdp_bw.png"
                    BrowserLaunchImage.Src = "/images/rsl_rdp_bw.png"
                    CredentialsNodeImage.ImageUrl = "/images/rsl_rdp.png"
                    LinkedCredentialsLabel.Text = "RDP Linked Credential(s)"
                Case "SSH"
                    LaunchImage.Src = "/images/rsl_putty_bw.png"
                    BrowserLaunchImage.Src = "/images/rsl_putty_bw.png"
                    CredentialsNodeImage.ImageUrl = "/images/rsl_putty.png"
                    LinkedCredentialsLabel.Text = "SSH Linked Credential(s)"
                Case "Teamviewer"
                    LaunchImage.Src = "/images/rsl_teamviewer_bw.png"
                    CredentialsNodeImage.ImageUrl = "/images/rsl_teamviewer.png"
                    LinkedCredentialsLabel.Text = "Teamviewer Linked Credential(s)"
                Case "Telnet"
                    LaunchImage.Src = "/images/rsl_putty_bw.png"
                    CredentialsNodeImage.ImageUrl = "/images/rsl_putty.png"
                    LinkedCredentialsLabel.Text = "Telnet Linked Credential(s)"
                Case "VNC"
                    CredentialsNodeImage.ImageUrl = "/images/rsl_vnc.png"
                    LaunchImage.Src = "/images/rsl_vnc_bw.png"
                    LinkedCredentialsLabel.Text = "VNC Linked Credential(s)"
            End Select
        End If

        CredentialsDT.Dispose()

        ' When called from the linked method, this tail runs first, and the caller's tail runs
        ' again afterwards with a count of 0.
        If CredentialCount > 1 Then
            Dim selectAccountItem As Telerik.Web.UI.RadComboBoxItem
            selectAccountItem = New RadComboBoxItem
            selectAccountItem.Text = "-- Select Authentication Credential --"
            selectAccountItem.Value = "0"
            Credentials.Items.Insert(0, selectAccountItem)
            CredentialsNodeImage.Visible = True
        ElseIf Credentials.SelectedValue = "-" Or Credentials.SelectedValue = "" Or Credentials.SelectedValue = "0" Then
            CredentialsNodeImage.Visible = True
        Else
            Credentials.Width = "392"
            CredentialsNodeImage.ImageUrl = Credentials.SelectedItem.ImageUrl
            CredentialsNodeImage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the SQL list in SQLCredentials from credentials linked to the host and records "True"
    ''' or "False" in Session("SQLLinkedCredentialsFound"). With no rows it calls
    ''' QueryLocalSQLAccountCredentials when Session("RSLMatchingPasswords") is "True"; otherwise it
    ''' shows the empty state.
    ''' </summary>
    Public Sub QuerySQLServerRemoteSessionCredentials()
        Dim CredentialCount As Integer = 0
        Dim LinkedCredentialCount As Integer = 0
        Dim DetailsFound As String = ""
        Dim CredentialsDT As New DataTable

        CredentialCount = 0
        LinkedCredentialCount = 0

        CredentialsDT = RemoteSessionCredential.QueryRemoteSessionCredentialsForSQLServerHost(Session("HostID"), "")

        LinkedCredentialCount = CredentialsDT.Rows.Count

        Dim credentialItem As Telerik.Web.UI.RadComboBoxItem
        Dim zeroResultsItem As Telerik.Web.UI.RadComboBoxItem

        If LinkedCredentialCount = 0 Then
            Session("SQLLinkedCredentialsFound") = "False"

            If Session("RSLMatchingPasswords") = "True" Then
                ' The fallback runs its own empty handling and tail. This method's tail then runs
                ' with CredentialCount still at 0.
                QueryLocalSQLAccountCredentials()
            Else
                'Handling No Credentials/Matching Password Record Found    
                zeroResultsItem = New RadComboBoxItem
                zeroResultsItem.Text = "-- No Linked Credentials Found --"
                zeroResultsItem.Value = ""
                SQLCredentials.Items.Insert(CredentialCount, zeroResultsItem)

                ' Both SQL launch buttons are disabled and stripped of client script. Unlike the
                ' remote-session buttons, no tooltip is set.
                RemoteSessionSQLButton.Enabled = False
                RemoteSessionSQLButton.OnClientClick = Nothing
                RemoteSessionSQLButton.CssClass = "stLink2_Disabled"

                ManualRemoteSessionSQLButton.Enabled = False
                ManualRemoteSessionSQLButton.OnClientClick = Nothing
                ManualRemoteSessionSQLButton.CssClass = "stLink2_Disabled"

                SQLLaunchImage.Src = "/images/rsl_sql_bw.png"
                SQLManualLaunchImage.Src = "/images/rsl_sql_bw.png"
            End If
        Else
            Session("SQLLinkedCredentialsFound") = "True"
            ' Any returned row switches both SQL launch images to the coloured icon, set once
            ' before the loop.
            SQLLaunchImage.Src = "/images/rsl_sql.png"
            SQLManualLaunchImage.Src = "/images/rsl_sql.png"

            For Each CredentialRow As DataRow In CredentialsDT.Rows
                ' A row with an empty UserName becomes the current-AD-account entry, with value
                ' "", and is always inserted at index 0; other rows go in at the running count.
                ' Rows A, blank, B give: A at 0, then the AD entry at 0 pushing A to 1, then B at
                ' 2, so the list reads AD entry, A, B.
                If CredentialRow("UserName").ToString = "" Then
                    credentialItem = New RadComboBoxItem
                    credentialItem.Text = "-- Use Currently Logged in AD Account --"
                    credentialItem.Value = ""
                    SQLCredentials.Items.Insert(0, credentialItem)
                Else
                    credentialItem = New RadComboBoxItem
                    credentialItem.Text = "\" & CredentialRow("PasswordList").ToString & "\" & CredentialRow("UserName").ToString
                    credentialItem.Value = CredentialRow("PasswordID")

                    DetailsFound = "Path: " & CredentialRow("TreePath").ToString & "\" & CredentialRow("PasswordList").ToString & vbCr
                    DetailsFound += "Title: " & CredentialRow("Title").ToString

                    If CredentialRow("AccountType").ToString <> "" Then
                        DetailsFound += vbCr & "Account Type: " & CredentialRow("AccountType").ToString
                    End If
                    If CredentialRow("PasswordDescription").ToString <> "" Then
                        DetailsFound += vbCr & "Description: " & CredentialRow("PasswordDescription").ToString
                    End If

                    credentialItem.ToolTip = DetailsFound

                    If CredentialRow("ImageFileName").ToString = "" Then
                        credentialItem.ImageUrl = "/images/bullet_key.png"
                    Else
                        credentialItem.ImageUrl = "/images/LookupImages/" & CredentialRow("ImageFileName").ToString
                    End If

                    SQLCredentials.Items.Insert(CredentialCount, credentialItem)
                End If
                ' The count rises for the AD entry too. This keeps the insert index in step with
                ' the list and lets that entry count toward the prompt threshold.
                CredentialCount = CredentialCount + 1
            Next
        End If

        CredentialsDT.Dispose()

        ' Every branch widens SQLCredentials to 392. With two or more entries, a prompt with value
        ' "0" goes first and the node image shows the fixed mssql.gif icon.
        If CredentialCount > 1 Then
            Dim selectAccountItem As Telerik.Web.UI.RadComboBoxItem
            selectAccountItem = New RadComboBoxItem
            selectAccountItem.Text = "-- Select Authentication Credential --"
            selectAccountItem.Value = "0"
            SQLCredentials.Items.Insert(0, selectAccountItem)
            SQLCredentials.Width = "392"
            SQLCredentialsNodeImage.Visible = True
            SQLCredentialsNodeImage.ImageUrl = "/images/lookupimages/mssql.gif"
        ElseIf SQLCredentials.SelectedValue = "-" Or SQLCredentials.SelectedValue = "" Or SQLCredentials.SelectedValue = "0" Then
            SQLCredentials.Width = "392"
            SQLCredentialsNodeImage.Visible = True
            SQLCredentialsNodeImage.ImageUrl = "/images/lookupimages/mssql.gif"
        Else
            ' Reached only when the selected value is none of "-", "" or "0"; the node image then
            ' copies that item's icon.
            SQLCredentials.Width = "392"
            SQLCredentialsNodeImage.ImageUrl = SQLCredentials.SelectedItem.ImageUrl
            SQLCredentialsNodeImage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fallback for the SQL list. It lists local-account credentials for the host with no
    ''' account-type filtering and no further fallback. It sets no session flag, so
    ''' Session("SQLLinkedCredentialsFound") keeps the value the caller set.
    ''' </summary>
    Public Sub QueryLocalSQLAccountCredentials()
        Dim CredentialCount As Integer = 0
        Dim LinkedCredentialCount As Integer = 0
        Dim DetailsFound As String = ""
        Dim CredentialsDT As New DataTable

        CredentialCount = 0
        LinkedCredentialCount = 0

        ' Passes False where the remote-session fallback passes Session("BrowserRSL"), and True as
        ' the last argument.
        CredentialsDT = RemoteSessionCredential.QueryLocalAccountCredentialsForHost(Session("HostID"), False, False, "", True)
        LinkedCredentialCount = CredentialsDT.Rows.Count

        Dim credentialItem As Telerik.Web.UI.RadComboBoxItem
        Dim zeroResultsItem As Telerik.Web.UI.RadComboBoxItem

        ' Only an empty table reaches the empty state here, since every returned row becomes an
        ' item.
        If LinkedCredentialCount = 0 Then
            'Handling No Credentials/Matching Password Record Found    
            zeroResultsItem = New RadComboBoxItem
            zeroResultsItem.Text = "-- No Linked Credentials Found --"
            zeroResultsItem.Value = ""
            SQLCredentials.Items.Insert(CredentialCount, zeroResultsItem)

            RemoteSessionSQLButton.Enabled = False
            RemoteSessionSQLButton.OnClientClick = Nothing
            RemoteSessionSQLButton.CssClass = "stLink2_Disabled"

            ManualRemoteSessionSQLButton.Enabled = False
            ManualRemoteSessionSQLButton.OnClientClick = Nothing
            ManualRemoteSessionSQLButton.CssClass = "stLink2_Disabled"

            SQLLaunchImage.Src = "/images/rsl_sql_bw.png"
            SQLManualLaunchImage.Src = "/images/rsl_sql_bw.png"
        Else
            SQLLaunchImage.Src = "/images/rsl_sql.png"
            SQLManualLaunchImage.Src = "/images/rsl_sql.png"

            For Each CredentialRow As DataRow In CredentialsDT.Rows
                ' Same ordering rule as the linked SQL method: a blank UserName gives the AD entry
                ' at index 0, and other rows go in at the running count.
                If CredentialRow("UserName").ToString = "" Then
                    credentialItem = New RadComboBoxItem
                    credentialItem.Text = "-- Use Currently Logged in AD Account --"
                    credentialItem.Value = ""
                    SQLCredentials.Items.Insert(0, credentialItem)
                Else
                    credentialItem = New RadComboBoxItem
                    credentialItem.Text = "\" & CredentialRow("PasswordList").ToString & "\" & CredentialRow("UserName").ToString
                    credentialItem.Value = CredentialRow("PasswordID")

                    DetailsFound = "Path: " & CredentialRow("TreePath").ToString & "\" & CredentialRow("PasswordList").ToString & vbCr
                    DetailsFound += "Title: " & CredentialRow("Title").ToString

                    If CredentialRow("AccountType").ToString <> "" Then
                        DetailsFound += vbCr & "Account Type: " & CredentialRow("AccountType").ToString
                    End If
                    If CredentialRow("PasswordDescription").ToString <> "" Then
                        DetailsFound += vbCr & "Description: " & CredentialRow("PasswordDescription").ToString
                    End If

                    credentialItem.ToolTip = DetailsFound

                    If CredentialRow("ImageFileName").ToString = "" Then
                        credentialItem.ImageUrl = "/images/bullet_key.png"
                    Else
                        credentialItem.ImageUrl = "/images/LookupImages/" & CredentialRow("ImageFileName").ToString
                    End If
                    SQLCredentials.Items.Insert(CredentialCount, credentialItem)
                End If
                CredentialCount = CredentialCount + 1
            Next
        End If

        ' The table is no longer needed once its rows have been turned into items.
        CredentialsDT.Dispose()

        ' Same tail as the linked SQL method; when called from it, that method's tail runs again
        ' afterwards with a count of 0.
        If CredentialCount > 1 Then
            Dim selectAccountItem As Telerik.Web.UI.RadComboBoxItem
            selectAccountItem = New RadComboBoxItem
            selectAccountItem.Text = "-- Select Authentication Credential --"
            selectAccountItem.Value = "0"
            SQLCredentials.Items.Insert(0, selectAccountItem)
            SQLCredentials.Width = "392"
            SQLCredentialsNodeImage.Visible = True
            SQLCredentialsNodeImage.ImageUrl = "/images/lookupimages/mssql.gif"
        ElseIf SQLCredentials.SelectedValue = "-" Or SQLCredentials.SelectedValue = "" Or SQLCredentials.SelectedValue = "0" Then
            SQLCredentials.Width = "392"
            SQLCredentialsNodeImage.Visible = True
            SQLCredentialsNodeImage.ImageUrl = "/images/lookupimages/mssql.gif"
        Else

            SQLCredentials.Width = "392"
            SQLCredentialsNodeImage.ImageUrl = SQLCredentials.SelectedItem.ImageUrl
            SQLCredentialsNodeImage.Visible = True
        End If
    End Sub

#End Region

#Region "Controls"

#End Region

End Class
