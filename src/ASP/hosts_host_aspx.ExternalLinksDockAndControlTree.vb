Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
Partial Public Class hosts_host_aspx

    Inherits Global.hosts_host

    ''' <summary>
    ''' Shared by all instances of the page type. FrameworkInitialize passes it to
    ''' SetStringResourcePointer with offset 0 before any control is built.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Shared by all instances of the page type. FrameworkInitialize passes it to
    ''' AddWrappedFileDependencies only after the whole control tree has been built.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Private Function __BuildControlGridActions2() As HtmlGenericControl
        Dim container As New HtmlGenericControl("div")
        Me.GridActions2 = container
        container.ID = "GridActions2"
        ' The style goes through IAttributeAccessor, so it is stored as a raw attribute string and
        ' is not parsed into a typed Style.
        CType(container, IAttributeAccessor).SetAttribute("style", "display:inline;")
        Dim literalBefore As LiteralControl = Me.__BuildControl__control252()
        Dim comboBox As RadComboBox
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literalBefore)
        comboBox = Me.__BuildControlGridActionsComboBox2()
        parser.AddParsedSubObject(comboBox)
        literalAfter = Me.__BuildControl__control262()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {container, Nothing, 71214, 1901, False})
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control263() As LiteralControl
        ' The text closes a div, and its line breaks and spaces are part of the rendered HTML.
        ' Editing them changes only output whitespace, unless the tag itself changes, which would
        ' break the markup nesting.
        Dim literal As New LiteralControl(vbCrLf & "                                                </div>" & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73115, 102, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlExternalLinks_Div() As HtmlGenericControl
        Dim container As New HtmlGenericControl("div")
        Me.ExternalLinks_Div = container
        ' This div is created inside the RadDock content template (through
        ' __BuildControl__control215), not directly under the page tree. Setting TemplateControl
        ' to the page ties it to the page explicitly.
        container.TemplateControl = Me
        container.ID = "ExternalLinks_Div"
        ' Lets long unbroken text, such as link URLs, wrap at any character so it does not widen
        ' the dock.
        CType(container, IAttributeAccessor).SetAttribute("style", "word-break: break-all;")
        Dim literalStart As LiteralControl = Me.__BuildControl__control217()
        Dim image As System.Web.UI.WebControls.Image
        Dim literalAfterImage As LiteralControl
        Dim linksPanel As RadAjaxPanel
        Dim literalAfterPanel As LiteralControl
        Dim addLinkButton As System.Web.UI.WebControls.LinkButton
        Dim literalAfterButton As LiteralControl
        Dim gridActions As HtmlGenericControl
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = container
        ' The children are appended in render order: literal 217, Image1, literal 218, the links
        ' Ajax panel, literal 249, the add-link button, literal 251, the GridActions2 div, literal
        ' 263. Moving a call moves that element in the HTML.
        parser.AddParsedSubObject(literalStart)
        image = Me.__BuildControlImage1()
        parser.AddParsedSubObject(image)
        literalAfterImage = Me.__BuildControl__control218()
        parser.AddParsedSubObject(literalAfterImage)
        linksPanel = Me.__BuildControlExternalLinksPanel()
        parser.AddParsedSubObject(linksPanel)
        literalAfterPanel = Me.__BuildControl__control249()
        parser.AddParsedSubObject(literalAfterPanel)
        addLinkButton = Me.__BuildControlAddLinkButton()
        parser.AddParsedSubObject(addLinkButton)
        literalAfterButton = Me.__BuildControl__control251()
        parser.AddParsedSubObject(literalAfterButton)
        gridActions = Me.__BuildControlGridActions2()
        parser.AddParsedSubObject(gridActions)
        literalEnd = Me.__BuildControl__control263()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {container, Nothing, 63236, 9987, False})
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control264() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        ")
        ' Like the links div, this literal belongs to the dock's content template, so its
        ' TemplateControl is pointed at the page.
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73223, 94, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control215(ByVal __ctrl As Control)
        Dim literalStart As LiteralControl = Me.__BuildControl__control216()
        Dim linksDiv As HtmlGenericControl
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literalStart)
        linksDiv = Me.__BuildControlExternalLinks_Div()
        parser.AddParsedSubObject(linksDiv)
        literalEnd = Me.__BuildControl__control264()
        parser.AddParsedSubObject(literalEnd)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlExternalLinksDock() As RadDock
        Dim dockControl As New RadDock()
        Me.ExternalLinksDock = dockControl
        ' Applies the page's stylesheet theme first, so the explicit property values set after
        ' this call take precedence over theme values.
        dockControl.ApplyStyleSheetSkin(Me)
        ' The content is not built here. The template only records __BuildControl__control215, and
        ' the dock calls it when it instantiates its content.
        dockControl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control215))
        dockControl.ID = "ExternalLinksDock"
        dockControl.Title = "Recent Hosts"
        dockControl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        ' The dock is docked, has no drag handle and has no default title-bar commands.
        ' AllowedZones names four zone IDs, and this dock is placed in Zone4 by
        ' __BuildControl__control214.
        dockControl.DockMode = Telerik.Web.UI.DockMode.Docked
        dockControl.DockHandle = Telerik.Web.UI.DockHandle.None
        dockControl.DefaultCommands = Telerik.Web.UI.Dock.DefaultCommands.None
        dockControl.AllowedZones = New String() {"Zone1", "Zone2", "Zone3", "Zone4"}
        dockControl.CssClass = "rdDisabled"
        ' A raw style attribute removes the border. The "rdDisabled" CssClass above is a plain
        ' class name whose effect comes from the stylesheets.
        CType(dockControl, IAttributeAccessor).SetAttribute("style", "border: 0px;")
        Me.__PageInspector_SetTraceData(New Object() {dockControl, Nothing, 62901, 10490, False})
        Return dockControl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control214(ByVal __ctrl As ControlCollection)
        Dim dockControl As RadDock = Me.__BuildControlExternalLinksDock()
        __ctrl.Add(dockControl)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlZone4() As RadDockZone
        Dim zone As New RadDockZone()
        Me.Zone4 = zone
        zone.ApplyStyleSheetSkin(Me)
        zone.ID = "Zone4"
        zone.Orientation = System.Web.UI.WebControls.Orientation.Vertical
        ' EnableAnimation is written as a plain attribute string through IAttributeAccessor rather
        ' than as a typed property.
        CType(zone, IAttributeAccessor).SetAttribute("EnableAnimation", "true")
        zone.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        ' "!important" keeps this stacking order even when other CSS rules assign a z-index to the
        ' zone.
        CType(zone, IAttributeAccessor).SetAttribute("style", "z-index: 30 !important;")
        Me.__BuildControl__control214(zone.Controls)
        Me.__PageInspector_SetTraceData(New Object() {zone, Nothing, 62623, 10824, False})
        Return zone
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control265() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73447, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadDockColumn2() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Me.RadDockColumn2 = cell
        cell.ID = "RadDockColumn2"
        CType(cell, IAttributeAccessor).SetAttribute("style", "vertical-align: top;")
        Dim literalStart As LiteralControl = Me.__BuildControl__control169()
        Dim zoneTwo As RadDockZone
        Dim literalBetween As LiteralControl
        Dim zoneFour As RadDockZone
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        zoneTwo = Me.__BuildControlZone2()
        parser.AddParsedSubObject(zoneTwo)
        literalBetween = Me.__BuildControl__control213()
        parser.AddParsedSubObject(literalBetween)
        zoneFour = Me.__BuildControlZone4()
        parser.AddParsedSubObject(zoneFour)
        literalEnd = Me.__BuildControl__control265()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 43539, 29943, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control266() As LiteralControl
        ' Closes the row and table that the layout's literals open. The two column cells are
        ' server controls placed between those literal fragments.
        Dim literal As New LiteralControl(vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73482, 79, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadDockLayout1() As RadDockLayout
        Dim layout As New RadDockLayout()
        Me.RadDockLayout1 = layout
        layout.ID = "RadDockLayout1"
        layout.Skin = "Metro"
        ' Skin and RenderingMode are plain property assignments made before the children are
        ' built.
        layout.RenderingMode = Telerik.Web.UI.RenderMode.Native
        Dim literalStart As LiteralControl = Me.__BuildControl__control46()
        Dim columnOne As HtmlTableCell
        Dim literalBetween As LiteralControl
        Dim columnTwo As HtmlTableCell
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = layout
        parser.AddParsedSubObject(literalStart)
        columnOne = Me.__BuildControlRadDockColumn1()
        parser.AddParsedSubObject(columnOne)
        literalBetween = Me.__BuildControl__control168()
        parser.AddParsedSubObject(literalBetween)
        columnTwo = Me.__BuildControlRadDockColumn2()
        parser.AddParsedSubObject(columnTwo)
        literalEnd = Me.__BuildControl__control266()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {layout, Nothing, 15889, 57696, False})
        Return layout
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control267() As LiteralControl
        ' Closes two divs that are opened in markup emitted earlier in the panel, so it must
        ' remain the last child of MainPanel.
        Dim literal As New LiteralControl(vbCrLf & "   " & vbCrLf & "            <br />" & vbCrLf & "        </div>       " & vbCrLf & "            </div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73585, 78, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMainPanel() As RadAjaxPanel
        Dim panel As New RadAjaxPanel()
        Me.MainPanel = panel
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "MainPanel"
        Dim literalStart As LiteralControl
        Dim pageTitle As HtmlTable
        Dim literalAfterTitle As LiteralControl
        Dim titleLine As HtmlGenericControl
        Dim literalAfterLine As LiteralControl
        Dim subscriptionAlert As HtmlGenericControl
        Dim literalAfterAlert As LiteralControl
        Dim layout As RadDockLayout
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor
        panel.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        ' Both dimensions are 100% of the containing element, the outer page container, which is
        ' itself styled to 100% width and height.
        panel.Height = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        panel.CssClass = "mainPanel"
        literalStart = Me.__BuildControl__control34()
        parser = panel
        parser.AddParsedSubObject(literalStart)
        pageTitle = Me.__BuildControlhomePageTitle()
        parser.AddParsedSubObject(pageTitle)
        literalAfterTitle = Me.__BuildControl__control41()
        parser.AddParsedSubObject(literalAfterTitle)
        titleLine = Me.__BuildControltitleLine()
        parser.AddParsedSubObject(titleLine)
        literalAfterLine = Me.__BuildControl__control42()
        parser.AddParsedSubObject(literalAfterLine)
        subscriptionAlert = Me.__BuildControlSubscriptionAlert()
        parser.AddParsedSubObject(subscriptionAlert)
        literalAfterAlert = Me.__BuildControl__control45()
        parser.AddParsedSubObject(literalAfterAlert)
        layout = Me.__BuildControlRadDockLayout1()
        parser.AddParsedSubObject(layout)
        literalEnd = Me.__BuildControl__control267()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 14731, 58955, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control268() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                " & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73686, 24, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlouterPageContainer() As HtmlGenericControl
        Dim container As New HtmlGenericControl("div")
        Me.outerPageContainer = container
        container.ID = "outerPageContainer"
        CType(container, IAttributeAccessor).SetAttribute("class", "outerPageContainer")
        CType(container, IAttributeAccessor).SetAttribute("style", "width: 100%; height: 100%;")
        Dim literalStart As LiteralControl = Me.__BuildControl__control33()
        Dim panel As RadAjaxPanel
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literalStart)
        panel = Me.__BuildControlMainPanel()
        parser.AddParsedSubObject(panel)
        literalEnd = Me.__BuildControl__control268()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {container, Nothing, 14615, 59101, False})
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control269() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73716, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRemoteConnectionType() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        ' The label stays in the tree but is not rendered while Visible is False. Server code can
        ' still read or set its Text through Me.RemoteConnectionType.
        Me.RemoteConnectionType = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "RemoteConnectionType"
        label.Text = ""
        label.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 73726, 88, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control270() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73814, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDownloadDocumentButton() As HtmlAnchor
        ' Builds the download anchor. Because a ServerClick handler is attached, clicking the link
        ' posts back to the server, where DownloadDocument runs during postback event handling.
        Dim anchor As New HtmlAnchor()
        Me.DownloadDocumentButton = anchor
        anchor.ID = "DownloadDocumentButton"
        anchor.HRef = "#"
        ' DownloadDocument takes no arguments; under Option Strict On a lambda adapts it to EventHandler.
        AddHandler anchor.ServerClick, Sub(sender As Object, e As EventArgs) Me.DownloadDocument()
        Me.__PageInspector_SetTraceData(New Object() {anchor, Nothing, 73824, 92, False})
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control271() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73916, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        Me.form1 = form
        form.ID = "form1"
        Dim literalStart As LiteralControl = Me.__BuildControl__control10()
        Dim downloadAnchor As HtmlAnchor
        Dim literalEnd As LiteralControl
        Dim scriptManager As RadScriptManager
        Dim literalAfterScriptManager As LiteralControl
        Dim ajaxManager As RadAjaxManager
        Dim literalAfterAjaxManager As LiteralControl
        Dim pageContainer As HtmlGenericControl
        Dim literalAfterContainer As LiteralControl
        Dim connectionTypeLabel As System.Web.UI.WebControls.Label
        Dim literalAfterLabel As LiteralControl
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(literalStart)
        scriptManager = Me.__BuildControlRadScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        literalAfterScriptManager = Me.__BuildControl__control11()
        parser.AddParsedSubObject(literalAfterScriptManager)
        ajaxManager = Me.__BuildControlRadAjaxManager1()
        parser.AddParsedSubObject(ajaxManager)
        literalAfterAjaxManager = Me.__BuildControl__control32()
        parser.AddParsedSubObject(literalAfterAjaxManager)
        pageContainer = Me.__BuildControlouterPageContainer()
        parser.AddParsedSubObject(pageContainer)
        literalAfterContainer = Me.__BuildControl__control269()
        parser.AddParsedSubObject(literalAfterContainer)
        connectionTypeLabel = Me.__BuildControlRemoteConnectionType()
        parser.AddParsedSubObject(connectionTypeLabel)
        literalAfterLabel = Me.__BuildControl__control270()
        parser.AddParsedSubObject(literalAfterLabel)
        downloadAnchor = Me.__BuildControlDownloadDocumentButton()
        parser.AddParsedSubObject(downloadAnchor)
        literalEnd = Me.__BuildControl__control271()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 12471, 61458, False})
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control272() As LiteralControl
        ' The final literal closes body and html, so it must stay the last child added by
        ' __BuildControlTree.
        Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73929, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As hosts_host_aspx)
        ' Always makes the page encrypt its view state on every response, regardless of whether
        ' any control requests it.
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        Me.InitializeCulture()
        Dim literalStart As LiteralControl = Me.__BuildControl__control2()
        Dim head As HtmlHead
        Dim literalAfterHead As LiteralControl
        Dim form As HtmlForm
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literalStart)
        head = Me.__BuildControlHead1()
        parser.AddParsedSubObject(head)
        literalAfterHead = Me.__BuildControl__control9()
        parser.AddParsedSubObject(literalAfterHead)
        form = Me.__BuildControlform1()
        parser.AddParsedSubObject(form)
        literalEnd = Me.__BuildControl__control272()
        parser.AddParsedSubObject(literalEnd)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 849005856
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
