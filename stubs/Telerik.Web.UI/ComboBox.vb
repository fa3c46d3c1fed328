' Stand-in for the commercial control library, written from this page's callers.
' RadComboBox rendered as a <select>; its items live in view state.

Namespace Telerik.Web.UI

    Public Enum RadComboBoxFilter
        None = 0
        Contains = 1
    End Enum

    Public Class RadComboBoxItem
        Inherits ControlItem

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public Sub New(ByVal text As String, ByVal value As String)
            Me.Text = text
            Me.Value = value
        End Sub

        ' The value the item posts: its Value, or its Text when it has no Value.
        Friend ReadOnly Property PostValue As String
            Get
                Return If(Value = "", Text, Value)
            End Get
        End Property
    End Class

    Public Class RadComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadComboBoxItem)

        Friend Function IndexOfValue(ByVal value As String) As Integer
            For i As Integer = 0 To Count - 1
                If Me(i).PostValue = value Then Return i
            Next
            For i As Integer = 0 To Count - 1
                If Me(i).Text = value Then Return i
            Next
            Return -1
        End Function
    End Class

    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal text As String, ByVal oldText As String, ByVal value As String, ByVal oldValue As String)
            Me.Text = text
            Me.OldText = oldText
            Me.Value = value
            Me.OldValue = oldValue
        End Sub

        Public ReadOnly Property Text As String
        Public ReadOnly Property OldText As String
        Public ReadOnly Property Value As String
        Public ReadOnly Property OldValue As String
    End Class

    Public Delegate Sub RadComboBoxSelectedIndexChangedEventHandler(ByVal sender As Object, ByVal e As RadComboBoxSelectedIndexChangedEventArgs)

    ''' <summary>
    ''' The combo renders as a native select, so there is no typing box and no drawn dropdown list;
    ''' the library's RadComboBox renders its own input and list instead.
    ''' </summary>
    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Private ReadOnly _items As New RadComboBoxItemCollection()
        Private _changeArgs As RadComboBoxSelectedIndexChangedEventArgs

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Select)
        End Sub

        Public Event SelectedIndexChanged As RadComboBoxSelectedIndexChangedEventHandler

        Public ReadOnly Property Items As RadComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>
        ''' Skin and MaxHeight are only stored: nothing here styles the control or limits the height
        ''' of its list, while the library's combo box uses them for both.
        ''' </summary>
        Public Property Skin As String = ""
        Public Property MaxHeight As Unit
        ''' <summary>
        ''' CausesValidation is only stored. The auto-postback here goes straight through
        ''' __doPostBack without running the page's validators, whereas the library's combo box
        ''' validates on postback when this is true.
        ''' </summary>
        Public Property CausesValidation As Boolean = True
        ''' <summary>
        ''' Filter, AllowCustomText and MarkFirstMatch have no effect here. Typed text is not used
        ''' to filter the items, is not kept as custom text and does not jump to a matching item,
        ''' which is what these settings control in the library.
        ''' </summary>
        Public Property Filter As RadComboBoxFilter = RadComboBoxFilter.None
        Public Property AllowCustomText As Boolean
        Public Property MarkFirstMatch As Boolean
        Public Property OnClientSelectedIndexChanging As String = ""

        Public Property AutoPostBack As Boolean
            Get
                Dim o As Object = ViewState("AutoPostBack")
                Return o IsNot Nothing AndAlso CBool(o)
            End Get
            Set(ByVal value As Boolean)
                ViewState("AutoPostBack") = value
            End Set
        End Property

        ' Like a <select>, the first item counts as selected when none was chosen.
        Public Property SelectedIndex As Integer
            Get
                Dim o As Object = ViewState("SelectedIndex")
                Dim i As Integer = If(o Is Nothing, -1, CInt(o))
                If i < 0 OrElse i >= _items.Count Then i = If(_items.Count > 0, 0, -1)
                Return i
            End Get
            Set(ByVal value As Integer)
                ViewState("SelectedIndex") = value
            End Set
        End Property

        Public ReadOnly Property SelectedItem As RadComboBoxItem
            Get
                Dim i As Integer = SelectedIndex
                Return If(i < 0, Nothing, _items(i))
            End Get
        End Property

        Public Property SelectedValue As String
            Get
                Dim item As RadComboBoxItem = SelectedItem
                Return If(item Is Nothing, "", item.Value)
            End Get
            Set(ByVal value As String)
                Dim i As Integer = _items.IndexOfValue(value)
                If i >= 0 Then SelectedIndex = i
            End Set
        End Property

        Public Property Text As String
            Get
                Dim item As RadComboBoxItem = SelectedItem
                Return If(item Is Nothing, "", item.Text)
            End Get
            Set(ByVal value As String)
                For i As Integer = 0 To _items.Count - 1
                    If _items(i).Text = value Then
                        SelectedIndex = i
                        Return
                    End If
                Next
            End Set
        End Property

        Protected Overridable Sub OnSelectedIndexChanged(ByVal e As RadComboBoxSelectedIndexChangedEventArgs)
            RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Dim list As New ArrayList()
            For Each item As RadComboBoxItem In _items
                list.Add(item.SaveItem())
            Next
            Return New Pair(MyBase.SaveViewState(), list)
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim p As Pair = TryCast(savedState, Pair)
            If p Is Nothing Then
                MyBase.LoadViewState(savedState)
                Return
            End If
            MyBase.LoadViewState(p.First)
            Dim list As ArrayList = TryCast(p.Second, ArrayList)
            If list Is Nothing Then Return
            _items.Clear()
            For Each s As Object() In list
                Dim item As New RadComboBoxItem()
                item.LoadItem(s)
                _items.Add(item)
            Next
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As String = postCollection(postDataKey)
            If posted Is Nothing Then Return False
            Dim i As Integer = _items.IndexOfValue(posted)
            If i < 0 OrElse i = SelectedIndex Then Return False
            Dim old As RadComboBoxItem = SelectedItem
            SelectedIndex = i
            _changeArgs = New RadComboBoxSelectedIndexChangedEventArgs(_items(i).Text, If(old Is Nothing, "", old.Text), _items(i).Value, If(old Is Nothing, "", old.Value))
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            If _changeArgs IsNot Nothing Then OnSelectedIndexChanged(_changeArgs)
        End Sub

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            StandInScript.Register(Page)
            If Page IsNot Nothing Then Page.RegisterRequiresPostBack(Me)
        End Sub

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute("data-old", SelectedIndex.ToString())
            If AutoPostBack Then writer.AddAttribute("data-autopostback", "1")
            If OnClientSelectedIndexChanging <> "" Then writer.AddAttribute("data-rcb-changing", OnClientSelectedIndexChanging)
            writer.AddAttribute("onchange", "return TelerikStandIn.comboChange(this);")
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            Dim selected As Integer = SelectedIndex
            For i As Integer = 0 To _items.Count - 1
                Dim item As RadComboBoxItem = _items(i)
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.PostValue)
                writer.AddAttribute("data-value", item.Value)
                If i = selected Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                If Not item.Enabled Then writer.AddAttribute(HtmlTextWriterAttribute.Disabled, "disabled")
                If item.ToolTip <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Title, item.ToolTip)
                If item.ImageUrl <> "" Then writer.AddAttribute("data-image", ControlItem.ResolveImage(Me, item.ImageUrl))
                If item.Font.Italic Then writer.AddStyleAttribute(HtmlTextWriterStyle.FontStyle, "italic")
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            Next
        End Sub
    End Class

End Namespace
