Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.Caching
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class hosts_host_aspx
    Inherits Global.hosts_host

    <DebuggerNonUserCode()>
    Private Function __BuildControlSQLServerCredentials() As HtmlTableRow
        ' Builds the row, stores it in the SQLServerCredentials field and fills its cells through
        ' __BuildControl__control56. The field is assigned before anything else, so the page class
        ' holds the same instance that is returned and placed in the tree.
        Dim ctrl As New HtmlTableRow()
        SQLServerCredentials = ctrl
        ctrl.ID = "SQLServerCredentials"
        ' With Visible False, neither the row nor any cell under it renders until Visible is set
        ' to True. The cells are still built and stay in the control tree meanwhile.
        ctrl.Visible = False
        __BuildControl__control56(ctrl.Cells)
        ' The five-slot array holds the control first, Nothing second and a Boolean last. In this
        ' file the Boolean is True in each plain LiteralControl builder and False in the builders
        ' of server controls such as this row.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18845, 1209, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As LiteralControl
        ' This literal ends a table begun by earlier markup and opens a floated div with 13 px top
        ' and 10 px bottom padding. The div is left open, so the controls added after it render
        ' inside it until a later closing tag, and the pieces must keep their order.
        Dim ctrl As New LiteralControl("   " & vbCrLf & "                                                        </table>                                                          " & vbCrLf & "                                                        " & vbCrLf & "                                                        <div style=""padding-top: 13px; float: left; padding-bottom: 10px;"">" & vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20054, 372, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As LiteralControl
        ' Static markup for the message: a three-cell table with an info icon, a spacer cell and
        ' the text. It is written out exactly as given, with no encoding, so any edit must remain
        ' valid HTML.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                               <table style=""padding: 0px; border: 0px"">" & vbCrLf & "                                                                    <tr>" & vbCrLf & "                                                                        <td style=""vertical-align: top;""><img src=""/images/red-info-16.png"" /></td>" & vbCrLf & "                                                                        <td style=""vertical-align: top;"">&nbsp;</td>" & vbCrLf & "                                                                        <td style=""vertical-align: top;"">You have not been given access to either version of the available Remote Session Launchers. Please speak to your Passwordstate Security Administrator(s) for access.</td>" & vbCrLf & "                                                                    </tr>" & vbCrLf & "                                                                </table>  " & vbCrLf & "                                                                <br />  " & vbCrLf & "                                                             ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20485, 1011, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNoRSLPermissions() As HtmlGenericControl
        ' The span holds the no-access message as its only child. Because the span starts hidden,
        ' hiding the parent is enough to hide the literal inside it. The message appears only once
        ' Visible is set to True.
        Dim ctrl As New HtmlGenericControl("span")
        NoRSLPermissions = ctrl
        ctrl.ID = "NoRSLPermissions"
        ctrl.Visible = False
        Dim literal As LiteralControl = __BuildControl__control65()
        Dim parser As IParserAccessor = ctrl
        ' AddParsedSubObject on an HtmlGenericControl adds the literal to the span's Controls, so
        ' it renders between the span's opening and closing tags.
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20426, 1077, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As LiteralControl
        Dim ctrl As New LiteralControl("   " & vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21503, 65, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As LiteralControl
        ' This uses the same three-cell layout as the no-access message, with a different text.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                               <table style=""padding: 0px; border: 0px"">" & vbCrLf & "                                                                    <tr>" & vbCrLf & "                                                                        <td style=""vertical-align: top;""><img src=""/images/red-info-16.png"" /></td>" & vbCrLf & "                                                                        <td style=""vertical-align: top;"">&nbsp;</td>" & vbCrLf & "                                                                        <td style=""vertical-align: top;"">You must have access to the Client based version of the Remote Session Launcher for the type of session you are trying to launch.</td>" & vbCrLf & "                                                                    </tr>" & vbCrLf & "                                                                </table>    " & vbCrLf & "                                                                <br />" & vbCrLf & "                                                             ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21633, 976, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlClientLauncherRequired() As HtmlGenericControl
        ' It is built like NoRSLPermissions: a hidden span stored in its own page field, holding
        ' one static message. The two spans are separate controls, so each can be shown on its
        ' own.
        Dim ctrl As New HtmlGenericControl("span")
        ClientLauncherRequired = ctrl
        ctrl.ID = "ClientLauncherRequired"
        ctrl.Visible = False
        Dim literal As LiteralControl = __BuildControl__control67()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21568, 1048, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As LiteralControl
        Dim ctrl As New LiteralControl(" " & vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22616, 63, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As LiteralControl
        ' This is the heading of the client launcher block. Its trailing br puts the separator div
        ' on the next line.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                                <span style=""font-size: 14px; font-weight: 600;"">Client Based Launcher</span><br />" & vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22718, 215, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv1() As HtmlGenericControl
        ' This is a full-width separator line under the heading. Div2 repeats the same class and
        ' style under the browser heading. Each needs its own instance because a control can have
        ' only one parent.
        Dim ctrl As New HtmlGenericControl("div")
        Div1 = ctrl
        ctrl.ID = "Div1"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "line")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; margin-top: 3px;  margin-bottom: 5px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22933, 108, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23041, 66, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLaunchImage() As HtmlImage
        ' Every launch image in this file uses the same inline style string, so a change to the
        ' spacing or alignment must be made in each one.
        Dim ctrl As New HtmlImage()
        LaunchImage = ctrl
        ctrl.ID = "LaunchImage"
        ' The path starts with a slash, so it points at the site root rather than the application
        ' root. The "~/" paths used elsewhere on the page resolve against the application instead.
        ctrl.Src = "/images/rsl_rdp_bw.png"
        ctrl.Alt = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; padding-right: 8px; margin-top: 2px; border-style: none;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23219, 169, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As LiteralControl
        Dim ctrl As New LiteralControl("Auto Launch")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23388, 11, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRemoteSessionButton() As LinkButton
        ' This is a postback link whose content is an icon followed by the caption Auto Launch. It
        ' is stored in the RemoteSessionButton field so the page class can reach it.
        Dim ctrl As New LinkButton()
        RemoteSessionButton = ctrl
        ' The skin is applied before the explicit properties, so CssClass, CausesValidation and
        ' Height below override any values the skin sets.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RemoteSessionButton"
        ctrl.CssClass = "stLink2"
        ' With CausesValidation False, a click posts back without running the page's validators,
        ' so an invalid field elsewhere on the page cannot stop the postback.
        ctrl.CausesValidation = False
        ' 28.0R is a Double. The Unit renders as a 28px height in the link's style.
        ctrl.Height = New Unit(28.0R, UnitType.Pixel)
        Dim image As HtmlImage = __BuildControlLaunchImage()
        Dim parser As IParserAccessor = ctrl
        ' Children render in the order they are added: the icon first, then the caption from
        ' __BuildControl__control71.
        parser.AddParsedSubObject(image)
        Dim literal As LiteralControl = __BuildControl__control71()
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23107, 309, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As LiteralControl
        Dim ctrl As New LiteralControl("                                                            " & vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23416, 126, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlManualLaunchImage() As HtmlImage
        Dim ctrl As New HtmlImage()
        ManualLaunchImage = ctrl
        ctrl.ID = "ManualLaunchImage"
        ctrl.Src = "/images/rsl_manual.png"
        ctrl.Alt = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; padding-right: 8px; margin-top: 2px; border-style: none;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23660, 175, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As LiteralControl
        Dim ctrl As New LiteralControl("Manual Launch")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23835, 13, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlManualRemoteSessionButton() As LinkButton
        ' This is built the same way as RemoteSessionButton. The two differ only in field, ID,
        ' icon and caption.
        Dim ctrl As New LinkButton()
        ManualRemoteSessionButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ManualRemoteSessionButton"
        ctrl.CssClass = "stLink2"
        ctrl.CausesValidation = False
        ctrl.Height = New Unit(28.0R, UnitType.Pixel)
        Dim image As HtmlImage = __BuildControlManualLaunchImage()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(image)
        Dim literal As LiteralControl = __BuildControl__control73()
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23542, 323, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As LiteralControl
        Dim ctrl As New LiteralControl("  " & vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23865, 68, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSQLLaunchImage() As HtmlImage
        Dim ctrl As New HtmlImage()
        SQLLaunchImage = ctrl
        ctrl.ID = "SQLLaunchImage"
        ctrl.Src = "/images/rsl_sql_bw.png"
        ctrl.Alt = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; padding-right: 8px; margin-top: 2px; border-style: none;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24048, 172, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As LiteralControl
        Dim ctrl As New LiteralControl("Auto Launch")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24220, 11, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRemoteSessionSQLButton() As LinkButton
        ' This is the SQL counterpart of RemoteSessionButton, with its own field, ID and icon but
        ' the same caption and sizing.
        Dim ctrl As New LinkButton()
        RemoteSessionSQLButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RemoteSessionSQLButton"
        ctrl.CssClass = "stLink2"
        ctrl.CausesValidation = False
        ctrl.Height = New Unit(28.0R, UnitType.Pixel)
        Dim image As HtmlImage = __BuildControlSQLLaunchImage()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(image)
        Dim literal As LiteralControl = __BuildControl__control75()
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23933, 315, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24248, 66, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSQLManualLaunchImage() As HtmlImage
        Dim ctrl As New HtmlImage()
        SQLManualLaunchImage = ctrl
        ctrl.ID = "SQLManualLaunchImage"
        ctrl.Src = "/images/rsl_sql.png"
        ctrl.Alt = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; padding-right: 8px; margin-top: 2px; border-style: none;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24435, 175, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As LiteralControl
        Dim ctrl As New LiteralControl("Manual Launch")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24610, 13, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlManualRemoteSessionSQLButton() As LinkButton
        ' This is the fourth launch button. It pairs the Manual Launch caption with the SQL manual
        ' icon.
        Dim ctrl As New LinkButton()
        ManualRemoteSessionSQLButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ManualRemoteSessionSQLButton"
        ctrl.CssClass = "stLink2"
        ctrl.CausesValidation = False
        ctrl.Height = New Unit(28.0R, UnitType.Pixel)
        Dim image As HtmlImage = __BuildControlSQLManualLaunchImage()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(image)
        Dim literal As LiteralControl = __BuildControl__control77()
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24314, 326, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As LiteralControl
        ' Two line breaks close the client block, so the browser launcher heading that follows
        ' starts below the buttons.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                                " & vbCrLf & "                                                                <br /><br />" & vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24640, 206, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlClientButtons() As HtmlGenericControl
        ' This div groups the client heading, separator and four buttons. It is stored in the
        ' ClientButtons field, so setting its Visible shows or hides the whole block in one step.
        Dim ctrl As New HtmlGenericControl("div")
        ClientButtons = ctrl
        ctrl.ID = "ClientButtons"
        Dim headerLiteral As LiteralControl = __BuildControl__control69()
        Dim parser As IParserAccessor = ctrl
        ' The add order is the render order: heading, separator div, whitespace, auto button,
        ' whitespace, manual button, whitespace, SQL auto button, whitespace, SQL manual button,
        ' then the two line breaks. The whitespace literals keep a space between the inline link
        ' buttons.
        parser.AddParsedSubObject(headerLiteral)
        Dim lineDiv As HtmlGenericControl = __BuildControlDiv1()
        parser.AddParsedSubObject(lineDiv)
        Dim literal1 As LiteralControl = __BuildControl__control70()
        parser.AddParsedSubObject(literal1)
        Dim autoButton As LinkButton = __BuildControlRemoteSessionButton()
        parser.AddParsedSubObject(autoButton)
        Dim literal2 As LiteralControl = __BuildControl__control72()
        parser.AddParsedSubObject(literal2)
        Dim manualButton As LinkButton = __BuildControlManualRemoteSessionButton()
        parser.AddParsedSubObject(manualButton)
        Dim literal3 As LiteralControl = __BuildControl__control74()
        parser.AddParsedSubObject(literal3)
        Dim sqlAutoButton As LinkButton = __BuildControlRemoteSessionSQLButton()
        parser.AddParsedSubObject(sqlAutoButton)
        Dim literal4 As LiteralControl = __BuildControl__control76()
        parser.AddParsedSubObject(literal4)
        Dim sqlManualButton As LinkButton = __BuildControlManualRemoteSessionSQLButton()
        parser.AddParsedSubObject(sqlManualButton)
        Dim trailingLiteral As LiteralControl = __BuildControl__control78()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22679, 2173, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24852, 62, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As LiteralControl
        ' This is the browser launcher heading. Two non-breaking spaces follow it, so the
        ' recording warning added next sits on the same line with a small gap.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                            <span style=""font-size: 14px; font-weight: 600;"">Browser Based Launcher</span>&nbsp;&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24954, 152, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As LiteralControl
        ' This is raw markup: an icon pulled 4 px down to line up with the text, two spaces, and
        ' the notice itself.
        Dim ctrl As New LiteralControl("<img src=""/images/red-sessionrecording-16.png"" style=""margin-bottom: -4px;"" />&nbsp;&nbsp;Your sessions will be recorded")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25169, 120, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRecordingWarning() As HtmlGenericControl
        ' Unlike the two message spans, this span sets no Visible value, so it renders whenever
        ' its parent does. The page can still reach it through the RecordingWarning field.
        Dim ctrl As New HtmlGenericControl("span")
        RecordingWarning = ctrl
        ctrl.ID = "RecordingWarning"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: red;")
        Dim literal As LiteralControl = __BuildControl__control81()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25106, 190, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As LiteralControl
        ' The br ends the heading line, so Div2 starts underneath the heading and the warning.
        Dim ctrl As New LiteralControl("<br />" & vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25296, 68, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv2() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Div2 = ctrl
        ctrl.ID = "Div2"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "line")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; margin-top: 3px;  margin-bottom: 5px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25364, 108, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25472, 62, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBrowserLaunchImage() As HtmlImage
        ' The browser auto-launch icon uses the same image path as LaunchImage in the client
        ' block. It is still a separate control, with its own ID and field.
        Dim ctrl As New HtmlImage()
        BrowserLaunchImage = ctrl
        ctrl.ID = "BrowserLaunchImage"
        ctrl.Src = "/images/rsl_rdp_bw.png"
        ctrl.Alt = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; padding-right: 8px; margin-top: 2px; border-style: none;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25653, 176, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As LiteralControl
        ' This caption has the same text as the client auto button. It needs its own literal
        ' because a literal can belong to only one parent.
        Dim ctrl As New LiteralControl("Auto Launch")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25829, 11, True})
        Return ctrl
    End Function

End Class
End Namespace
