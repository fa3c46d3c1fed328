Namespace ASP
Partial Public Class hosts_host_aspx
    Inherits Global.hosts_host
    
    '''<summary>
    '''__BuildControlDocuments_Div building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlDocuments_Div() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Builds the documents div and appends nine children through
        ' IParserAccessor.AddParsedSubObject, in the order they are called below. That order is
        ' the order in which they render, so whitespace literals and controls must stay in
        ' sequence.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' The div is stored in the page field before its properties and children are set, so page
        ' code can reach the same instance through Documents_Div.
        Documents_Div = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Documents_Div"
        ' The style goes through IAttributeAccessor as a raw attribute string, so it renders
        ' exactly as written. break-all lets long unbroken text wrap anywhere inside the div
        ' instead of overflowing it.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "word-break: break-all;")
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
        Dim __ctrl As System.Web.UI.Control
        ' Literal controls alternate with Image2, DocumentsPanel, AddButton and GridActions.
        ' Inserting a control in the wrong place shifts it relative to the surrounding markup
        ' text.
        __ctrl = Me.__BuildControl__control105
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControlImage2
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControl__control106
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControlDocumentsPanel
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControl__control151
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControlAddButton
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControl__control153
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControlGridActions
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControl__control165
        parser.AddParsedSubObject(__ctrl)
        ' Passes the finished div, together with fixed values, to __PageInspector_SetTraceData
        ' just before returning it. Every builder in this class ends with the same kind of call.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30497, 12803, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control166 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control166() As Global.System.Web.UI.LiteralControl
        ' Whitespace literal of a line break plus 40 spaces. It is the third child that
        ' __BuildControl__control103 appends, after Documents_Div. Like the other literals that
        ' live inside the dock's content template, it sets TemplateControl to the page.
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(40))
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 43300, 42, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control103 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control103(ByVal __ctrl As System.Web.UI.Control)
        ' Template body for DocumentsDock; the dock's CompiledTemplateBuilder calls it with the
        ' container to fill. Each call builds a new Documents_Div and reassigns that field, so the
        ' field refers to the most recently instantiated copy.
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        Dim __ctrl1 As System.Web.UI.Control
        ' Children go in as leading whitespace, then the documents div, then trailing whitespace.
        ' This mirrors the order in which the content appears inside the dock.
        __ctrl1 = Me.__BuildControl__control104
        parser.AddParsedSubObject(__ctrl1)
        __ctrl1 = Me.__BuildControlDocuments_Div
        parser.AddParsedSubObject(__ctrl1)
        __ctrl1 = Me.__BuildControl__control166
        parser.AddParsedSubObject(__ctrl1)
    End Sub
    
    '''<summary>
    '''__BuildControlDocumentsDock building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlDocumentsDock() As Global.Telerik.Web.UI.RadDock
        ' Builds DocumentsDock, a Telerik RadDock, and stores it in the page field. Its visible
        ' content is not created here: it is created when the dock instantiates ContentTemplate.
        Dim ctrl As Global.Telerik.Web.UI.RadDock
        ctrl = New Global.Telerik.Web.UI.RadDock
        DocumentsDock = ctrl
        ' The theme skin is applied first, so every property set below overrides any skin value
        ' for the same property.
        ctrl.ApplyStyleSheetSkin(Me)
        ' Wraps __BuildControl__control103 in a CompiledTemplateBuilder. The dock's content is
        ' therefore built on demand through that delegate rather than added to Controls directly.
        ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control103)
        ctrl.ID = "DocumentsDock"
        ' The title text is set exactly as written, whatever the content below it holds.
        ctrl.Title = "Recent Passwords"
        ' 100 percent width makes the dock fill the width of its zone.
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100, Global.System.Web.UI.WebControls.UnitType.Percentage)
        ' The dock is fixed in docked mode, has no drag handle and no default title-bar commands,
        ' so the user cannot move, collapse or close it through built-in UI.
        ctrl.DockMode = Global.Telerik.Web.UI.DockMode.Docked
        ctrl.DockHandle = Global.Telerik.Web.UI.DockHandle.None
        ctrl.DefaultCommands = Global.Telerik.Web.UI.Dock.DefaultCommands.None
        ' The dock may only be placed in zones whose IDs appear in this list. Zone3, which hosts
        ' it, is among them, so renaming a zone ID means updating this array too.
        ctrl.AllowedZones = New String() {"Zone1", "Zone2", "Zone3", "Zone4"}
        ' The rdDisabled class and the zero-border inline style change only the dock's appearance.
        ctrl.CssClass = "rdDisabled"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "border: 0px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30162, 13254, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control102 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control102(ByVal __ctrl As System.Web.UI.ControlCollection)
        ' Unlike the parser-based builders, this receives the zone's ControlCollection and adds
        ' the dock with Controls.Add, making the dock a direct child of Zone3.
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControlDocumentsDock
        __ctrl.Add(__ctrl1)
    End Sub
    
    '''<summary>
    '''__BuildControlZone3 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlZone3() As Global.Telerik.Web.UI.RadDockZone
        ' Builds Zone3, a vertical RadDockZone with no border, and fills it with DocumentsDock
        ' before returning it.
        Dim ctrl As Global.Telerik.Web.UI.RadDockZone
        ctrl = New Global.Telerik.Web.UI.RadDockZone
        Zone3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Zone3"
        ctrl.Orientation = System.Web.UI.WebControls.Orientation.Vertical
        ' EnableAnimation is written as a raw string attribute through IAttributeAccessor, so its
        ' value is the text "true" and not a typed Boolean.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("EnableAnimation", "true")
        ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        ' The !important z-index of 30 keeps this zone's stacking order even if other stylesheet
        ' rules set z-index on it.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "z-index: 30 !important;")
        ' The dock is added before the zone is returned, so the caller receives a zone that
        ' already holds DocumentsDock.
        Me.__BuildControl__control102(ctrl.Controls)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29884, 13588, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control167 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control167() As Global.System.Web.UI.LiteralControl
        ' Whitespace literal of a line break and 28 spaces; it is the last child of
        ' RadDockColumn1. Unlike the literals inside the dock template, it does not set
        ' TemplateControl.
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(28))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 43472, 30, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlRadDockColumn1 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRadDockColumn1() As System.Web.UI.HtmlControls.HtmlTableCell
        ' Builds the RadDockColumn1 table cell. Its five children put Zone1 above Zone3 in the
        ' same cell, separated by literal whitespace.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        RadDockColumn1 = ctrl
        ctrl.ID = "RadDockColumn1"
        ' Top vertical alignment keeps the zones at the top of the cell when a neighbouring cell
        ' is taller.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "vertical-align: top;")
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
        Dim __ctrl As System.Web.UI.Control
        __ctrl = Me.__BuildControl__control47
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControlZone1
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControl__control101
        parser.AddParsedSubObject(__ctrl)
        ' Zone3 is built here, and with it DocumentsDock, as a side effect of building this cell.
        __ctrl = Me.__BuildControlZone3
        parser.AddParsedSubObject(__ctrl)
        __ctrl = Me.__BuildControl__control167
        parser.AddParsedSubObject(__ctrl)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16098, 27409, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control168 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control168() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Two line breaks followed by 28 spaces of indentation.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & Space(28))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 43507, 32, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control169 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control169() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Line break and 32 spaces of indentation.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(32))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 43607, 34, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control172 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control172() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(44))
        ' Sets TemplateControl like __BuildControl__control166 does. The literals between this one
        ' and the end of the section do not set it.
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 44189, 46, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control173 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control173() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Two repeats of a line break followed by 48 spaces.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(48) & vbCrLf & Space(48))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 44310, 100, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control174 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control174() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Opens the Host Properties section: a legend, a padded div, an instruction line, an outer
        ' table whose first cell is half the width, an inner table, and a 135px label cell. Every
        ' tag is left open; the labels and literals built after it supply the cell content and the
        ' closing tags. Reordering these builders therefore breaks the HTML nesting.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(52) & "<legend class=""title"" style=""margin-left: 10px;"">Host Properties</legend>" & _
            vbCrLf & vbCrLf & Space(52) & "<div style=""padding: 5px 10px 5px 10px;"">" & _
            vbCrLf & vbCrLf & Space(56) & "<span style=""font-size: 13px;"">To edit host details, please click on the 'Edit' button below.</span><br /><br />" & _
            vbCrLf & vbCrLf & Space(56) & "<table style=""border: 0; padding: 0px;"">" & _
            vbCrLf & Space(60) & "<tr>" & _
            vbCrLf & Space(64) & "<td style=""vertical-align: top; width: 50%;"">" & _
            vbCrLf & Space(68) & "<table style=""border: 0; padding: 0px;"">" & _
            vbCrLf & Space(72) & "<tr>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; width: 135px;"">" & _
            vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 44487, 1061, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlLabel12 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabel12() As Global.System.Web.UI.WebControls.Label
        ' Caption for the site row. ForeColor is set after ApplyStyleSheetSkin, so the black text
        ' wins over any skin colour. The same pattern repeats for Label1, Label28, Label3 and
        ' Label14.
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        Label12 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label12"
        ctrl.Text = "Site Location"
        ctrl.ForeColor = System.Drawing.Color.Black
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 45548, 90, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control175 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control175() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Ends the caption with ": " and closes the label cell, then opens the value cell that
        ' receives SitesImage, a non-breaking space and SiteLocation.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(80) & ": </td>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px;"">" & _
            vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 45638, 275, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlSitesImage building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlSitesImage() As Global.System.Web.UI.WebControls.ImageButton
        ' Clickable building icon in the site row. CausesValidation is False, so a click posts
        ' back without running page validators.
        Dim ctrl As Global.System.Web.UI.WebControls.ImageButton
        ctrl = New Global.System.Web.UI.WebControls.ImageButton
        SitesImage = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SitesImage"
        ctrl.ImageUrl = "~/images/black-building-16.png"
        ctrl.CausesValidation = False
        ' The attribute key "Style" is passed exactly as written, with a capital S;
        ' IAttributeAccessor adds it as a plain attribute, not through the control's Style
        ' collection.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("Style", "margin-top: 3px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 45913, 142, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control176 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control176() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' The &nbsp; keeps a gap between the icon and SiteLocation. The 77 spaces that follow are
        ' indentation only.
        ctrl = New Global.System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & Space(77))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 46055, 85, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlSiteLocation building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlSiteLocation() As Global.System.Web.UI.WebControls.Label
        ' Value label for the site location. No Text is set here, so it renders empty unless page
        ' code assigns one.
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        SiteLocation = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SiteLocation"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 46140, 56, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control177 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control177() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Closes the site value cell and row, then opens the next row's label cell. min-width of
        ' 135px keeps the caption column aligned with the 135px first row.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(76) & "</td>" & _
            vbCrLf & Space(72) & "</tr>" & _
            vbCrLf & Space(72) & "<tr>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; min-width: 135px; vertical-align: top;"">" & _
            vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 46196, 465, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlLabel1 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabel1() As Global.System.Web.UI.WebControls.Label
        ' Caption for the host-name row.
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Host Name"
        ctrl.ForeColor = System.Drawing.Color.Black
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 46661, 85, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control178 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control178() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Same separator markup as __BuildControl__control187: ": ", close the label cell, open a
        ' top-aligned value cell.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(80) & ": " & _
            vbCrLf & Space(76) & "</td>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; vertical-align: top;"">" & _
            vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 46746, 374, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlHostName building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlHostName() As Global.System.Web.UI.WebControls.Label
        ' Value label for the host name. Like SiteLocation, it has no text of its own here.
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        HostName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HostName"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 47120, 52, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control179 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control179() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Indentation between HostName and NotesImage, which share the value cell.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 47172, 82, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlNotesImage building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlNotesImage() As Global.System.Web.UI.WebControls.Image
        ' 14 by 14 pixel alert icon with no border, vertically centred on the text. Its ID
        ' "NotesImage" is what RadToolTip1 targets, so the two must be renamed together.
        Dim ctrl As Global.System.Web.UI.WebControls.Image
        ctrl = New Global.System.Web.UI.WebControls.Image
        NotesImage = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "NotesImage"
        ctrl.BorderWidth = New Global.System.Web.UI.WebControls.Unit(0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.ImageUrl = "~/images/black-alert-16.png"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(14, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(14, Global.System.Web.UI.WebControls.UnitType.Pixel)
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("Style", "vertical-align: middle;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 47254, 166, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control180 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control180() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Indentation between NotesImage and RadToolTip1.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 47420, 82, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlRadToolTip1 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRadToolTip1() As Global.Telerik.Web.UI.RadToolTip
        ' Builds RadToolTip1, which attaches to NotesImage through its server ID and opens below
        ' it, centred on the element. With HideEvent set to LeaveToolTip it stays open while the
        ' pointer is over the tooltip itself, so its content can be reached. Skin "Silk" is set
        ' after ApplyStyleSheetSkin and overrides any themed skin.
        Dim ctrl As Global.Telerik.Web.UI.RadToolTip
        ctrl = New Global.Telerik.Web.UI.RadToolTip
        RadToolTip1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadToolTip1"
        ' TargetControlID is a server ID string, not an object reference. The tooltip has to find
        ' a control with that ID, here the image built just before it in the same cell.
        ctrl.TargetControlID = "NotesImage"
        ctrl.CssClass = "NotesRadToolTip"
        ctrl.RelativeTo = Global.Telerik.Web.UI.ToolTipRelativeDisplay.Element
        ctrl.Position = Global.Telerik.Web.UI.ToolTipPosition.BottomCenter
        ctrl.Skin = "Silk"
        ctrl.HideEvent = Global.Telerik.Web.UI.ToolTipHideEvent.LeaveToolTip
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 47502, 211, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control181 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control181() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Same markup as __BuildControl__control177: closes the host-name row and opens the next
        ' row's label cell.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(76) & "</td>" & _
            vbCrLf & Space(72) & "</tr>" & _
            vbCrLf & Space(72) & "<tr>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; min-width: 135px; vertical-align: top;"">" & _
            vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 47713, 465, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlLabel28 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabel28() As Global.System.Web.UI.WebControls.Label
        ' Caption for the total-remote-sessions row.
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        Label28 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label28"
        ctrl.Text = "Total Remote Sessions"
        ctrl.ForeColor = System.Drawing.Color.Black
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 48178, 98, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control182 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control182() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Same separator as for the host-name row, opening the value cell for TotalSessions.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(80) & ": " & _
            vbCrLf & Space(76) & "</td>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; vertical-align: top;"">" & _
            vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 48276, 374, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlTotalSessions building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlTotalSessions() As Global.System.Web.UI.WebControls.Label
        ' Value label for the session total, with no initial text.
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        TotalSessions = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TotalSessions"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 48650, 57, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control183 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control183() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Closes the sessions row, keeping the 9 spaces after the closing tr. It opens the
        ' permalink label cell with no trailing indentation, so Label3 follows immediately and the
        ' next literal supplies the " : ".
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(76) & "</td>" & _
            vbCrLf & Space(72) & "</tr>" & Space(9) & _
            vbCrLf & Space(72) & "<tr>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; min-width: 135px; vertical-align: top;"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 48707, 392, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlLabel3 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabel3() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        Label3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label3"
        ' Caption for the permalink row.
        ctrl.Text = "Permalink"
        ctrl.ForeColor = System.Drawing.Color.Black
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 49099, 85, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control184 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control184() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Closes the caption with " : " and opens the value cell. The cell holds a one-row nested
        ' table with zero padding and spacing, whose first cell is left open for Permalink.
        ctrl = New Global.System.Web.UI.LiteralControl(" : " & _
            vbCrLf & Space(76) & "</td>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; vertical-align: top;"">" & _
            vbCrLf & Space(80) & "<table cellpadding=""0"" cellspacing=""0"">" & _
            vbCrLf & Space(84) & "<tr>" & _
            vbCrLf & Space(88) & "<td>")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 49184, 516, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlPermalink building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlPermalink() As Global.System.Web.UI.WebControls.Label
        ' Value label for the permalink, with no initial text.
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        Permalink = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Permalink"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 49700, 53, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control185 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control185() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Closes the Permalink cell and opens a second cell with a div offset 20px left and 3px
        ' down, which d_clip_button goes into.
        ctrl = New Global.System.Web.UI.LiteralControl("</td>" & _
            vbCrLf & Space(88) & "<td><div style=""margin-left: 20px; margin-top: 3px;"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 49753, 148, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControld_clip_button building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControld_clip_button() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        ' An empty server-side div with class "multiple" and no children. As a server control with
        ' an ID, it can be reached from page code through the d_clip_button field.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        d_clip_button = ctrl
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "multiple")
        ctrl.ID = "d_clip_button"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 49901, 62, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control186 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control186() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Unwinds the permalink markup in reverse order: div, cell, row, nested table, value cell,
        ' outer row. It then opens the next row's label cell, which uses a fixed 135px width like
        ' the first row.
        ctrl = New Global.System.Web.UI.LiteralControl("</div></td>" & _
            vbCrLf & Space(84) & "</tr>" & _
            vbCrLf & Space(80) & "</table>" & _
            vbCrLf & Space(76) & "</td>" & _
            vbCrLf & Space(72) & "</tr>" & _
            vbCrLf & Space(72) & "<tr>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; width: 135px; vertical-align: top;"">" & _
            vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 49963, 653, True})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControlLabel14 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabel14() As Global.System.Web.UI.WebControls.Label
        ' Caption for the host-type row.
        Dim ctrl As Global.System.Web.UI.WebControls.Label
        ctrl = New Global.System.Web.UI.WebControls.Label
        Label14 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label14"
        ctrl.Text = "Host Type"
        ctrl.ForeColor = System.Drawing.Color.Black
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 50616, 86, False})
        Return ctrl
    End Function
    
    '''<summary>
    '''__BuildControl__control187 building control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control187() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ' Closes the Host Type caption with ": " and opens a top-aligned value cell. The cell
        ' stays open, so the parent's next children render inside it until a closing tag is
        ' emitted.
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & Space(80) & ": " & _
            vbCrLf & Space(76) & "</td>" & _
            vbCrLf & Space(76) & "<td style=""height: 20px; vertical-align: top;"">" & _
            vbCrLf & Space(80))
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 50702, 374, True})
        Return ctrl
    End Function
    
End Class
End Namespace
