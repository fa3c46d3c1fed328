' Stand-in for the commercial control library, written from this page's callers.
' Shared pieces: the skin URL helper, the enums the builders set, animation settings,
' the item base class and the small client script that the stand-in controls use.

Namespace Telerik.Web

    Public NotInheritable Class SkinRegistrar
        Private Sub New()
        End Sub

        ' A plain path under the application; no skin files are served by the stand-in.
        Public Shared Function GetWebResourceUrl(ByVal page As Page, ByVal type As Type, ByVal name As String) As String
            Dim root As String = HttpRuntime.AppDomainAppVirtualPath
            If String.IsNullOrEmpty(root) Then root = "/"
            If Not root.EndsWith("/") Then root &= "/"
            Return root & "Telerik.Web.UI.Skins/" & HttpUtility.UrlPathEncode(name)
        End Function
    End Class

End Namespace

Namespace Telerik.Web.UI.Dock

    Public Enum DefaultCommands
        None = 0
    End Enum

End Namespace

Namespace Telerik.Web.UI

    ''' <summary>
    ''' Each of these enums, like DefaultCommands above, holds only the one or two members that
    ''' callers set. The library's enums of the same names have more members.
    ''' </summary>
    Public Enum DockMode
        Docked = 0
    End Enum

    Public Enum DockHandle
        None = 0
    End Enum

    Public Enum RenderMode
        Native = 0
    End Enum

    Public Enum ToolTipRelativeDisplay
        Element = 0
    End Enum

    Public Enum ToolTipPosition
        BottomCenter = 0
    End Enum

    Public Enum ToolTipHideEvent
        LeaveToolTip = 0
    End Enum

    Public Enum AnimationType
        None = 0
        OutQuint = 1
    End Enum

    Public Class AnimationSettings
        Public Property Type As AnimationType
        Public Property Duration As Integer
    End Class

    ' Base of menu and combo items: a WebControl (for Enabled, ToolTip, Font, attributes)
    ' with Text and Value. Items are not placed in the control tree; their owners keep them.
    Public Class ControlItem
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Li)
        End Sub

        Public Overridable Property Text As String
            Get
                Dim o As Object = ViewState("Text")
                Return If(o Is Nothing, "", CStr(o))
            End Get
            Set(ByVal value As String)
                ViewState("Text") = value
            End Set
        End Property

        Public Overridable Property Value As String
            Get
                Dim o As Object = ViewState("Value")
                Return If(o Is Nothing, "", CStr(o))
            End Get
            Set(ByVal value As String)
                ViewState("Value") = value
            End Set
        End Property

        Public Property ImageUrl As String
            Get
                Dim o As Object = ViewState("ImageUrl")
                Return If(o Is Nothing, "", CStr(o))
            End Get
            Set(ByVal value As String)
                ViewState("ImageUrl") = value
            End Set
        End Property

        ' The item's own fields as one array, for its owner's view state.
        Friend Overridable Function SaveItem() As Object()
            Return New Object() {Text, Value, ImageUrl, ToolTip, Enabled, Attributes("style")}
        End Function

        Friend Overridable Sub LoadItem(ByVal s As Object())
            Text = CStr(s(0))
            Value = CStr(s(1))
            ImageUrl = CStr(s(2))
            ToolTip = CStr(s(3))
            Enabled = CBool(s(4))
            If s(5) IsNot Nothing Then Attributes("style") = CStr(s(5))
        End Sub

        Friend Shared Function ResolveImage(ByVal owner As Control, ByVal url As String) As String
            If String.IsNullOrEmpty(url) Then Return url
            If url.StartsWith("~/") Then
                Dim root As String = HttpRuntime.AppDomainAppVirtualPath
                If String.IsNullOrEmpty(root) Then root = "/"
                If Not root.EndsWith("/") Then root &= "/"
                Return root & url.Substring(2)
            End If
            Return url
        End Function
    End Class

    ' The client script of the stand-in: the $find shim, the menu click, the combo change and
    ' the tooltip. Each page gets it once.
    Friend NotInheritable Class StandInScript
        Private Sub New()
        End Sub

        Private Const Script As String =
