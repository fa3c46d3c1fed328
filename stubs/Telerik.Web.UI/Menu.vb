' Stand-in for the commercial control library, written from this page's callers.
' RadMenu rendered as nested lists; a click on an item posts back its index path
' (e.g. "0:2" = third child of the first root item) and raises ItemClick.

Namespace Telerik.Web.UI

    ''' <summary>
    ''' Imitates RadMenu as nested ul and li lists in which each enabled postback link carries its
    ''' index path as data-arg. RaisePostBackEvent walks that path back to an enabled item and
    ''' raises ItemClick. The item tree is saved to and restored from view state by position, as
    ''' lists of Pairs.
    ''' </summary>
    Public Class MenuItemGroupSettings
        ''' <summary>
        ''' RenderGroup never reads these offsets, so unlike Telerik they do not shift the child
        ''' group.
        ''' </summary>
        Public Property OffsetX As Integer
        Public Property OffsetY As Integer
    End Class

    Public Class RadMenuItem
        Inherits ControlItem

        Private ReadOnly _items As New RadMenuItemCollection()
        Private ReadOnly _groupSettings As New MenuItemGroupSettings()

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public ReadOnly Property Items As RadMenuItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property GroupSettings As MenuItemGroupSettings
            Get
                Return _groupSettings
            End Get
        End Property

        Public Property PostBack As Boolean = True
        Public Property NavigateUrl As String = ""
        ''' <summary>
        ''' FocusedCssClass, HoveredImageUrl and ExpandedImageUrl are only stored: RenderGroup never
        ''' writes them and SaveItem leaves them out of view state, while Telerik renders these
        ''' states and keeps them across postbacks.
        ''' </summary>
        Public Property FocusedCssClass As String = ""
        Public Property HoveredImageUrl As String = ""
        Public Property ExpandedImageUrl As String = ""

        Friend Overrides Function SaveItem() As Object()
            Return New Object() {Text, Value, ImageUrl, ToolTip, Enabled, Attributes("style"), PostBack, NavigateUrl}
        End Function

        Friend Overrides Sub LoadItem(ByVal s As Object())
            MyBase.LoadItem(s)
            PostBack = CBool(s(6))
            NavigateUrl = CStr(s(7))
        End Sub
    End Class

    Public Class RadMenuItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadMenuItem)

        Friend Function FindByText(ByVal text As String) As RadMenuItem
            For Each item As RadMenuItem In Me
                If item.Text = text Then Return item
                Dim found As RadMenuItem = item.Items.FindByText(text)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Friend Function Save() As ArrayList
            Dim list As New ArrayList()
            For Each item As RadMenuItem In Me
                list.Add(New Pair(item.SaveItem(), item.Items.Save()))
            Next
            Return list
        End Function

        ' Applies saved items by position; items the builders did not create are added.
        Friend Sub Load(ByVal list As ArrayList)
            For i As Integer = 0 To list.Count - 1
                Dim p As Pair = CType(list(i), Pair)
                If i >= Count Then Add(New RadMenuItem())
                Me(i).LoadItem(CType(p.First, Object()))
                Me(i).Items.Load(CType(p.Second, ArrayList))
            Next
            While Count > list.Count
                RemoveAt(Count - 1)
            End While
        End Sub
    End Class

    Public Class RadMenuEventArgs
        Inherits EventArgs

        Private ReadOnly _item As RadMenuItem

        Public Sub New(ByVal item As RadMenuItem)
            _item = item
        End Sub

        Public ReadOnly Property Item As RadMenuItem
            Get
                Return _item
            End Get
        End Property
    End Class

    Public Delegate Sub RadMenuEventHandler(ByVal sender As Object, ByVal e As RadMenuEventArgs)

    Public Class RadMenu
        Inherits WebControl
        Implements IPostBackEventHandler

        Private ReadOnly _items As New RadMenuItemCollection()
        ''' <summary>
        ''' The animation settings, Skin and ClickToOpen are kept but never used when rendering,
        ''' while Telerik applies them on the client and adds a skin-specific CSS class.
        ''' </summary>
        Private ReadOnly _expand As New AnimationSettings()
        Private ReadOnly _collapse As New AnimationSettings()

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Public Event ItemClick As RadMenuEventHandler

        Public ReadOnly Property Items As RadMenuItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property ExpandAnimation As AnimationSettings
            Get
                Return _expand
            End Get
        End Property

        Public ReadOnly Property CollapseAnimation As AnimationSettings
            Get
                Return _collapse
            End Get
        End Property

        Public Property Skin As String = ""
        Public Property OnClientItemClicking As String = ""
        Public Property ClickToOpen As Boolean

        Public Function FindItemByText(ByVal text As String) As RadMenuItem
            Return _items.FindByText(text)
        End Function

        Protected Overridable Sub OnItemClick(ByVal e As RadMenuEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        ' The argument is the item's index path; a missing or disabled item is ignored.
        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            If String.IsNullOrEmpty(eventArgument) Then Return
            Dim coll As RadMenuItemCollection = _items
            Dim item As RadMenuItem = Nothing
            For Each part As String In eventArgument.Split(":"c)
                Dim i As Integer
                If coll Is Nothing OrElse Not Integer.TryParse(part, i) OrElse i < 0 OrElse i >= coll.Count Then Return
                item = coll(i)
                If Not item.Enabled Then Return
                coll = item.Items
            Next
            If item Is Nothing Then Return
            OnItemClick(New RadMenuEventArgs(item))
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Return New Pair(MyBase.SaveViewState(), _items.Save())
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim p As Pair = TryCast(savedState, Pair)
            If p Is Nothing Then
                MyBase.LoadViewState(savedState)
                Return
            End If
            MyBase.LoadViewState(p.First)
            Dim list As ArrayList = TryCast(p.Second, ArrayList)
            If list IsNot Nothing Then _items.Load(list)
        End Sub

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            StandInScript.Register(Page)
            If Page IsNot Nothing Then Page.ClientScript.GetPostBackEventReference(Me, "")
        End Sub

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute("data-rm-uid", UniqueID)
            If OnClientItemClicking <> "" Then writer.AddAttribute("data-rm-clicking", OnClientItemClicking)
        End Sub

        Public Overrides Sub RenderBeginTag(ByVal writer As HtmlTextWriter)
            Dim css As String = CssClass
            CssClass = ("RadMenu rmStandIn " & css).Trim()
            MyBase.RenderBeginTag(writer)
            CssClass = css
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            RenderGroup(writer, _items, "", "rmRootGroup", True)
        End Sub

        Private Sub RenderGroup(ByVal writer As HtmlTextWriter, ByVal items As RadMenuItemCollection, ByVal path As String, ByVal css As String, ByVal enabled As Boolean)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, css)
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For i As Integer = 0 To items.Count - 1
                Dim item As RadMenuItem = items(i)
                Dim itemPath As String = If(path = "", i.ToString(), path & ":" & i.ToString())
                Dim itemEnabled As Boolean = enabled AndAlso item.Enabled
                Dim style As String = item.Attributes("style")
                If Not String.IsNullOrEmpty(style) Then writer.AddAttribute(HtmlTextWriterAttribute.Style, style)
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rmItem")
                writer.RenderBeginTag(HtmlTextWriterTag.Li)

                Dim linkCss As String = "rmLink"
                If Not itemEnabled Then linkCss &= " rmDisabled"
                writer.AddAttribute(HtmlTextWriterAttribute.Class, linkCss)
                If item.NavigateUrl <> "" AndAlso itemEnabled Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Href, ResolveClientUrl(item.NavigateUrl))
                    writer.AddAttribute("data-url", ResolveClientUrl(item.NavigateUrl))
                Else
                    writer.AddAttribute(HtmlTextWriterAttribute.Href, "#")
                End If
                writer.AddAttribute("data-text", item.Text)
                writer.AddAttribute("data-value", item.Value)
                If itemEnabled AndAlso item.PostBack AndAlso item.NavigateUrl = "" Then writer.AddAttribute("data-arg", itemPath)
                If Not itemEnabled Then
                    writer.AddAttribute("data-disabled", "1")
                    writer.AddAttribute("aria-disabled", "true")
                End If
                If item.ToolTip <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Title, item.ToolTip)
                writer.AddAttribute(HtmlTextWriterAttribute.Onclick, "return TelerikStandIn.menuClick(this);")
                writer.RenderBeginTag(HtmlTextWriterTag.A)
                If item.ImageUrl <> "" Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Src, ControlItem.ResolveImage(Me, item.ImageUrl))
                    writer.AddAttribute(HtmlTextWriterAttribute.Alt, "")
                    writer.AddAttribute(HtmlTextWriterAttribute.Class, "rmIcon")
                    writer.RenderBeginTag(HtmlTextWriterTag.Img)
                    writer.RenderEndTag()
                End If
                If item.Text <> "" Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Class, "rmText")
                    writer.RenderBeginTag(HtmlTextWriterTag.Span)
                    writer.WriteEncodedText(item.Text)
                    writer.RenderEndTag()
                End If
                writer.RenderEndTag() ' a

                If item.Items.Count > 0 Then RenderGroup(writer, item.Items, itemPath, "rmGroup", itemEnabled)
                writer.RenderEndTag() ' li
            Next
            writer.RenderEndTag() ' ul
        End Sub
    End Class

End Namespace
