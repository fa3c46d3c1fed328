Namespace ASP
Partial Public Class hosts_host_aspx
    Inherits Global.hosts_host

    '''<summary>
    '''__BuildControlHostsFieldSet() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.HtmlControls.HtmlGenericControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlHostsFieldSet() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        
        ' Builds the fieldset that lists the host's properties, filling it with alternating
        ' literal markup and server controls; the order of the AddParsedSubObject calls below is
        ' the order they render in.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        ' HtmlGenericControl renders whatever tag name it is given, so this becomes a plain
        ' <fieldset> element whose contents are the children added below.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("fieldset")
        ' The page field is assigned before any child is added, so page code that reads
        ' HostsFieldSet gets the same instance that is rendered; each call replaces the field with
        ' a new fieldset.
        Me.HostsFieldSet = __ctrl
        
        __ctrl.ID = "HostsFieldSet"
        ' SetAttribute writes a raw HTML attribute, so this style string reaches the browser
        ' unchanged; 100% width with zero padding lets the fieldset fill its container.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%; padding: 0;")
        
        ' IParserAccessor.AddParsedSubObject appends each child to the fieldset's Controls
        ' collection, so moving a pair of lines below also moves that element on the rendered
        ' page.
        Dim __parser As System.Web.UI.IParserAccessor
        __parser = __ctrl
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        ' From here on, most labels come in pairs: a caption label (Label12, Label1, Label28 and
        ' the like) followed by a value label (SiteLocation, HostName, TotalSessions, ...).
        ' Numbered literals sit between them and carry the surrounding HTML.
        __ctrl1 = Me.__BuildControl__control174
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl2 As Global.System.Web.UI.WebControls.Label
        __ctrl2 = Me.__BuildControlLabel12
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control175
        __parser.AddParsedSubObject(__ctrl3)
        
        Dim __ctrl4 As Global.System.Web.UI.WebControls.ImageButton
        ' An ImageButton sits among the labels, so clicking it posts the page back, unlike the
        ' plain Label and Image controls around it.
        __ctrl4 = Me.__BuildControlSitesImage
        __parser.AddParsedSubObject(__ctrl4)
        
        Dim __ctrl5 As System.Web.UI.LiteralControl
        __ctrl5 = Me.__BuildControl__control176
        __parser.AddParsedSubObject(__ctrl5)
        
        Dim __ctrl6 As Global.System.Web.UI.WebControls.Label
        __ctrl6 = Me.__BuildControlSiteLocation
        __parser.AddParsedSubObject(__ctrl6)
        
        Dim __ctrl7 As System.Web.UI.LiteralControl
        __ctrl7 = Me.__BuildControl__control177
        __parser.AddParsedSubObject(__ctrl7)
        
        Dim __ctrl8 As Global.System.Web.UI.WebControls.Label
        __ctrl8 = Me.__BuildControlLabel1
        __parser.AddParsedSubObject(__ctrl8)
        
        Dim __ctrl9 As System.Web.UI.LiteralControl
        __ctrl9 = Me.__BuildControl__control178
        __parser.AddParsedSubObject(__ctrl9)
        
        Dim __ctrl10 As Global.System.Web.UI.WebControls.Label
        __ctrl10 = Me.__BuildControlHostName
        __parser.AddParsedSubObject(__ctrl10)
        
        Dim __ctrl11 As System.Web.UI.LiteralControl
        __ctrl11 = Me.__BuildControl__control179
        __parser.AddParsedSubObject(__ctrl11)
        
        Dim __ctrl12 As Global.System.Web.UI.WebControls.Image
        __ctrl12 = Me.__BuildControlNotesImage
        __parser.AddParsedSubObject(__ctrl12)
        
        Dim __ctrl13 As System.Web.UI.LiteralControl
        __ctrl13 = Me.__BuildControl__control180
        __parser.AddParsedSubObject(__ctrl13)
        
        Dim __ctrl14 As Global.Telerik.Web.UI.RadToolTip
        ' The tooltip is added as a child of the fieldset, right after NotesImage, so it renders
        ' inside the same fieldset as the image.
        __ctrl14 = Me.__BuildControlRadToolTip1
        __parser.AddParsedSubObject(__ctrl14)
        
        Dim __ctrl15 As System.Web.UI.LiteralControl
        __ctrl15 = Me.__BuildControl__control181
        __parser.AddParsedSubObject(__ctrl15)
        
        Dim __ctrl16 As Global.System.Web.UI.WebControls.Label
        __ctrl16 = Me.__BuildControlLabel28
        __parser.AddParsedSubObject(__ctrl16)
        
        Dim __ctrl17 As System.Web.UI.LiteralControl
        __ctrl17 = Me.__BuildControl__control182
        __parser.AddParsedSubObject(__ctrl17)
        
        Dim __ctrl18 As Global.System.Web.UI.WebControls.Label
        __ctrl18 = Me.__BuildControlTotalSessions
        __parser.AddParsedSubObject(__ctrl18)
        
        Dim __ctrl19 As System.Web.UI.LiteralControl
        __ctrl19 = Me.__BuildControl__control183
        __parser.AddParsedSubObject(__ctrl19)
        
        Dim __ctrl20 As Global.System.Web.UI.WebControls.Label
        __ctrl20 = Me.__BuildControlLabel3
        __parser.AddParsedSubObject(__ctrl20)
        
        Dim __ctrl21 As System.Web.UI.LiteralControl
        __ctrl21 = Me.__BuildControl__control184
        __parser.AddParsedSubObject(__ctrl21)
        
        Dim __ctrl22 As Global.System.Web.UI.WebControls.Label
        __ctrl22 = Me.__BuildControlPermalink
        __parser.AddParsedSubObject(__ctrl22)
        
        Dim __ctrl23 As System.Web.UI.LiteralControl
        __ctrl23 = Me.__BuildControl__control185
        __parser.AddParsedSubObject(__ctrl23)
        
        Dim __ctrl24 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        ' d_clip_button is an HtmlGenericControl like the fieldset and is added between Permalink
        ' and Label14, so it renders in the middle of the label sequence.
        __ctrl24 = Me.__BuildControld_clip_button
        __parser.AddParsedSubObject(__ctrl24)
        
        Dim __ctrl25 As System.Web.UI.LiteralControl
        __ctrl25 = Me.__BuildControl__control186
        __parser.AddParsedSubObject(__ctrl25)
        
        Dim __ctrl26 As Global.System.Web.UI.WebControls.Label
        __ctrl26 = Me.__BuildControlLabel14
        __parser.AddParsedSubObject(__ctrl26)
        
        Dim __ctrl27 As System.Web.UI.LiteralControl
        __ctrl27 = Me.__BuildControl__control187
        __parser.AddParsedSubObject(__ctrl27)
        
        Dim __ctrl28 As Global.System.Web.UI.WebControls.Label
        __ctrl28 = Me.__BuildControlHostType
        __parser.AddParsedSubObject(__ctrl28)
        
        Dim __ctrl29 As System.Web.UI.LiteralControl
        __ctrl29 = Me.__BuildControl__control188
        __parser.AddParsedSubObject(__ctrl29)
        
        Dim __ctrl30 As Global.System.Web.UI.WebControls.Label
        __ctrl30 = Me.__BuildControlLabel5
        __parser.AddParsedSubObject(__ctrl30)
        
        Dim __ctrl31 As System.Web.UI.LiteralControl
        __ctrl31 = Me.__BuildControl__control189
        __parser.AddParsedSubObject(__ctrl31)
        
        Dim __ctrl32 As Global.System.Web.UI.WebControls.Label
        __ctrl32 = Me.__BuildControlOperatingSystem
        __parser.AddParsedSubObject(__ctrl32)
        
        Dim __ctrl33 As System.Web.UI.LiteralControl
        __ctrl33 = Me.__BuildControl__control190
        __parser.AddParsedSubObject(__ctrl33)
        
        Dim __ctrl34 As Global.System.Web.UI.WebControls.Label
        __ctrl34 = Me.__BuildControlLabel16
        __parser.AddParsedSubObject(__ctrl34)
        
        Dim __ctrl35 As System.Web.UI.LiteralControl
        __ctrl35 = Me.__BuildControl__control191
        __parser.AddParsedSubObject(__ctrl35)
        
        Dim __ctrl36 As Global.System.Web.UI.WebControls.Label
        __ctrl36 = Me.__BuildControlVirtualMachine
        __parser.AddParsedSubObject(__ctrl36)
        
        Dim __ctrl37 As System.Web.UI.LiteralControl
        __ctrl37 = Me.__BuildControl__control192
        __parser.AddParsedSubObject(__ctrl37)
        
        Dim __ctrl38 As Global.System.Web.UI.WebControls.Label
        __ctrl38 = Me.__BuildControlLabel19
        __parser.AddParsedSubObject(__ctrl38)
        
        Dim __ctrl39 As System.Web.UI.LiteralControl
        __ctrl39 = Me.__BuildControl__control193
        __parser.AddParsedSubObject(__ctrl39)
        
        Dim __ctrl40 As Global.System.Web.UI.WebControls.Label
        __ctrl40 = Me.__BuildControlVirtualMachineType
        __parser.AddParsedSubObject(__ctrl40)
        
        Dim __ctrl41 As System.Web.UI.LiteralControl
        __ctrl41 = Me.__BuildControl__control194
        __parser.AddParsedSubObject(__ctrl41)
        
        Dim __ctrl42 As Global.System.Web.UI.WebControls.Label
        __ctrl42 = Me.__BuildControlLabel20
        __parser.AddParsedSubObject(__ctrl42)
        
        Dim __ctrl43 As System.Web.UI.LiteralControl
        __ctrl43 = Me.__BuildControl__control195
        __parser.AddParsedSubObject(__ctrl43)
        
        Dim __ctrl44 As Global.System.Web.UI.WebControls.Label
        __ctrl44 = Me.__BuildControlInternalIP
        __parser.AddParsedSubObject(__ctrl44)
        
        Dim __ctrl45 As System.Web.UI.LiteralControl
        __ctrl45 = Me.__BuildControl__control196
        __parser.AddParsedSubObject(__ctrl45)
        
        Dim __ctrl46 As Global.System.Web.UI.WebControls.Label
        __ctrl46 = Me.__BuildControlLabel121
        __parser.AddParsedSubObject(__ctrl46)
        
        Dim __ctrl47 As System.Web.UI.LiteralControl
        __ctrl47 = Me.__BuildControl__control197
        __parser.AddParsedSubObject(__ctrl47)
        
        Dim __ctrl48 As Global.System.Web.UI.WebControls.Label
        __ctrl48 = Me.__BuildControlExternalIP
        __parser.AddParsedSubObject(__ctrl48)
        
        Dim __ctrl49 As System.Web.UI.LiteralControl
        __ctrl49 = Me.__BuildControl__control198
        __parser.AddParsedSubObject(__ctrl49)
        
        Dim __ctrl50 As Global.System.Web.UI.WebControls.Label
        __ctrl50 = Me.__BuildControlLabel22
        __parser.AddParsedSubObject(__ctrl50)
        
        Dim __ctrl51 As System.Web.UI.LiteralControl
        __ctrl51 = Me.__BuildControl__control199
        __parser.AddParsedSubObject(__ctrl51)
        
        Dim __ctrl52 As Global.System.Web.UI.WebControls.Label
        __ctrl52 = Me.__BuildControlMACAddress
        __parser.AddParsedSubObject(__ctrl52)
        
        Dim __ctrl53 As System.Web.UI.LiteralControl
        __ctrl53 = Me.__BuildControl__control200
        __parser.AddParsedSubObject(__ctrl53)
        
        Dim __ctrl54 As Global.System.Web.UI.WebControls.Label
        __ctrl54 = Me.__BuildControlLabel23
        __parser.AddParsedSubObject(__ctrl54)
        
        Dim __ctrl55 As System.Web.UI.LiteralControl
        __ctrl55 = Me.__BuildControl__control201
        __parser.AddParsedSubObject(__ctrl55)
        
        Dim __ctrl56 As Global.System.Web.UI.WebControls.Label
        __ctrl56 = Me.__BuildControlDatabaseServer
        __parser.AddParsedSubObject(__ctrl56)
        
        Dim __ctrl57 As System.Web.UI.LiteralControl
        __ctrl57 = Me.__BuildControl__control202
        __parser.AddParsedSubObject(__ctrl57)
        
        Dim __ctrl58 As Global.System.Web.UI.WebControls.Label
        __ctrl58 = Me.__BuildControlLabel24
        __parser.AddParsedSubObject(__ctrl58)
        
        Dim __ctrl59 As System.Web.UI.LiteralControl
        __ctrl59 = Me.__BuildControl__control203
        __parser.AddParsedSubObject(__ctrl59)
        
        Dim __ctrl60 As Global.System.Web.UI.WebControls.Label
        __ctrl60 = Me.__BuildControlSQLInstanceName
        __parser.AddParsedSubObject(__ctrl60)
        
        Dim __ctrl61 As System.Web.UI.LiteralControl
        __ctrl61 = Me.__BuildControl__control204
        __parser.AddParsedSubObject(__ctrl61)
        
        Dim __ctrl62 As Global.System.Web.UI.WebControls.Label
        __ctrl62 = Me.__BuildControlLabel4
        __parser.AddParsedSubObject(__ctrl62)
        
        Dim __ctrl63 As System.Web.UI.LiteralControl
        __ctrl63 = Me.__BuildControl__control205
        __parser.AddParsedSubObject(__ctrl63)
        
        Dim __ctrl64 As Global.System.Web.UI.WebControls.Label
        __ctrl64 = Me.__BuildControlDatabasePortNumber
        __parser.AddParsedSubObject(__ctrl64)
        
        Dim __ctrl65 As System.Web.UI.LiteralControl
        __ctrl65 = Me.__BuildControl__control206
        __parser.AddParsedSubObject(__ctrl65)
        
        Dim __ctrl66 As Global.System.Web.UI.WebControls.Label
        __ctrl66 = Me.__BuildControlLabel25
        __parser.AddParsedSubObject(__ctrl66)
        
        Dim __ctrl67 As System.Web.UI.LiteralControl
        __ctrl67 = Me.__BuildControl__control207
        __parser.AddParsedSubObject(__ctrl67)
        
        Dim __ctrl68 As Global.System.Web.UI.WebControls.Label
        __ctrl68 = Me.__BuildControlRemoteConnectionPortNumber
        __parser.AddParsedSubObject(__ctrl68)
        
        Dim __ctrl69 As System.Web.UI.LiteralControl
        __ctrl69 = Me.__BuildControl__control208
        ' The literal added last closes the run of children; HostsFieldSet is complete only after
        ' this line, and its caller, __BuildControlHostProperties_Div, adds it as one unit.
        __parser.AddParsedSubObject(__ctrl69)
        
        ' The fieldset is passed along with fixed values to __PageInspector_SetTraceData; in this
        ' document the literal builders pass true as the last element and the other builders pass
        ' false.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44410, 17577, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control209() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control209() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' ChrW(13) & ChrW(10) is a CR LF line break. This literal opens a <div> with vertical
        ' margins, and the matching </div> is in __BuildControl__control211, so this literal,
        ' EditHostButton and 211 must stay in that order in __BuildControlHostProperties_Div or
        ' the markup will not balance.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "                                                <div style=""margin-top" & _ 
                ": 8px; margin-bottom: 10px;"">" & ChrW(13) & ChrW(10) & "                                                    ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 61987, 157, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control210() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control210() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' This is the only child of EditHostButton, so it becomes the clickable text of the link.
        __ctrl = New Global.System.Web.UI.LiteralControl("Edit Host Properties")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 62238, 20, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControlEditHostButton() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.WebControls.LinkButton" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlEditHostButton() As Global.System.Web.UI.WebControls.LinkButton
        
        ' Builds the link button that sits under the properties fieldset, inside the margin div
        ' opened by __BuildControl__control209.
        Dim __ctrl As Global.System.Web.UI.WebControls.LinkButton
        __ctrl = New Global.System.Web.UI.WebControls.LinkButton
        ' The page field is set right after construction, so EditHostButton refers to the instance
        ' in the control tree; building it again would replace the field.
        Me.EditHostButton = __ctrl
        
        ' ApplyStyleSheetSkin applies the page's stylesheet-theme skin first, so the CssClass set
        ' below overrides any skin value for the same property; calling it after the assignments
        ' would reverse that.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "EditHostButton"
        __ctrl.CssClass = "stLink"
        ' With CausesValidation false, clicking the link posts back without running the page's
        ' validators first, so invalid input elsewhere on the page does not block it.
        __ctrl.CausesValidation = false
        
        Dim __parser As System.Web.UI.IParserAccessor
        ' A LinkButton takes parsed children as its content, so the literal added next becomes its
        ' inner text.
        __parser = __ctrl
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control210
        __parser.AddParsedSubObject(__ctrl1)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 62144, 131, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control211() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control211() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' Closes the margin div opened by __BuildControl__control209 and then indents with
        ' whitespace; the only effect of the whitespace is on the HTML source.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                                </div>" & ChrW(13) & ChrW(10) & "    " & _ 
                "                                        ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 62275, 102, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControlHostProperties_Div() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.HtmlControls.HtmlGenericControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlHostProperties_Div() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        
        ' Builds the outer div that wraps the properties fieldset and the edit link; it is the
        ' element the dock's content template places between its two literals.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' Assigning the field before the children are built means HostProperties_Div already
        ' points at this div while HostsFieldSet and EditHostButton are being created.
        Me.HostProperties_Div = __ctrl
        
        ' This div is created inside the RadDock content template (__BuildControl__control171), so
        ' TemplateControl is set to the page explicitly; then template-relative lookups such as
        ' "~/" URLs and skins resolve against this page.
        __ctrl.TemplateControl = Me
        __ctrl.ID = "HostProperties_Div"
        ' word-break: break-all lets long unbroken values, such as a long host name or permalink,
        ' wrap at any character instead of stretching the dock sideways.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "word-break: break-all;")
        
        Dim __parser As System.Web.UI.IParserAccessor
        __parser = __ctrl
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        ' The children go in this order: the leading literal, the fieldset of properties, the
        ' literal that opens the margin div, the edit link, and the literal that closes that div;
        ' the last three must stay together for the div to balance.
        __ctrl1 = Me.__BuildControl__control173
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        ' Calling __BuildControlHostsFieldSet here is the only place in this document that creates
        ' the fieldset, so it lives only inside the dock's template content.
        __ctrl2 = Me.__BuildControlHostsFieldSet
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control209
        __parser.AddParsedSubObject(__ctrl3)
        
        Dim __ctrl4 As Global.System.Web.UI.WebControls.LinkButton
        __ctrl4 = Me.__BuildControlEditHostButton
        __parser.AddParsedSubObject(__ctrl4)
        
        Dim __ctrl5 As System.Web.UI.LiteralControl
        __ctrl5 = Me.__BuildControl__control211
        __parser.AddParsedSubObject(__ctrl5)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44235, 18148, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control212() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control212() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' This literal is only a line break plus indentation; it sets TemplateControl because it
        ' is created inside the dock's content template, like HostProperties_Div.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        ")
        __ctrl.TemplateControl = Me
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 62383, 42, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control171() builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control171(ByVal __ctrl As Global.System.Web.UI.Control)
        
        ' This method is the BuildTemplateMethod behind the dock's ContentTemplate, so it runs
        ' when the RadDock instantiates its template, not when the dock itself is built. It
        ' receives the template container and fills it.
        Dim __parser As System.Web.UI.IParserAccessor
        ' The container is filled through IParserAccessor, so the three children render in the
        ' order added: a literal, the properties div, then a trailing literal.
        __parser = __ctrl
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control172
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        ' Each time the template is instantiated, this call builds a new div, fieldset and edit
        ' button, and overwrites HostProperties_Div, HostsFieldSet and EditHostButton with the
        ' newest instances.
        __ctrl2 = Me.__BuildControlHostProperties_Div
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control212
        __parser.AddParsedSubObject(__ctrl3)
        
    End Sub
    
    '''<summary>
    '''__BuildControlHostPropertiessDock() builder method.
    '''</summary>
    '''<returns>A <see cref="global::Telerik.Web.UI.RadDock" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlHostPropertiessDock() As Global.Telerik.Web.UI.RadDock
        
        ' Builds the dock that holds the host properties panel; __BuildControl__control170 places
        ' it in Zone2.
        Dim __ctrl As Global.Telerik.Web.UI.RadDock
        __ctrl = New Global.Telerik.Web.UI.RadDock
        ' The field is set before the template and the other properties, so HostPropertiessDock is
        ' valid as soon as this method returns, even though the template content may not exist
        ' yet.
        Me.HostPropertiessDock = __ctrl
        
        ' The skin is applied before the explicit settings below, so Width, DockMode, CssClass and
        ' the rest win over any skin values.
        __ctrl.ApplyStyleSheetSkin(Me)
        ' CompiledTemplateBuilder wraps __BuildControl__control171 as an ITemplate; the dock calls
        ' it when it instantiates its content, which is why the properties div is not built
        ' directly in this method.
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control171))
        __ctrl.ID = "HostPropertiessDock"
        ' Unit(100, Percentage) renders as width: 100%, so the dock fills the zone horizontally.
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100, Global.System.Web.UI.WebControls.UnitType.Percentage)
        ' DockMode Docked, no DockHandle and no DefaultCommands render the dock without a drag
        ' handle or title-bar command buttons, so a user cannot move, close or collapse it through
        ' the dock's own UI.
        __ctrl.DockMode = Global.Telerik.Web.UI.DockMode.Docked
        __ctrl.DockHandle = Global.Telerik.Web.UI.DockHandle.None
        __ctrl.DefaultCommands = Global.Telerik.Web.UI.Dock.DefaultCommands.None
        ' AllowedZones lists four zone IDs; Zone2, built below, is one of them and is the zone
        ' that actually receives this dock.
        __ctrl.AllowedZones = New String() {"Zone1", "Zone2", "Zone3", "Zone4"}
        __ctrl.CssClass = "rdDisabled"
        ' An inline zero border is set through the raw attribute, alongside the "rdDisabled" CSS
        ' class, so the dock renders without a visible border.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "border: 0px;")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43919, 18580, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control170() builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control170(ByVal __ctrl As Global.System.Web.UI.ControlCollection)
        
        ' This method receives the zone's ControlCollection rather than the zone itself, so it
        ' adds the dock with Controls.Add instead of going through IParserAccessor.
        Dim __ctrl1 As Global.Telerik.Web.UI.RadDock
        __ctrl1 = Me.__BuildControlHostPropertiessDock
        __ctrl.Add(__ctrl1)
        
    End Sub
    
    '''<summary>
    '''__BuildControlZone2() builder method.
    '''</summary>
    '''<returns>A <see cref="global::Telerik.Web.UI.RadDockZone" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlZone2() As Global.Telerik.Web.UI.RadDockZone
        
        ' Builds the dock zone that holds the host properties dock; the zone is filled at the end
        ' of this method, after all of its own properties are set.
        Dim __ctrl As Global.Telerik.Web.UI.RadDockZone
        __ctrl = New Global.Telerik.Web.UI.RadDockZone
        ' Zone2 is stored on the page so page code can reach this zone; its ID matches the "Zone2"
        ' entry in the dock's AllowedZones.
        Me.Zone2 = __ctrl
        
        ' The skin is applied before the explicit Orientation and BorderStyle, so those
        ' assignments take precedence over skin values.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Zone2"
        ' A vertical orientation stacks docked items top to bottom within the zone.
        __ctrl.Orientation = System.Web.UI.WebControls.Orientation.Vertical
        ' EnableAnimation goes in through IAttributeAccessor as the string "true", so it is
        ' handled as a markup attribute on the zone instead of through a typed property
        ' assignment.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("EnableAnimation", "true")
        __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        ' The !important z-index of 30 keeps this zone above elements with lower stacking values;
        ' the grid menu further down sets z-index 10.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "z-index: 30 !important;")
        ' The dock is added last, after the zone is configured, through
        ' __BuildControl__control170, which builds HostPropertiessDock and adds it to
        ' Zone2.Controls.
        Me.__BuildControl__control170(__ctrl.Controls)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43641, 18914, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control213() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control213() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' The content is two CR LF breaks, each followed by indentation, with no markup; it
        ' affects only the whitespace in the rendered HTML.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                " & ChrW(13) & ChrW(10) & "                                ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 62555, 68, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control216() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control216() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' This literal sets TemplateControl to the page, as the other literals created inside
        ' template content in this document do.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            ")
        __ctrl.TemplateControl = Me
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63190, 46, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control217() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control217() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' Opens two nested divs: an outer title bar 32px high and an inner header 27px high with
        ' 5px top padding, which together give 32px. Both are closed by the two </div> tags in
        ' __BuildControl__control218, so Image1 and that literal must follow this one for the
        ' header markup to balance.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "                                                <div class=""homePageTit" & _ 
                "le"" style=""height: 32px;"">" & ChrW(13) & ChrW(10) & "                                                    <div class=""HomePa" & _ 
                "geHeader"" style=""height: 27px !important; padding-top: 5px;"">" & ChrW(13) & ChrW(10) & "                            " & _ 
                "                            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63310, 292, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControlImage1() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.WebControls.Image" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlImage1() As Global.System.Web.UI.WebControls.Image
        
        ' Builds the small icon shown before the "External Links" heading text.
        Dim __ctrl As Global.System.Web.UI.WebControls.Image
        __ctrl = New Global.System.Web.UI.WebControls.Image
        ' The field is set right after construction, so Image1 refers to the rendered instance.
        Me.Image1 = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Image1"
        ' The "~/" prefix is resolved against the application root when the image renders, so the
        ' icon path does not depend on the folder of the current page.
        __ctrl.ImageUrl = "~/images/black-internet-16.png"
        ' Baseline alignment lines the bottom of the 16-pixel icon up with the text baseline of
        ' the heading that follows.
        __ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.Baseline
        ' The attribute key is "Style" with a capital S; HTML attribute names are
        ' case-insensitive, so the browser still applies the 3px left padding.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding-left: 3px;")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63602, 131, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control218() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control218() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' &nbsp; inserts a non-breaking space between the icon and the heading text, and the two
        ' </div> tags close the header divs opened in __BuildControl__control217.
        __ctrl = New Global.System.Web.UI.LiteralControl("&nbsp;External Links" & ChrW(13) & ChrW(10) & "                                                    </div>" & _ 
                ChrW(13) & ChrW(10) & "                                                </div>" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "                        " & _ 
                "                        ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63733, 188, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control219() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control219() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' Only a line break and indentation; it changes the HTML source layout, not what the page
        ' shows.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                                    ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63982, 54, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control224() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control224() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' This literal is the first child the grid's item template adds to each Actions cell,
        ' ahead of the RadMenu; it sets TemplateControl because it is created inside template
        ' content.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                                                    ")
        __ctrl.TemplateControl = Me
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64848, 70, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control229() builder method.
    '''</summary>
    '''<returns>A <see cref="global::Telerik.Web.UI.RadMenuItem" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control229() As Global.Telerik.Web.UI.RadMenuItem
        
        ' Builds the "Delete" entry in the row actions dropdown. Neither this item nor its sibling
        ' sets Value, so on the server they differ only by Text and ImageUrl, while the root
        ' item's Value is "RootMenu".
        Dim __ctrl As Global.Telerik.Web.UI.RadMenuItem
        __ctrl = New Global.Telerik.Web.UI.RadMenuItem
        
        __ctrl.ApplyStyleSheetSkin(Me)
        ' FocusedCssClass "BaseColor" is the CSS class the item carries while it has keyboard
        ' focus.
        __ctrl.FocusedCssClass = "BaseColor"
        __ctrl.Text = "Delete"
        __ctrl.ImageUrl = "~/images/black-delete-16.png"
        ' A pointer cursor makes the item look clickable when the mouse is over it.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65942, 130, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control230() builder method.
    '''</summary>
    '''<returns>A <see cref="global::Telerik.Web.UI.RadMenuItem" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control230() As Global.Telerik.Web.UI.RadMenuItem
        
        ' Builds the "Edit Properties" entry, the second child of the root action item, laid out
        ' the same way as the Delete item.
        Dim __ctrl As Global.Telerik.Web.UI.RadMenuItem
        __ctrl = New Global.Telerik.Web.UI.RadMenuItem
        
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.FocusedCssClass = "BaseColor"
        __ctrl.Text = "Edit Properties"
        __ctrl.ImageUrl = "~/images/black-edit-16.png"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66158, 137, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control228() builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control228(ByVal __ctrl As Global.Telerik.Web.UI.RadMenuItemCollection)
        
        ' The children go in the order Delete, then Edit Properties, and the dropdown lists them
        ' top to bottom in that order.
        Dim __ctrl1 As Global.Telerik.Web.UI.RadMenuItem
        __ctrl1 = Me.__BuildControl__control229
        __ctrl.Add(__ctrl1)
        
        Dim __ctrl2 As Global.Telerik.Web.UI.RadMenuItem
        __ctrl2 = Me.__BuildControl__control230
        __ctrl.Add(__ctrl2)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control227() builder method.
    '''</summary>
    '''<returns>A <see cref="global::Telerik.Web.UI.RadMenuItem" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control227() As Global.Telerik.Web.UI.RadMenuItem
        
        ' Builds the single root item of the row actions menu: an icon-only item whose child group
        ' holds the Delete and Edit Properties items.
        Dim __ctrl As Global.Telerik.Web.UI.RadMenuItem
        __ctrl = New Global.Telerik.Web.UI.RadMenuItem
        
        __ctrl.ApplyStyleSheetSkin(Me)
        ' These GroupSettings offsets move the opened dropdown 2px down and 1px right of its
        ' default position under the root icon.
        __ctrl.GroupSettings.OffsetY = 2
        __ctrl.GroupSettings.OffsetX = 1
        ' With PostBack false, clicking the root item only opens its group and does not send a
        ' server round trip; the child items do not set PostBack, so they keep the menu's default
        ' behavior.
        __ctrl.PostBack = false
        ' The negative top margin and fixed height of 18px help the 16-pixel action icon line up
        ' with the rest of the grid row.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "height: 18px; margin-top: -2px; cursor: pointer;")
        __ctrl.ImageUrl = "~/images/action3.png"
        __ctrl.HoveredImageUrl = "~/images/action3_hover.png"
        ' Three image URLs cover the idle, hovered and expanded states, so the icon changes as the
        ' user points at it and opens it.
        __ctrl.ExpandedImageUrl = "~/images/action3_expanded.png"
        ' "RootMenu" is the only Value set on any item in this menu, so code that checks Value can
        ' tell the root apart from the two child items.
        __ctrl.Value = "RootMenu"
        ' Children are added after the root's own properties are set, through
        ' __BuildControl__control228.
        Me.__BuildControl__control228(__ctrl.Items)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65477, 1092, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control226() builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control226(ByVal __ctrl As Global.Telerik.Web.UI.RadMenuItemCollection)
        
        ' The menu's item collection gets exactly one top-level entry, the root action item.
        Dim __ctrl1 As Global.Telerik.Web.UI.RadMenuItem
        __ctrl1 = Me.__BuildControl__control227
        __ctrl.Add(__ctrl1)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control225() builder method.
    '''</summary>
    '''<returns>A <see cref="global::Telerik.Web.UI.RadMenu" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control225() As Global.Telerik.Web.UI.RadMenu
        
        ' Builds the per-row actions menu. It is created each time the Actions column's item
        ' template is instantiated, which happens once per grid data row, so every row gets its
        ' own RadMenu.
        Dim __ctrl As Global.Telerik.Web.UI.RadMenu
        __ctrl = New Global.Telerik.Web.UI.RadMenu
        
        ' TemplateControl is set to the page because the menu is created inside the grid column's
        ' item template; the "~/images" URLs on its items then resolve against this page.
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        ' Every row's menu gets the fixed ID "RadMenu2", and the menu is never stored in a page
        ' field; server code reaches a specific row's menu through the row or the event arguments,
        ' not through a page member.
        __ctrl.ID = "RadMenu2"
        ' The skin is applied before Skin is set to "Metro"; the explicit colors and style
        ' assigned after it override skin values for the same properties.
        __ctrl.Skin = "Metro"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding-left: 15px; z-index: 10;")
        ' OnClientItemClicking names a client-side JavaScript function, onGridMenuClicked, that
        ' the menu calls in the browser when an item is about to be clicked, before any server
        ' postback.
        __ctrl.OnClientItemClicking = "onGridMenuClicked"
        __ctrl.BorderColor = System.Drawing.Color.Transparent
        __ctrl.BackColor = System.Drawing.Color.Transparent
        ' Transparent border, background and text colors let the menu bar disappear into the grid
        ' cell, so only the item icons show.
        __ctrl.ForeColor = System.Drawing.Color.Transparent
        ' ClickToOpen true means the dropdown opens on click instead of on hover; this pairs with
        ' the root item's PostBack false, so the first click only opens the group.
        __ctrl.ClickToOpen = true
        __ctrl.ExpandAnimation.Duration = 1
        ' Both animation durations are 1 millisecond, so expanding and collapsing the dropdown
        ' look instantaneous.
        __ctrl.CollapseAnimation.Duration = 1
        ' Items are built after all menu-level settings, through __BuildControl__control226, which
        ' adds the single root item.
        Me.__BuildControl__control226(__ctrl.Items)
        
        ' Each row's menu instance gets its own handler subscription, but all of them route to the
        ' same page method, RadMenu2_ItemClick, which runs on postback when a posting item is
        ' clicked.
        AddHandler __ctrl.ItemClick, New Telerik.Web.UI.RadMenuEventHandler(AddressOf Me.RadMenu2_ItemClick)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64918, 1821, false})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control231() builder method.
    '''</summary>
    '''<returns>A <see cref="global::System.Web.UI.LiteralControl" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control231() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        ' A trailing line break and indentation after the menu; TemplateControl is set because,
        ' like the other template literals, it is created inside template content.
        __ctrl = New Global.System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                                                ")
        __ctrl.TemplateControl = Me
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66739, 66, true})
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control223() builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control223(ByVal __ctrl As Global.System.Web.UI.Control)
        
        ' This method is the BuildTemplateMethod for the Actions column's ItemTemplate. It fills
        ' each cell container with a leading literal, the row's RadMenu and a trailing literal, in
        ' that order.
        Dim __parser As System.Web.UI.IParserAccessor
        __parser = __ctrl
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control224
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl2 As Global.Telerik.Web.UI.RadMenu
        ' Each call builds a fresh menu through __BuildControl__control225, so menus are never
        ' shared between rows.
        __ctrl2 = Me.__BuildControl__control225
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control231
        __parser.AddParsedSubObject(__ctrl3)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control222() builder method.
    '''</summary>
    '''<returns>A <see cref="global::Telerik.Web.UI.GridTemplateColumn" />.</returns>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control222() As Global.Telerik.Web.UI.GridTemplateColumn
        
        ' Builds the grid's Actions column; it holds no data field of its own and renders the
        ' per-row action menu through its item template.
        Dim __ctrl As Global.Telerik.Web.UI.GridTemplateColumn
        __ctrl = New Global.Telerik.Web.UI.GridTemplateColumn
        
        ' CompiledBindableTemplateBuilder is given Nothing as its extract-values method, so the
        ' template renders controls but no two-way bound values are read back from them.
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control223), Nothing)
        ' UniqueName "ActionsColumn" is the key the grid uses to identify this column, for example
        ' when code looks a column up by name.
        __ctrl.UniqueName = "ActionsColumn"
        __ctrl.HeaderText = "Actions"
        ' AllowFiltering false keeps this column out of the grid's filter row, since it holds a
        ' menu rather than data values.
        __ctrl.AllowFiltering = false
        ' The header text is centered while the cell content is left-aligned, so each row's menu
        ' icon sits at the left edge of the cell under a centered "Actions" heading.
        __ctrl.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.HeaderStyle.Width = New Global.System.Web.UI.WebControls.Unit(60, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' Header and item cells both get the same 60-pixel width, so the column stays narrow and
        ' the header lines up with the cells below it.
        __ctrl.ItemStyle.Width = New Global.System.Web.UI.WebControls.Unit(60, Global.System.Web.UI.WebControls.UnitType.Pixel)
        
        Return __ctrl
        
    End Function
    
End Class
End Namespace
