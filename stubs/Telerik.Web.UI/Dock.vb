' Stand-in for the commercial control library, written from this page's callers.
' The dock layout, zones, docks (plain divs around their content) and the tooltip.

Namespace Telerik.Web.UI

    Public Class RadDockLayout
        Inherits Control

        Public Property Skin As String = ""
        Public Property RenderingMode As RenderMode = RenderMode.Native
    End Class

    Public Class RadDockZone
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Public Property Orientation As Orientation = Orientation.Vertical
    End Class

    ' The content template is instantiated as soon as it is set, so the page's fields for the
    ' controls inside it are set while the page builds its tree.
    Public Class RadDock
        Inherits WebControl

        Private _contentTemplate As ITemplate

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        ''' <summary>
        ''' Title is never rendered, and AllowedZones, DockMode and DockHandle are not acted on. A
        ''' dock is therefore a plain div, without the title bar or dragging of the library's
        ''' RadDock.
        ''' </summary>
        Public Property Title As String = ""
        Public Property DockMode As DockMode = DockMode.Docked
        Public Property DockHandle As DockHandle = DockHandle.None
        Public Property DefaultCommands As Telerik.Web.UI.Dock.DefaultCommands = Telerik.Web.UI.Dock.DefaultCommands.None
        Public Property AllowedZones As String() = New String() {}

        <TemplateInstance(TemplateInstance.Single)>
        Public Property ContentTemplate As ITemplate
            Get
                Return _contentTemplate
            End Get
            Set(ByVal value As ITemplate)
                _contentTemplate = value
                Controls.Clear()
                If value IsNot Nothing Then
                    value.InstantiateIn(Me)
                End If
            End Set
        End Property
    End Class

    ' Renders its Text in a div that is hidden until the mouse is over the target control.
    Public Class RadToolTip
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Public Property Text As String
            Get
                Dim o As Object = ViewState("Text")
                Return If(o Is Nothing, "", CStr(o))
            End Get
            Set(ByVal value As String)
                ViewState("Text") = value
            End Set
        End Property

        Public Property TargetControlID As String = ""
        Public Property Skin As String = ""
        ''' <summary>
        ''' RelativeTo and Position are not applied. The div is positioned absolutely with no
        ''' coordinates set, instead of being placed at the target's bottom centre as in the
        ''' library.
        ''' </summary>
        Public Property RelativeTo As ToolTipRelativeDisplay = ToolTipRelativeDisplay.Element
        Public Property Position As ToolTipPosition = ToolTipPosition.BottomCenter
        Public Property HideEvent As ToolTipHideEvent = ToolTipHideEvent.LeaveToolTip

        Private Function TargetClientID() As String
            If String.IsNullOrEmpty(TargetControlID) Then Return ""
            Dim target As Control = Nothing
            If NamingContainer IsNot Nothing Then target = NamingContainer.FindControl(TargetControlID)
            If target Is Nothing AndAlso Page IsNot Nothing Then target = Page.FindControl(TargetControlID)
            Return If(target Is Nothing, TargetControlID, target.ClientID)
        End Function

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            StandInScript.Register(Page)
            Page.ClientScript.RegisterStartupScript(GetType(RadToolTip), "tip:" & ClientID,
                "TelerikStandIn.tip(" & StandInScript.JsString(ClientID) & ", " & StandInScript.JsString(TargetClientID()) & ");" & vbLf, True)
        End Sub

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none")
            writer.AddStyleAttribute(HtmlTextWriterStyle.Position, "absolute")
            writer.AddStyleAttribute(HtmlTextWriterStyle.ZIndex, "1000")
            writer.AddAttribute("data-rtt-target", TargetClientID())
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            writer.Write(Text)
            MyBase.RenderContents(writer)
        End Sub
    End Class

End Namespace