"var TelerikStandIn = window.TelerikStandIn || {" & vbLf &
" shims: {}," & vbLf &
" prevFind: null," & vbLf &
" find: function (id) { var s = TelerikStandIn.shims[id]; if (s) return s; return TelerikStandIn.prevFind ? TelerikStandIn.prevFind.apply(this, arguments) : null; }," & vbLf &
" wrap: function () { if (window.$find !== TelerikStandIn.find) { TelerikStandIn.prevFind = window.$find || null; window.$find = TelerikStandIn.find; } }," & vbLf &
" args: function (text, value) { var c = false; return { get_item: function () { return { get_text: function () { return text; }, get_value: function () { return value; } }; }, set_cancel: function (v) { c = !!v; }, get_cancel: function () { return c; } }; }," & vbLf &
" call: function (fn, sender, a) { if (fn && typeof window[fn] === 'function') { window[fn](sender, a); } return a.get_cancel(); }," & vbLf &
" menuClick: function (a) {" & vbLf &
"  if (a.getAttribute('data-disabled')) { return false; }" & vbLf &
"  var menu = a; while (menu && !(menu.getAttribute && menu.getAttribute('data-rm-uid'))) { menu = menu.parentNode; }" & vbLf &
"  var args = TelerikStandIn.args(a.getAttribute('data-text') || '', a.getAttribute('data-value') || '');" & vbLf &
"  if (TelerikStandIn.call(menu.getAttribute('data-rm-clicking'), menu, args)) { return false; }" & vbLf &
"  var sub = a.parentNode.getElementsByTagName('ul')[0];" & vbLf &
"  if (sub) { sub.style.display = (sub.style.display === 'block') ? '' : 'block'; }" & vbLf &
"  var arg = a.getAttribute('data-arg');" & vbLf &
"  if (arg) { __doPostBack(menu.getAttribute('data-rm-uid'), arg); return false; }" & vbLf &
"  var url = a.getAttribute('data-url'); if (url) { window.location.href = url; }" & vbLf &
"  return false;" & vbLf &
" }," & vbLf &
" comboChange: function (sel) {" & vbLf &
"  var old = parseInt(sel.getAttribute('data-old'), 10); var opt = sel.options[sel.selectedIndex];" & vbLf &
"  var args = TelerikStandIn.args(opt ? opt.text : '', opt ? (opt.getAttribute('data-value') || '') : '');" & vbLf &
"  if (TelerikStandIn.call(sel.getAttribute('data-rcb-changing'), sel, args)) { sel.selectedIndex = old; return false; }" & vbLf &
"  sel.setAttribute('data-old', sel.selectedIndex);" & vbLf &
"  if (sel.getAttribute('data-autopostback')) { __doPostBack(sel.name, ''); }" & vbLf &
"  return true;" & vbLf &
" }," & vbLf &
" tip: function (id, targetId) {" & vbLf &
"  var t = document.getElementById(targetId), d = document.getElementById(id); if (!t || !d) { return; }" & vbLf &
"  t.onmouseover = function () { d.style.display = 'block'; };" & vbLf &
"  d.onmouseleave = function () { d.style.display = 'none'; };" & vbLf &
" }" & vbLf &
"};" & vbLf &
"window.TelerikStandIn = TelerikStandIn;" & vbLf &
"TelerikStandIn.wrap();" & vbLf

        Private Const Css As String =
"<style type=""text/css"">" &
".rmStandIn ul{list-style:none;margin:0;padding:0;}" &
".rmStandIn li{position:relative;display:inline-block;}" &
".rmStandIn li li{display:block;white-space:nowrap;}" &
".rmStandIn li ul{display:none;position:absolute;left:0;top:100%;background:#fff;border:1px solid #ccc;z-index:100;}" &
".rmStandIn li:hover>ul{display:block;}" &
".rmStandIn a.rmDisabled{color:#999;cursor:default;}" &
"</style>"

        ' Registers the script (top of the form) and, at the end of the form, re-applies the
        ' $find shim in case a later script replaced $find.
        Friend Shared Sub Register(ByVal page As Page)
            If page Is Nothing Then Return
            Dim cs As ClientScriptManager = page.ClientScript
            If Not cs.IsClientScriptBlockRegistered(GetType(StandInScript), "script") Then
                cs.RegisterClientScriptBlock(GetType(StandInScript), "script", Script, True)
                cs.RegisterClientScriptBlock(GetType(StandInScript), "css", Css, False)
                cs.RegisterStartupScript(GetType(StandInScript), "wrap", "TelerikStandIn.wrap();" & vbLf, True)
            End If
            ' __doPostBack is needed by every stand-in control that posts back.
            cs.GetPostBackEventReference(page, "")
        End Sub

        Friend Shared Function JsString(ByVal s As String) As String
            Return "'" & HttpUtility.JavaScriptStringEncode(s) & "'"
        End Function
    End Class

End Namespace
