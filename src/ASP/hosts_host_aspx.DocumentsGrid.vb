' Builds the documents section of the host page: a RadGrid wrapped in a RadAjaxPanel, an Add
' Document link, and a drop-down of grid layout actions. __BuildControlDocumentsPanel creates the
' panel and calls __BuildControlRadGrid1. That method configures the grid and hands its master
' table, grouping, client and filter-menu settings to smaller builders, which in turn build the
' column list. Template columns render each cell through a DataBoundLiteralControl whose
' DataBinding handler writes the HTML-encoded field value for the current row. Builders with a
' control name store their control in the page field of that name before configuring it, and most
' register what they build with __PageInspector_SetTraceData.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace ASP

    Partial Public Class hosts_host_aspx
        Inherits Global.hosts_host

        ''' <summary>
        ''' Plain date column bound to Modified. It uses DataType DateTime, so sorting and filtering
        ''' compare dates, not text. The 100 px filter box fits inside the 160 px cell and header
        ''' widths set here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control137() As GridDateTimeColumn
            Dim column As New GridDateTimeColumn()
            column.DataField = "Modified"
            column.HeaderText = "Modified"
            column.SortExpression = "Modified"
            column.UniqueName = "Modified"
            column.DataType = GetType(DateTime)
            column.ItemStyle.Width = New Unit(160.0, UnitType.Pixel)
            column.HeaderStyle.Width = New Unit(160.0, UnitType.Pixel)
            column.FilterControlWidth = New Unit(100.0, UnitType.Pixel)
            column.AllowFiltering = True
            Return column
        End Function

        ''' <summary>
        ''' Creates the cell content for the Modified By template. The arguments (2, 1) give two
        ''' static strings and one data-bound slot, so rendering emits static 0, then the bound
        ''' value, then static 1.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control140() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                    ")
            literal.SetStaticString(1, "                                            " & vbCrLf & "                                                                ")
            ' The bound slot stays empty until this handler runs during the grid's row data
            ' binding.
            AddHandler literal.DataBinding, AddressOf __DataBind__control140
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 38147, 331, False})
            Return literal
        End Function

        ''' <summary>
        ''' Fills the Modified By cell for one row. BindingContainer is the GridItem because the
        ''' template is instantiated inside a grid row, and DataItem is only populated while that
        ''' row is being bound.
        ''' </summary>
        Public Sub __DataBind__control140(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As GridItem = CType(target.BindingContainer, GridItem)
            ' An empty ModifiedBy gives "&nbsp;", so the cell still renders with content; a DBNull
            ' field also ends up here, because its ToString is empty. Any other value is
            ' HTML-encoded, so "A<B" is written as "A&lt;B".
            target.SetDataBoundString(0, Convert.ToString(IIf(CObj(HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "ModifiedBy").ToString())) Is DBNull.Value Or HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "ModifiedBy").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Me.Eval("ModifiedBy"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template instantiation callback. The grid calls it once per row with that row's cell as
        ''' __ctrl, so each row gets its own literal and its own DataBinding handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control139(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control140()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Template column for ModifiedBy. The Nothing second argument means the template supplies
        ''' no method to extract values back from the cell. Sorting and filtering use the DataField,
        ''' not the rendered text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control138() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control139), Nothing)
            column.DataField = "ModifiedBy"
            column.UniqueName = "ModifiedBy"
            column.SortExpression = "ModifiedBy"
            column.HeaderText = "Modified By"
            column.DataType = GetType(String)
            ' With AutoPostBackOnFilter, typing into the filter box posts back without opening the
            ' filter menu. The filter then uses the preset Contains function, so "ann" matches any
            ' value containing "ann".
            column.AutoPostBackOnFilter = True
            column.CurrentFilterFunction = GridKnownFunction.Contains
            Return column
        End Function

        ''' <summary>
        ''' Cell content for the File Size template. It has the same layout as the Modified By
        ''' literal: two static strings around one bound slot.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control143() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                    ")
            literal.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control143
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 39080, 233, False})
            Return literal
        End Function

        ''' <summary>
        ''' Writes the FileSize value for the row being bound, found through the GridItem that
        ''' contains the literal.
        ''' </summary>
        Public Sub __DataBind__control143(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As GridItem = CType(target.BindingContainer, GridItem)
            ' FileSize is handled as text. An empty result becomes "&nbsp;", and any other value
            ' is HTML-encoded. Because the column's DataType is String, Contains filtering matches
            ' on the text form, not on numeric size.
            target.SetDataBoundString(0, Convert.ToString(IIf(HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "FileSize").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Me.Eval("FileSize").ToString())), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Per-row template callback that adds a fresh File Size literal to the cell passed in.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control142(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control143()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Template column for FileSize, configured the same way as the Modified By column,
        ''' including case-insensitive Contains filtering set at grid level.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control141() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control142), Nothing)
            column.DataField = "FileSize"
            column.UniqueName = "FileSize"
            column.SortExpression = "FileSize"
            column.HeaderText = "File Size"
            column.DataType = GetType(String)
            column.AutoPostBackOnFilter = True
            column.CurrentFilterFunction = GridKnownFunction.Contains
            Return column
        End Function

        ''' <summary>
        ''' Fills the master table's columns. The grid shows columns in the order they are added
        ''' here, and client-side reordering starts from this order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control109(ByVal __ctrl As GridColumnCollection)
            Dim column1 As GridTemplateColumn = __BuildControl__control110()
            __ctrl.Add(column1)
            Dim column2 As GridTemplateColumn = __BuildControl__control122()
            __ctrl.Add(column2)
            Dim column3 As GridTemplateColumn = __BuildControl__control126()
            __ctrl.Add(column3)
            Dim column4 As GridTemplateColumn = __BuildControl__control134()
            __ctrl.Add(column4)
            Dim modifiedColumn As GridDateTimeColumn = __BuildControl__control137()
            __ctrl.Add(modifiedColumn)
            Dim modifiedByColumn As GridTemplateColumn = __BuildControl__control138()
            __ctrl.Add(modifiedByColumn)
            Dim fileSizeColumn As GridTemplateColumn = __BuildControl__control141()
            __ctrl.Add(fileSizeColumn)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control108(ByVal __ctrl As GridTableView)
            ' These three fields become each row's DataKeyValues on the server. ClientDataKeyNames
            ' also exposes them to client script for the same row, so the two lists are kept
            ' identical.
            __ctrl.DataKeyNames = New String() {"DocumentID", "DocumentName", "HostID"}
            __ctrl.ClientDataKeyNames = New String() {"DocumentID", "DocumentName", "HostID"}
            ' NextPrev shows only previous and next arrows, with no page-number buttons.
            __ctrl.PagerStyle.Mode = GridPagerMode.NextPrev
            __BuildControl__control109(__ctrl.Columns)
        End Sub

        ''' <summary>
        ''' CaseSensitive False makes text comparisons made by the grid's filtering and grouping
        ''' ignore letter case.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control144(ByVal __ctrl As GridGroupingSettings)
            __ctrl.CaseSensitive = False
        End Sub

        ''' <summary>
        ''' Rows cannot be selected by clicking, so no selection state is kept for them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control146(ByVal __ctrl As GridSelecting)
            __ctrl.AllowRowSelect = False
        End Sub

        ''' <summary>
        ''' Columns can be resized by dragging, and AllowResizeToFit lets a column be sized to its
        ''' content. ResizeGridOnColumnResize False keeps the grid's total width fixed, so widening
        ''' one column narrows the space left for the others. With real-time resize off, the new
        ''' width applies only when the drag ends.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control147(ByVal __ctrl As GridResizing)
            __ctrl.AllowResizeToFit = True
            __ctrl.AllowColumnResize = True
            __ctrl.AllowRowResize = False
            __ctrl.ResizeGridOnColumnResize = False
            __ctrl.ClipCellContentOnResize = False
            __ctrl.EnableRealTimeResize = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control145(ByVal __ctrl As GridClientSettings)
            ' Columns can be dragged to a new position. Because ReorderColumnsOnClient is False,
            ' each drop triggers a server round trip. The Reorder method shifts the other columns
            ' along instead of swapping the two columns.
            __ctrl.AllowColumnsReorder = True
            __ctrl.ReorderColumnsOnClient = False
            __ctrl.ColumnsReorderMethod = GridClientSettings.GridColumnsReorderMethod.Reorder
            __ctrl.EnableRowHoverStyle = True
            __BuildControl__control146(__ctrl.Selecting)
            __BuildControl__control147(__ctrl.Resizing)
        End Sub

        ''' <summary>
        ''' The filter menu closes with an OutQuint easing over 200 milliseconds.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control149(ByVal __ctrl As AnimationSettings)
            __ctrl.Type = AnimationType.OutQuint
            __ctrl.Duration = 200
        End Sub

        ''' <summary>
        ''' Gives the filter menu the same Metro skin as the grid, so the popup matches the grid's
        ''' look.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control148(ByVal __ctrl As GridFilterMenu)
            __ctrl.Skin = "Metro"
            __ctrl.EnableTheming = True
            __BuildControl__control149(__ctrl.CollapseAnimation)
        End Sub

        ''' <summary>
        ''' Assigns RadGrid1 first so page code can reach the grid. ApplyStyleSheetSkin runs before
        ''' the explicit settings, so values set below override any stylesheet skin of the page
        ''' theme.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadGrid1() As RadGrid
            Dim grid As New RadGrid()
            RadGrid1 = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "RadGrid1"
            grid.AllowPaging = True
            grid.AllowSorting = True
            grid.Skin = "Metro"
            grid.AutoGenerateColumns = False
            ' This value is written as a plain HTML attribute, not as a grid property. Column
            ' resizing is switched on through ClientSettings.Resizing.
            CType(grid, IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
            ' Ten rows per page on first load; the layout combo below offers other sizes.
            grid.PageSize = 10
            grid.ShowStatusBar = True
            ' With LINQ expressions off, the grid builds its filter expressions as string
            ' expressions, not LINQ expressions.
            grid.EnableLinqExpressions = False
            ' The master table must be configured here because it holds the columns and data keys;
            ' the grid-level settings above do not reach it.
            __BuildControl__control108(grid.MasterTableView)
            __BuildControl__control144(grid.GroupingSettings)
            __BuildControl__control145(grid.ClientSettings)
            __BuildControl__control148(grid.FilterMenu)
            Me.__PageInspector_SetTraceData(New Object() {grid, Nothing, 31269, 9472, False})
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control150() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                                    " & vbCrLf & "                                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 40741, 100, True})
            Return literal
        End Function

        ''' <summary>
        ''' Wraps the grid in a RadAjaxPanel, so postbacks from paging, sorting, filtering and
        ''' column reordering refresh only the panel and not the whole page. Child controls are
        ''' added in markup order: leading whitespace, then the grid, then trailing whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDocumentsPanel() As RadAjaxPanel
            Dim panel As New RadAjaxPanel()
            DocumentsPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "DocumentsPanel"
            Dim leadingLiteral As LiteralControl = __BuildControl__control107()
            Dim grid As RadGrid
            Dim trailingLiteral As LiteralControl
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(leadingLiteral)
            grid = __BuildControlRadGrid1()
            parser.AddParsedSubObject(grid)
            trailingLiteral = __BuildControl__control150()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 31159, 9705, False})
            Return panel
        End Function

        ''' <summary>
        ''' Opens a div with vertical margins around the action controls. Its closing tag is emitted
        ''' by __BuildControl__control165, so both literals must go into the same parent with the
        ''' wrapped controls added between them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control151() As LiteralControl
            Dim literal As New LiteralControl("     " & vbCrLf & "                                               " & vbCrLf & "                                                <div style=""margin-top: 8px; margin-bottom: 10px;"">" & vbCrLf & "                                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 40864, 209, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control152() As LiteralControl
            Dim literal As New LiteralControl("Add Document")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 41210, 12, True})
            Return literal
        End Function

        ''' <summary>
        ''' The Add Document link. OnClientClick runs AddNewDocument and then returns false, which
        ''' cancels the link's postback, so clicking it never reaches the server. CausesValidation
        ''' False also keeps it clear of page validators.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlAddButton() As LinkButton
            Dim button As New LinkButton()
            AddButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "AddButton"
            button.CssClass = "stLink"
            button.CausesValidation = False
            button.OnClientClick = "AddNewDocument(); return false;"
            Dim literal As LiteralControl = __BuildControl__control152()
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 41073, 166, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control153() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 41239, 54, True})
            Return literal
        End Function

        ''' <summary>
        ''' Whitespace placed before the combo box inside the GridActions div.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control154() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 41354, 58, True})
            Return literal
        End Function

        ''' <summary>
        ''' First item of the combo box. It has text but no Value, and italics set it apart from the
        ''' actions listed below it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control156() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Grid Layout Actions..."
            item.Font.Italic = True
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 41712, 76, False})
            Return item
        End Function

        ''' <summary>
        ''' The Save item; its Value "Save" is what the server sees as the selected value after the
        ''' postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control157() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Save Grid Layout"
            item.Value = "Save"
            item.ImageUrl = "/images/black-save-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 41854, 101, False})
            Return item
        End Function

        ''' <summary>
        ''' Each Reset item carries its row count as a string Value, here "10", which matches the
        ''' number in its text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control158() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 10 Records"
            item.Value = "10"
            item.ImageUrl = "/images/black-bars-10-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 42021, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control159() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 20 Records"
            item.Value = "20"
            item.ImageUrl = "/images/black-bars-20-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 42192, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control160() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 30 Records"
            item.Value = "30"
            item.ImageUrl = "/images/black-bars-30-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 42363, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control161() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 40 Records"
            item.Value = "40"
            item.ImageUrl = "/images/black-bars-40-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 42534, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control162() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 50 Records"
            item.Value = "50"
            item.ImageUrl = "/images/black-bars-50-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 42705, 105, False})
            Return item
        End Function

        ''' <summary>
        ''' The All Records item uses Value "0", unlike the other Reset items, whose values repeat
        ''' the count shown in their text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control163() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to All Records"
            item.Value = "0"
            item.ImageUrl = "/images/black-bars-all-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 42876, 106, False})
            Return item
        End Function

        ''' <summary>
        ''' Adds the eight items in display order: the italic first item, Save, then the five fixed
        ''' page sizes from 10 to 50, and finally All Records.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control155(ByVal __ctrl As RadComboBoxItemCollection)
            Dim headerItem As RadComboBoxItem = __BuildControl__control156()
            __ctrl.Add(headerItem)
            Dim saveItem As RadComboBoxItem = __BuildControl__control157()
            __ctrl.Add(saveItem)
            Dim tenItem As RadComboBoxItem = __BuildControl__control158()
            __ctrl.Add(tenItem)
            Dim twentyItem As RadComboBoxItem = __BuildControl__control159()
            __ctrl.Add(twentyItem)
            Dim thirtyItem As RadComboBoxItem = __BuildControl__control160()
            __ctrl.Add(thirtyItem)
            Dim fortyItem As RadComboBoxItem = __BuildControl__control161()
            __ctrl.Add(fortyItem)
            Dim fiftyItem As RadComboBoxItem = __BuildControl__control162()
            __ctrl.Add(fiftyItem)
            Dim allItem As RadComboBoxItem = __BuildControl__control163()
            __ctrl.Add(allItem)
        End Sub

        ''' <summary>
        ''' Drop-down of layout actions. AutoPostBack sends the new selection to the server when it
        ''' changes. OnClientSelectedIndexChanging names a client-side function that runs first; in
        ''' RadComboBox that event can cancel the change.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlGridActionsComboBox() As RadComboBox
            Dim comboBox As New RadComboBox()
            GridActionsComboBox = comboBox
            comboBox.ApplyStyleSheetSkin(Me)
            comboBox.ID = "GridActionsComboBox"
            comboBox.Skin = "Metro"
            comboBox.Width = New Unit(160.0, UnitType.Pixel)
            comboBox.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
            comboBox.AutoPostBack = True
            __BuildControl__control155(comboBox.Items)
            Me.__PageInspector_SetTraceData(New Object() {comboBox, Nothing, 41412, 1720, False})
            Return comboBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control164() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43132, 54, True})
            Return literal
        End Function

        ''' <summary>
        ''' Server-side div holding the combo box. Setting display:inline keeps it on the same line
        ''' as the Add Document link inside the surrounding div.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlGridActions() As HtmlGenericControl
            Dim container As New HtmlGenericControl("div")
            GridActions = container
            container.ID = "GridActions"
            ' Set as a raw attribute, because HtmlGenericControl has no typed style properties.
            CType(container, IAttributeAccessor).SetAttribute("style", "display:inline;")
            Dim leadingLiteral As LiteralControl = __BuildControl__control154()
            Dim comboBox As RadComboBox
            Dim trailingLiteral As LiteralControl
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(leadingLiteral)
            comboBox = __BuildControlGridActionsComboBox()
            parser.AddParsedSubObject(comboBox)
            trailingLiteral = __BuildControl__control164()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {container, Nothing, 41293, 1899, False})
            Return container
        End Function

        ''' <summary>
        ''' Closes the div opened by __BuildControl__control151, followed by the whitespace that
        ''' comes after it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control165() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                                </div>" & vbCrLf & "                                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43192, 102, True})
            Return literal
        End Function

    End Class

End Namespace
