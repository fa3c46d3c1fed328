Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace ASP

    ' The External Links section: ExternalLinksPanel with RadGrid2, the Add Link button and the
    ' grid layout actions list. ExternalLinks_Div (in ExternalLinksDockAndControlTree) adds them
    ' in this order: ExternalLinksPanel, literal 249, AddLinkButton, literal 251, GridActions2
    ' (literal 252, GridActionsComboBox2, literal 262). The numbering follows the Documents
    ' section, whose builders 107..165 have the same shape: 219 opens the panel, 220 is RadGrid2's
    ' table view, 221 its columns, 222..231 the Actions column with RadMenu2 (in
    ' HostPropertiesDockAndLinksActionsColumn), 232..240 the LinkID, URL and Description columns,
    ' 241..246 the grid's settings, 248 closes the panel, 250 is the button's text and 253..261
    ' the combo box items.
    Partial Public Class hosts_host_aspx
        Inherits Global.hosts_host

        ' ---- LinkID column (hidden) -----------------------------------------------------------

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control234() As DataBoundLiteralControl
            ' Built with room for one static and one bound string; only bound slot 0 is filled, so
            ' each cell renders just the row's LinkID text.
            Dim literal As New DataBoundLiteralControl(1, 1)
            literal.TemplateControl = Me
            ' The handler runs once per row, when RadGrid2 data-binds the item holding this
            ' template instance, so the text always comes from that row's data item.
            AddHandler literal.DataBinding, AddressOf __DataBind__control234
            ' Hands the literal and these values to the page inspector trace; nothing else in this
            ' file reads them.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 67232, 19, False})
            Return literal
        End Function

        ''' <summary>
        ''' One handler serves every row's LinkID literal; sender is the literal whose DataBinding
        ''' event fired, and the row is reached through its binding container.
        ''' </summary>
        Public Sub __DataBind__control234(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As GridItem = CType(target.BindingContainer, GridItem)
            ' Me.Eval reads LinkID from the data item being bound, which during this event is the
            ' row's item. Convert.ToString turns a DBNull into an empty string, and an ID of 1234
            ' comes out as "1234" because integers get no group separators.
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("LinkID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control233(ByVal __ctrl As Control)
            ' The column's item template calls this once for each row it instantiates, with that
            ' row's cell as __ctrl, so every row gets its own literal and its own DataBinding
            ' handler.
            Dim literal As DataBoundLiteralControl = __BuildControl__control234()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control232() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            ' The Nothing passed as the extract method means the template gives no values back for
            ' two-way binding; it only displays.
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control233), Nothing)
            ' Declaring the field an Integer lets the grid treat LinkID as a number when it builds
            ' filter expressions for this column.
            column.DataType = GetType(Integer)
            ' UniqueName is the key by which code looks up this column or a row's cell, for
            ' example item("LinkID"); DataField and SortExpression name the same field in the row
            ' data.
            column.UniqueName = "LinkID"
            column.DataField = "LinkID"
            column.SortExpression = "LinkID"
            column.HeaderText = "LinkID"
            ' These pixel widths only take effect if the column is made visible again.
            column.HeaderStyle.Width = New Unit(90.0, UnitType.Pixel)
            column.ItemStyle.Width = New Unit(90.0, UnitType.Pixel)
            column.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            column.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            ' Hidden: rows are identified by DataKeyNames, not by this column.
            column.Visible = False
            Return column
        End Function

        ' ---- URL column ------------------------------------------------------------------------

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control237() As DataBoundLiteralControl
            ' Three static strings and two bound ones, interleaved static 0, bound 0, static 1,
            ' bound 1, static 2: the anchor's href gets the script-encoded URL, its text the
            ' HTML-encoded URL.
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            ' Static string 0 opens the anchor and a single-quoted JavaScript string argument, so
            ' bound string 0, which follows it, must not contain an unescaped quote, backslash or
            ' line break.
            literal.SetStaticString(0, vbCrLf & "                                                                    <a href=""javascript: MM_openBrWindow('")
            ' Closes the argument, the call and the href. In the onmouseover attribute '' is an
            ' empty JavaScript string, so hovering clears the browser status text instead of
            ' showing the javascript: href. Bound string 1, the link text, comes next.
            literal.SetStaticString(1, "');"" class=""GridHyperlink"" onmouseover=""status=''; return true;"">" & vbCrLf & "                                                                        ")
            ' Closes the anchor after the link text; the trailing whitespace only keeps the
            ' rendered markup indented.
            literal.SetStaticString(2, "</a>" & vbCrLf & "                                                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control237
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 67722, 496, False})
            Return literal
        End Function

        Public Sub __DataBind__control237(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As GridItem = CType(target.BindingContainer, GridItem)
            ' VB has no escapes in strings: "\u0025" is the six characters \u0025, which the
            ' JavaScript string literal in the href reads as "%". So a % in the URL is not taken
            ' for a URL escape when the javascript: href is followed.
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.JavaScriptStringEncode(Convert.ToString(Me.Eval("URL"))).Replace("%", "\u0025"), CultureInfo.CurrentCulture))
            ' IIf evaluates every argument; an empty URL renders as a non-breaking space.
            target.SetDataBoundString(1, Convert.ToString(IIf(CObj(HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "URL").ToString())) Is DBNull.Value Or HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "URL").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Me.Eval("URL"))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control236(ByVal __ctrl As Control)
            ' Same per-row pattern as the LinkID column: each row's cell receives a new literal
            ' from __BuildControl__control237.
            Dim literal As DataBoundLiteralControl = __BuildControl__control237()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control235() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            ' The item template renders the anchor built in __BuildControl__control237. DataField
            ' and SortExpression still name URL, so sorting and filtering work on the raw field
            ' rather than on the rendered markup.
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control236), Nothing)
            column.UniqueName = "URL"
            column.SortExpression = "URL"
            column.HeaderText = "URL"
            column.DataField = "URL"
            column.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            column.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            ' With AutoPostBackOnFilter, typing in the column's filter box and pressing Enter or
            ' leaving the box posts back and applies the filter at once, without opening the
            ' filter menu.
            column.AutoPostBackOnFilter = True
            ' Contains is the function used for that filter, so entering "docs" keeps every row
            ' whose URL has "docs" anywhere in it.
            column.CurrentFilterFunction = GridKnownFunction.Contains
            Return column
        End Function

        ' ---- Description column ----------------------------------------------------------------

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control240() As DataBoundLiteralControl
            ' Two static strings wrap one bound slot: indenting whitespace, then the description,
            ' then more whitespace.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                    ")
            literal.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control240
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 68598, 247, False})
            Return literal
        End Function

        ''' <summary>
        ''' The empty test reads the field from container.DataItem and the text from Me.Eval; both
        ''' refer to the row being bound. The text is HTML-encoded, so a description such as
        ''' "&lt;b&gt;new&lt;/b&gt;" shows its tags as plain text rather than turning bold.
        ''' </summary>
        Public Sub __DataBind__control240(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As GridItem = CType(target.BindingContainer, GridItem)
            ' An empty description renders as a non-breaking space so the cell keeps its height.
            target.SetDataBoundString(0, Convert.ToString(IIf(HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "Description").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Me.Eval("Description").ToString())), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control239(ByVal __ctrl As Control)
            ' Each row's Description cell gets its own literal and DataBinding handler here.
            Dim literal As DataBoundLiteralControl = __BuildControl__control240()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control238() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control239), Nothing)
            column.UniqueName = "Description"
            column.DataField = "Description"
            column.SortExpression = "Description"
            column.HeaderText = "Description"
            ' A String data type makes the Contains filter below compare the description as text.
            column.DataType = GetType(String)
            column.AutoPostBackOnFilter = True
            ' As in the URL column, a typed filter value applies on Enter or blur and matches
            ' anywhere in the description.
            column.CurrentFilterFunction = GridKnownFunction.Contains
            Return column
        End Function

        ' ---- RadGrid2 ----------------------------------------------------------------------------

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control221(ByVal __ctrl As GridColumnCollection)
            ' The Actions column with RadMenu2 (built in HostPropertiesDockAndLinksActionsColumn)
            ' comes first, as the Actions column does in RadGrid1.
            Dim actionsColumn As GridTemplateColumn = __BuildControl__control222()
            ' The order of these Add calls is the left-to-right order of the columns: Actions,
            ' hidden LinkID, URL, then Description.
            __ctrl.Add(actionsColumn)
            Dim linkIdColumn As GridTemplateColumn = __BuildControl__control232()
            __ctrl.Add(linkIdColumn)
            Dim urlColumn As GridTemplateColumn = __BuildControl__control235()
            __ctrl.Add(urlColumn)
            Dim descriptionColumn As GridTemplateColumn = __BuildControl__control238()
            __ctrl.Add(descriptionColumn)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control220(ByVal __ctrl As GridTableView)
            ' Each row keeps its LinkID and Description as data keys on the server, readable
            ' through DataKeyValues after a postback. The client key names expose the same two
            ' values to client script through the row's getDataKeyValue.
            __ctrl.DataKeyNames = New String() {"LinkID", "Description"}
            __ctrl.ClientDataKeyNames = New String() {"LinkID", "Description"}
            ' NextPrev shows only previous and next page buttons, with no page numbers.
            __ctrl.PagerStyle.Mode = GridPagerMode.NextPrev
            ' The columns go into the master table view after its keys and pager are set; the key
            ' names refer to the LinkID and Description data fields, not to column unique names.
            __BuildControl__control221(__ctrl.Columns)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadGrid2() As RadGrid
            Dim grid As New RadGrid()
            ' The field is set first, so the code-behind's Handles RadGrid2.* handlers are wired
            ' to this instance before any property below is set.
            RadGrid2 = grid
            ' ApplyStyleSheetSkin applies the page's style sheet theme skin, if any, before the
            ' explicit settings that follow, so those settings win over the skin. The panel, the
            ' button, the combo box and each of its items make the same call first.
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "RadGrid2"
            grid.AllowPaging = True
            grid.AllowSorting = True
            ' Metro is the same Telerik skin given to GridActionsComboBox2, so the two controls
            ' look alike.
            grid.Skin = "Metro"
            grid.AutoGenerateColumns = False
            ' AllowColumnResize is handed to the grid as a string attribute through
            ' IAttributeAccessor, not through a typed property.
            CType(grid, IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
            ' Ten rows per page is the starting page size; it matches the "Reset to 10 Records"
            ' item of GridActionsComboBox2.
            grid.PageSize = 10
            grid.ShowStatusBar = True
            ' With LINQ expressions off, the grid writes its FilterExpression in DataTable and
            ' DataView syntax, such as ([URL] LIKE '%docs%'). That matters to any code that
            ' applies the expression to the data itself.
            grid.EnableLinqExpressions = False
            ' The master table view gets its data keys, pager mode and columns before the settings
            ' shared with RadGrid1 are applied.
            __BuildControl__control220(grid.MasterTableView)
            ' Its grouping, client and filter menu settings are RadGrid1's, built by the same builders.
            __BuildControl__control144(grid.GroupingSettings)
            __BuildControl__control145(grid.ClientSettings)
            __BuildControl__control148(grid.FilterMenu)
            Me.__PageInspector_SetTraceData(New Object() {grid, Nothing, 64036, 6711, False})
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control248() As LiteralControl
            ' Trails RadGrid2 inside the panel; it holds only whitespace that keeps the markup's
            ' layout.
            Dim literal As New LiteralControl(vbCrLf & "                                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 70747, 50, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlExternalLinksPanel() As RadAjaxPanel
            Dim panel As New RadAjaxPanel()
            ' As with RadGrid2, the field is assigned before any property is set, so the page's
            ' ExternalLinksPanel field refers to this instance from the start.
            ExternalLinksPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "ExternalLinksPanel"
            Dim leadingLiteral As LiteralControl = __BuildControl__control219()
            Dim grid As RadGrid
            Dim trailingLiteral As LiteralControl
            Dim parser As IParserAccessor = panel
            ' AddParsedSubObject appends each child to the panel's Controls in the order called,
            ' so the panel renders literal 219, then RadGrid2, then literal 248.
            parser.AddParsedSubObject(leadingLiteral)
            grid = __BuildControlRadGrid2()
            parser.AddParsedSubObject(grid)
            trailingLiteral = __BuildControl__control248()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 63921, 6899, False})
            Return panel
        End Function

        ' ---- Add Link button -------------------------------------------------------------------

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control249() As LiteralControl
            ' Opens the div that literal 263 (in ExternalLinksDockAndControlTree) closes; it holds
            ' the Add Link button and the grid layout actions.
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "                                                <div style=""margin-top: 8px; margin-bottom: 10px;"">" & vbCrLf & "                                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 70820, 157, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control250() As LiteralControl
            Dim literal As New LiteralControl("Add Link")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 71122, 8, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAddLinkButton() As LinkButton
            Dim button As New LinkButton()
            ' Assigned first so the page's AddLinkButton field refers to this instance before its
            ' properties are set.
            AddLinkButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "AddLinkButton"
            button.CssClass = "stLink"
            ' With validation off, clicking never runs page validators; together with the client
            ' handler below, the button does not post back at all.
            button.CausesValidation = False
            ' Returning false keeps the link from posting back; the client function opens the
            ' add-link page.
            button.OnClientClick = "AddNewExternalLink(); return false;"
            Dim literal As LiteralControl = __BuildControl__control250()
            Dim parser As IParserAccessor = button
            ' The "Add Link" literal becomes the button's content, so it renders as the link's
            ' text.
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 70977, 170, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control251() As LiteralControl
            ' The separator between the Add Link button and the inline GridActions2 div.
            Dim literal As New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "                                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 71147, 67, True})
            Return literal
        End Function

        ' ---- Grid layout actions ---------------------------------------------------------------

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control252() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 71276, 58, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control254() As RadComboBoxItem
            ' The prompt item has no Value, unlike the others; that and its italic text set it
            ' apart from the real actions.
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Grid Layout Actions..."
            item.Font.Italic = True
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 71635, 76, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control255() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Save Grid Layout"
            ' Save is the only non-numeric value among the actions, so a handler can tell saving
            ' apart from the page-size items by the value alone.
            item.Value = "Save"
            item.ImageUrl = "/images/black-save-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 71777, 101, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control256() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 10 Records"
            ' The reset items carry record counts as string values: "10", "20", "30", "40", "50",
            ' and "0" for all records.
            item.Value = "10"
            item.ImageUrl = "/images/black-bars-10-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 71944, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control257() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 20 Records"
            item.Value = "20"
            item.ImageUrl = "/images/black-bars-20-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 72115, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control258() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 30 Records"
            item.Value = "30"
            item.ImageUrl = "/images/black-bars-30-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 72286, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control259() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 40 Records"
            item.Value = "40"
            item.ImageUrl = "/images/black-bars-40-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 72457, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control260() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 50 Records"
            item.Value = "50"
            item.ImageUrl = "/images/black-bars-50-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 72628, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control261() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to All Records"
            ' "0" stands for all records, not a page size of zero.
            item.Value = "0"
            item.ImageUrl = "/images/black-bars-all-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 72799, 106, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control253(ByVal __ctrl As RadComboBoxItemCollection)
            ' Items appear in the drop-down in the order added, so the prompt sits at index 0 and
            ' the seven actions follow at indexes 1 through 7.
            __ctrl.Add(__BuildControl__control254())
            __ctrl.Add(__BuildControl__control255())
            __ctrl.Add(__BuildControl__control256())
            __ctrl.Add(__BuildControl__control257())
            __ctrl.Add(__BuildControl__control258())
            __ctrl.Add(__BuildControl__control259())
            __ctrl.Add(__BuildControl__control260())
            __ctrl.Add(__BuildControl__control261())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlGridActionsComboBox2() As RadComboBox
            Dim comboBox As New RadComboBox()
            GridActionsComboBox2 = comboBox
            comboBox.ApplyStyleSheetSkin(Me)
            comboBox.ID = "GridActionsComboBox2"
            comboBox.Skin = "Metro"
            comboBox.Width = New Unit(160.0, UnitType.Pixel)
            ' The client handler can cancel the change (the prompt item); an accepted change
            ' posts back at once and reaches GridActionsComboBox2_SelectedIndexChanged.
            comboBox.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
            ' AutoPostBack sends the new selection to the server as soon as the client handler
            ' lets the change through.
            comboBox.AutoPostBack = True
            ' __BuildControl__control253 adds the eight items straight into this combo box's Items
            ' collection.
            __BuildControl__control253(comboBox.Items)
            Me.__PageInspector_SetTraceData(New Object() {comboBox, Nothing, 71334, 1721, False})
            Return comboBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control262() As LiteralControl
            ' Whitespace after the combo box, before the div opened by literal 249 is closed.
            Dim literal As New LiteralControl(vbCrLf & "                                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 73055, 54, True})
            Return literal
        End Function

    End Class

End Namespace
