' Stand-in for the commercial control library, written from this page's callers.
' The AJAX pieces: the manager (full postbacks here), its settings, the panel, the code block
' and the script manager.

Namespace Telerik.Web.UI

    Public Class AjaxRequestEventArgs
        Inherits EventArgs

        Private ReadOnly _argument As String

        Public Sub New(ByVal argument As String)
            _argument = argument
        End Sub

        Public ReadOnly Property Argument As String
            Get
                Return _argument
            End Get
        End Property
    End Class

    Public Delegate Sub RadAjaxControlEventHandler(ByVal sender As Object, ByVal e As AjaxRequestEventArgs)

    Public Class AjaxUpdatedControl
        Public Property ControlID As String = ""
        Public Property LoadingPanelID As String = ""
        Public Property UpdatePanelRenderMode As UpdatePanelRenderMode = UpdatePanelRenderMode.Block
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits System.Collections.ObjectModel.Collection(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxSetting
        Private ReadOnly _updated As New AjaxUpdatedControlsCollection()

        Public Property AjaxControlID As String = ""

        Public ReadOnly Property UpdatedControls As AjaxUpdatedControlsCollection
            Get
                Return _updated
            End Get
        End Property
    End Class

    Public Class AjaxSettingsCollection
        Inherits System.Collections.ObjectModel.Collection(Of AjaxSetting)
    End Class

    ' $find(ClientID).ajaxRequest(arg) posts the page back with this control as the event target;
    ' the postback raises AjaxRequest with the argument. The settings are kept, without behaviour.
    Public Class RadAjaxManager
        Inherits WebControl
        Implements IPostBackEventHandler

        Private ReadOnly _settings As New AjaxSettingsCollection()

        Public Event AjaxRequest As RadAjaxControlEventHandler

        Public ReadOnly Property AjaxSettings As AjaxSettingsCollection
            Get
                Return _settings
            End Get
        End Property

        Protected Overridable Sub OnAjaxRequest(ByVal e As AjaxRequestEventArgs)
            RaiseEvent AjaxRequest(Me, e)
        End Sub

        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            OnAjaxRequest(New AjaxRequestEventArgs(eventArgument))
        End Sub

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            StandInScript.Register(Page)
            Page.ClientScript.GetPostBackEventReference(Me, "")
            Page.ClientScript.RegisterClientScriptBlock(GetType(RadAjaxManager), "shim:" & ClientID,
                "TelerikStandIn.shims[" & StandInScript.JsString(ClientID) & "] = { ajaxRequest: function (arg) { __doPostBack(" &
                StandInScript.JsString(UniqueID) & ", arg); } };" & vbLf, True)
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        End Sub
    End Class

    ' A plain div around its children.
    Public Class RadAjaxPanel
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub
    End Class

    ' Renders its children, or the page's render delegate (Control does both already).
    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

End Namespace
