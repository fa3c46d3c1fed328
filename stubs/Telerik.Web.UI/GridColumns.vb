' Stand-in for the commercial control library, written from this page's callers.
' Grid columns, items, event arguments and the small settings classes the builders set.

Imports System.Globalization

Namespace Telerik.Web.UI

    ''' <summary>
    ''' Imitates the grid's column, row, event and settings types. Bound columns write their value
    ''' into the cell HTML-encoded, or &amp;nbsp; when it is empty. Template columns instantiate
    ''' ItemTemplate into the cell, and each row turns a child control's command into a
    ''' GridCommandEventArgs that it bubbles to the grid.
    ''' </summary>
    Public Enum GridKnownFunction
        NoFilter = 0
        Contains = 1
    End Enum

    ''' <summary>
    ''' Only three row kinds exist here, while Telerik's GridItemType also has Header, Footer, Pager
    ''' and other kinds, so code that checks for those will not compile against this stub.
    ''' </summary>
    Public Enum GridItemType
        Item = 0
        AlternatingItem = 1
        NestedView = 2
    End Enum

    Public Enum GridPagerMode
        NextPrevAndNumeric = 0
        NextPrev = 1
    End Enum

    Public Class GridColumn
        Private ReadOnly _headerStyle As New TableItemStyle()
        Private ReadOnly _itemStyle As New TableItemStyle()

        Public Property UniqueName As String = ""
        Public Property HeaderText As String = ""
        Public Property DataField As String = ""
        Public Property SortExpression As String = ""
        Public Property DataType As Type = GetType(String)
        Public Property Visible As Boolean = True
        Public Property AllowFiltering As Boolean = True
        Public Property AutoPostBackOnFilter As Boolean
        Public Property CurrentFilterFunction As GridKnownFunction = GridKnownFunction.NoFilter
        Public Property FilterControlWidth As Unit

        Public ReadOnly Property HeaderStyle As TableItemStyle
            Get
                Return _headerStyle
            End Get
        End Property

        Public ReadOnly Property ItemStyle As TableItemStyle
            Get
                Return _itemStyle
            End Get
        End Property

        ' Fills a new cell with the column's controls (before data binding).
        Public Overridable Sub InitializeCell(ByVal cell As TableCell)
        End Sub

        ' Puts the row's data into the cell (during data binding).
        Public Overridable Sub BindCell(ByVal cell As TableCell, ByVal dataItem As Object)
        End Sub
    End Class

    Public Class GridBoundColumn
        Inherits GridColumn

        Public Property DataFormatString As String = ""

        Public Overrides Sub BindCell(ByVal cell As TableCell, ByVal dataItem As Object)
            Dim value As Object = Nothing
            If DataField <> "" AndAlso dataItem IsNot Nothing Then value = DataBinder.Eval(dataItem, DataField)
            Dim text As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                text = ""
            ElseIf DataFormatString <> "" Then
                text = String.Format(CultureInfo.CurrentCulture, DataFormatString, value)
            Else
                text = Convert.ToString(value, CultureInfo.CurrentCulture)
            End If
            cell.Text = If(text = "", "&nbsp;", HttpUtility.HtmlEncode(text))
        End Sub
    End Class

    ''' <summary>
    ''' Adds nothing to the bound column here, unlike Telerik's date column, which brings its own
    ''' date-picker filter and date-specific properties.
    ''' </summary>
    Public Class GridDateTimeColumn
        Inherits GridBoundColumn
    End Class

    Public Class GridTemplateColumn
        Inherits GridColumn

        <TemplateContainer(GetType(GridItem))>
        Public Property ItemTemplate As ITemplate

        Public Overrides Sub InitializeCell(ByVal cell As TableCell)
            If ItemTemplate IsNot Nothing Then ItemTemplate.InstantiateIn(cell)
        End Sub
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)

        ''' <summary>
        ''' Returns Nothing when no column matches, unlike Telerik, whose FindByUniqueName throws
        ''' for an unknown name and which offers FindByUniqueNameSafe for a null result.
        ''' </summary>
        Public Function FindByUniqueName(ByVal uniqueName As String) As GridColumn
            For Each c As GridColumn In Me
                If c.UniqueName = uniqueName Then Return c
            Next
            Return Nothing
        End Function
    End Class

    ' A grid row: the naming and data item container of its cells' controls.
    Public Class GridItem
        Inherits TableRow
        Implements INamingContainer, IDataItemContainer

        Private ReadOnly _owner As GridTableView
        Private ReadOnly _itemIndex As Integer
        Private ReadOnly _itemType As GridItemType

        Public Sub New(ByVal owner As GridTableView, ByVal itemIndex As Integer, ByVal itemType As GridItemType)
            _owner = owner
            _itemIndex = itemIndex
            _itemType = itemType
        End Sub

        Public ReadOnly Property OwnerTableView As GridTableView
            Get
                Return _owner
            End Get
        End Property

        Public ReadOnly Property ItemIndex As Integer
            Get
                Return _itemIndex
            End Get
        End Property

        Public ReadOnly Property ItemType As GridItemType
            Get
                Return _itemType
            End Get
        End Property

        Public Property DataItem As Object Implements IDataItemContainer.DataItem

        Public ReadOnly Property DataItemIndex As Integer Implements IDataItemContainer.DataItemIndex
            Get
                Return _itemIndex
            End Get
        End Property

        Public ReadOnly Property DisplayIndex As Integer Implements IDataItemContainer.DisplayIndex
            Get
                Return _itemIndex
            End Get
        End Property

        ' A command from a control in the row (e.g. a LinkButton) goes on to the grid as a
        ' GridCommandEventArgs.
        Protected Overrides Function OnBubbleEvent(ByVal source As Object, ByVal args As EventArgs) As Boolean
            Dim ce As CommandEventArgs = TryCast(args, CommandEventArgs)
            If ce Is Nothing OrElse TypeOf args Is GridCommandEventArgs Then Return False
            RaiseBubbleEvent(Me, New GridCommandEventArgs(Me, source, ce))
            Return True
        End Function
    End Class

    Public Class GridDataItem
        Inherits GridItem

        Public Sub New(ByVal owner As GridTableView, ByVal itemIndex As Integer, ByVal itemType As GridItemType)
            MyBase.New(owner, itemIndex, itemType)
        End Sub

        ' The cell of the column with this UniqueName.
        Default Public ReadOnly Property Item(ByVal uniqueName As String) As TableCell
            Get
                Dim cols As GridColumnCollection = OwnerTableView.Columns
                For i As Integer = 0 To cols.Count - 1
                    If cols(i).UniqueName = uniqueName AndAlso i < Cells.Count Then Return Cells(i)
                Next
                Return Nothing
            End Get
        End Property

        ' Cells of invisible columns are not rendered.
        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            Dim cols As GridColumnCollection = OwnerTableView.Columns
            For i As Integer = 0 To Cells.Count - 1
                If i < cols.Count AndAlso Not cols(i).Visible Then Continue For
                Cells(i).RenderControl(writer)
            Next
        End Sub
    End Class

    Public Class GridNestedViewItem
        Inherits GridItem

        Public Sub New(ByVal owner As GridTableView, ByVal itemIndex As Integer)
            MyBase.New(owner, itemIndex, GridItemType.NestedView)
        End Sub

        Public Property ParentItem As GridDataItem
    End Class

    Public Class GridDataItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridDataItem)
    End Class

    Public Class GridItemEventArgs
        Inherits EventArgs

        Private ReadOnly _item As GridItem

        Public Sub New(ByVal item As GridItem)
            _item = item
        End Sub

        Public ReadOnly Property Item As GridItem
            Get
                Return _item
            End Get
        End Property
    End Class

    Public Delegate Sub GridItemEventHandler(ByVal sender As Object, ByVal e As GridItemEventArgs)

    Public Class GridCommandEventArgs
        Inherits CommandEventArgs

        Private ReadOnly _item As GridItem
        Private ReadOnly _commandSource As Object

        Public Sub New(ByVal item As GridItem, ByVal commandSource As Object, ByVal originalArgs As CommandEventArgs)
            MyBase.New(originalArgs)
            _item = item
            _commandSource = commandSource
        End Sub

        Public ReadOnly Property Item As GridItem
            Get
                Return _item
            End Get
        End Property

        Public ReadOnly Property CommandSource As Object
            Get
                Return _commandSource
            End Get
        End Property
    End Class

    Public Delegate Sub GridCommandEventHandler(ByVal sender As Object, ByVal e As GridCommandEventArgs)

    ''' <summary>
    ''' Carries no data here, while Telerik's arguments also report why the rebind happens through
    ''' RebindReason.
    ''' </summary>
    Public Class GridNeedDataSourceEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub GridNeedDataSourceEventHandler(ByVal sender As Object, ByVal e As GridNeedDataSourceEventArgs)

    Public Class GridPagerStyle
        Public Property Mode As GridPagerMode = GridPagerMode.NextPrevAndNumeric
    End Class

    Public Class GridSortExpressionCollection
        Inherits CollectionBase
    End Class

    Public Class GridGroupByExpressionCollection
        Inherits CollectionBase
    End Class

    Public Class GridGroupingSettings
        Public Property CaseSensitive As Boolean = True
    End Class

    Public Class GridSelecting
        Public Property AllowRowSelect As Boolean
    End Class

    Public Class GridResizing
        Public Property AllowResizeToFit As Boolean
        Public Property AllowColumnResize As Boolean
        Public Property AllowRowResize As Boolean
        Public Property ResizeGridOnColumnResize As Boolean
        Public Property ClipCellContentOnResize As Boolean = True
        Public Property EnableRealTimeResize As Boolean
    End Class

    Public Class GridClientSettings
        Public Enum GridColumnsReorderMethod
            Swap = 0
            Reorder = 1
        End Enum

        Private ReadOnly _selecting As New GridSelecting()
        Private ReadOnly _resizing As New GridResizing()

        Public Property AllowColumnsReorder As Boolean
        Public Property ReorderColumnsOnClient As Boolean
        Public Property ColumnsReorderMethod As GridColumnsReorderMethod = GridColumnsReorderMethod.Swap
        Public Property EnableRowHoverStyle As Boolean

        Public ReadOnly Property Selecting As GridSelecting
            Get
                Return _selecting
            End Get
        End Property

        Public ReadOnly Property Resizing As GridResizing
            Get
                Return _resizing
            End Get
        End Property
    End Class

    ' The grid's filter menu: only its item list is used (the page trims it); not rendered.
    Public Class GridFilterMenu
        Inherits RadMenu
    End Class

End Namespace
