' Stand-in for the commercial control library, written from this page's callers.
' RadGrid and its MasterTableView. Rows come from DataSource (asked for through
' NeedDataSource); on a postback the table view recreates its rows from view state (row count
' and data keys) before the rows' own view state is loaded, so the row controls and their
' events work without asking for the data again.

Imports System.ComponentModel
Imports System.Globalization

Namespace Telerik.Web.UI

    Public Class GridDataKeyArray
        Private ReadOnly _keys As New List(Of Hashtable)()

        Default Public ReadOnly Property Item(ByVal index As Integer) As Hashtable
            Get
                Return _keys(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _keys.Count
            End Get
        End Property

        Friend Sub Add(ByVal keys As Hashtable)
            _keys.Add(keys)
        End Sub

        Friend Sub Clear()
            _keys.Clear()
        End Sub
    End Class

    Public Class GridTableView
        Inherits Control

        Private ReadOnly _grid As RadGrid
        Private ReadOnly _columns As New GridColumnCollection()
        Private ReadOnly _pagerStyle As New GridPagerStyle()
        Private ReadOnly _sortExpressions As New GridSortExpressionCollection()
        Private ReadOnly _groupByExpressions As New GridGroupByExpressionCollection()
        Private ReadOnly _dataKeyValues As New GridDataKeyArray()
        Private ReadOnly _items As New GridDataItemCollection()
        Private _totalCount As Integer
        Private _hasRows As Boolean

        Public Sub New(ByVal grid As RadGrid)
            _grid = grid
        End Sub

        Public ReadOnly Property OwnerGrid As RadGrid
            Get
                Return _grid
            End Get
        End Property

        Public Property DataKeyNames As String() = New String() {}
        ''' <summary>
        ''' ClientDataKeyNames is never read, so no data keys reach the client, unlike the library's
        ''' grid, which exposes them to client-side code.
        ''' </summary>
        Public Property ClientDataKeyNames As String() = New String() {}

        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return _columns
            End Get
        End Property

        Public ReadOnly Property PagerStyle As GridPagerStyle
            Get
                Return _pagerStyle
            End Get
        End Property

        ''' <summary>
        ''' Sort and group-by expressions are only kept. Rows are neither sorted nor grouped here,
        ''' and AllowSorting adds no sort links to the headers, unlike the library's grid.
        ''' </summary>
        Public ReadOnly Property SortExpressions As GridSortExpressionCollection
            Get
                Return _sortExpressions
            End Get
        End Property

        Public ReadOnly Property GroupByExpressions As GridGroupByExpressionCollection
            Get
                Return _groupByExpressions
            End Get
        End Property

        Public ReadOnly Property DataKeyValues As GridDataKeyArray
            Get
                Return _dataKeyValues
            End Get
        End Property

        Public ReadOnly Property Items As GridDataItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Function GetColumn(ByVal uniqueName As String) As GridColumn
            Return _columns.FindByUniqueName(uniqueName)
        End Function

        ''' <summary>
        ''' Only data rows are children of the table view, so asking for header, footer or pager
        ''' items returns an empty array; the library's grid creates those items too.
        ''' </summary>
        Public Function GetItems(ByVal ParamArray itemTypes As GridItemType()) As GridItem()
            Dim found As New List(Of GridItem)()
            For Each c As Control In Controls
                Dim item As GridItem = TryCast(c, GridItem)
                If item IsNot Nothing AndAlso Array.IndexOf(itemTypes, item.ItemType) >= 0 Then found.Add(item)
            Next
            Return found.ToArray()
        End Function

        ' True once rows exist (bound now or recreated from view state).
        Friend ReadOnly Property HasRows As Boolean
            Get
                Return _hasRows
            End Get
        End Property

        Friend ReadOnly Property PageCount As Integer
            Get
                If Not _grid.AllowPaging OrElse _grid.PageSize <= 0 Then Return 1
                Return Math.Max(1, CInt(Math.Ceiling(_totalCount / CDbl(_grid.PageSize))))
            End Get
        End Property

        Private Sub ClearRows()
            Controls.Clear()
            _items.Clear()
            _dataKeyValues.Clear()
        End Sub

        ' Creates a row and its cells (template controls included) and adds it to the tree.
        Private Function CreateRow(ByVal index As Integer) As GridDataItem
            Dim item As New GridDataItem(Me, index, If(index Mod 2 = 0, GridItemType.Item, GridItemType.AlternatingItem))
            item.ID = "r" & index.ToString(CultureInfo.InvariantCulture)
            item.CssClass = If(index Mod 2 = 0, "rgRow", "rgAltRow")
            For Each col As GridColumn In _columns
                Dim cell As New TableCell()
                cell.MergeStyle(col.ItemStyle)
                col.InitializeCell(cell)
                item.Cells.Add(cell)
            Next
            Controls.Add(item)
            _items.Add(item)
            Return item
        End Function

        Friend Sub BindRows(ByVal rows As List(Of Object))
            ClearRows()
            _totalCount = rows.Count
            Dim start As Integer = 0
            Dim count As Integer = rows.Count
            If _grid.AllowPaging AndAlso _grid.PageSize > 0 Then
                Dim pages As Integer = PageCount
                If _grid.CurrentPageIndex >= pages Then _grid.CurrentPageIndex = pages - 1
                If _grid.CurrentPageIndex < 0 Then _grid.CurrentPageIndex = 0
                start = _grid.CurrentPageIndex * _grid.PageSize
                count = Math.Min(_grid.PageSize, rows.Count - start)
            End If
            For i As Integer = 0 To count - 1
                Dim dataItem As Object = rows(start + i)
                Dim keys As New Hashtable()
                For Each name As String In DataKeyNames
                    keys(name) = DataBinder.Eval(dataItem, name)
                Next
                _dataKeyValues.Add(keys)
                Dim item As GridDataItem = CreateRow(i)
                item.DataItem = dataItem
                For c As Integer = 0 To _columns.Count - 1
                    _columns(c).BindCell(item.Cells(c), dataItem)
                Next
                item.DataBind()
                ' ItemDataBound is raised only for data rows; the library's grid also raises it
                ' for its header, footer and pager items.
                _grid.RaiseItemDataBound(New GridItemEventArgs(item))
            Next
            _hasRows = True
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Dim keys As New ArrayList()
            For i As Integer = 0 To _dataKeyValues.Count - 1
                Dim values(DataKeyNames.Length - 1) As Object
                For k As Integer = 0 To DataKeyNames.Length - 1
                    values(k) = _dataKeyValues(i)(DataKeyNames(k))
                Next
                keys.Add(values)
            Next
            Return New Object() {MyBase.SaveViewState(), _items.Count, keys, _totalCount, _hasRows}
        End Function

        ' Recreates the rows (without data) so that the saved state of their controls is loaded
        ' into them right after this.
        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim s As Object() = TryCast(savedState, Object())
            If s Is Nothing Then
                MyBase.LoadViewState(savedState)
                Return
            End If
            MyBase.LoadViewState(s(0))
            ClearRows()
            Dim count As Integer = CInt(s(1))
            Dim keys As ArrayList = CType(s(2), ArrayList)
            _totalCount = CInt(s(3))
            For i As Integer = 0 To count - 1
                Dim h As New Hashtable()
                Dim values As Object() = CType(keys(i), Object())
                For k As Integer = 0 To Math.Min(values.Length, DataKeyNames.Length) - 1
                    h(DataKeyNames(k)) = values(k)
                Next
                _dataKeyValues.Add(h)
                CreateRow(i)
            Next
            _hasRows = CBool(s(4))
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rgMasterTable")
            writer.AddStyleAttribute(HtmlTextWriterStyle.Width, "100%")
            writer.RenderBeginTag(HtmlTextWriterTag.Table)

            Dim visibleCount As Integer = 0
            writer.RenderBeginTag(HtmlTextWriterTag.Thead)
            writer.RenderBeginTag(HtmlTextWriterTag.Tr)
            For Each col As GridColumn In _columns
                If Not col.Visible Then Continue For
                visibleCount += 1
                col.HeaderStyle.AddAttributesToRender(writer)
                writer.AddAttribute(HtmlTextWriterAttribute.Scope, "col")
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rgHeader")
                writer.RenderBeginTag(HtmlTextWriterTag.Th)
                writer.WriteEncodedText(col.HeaderText)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
            writer.RenderEndTag()

            writer.RenderBeginTag(HtmlTextWriterTag.Tbody)
            If _items.Count = 0 Then
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rgNoRecords")
                writer.RenderBeginTag(HtmlTextWriterTag.Tr)
                writer.AddAttribute(HtmlTextWriterAttribute.Colspan, Math.Max(1, visibleCount).ToString(CultureInfo.InvariantCulture))
                writer.RenderBeginTag(HtmlTextWriterTag.Td)
                writer.Write("No records to display.")
                writer.RenderEndTag()
                writer.RenderEndTag()
            Else
                RenderChildren(writer)
            End If
            writer.RenderEndTag()

            If _grid.AllowPaging Then
                writer.RenderBeginTag(HtmlTextWriterTag.Tfoot)
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rgPager")
                writer.RenderBeginTag(HtmlTextWriterTag.Tr)
                writer.AddAttribute(HtmlTextWriterAttribute.Colspan, Math.Max(1, visibleCount).ToString(CultureInfo.InvariantCulture))
                writer.RenderBeginTag(HtmlTextWriterTag.Td)
                RenderPager(writer)
                writer.RenderEndTag()
                writer.RenderEndTag()
                writer.RenderEndTag()
            End If

            writer.RenderEndTag()
        End Sub

        ' Links post back to the grid with "Page$Prev", "Page$Next" or "Page$N" (N from 1).
        Private Sub RenderPager(ByVal writer As HtmlTextWriter)
            Dim pages As Integer = PageCount
            Dim current As Integer = Math.Min(Math.Max(_grid.CurrentPageIndex, 0), pages - 1)
            If current > 0 Then RenderPagerLink(writer, "Page$Prev", "&lt; Prev", "rgPagePrev")
            If _pagerStyle.Mode <> GridPagerMode.NextPrev Then
                For p As Integer = 0 To pages - 1
                    If p = current Then
                        writer.Write(" <span class=""rgCurrentPage"">" & (p + 1).ToString(CultureInfo.InvariantCulture) & "</span> ")
                    Else
                        RenderPagerLink(writer, "Page$" & (p + 1).ToString(CultureInfo.InvariantCulture), (p + 1).ToString(CultureInfo.InvariantCulture), "rgNumPage")
                    End If
                Next
            End If
            If current < pages - 1 Then RenderPagerLink(writer, "Page$Next", "Next &gt;", "rgPageNext")
            writer.Write(" <span class=""rgInfoPart"">Page " & (current + 1).ToString(CultureInfo.InvariantCulture) &
                         " of " & pages.ToString(CultureInfo.InvariantCulture) & "</span>")
        End Sub

        Private Sub RenderPagerLink(ByVal writer As HtmlTextWriter, ByVal argument As String, ByVal html As String, ByVal css As String)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, css)
            writer.AddAttribute(HtmlTextWriterAttribute.Href, Page.ClientScript.GetPostBackClientHyperlink(_grid, argument, True))
            writer.RenderBeginTag(HtmlTextWriterTag.A)
            writer.Write(html)
            writer.RenderEndTag()
            writer.Write(" ")
        End Sub
    End Class

    Public Class RadGrid
        Inherits WebControl
        Implements INamingContainer, IPostBackEventHandler

        Private ReadOnly _master As GridTableView
        ''' <summary>
        ''' Grouping settings, client settings and the filter menu are kept only so callers can set
        ''' them; none of them changes rendering or behaviour here.
        ''' </summary>
        Private ReadOnly _groupingSettings As New GridGroupingSettings()
        Private ReadOnly _clientSettings As New GridClientSettings()
        Private ReadOnly _filterMenu As New GridFilterMenu()
        Private _bound As Boolean

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
            _master = New GridTableView(Me)
            _master.ID = "ctl00"
            Controls.Add(_master)
        End Sub

        Public Event NeedDataSource As GridNeedDataSourceEventHandler
        Public Event ItemDataBound As GridItemEventHandler
        Public Event ItemCommand As GridCommandEventHandler

        Public ReadOnly Property MasterTableView As GridTableView
            Get
                Return _master
            End Get
        End Property

        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return _master.Columns
            End Get
        End Property

        Public ReadOnly Property Items As GridDataItemCollection
            Get
                Return _master.Items
            End Get
        End Property

        Public ReadOnly Property GroupingSettings As GridGroupingSettings
            Get
                Return _groupingSettings
            End Get
        End Property

        Public ReadOnly Property ClientSettings As GridClientSettings
            Get
                Return _clientSettings
            End Get
        End Property

        Public ReadOnly Property FilterMenu As GridFilterMenu
            Get
                Return _filterMenu
            End Get
        End Property

        <Browsable(False)>
        Public Property DataSource As Object

        Public Property Skin As String = ""
        Public Property AllowSorting As Boolean
        ''' <summary>
        ''' AutoGenerateColumns defaults to True but no columns are ever generated, so only the
        ''' declared Columns render; the library's grid builds columns from the data fields when
        ''' this is true. ShowStatusBar and EnableLinqExpressions are only stored.
        ''' </summary>
        Public Property AutoGenerateColumns As Boolean = True
        Public Property ShowStatusBar As Boolean
        Public Property EnableLinqExpressions As Boolean = True

        Public Property AllowPaging As Boolean
            Get
                Dim o As Object = ViewState("AllowPaging")
                Return o IsNot Nothing AndAlso CBool(o)
            End Get
            Set(ByVal value As Boolean)
                ViewState("AllowPaging") = value
            End Set
        End Property

        Public Property PageSize As Integer
            Get
                Dim o As Object = ViewState("PageSize")
                Return If(o Is Nothing, 10, CInt(o))
            End Get
            Set(ByVal value As Integer)
                ViewState("PageSize") = value
            End Set
        End Property

        Public Property CurrentPageIndex As Integer
            Get
                Dim o As Object = ViewState("CurrentPageIndex")
                Return If(o Is Nothing, 0, CInt(o))
            End Get
            Set(ByVal value As Integer)
                ViewState("CurrentPageIndex") = value
            End Set
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return _master.PageCount
            End Get
        End Property

        ' Raises NeedDataSource and binds the rows from DataSource now.
        Public Sub Rebind()
            RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs())
            _master.BindRows(ToList(DataSource))
            _bound = True
        End Sub

        Public Overrides Sub DataBind()
            _master.BindRows(ToList(DataSource))
            _bound = True
        End Sub

        Private Shared Function ToList(ByVal source As Object) As List(Of Object)
            Dim list As New List(Of Object)()
            If TypeOf source Is IListSource Then source = CType(source, IListSource).GetList()
            Dim e As IEnumerable = TryCast(source, IEnumerable)
            If e IsNot Nothing AndAlso Not TypeOf source Is String Then
                For Each o As Object In e
                    list.Add(o)
                Next
            End If
            Return list
        End Function

        Friend Sub RaiseItemDataBound(ByVal e As GridItemEventArgs)
            OnItemDataBound(e)
        End Sub

        Protected Overridable Sub OnItemDataBound(ByVal e As GridItemEventArgs)
            RaiseEvent ItemDataBound(Me, e)
        End Sub

        Protected Overridable Sub OnItemCommand(ByVal e As GridCommandEventArgs)
            RaiseEvent ItemCommand(Me, e)
        End Sub

        Protected Overrides Function OnBubbleEvent(ByVal source As Object, ByVal args As EventArgs) As Boolean
            Dim ge As GridCommandEventArgs = TryCast(args, GridCommandEventArgs)
            If ge Is Nothing Then Return False
            OnItemCommand(ge)
            Return True
        End Function

        ' Pager links: "Page$Prev", "Page$Next", "Page$First", "Page$Last" or "Page$N" (N from 1).
        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            ' Paging here raises neither ItemCommand nor a page-changed event; the library's grid
            ' raises ItemCommand with the Page command name before it changes page.
            If eventArgument Is Nothing OrElse Not eventArgument.StartsWith("Page$") Then Return
            Dim target As String = eventArgument.Substring(5)
            Dim index As Integer = CurrentPageIndex
            Dim n As Integer
            Select Case target
                Case "Next" : index += 1
                Case "Prev" : index -= 1
                Case "First" : index = 0
                Case "Last" : index = PageCount - 1
                Case Else
                    If Not Integer.TryParse(target, NumberStyles.Integer, CultureInfo.InvariantCulture, n) Then Return
                    index = n - 1
            End Select
            If index >= PageCount Then index = PageCount - 1
            If index < 0 Then index = 0
            CurrentPageIndex = index
            Rebind()
        End Sub

        ' The first request binds the grid after the page's Load handler has set it up.
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If Not Page.IsPostBack AndAlso Not _bound Then Rebind()
        End Sub

        ' A postback without saved rows (and without a Rebind) asks for the data too.
        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            If Not _bound AndAlso Not _master.HasRows Then Rebind()
            StandInScript.Register(Page)
            MyBase.OnPreRender(e)
        End Sub

        ''' <summary>
        ''' Skin is ignored: the div gets only the RadGrid class, whereas the library's grid also
        ''' adds a class named after the skin.
        ''' </summary>
        Public Overrides Sub RenderBeginTag(ByVal writer As HtmlTextWriter)
            Dim css As String = CssClass
            CssClass = ("RadGrid " & css).Trim()
            MyBase.RenderBeginTag(writer)
            CssClass = css
        End Sub
    End Class

End Namespace
