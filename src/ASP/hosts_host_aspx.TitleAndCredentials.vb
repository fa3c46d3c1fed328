Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class hosts_host_aspx
    Inherits Global.hosts_host

    ''' <summary>
    ''' Builds the page's RadAjaxManager and stores it in the RadAjaxManager1 field. Its
    ''' AjaxSettings collection is filled by __BuildControl__control12 before the finished control
    ''' is returned to whichever builder places it in the tree.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManager
        Dim ctrl As New Global.Telerik.Web.UI.RadAjaxManager()
        ' The field is assigned before any property is set, so page code that reads
        ' RadAjaxManager1 gets the same instance that goes into the control tree.
        Me.RadAjaxManager1 = ctrl
        ' The skin is applied before the explicit settings below, so those values override
        ' anything the stylesheet theme supplies for this control; moving this call later would
        ' let the skin win.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxManager1"
        ' AsyncPostBackTimeout is passed through IAttributeAccessor as the string "3600" rather
        ' than a typed property, so the control receives it the same way it reads an attribute
        ' written in markup.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
        ' AjaxSettings is handed over as a collection for __BuildControl__control12 to fill in
        ' place; that method returns nothing.
        Me.__BuildControl__control12(ctrl.AjaxSettings)
        ' Each builder function in this file ends by passing its new control, inside a
        ' five-element array, to __PageInspector_SetTraceData. The final Boolean is True for the
        ' plain LiteralControl builders and False for the rest.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12643, 1922, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As Global.System.Web.UI.LiteralControl
        ' This is static markup only: an empty div with id d_clip_container3 plus surrounding
        ' whitespace. As a LiteralControl it has no server-side ID and its text is emitted
        ' verbatim.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div id=""d_clip_container3""></div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14565, 50, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Global.System.Web.UI.LiteralControl
        ' This literal holds only whitespace and keeps the rendered HTML's line breaks and
        ' indentation in line with the markup. Removing it changes formatting only.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14721, 10, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Global.System.Web.UI.LiteralControl
        ' Opens innerPageContainer and paddingContainer without closing them. The matching closing
        ' tags must come from siblings rendered after this literal, so it only yields well-formed
        ' HTML when rendered in sequence with them.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14831, 175, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As Global.System.Web.UI.LiteralControl
        ' Opens the title div. The literal from __BuildControl__control40 closes it, and
        ' TitleLabel sits between the two inside the same table cell.
        Dim ctrl As New Global.System.Web.UI.LiteralControl("<div class=""homePageTitle"" style=""padding-right: 15px;"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15116, 56, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates TitleLabel with no Text, so it renders an empty span until page code assigns text
    ''' through the TitleLabel field. The label repeats the homePageTitle class of the div that
    ''' wraps it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTitleLabel() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.TitleLabel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TitleLabel"
        ctrl.CssClass = "homePageTitle"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15172, 79, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As Global.System.Web.UI.LiteralControl
        ' Closes the div opened by the literal from __BuildControl__control39.
        Dim ctrl As New Global.System.Web.UI.LiteralControl("</div>")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15251, 6, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the title table's single cell. Children are appended through
    ''' IParserAccessor.AddParsedSubObject, and the order in which they are added is the order in
    ''' which they render: opening div, TitleLabel, closing div.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        Dim openDiv As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control39()
        Dim titleLabelControl As Global.System.Web.UI.WebControls.Label
        Dim closeDiv As Global.System.Web.UI.LiteralControl
        ' The three AddParsedSubObject calls below must stay in this order, or the closing tag
        ' would render before the label and the div would no longer wrap it.
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(openDiv)
        titleLabelControl = Me.__BuildControlTitleLabel()
        parser.AddParsedSubObject(titleLabelControl)
        closeDiv = Me.__BuildControl__control40()
        parser.AddParsedSubObject(closeDiv)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15112, 150, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the Cells collection passed in by __BuildControl__control36 with the one cell from
    ''' __BuildControl__control38. It returns nothing because it only adds to that collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control38()
        __ctrl.Add(cell)
    End Sub

    ''' <summary>
    ''' Builds the title table's only row and delegates cell creation to __BuildControl__control37,
    ''' which receives the row's own Cells collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.__BuildControl__control37(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15086, 199, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds the row from __BuildControl__control36 to the Rows collection of the homePageTitle
    ''' table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRowCollection)
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControl__control36()
        __ctrl.Add(row)
    End Sub

    ''' <summary>
    ''' Root of the title subtree. The homePageTitle table gets its row through
    ''' __BuildControl__control35. That row gets its cell through __BuildControl__control37, and the
    ''' cell holds the div, TitleLabel and closing div.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhomePageTitle() As Global.System.Web.UI.HtmlControls.HtmlTable
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTable()
        Me.homePageTitle = ctrl
        ctrl.ID = "homePageTitle"
        ' The style is set as a raw attribute string, so it renders exactly as written rather than
        ' through a typed Style property.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "border: 0px;")
        Me.__BuildControl__control35(ctrl.Rows)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15006, 301, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As Global.System.Web.UI.LiteralControl
        ' Whitespace-only literal between the title table and the titleLine div.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "           " & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15307, 27, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds titleLine, an empty div with class line. Its negative top margin pulls it 5 pixels
    ''' upward toward the title table above it, and it has no children.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltitleLine() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.titleLine = ctrl
        ctrl.ID = "titleLine"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "line")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%; margin-top: -5px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15334, 93, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As Global.System.Web.UI.LiteralControl
        ' Whitespace-only literal between titleLine and the subscription alert.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(" " & vbCrLf & "                           " & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15427, 44, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As Global.System.Web.UI.LiteralControl
        ' Starts the alert's content with a line break, so the icon and message begin below
        ' anything that precedes them inside the floated div.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                <br />" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15571, 42, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the info icon shown inside SubscriptionAlert. The leading ~ is resolved against the
    ''' application root at render time, so the path works from any folder depth.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImage5() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As New Global.System.Web.UI.WebControls.Image()
        Me.Image5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Image5"
        ctrl.ImageUrl = "~/images/red-info-16.png"
        ' AbsBottom lines the icon's bottom edge up with the bottom of the text line it sits on.
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsBottom
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15613, 99, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As Global.System.Web.UI.LiteralControl
        ' The alert message is fixed here and is not set from code. The &nbsp; keeps a guaranteed
        ' space between the icon and the text, since the newline and indentation before it
        ' collapse in HTML.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                &nbsp;Your license subscription for Remote Site Locations has expired prevent access to multiple features on this page." & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15712, 151, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the subscription alert: a div holding a line break, Image5 and the message literal.
    ''' Because Visible is False, neither the div nor any child is rendered until page code sets
    ''' SubscriptionAlert.Visible to True. The children are still created and stay reachable through
    ''' the Image5 field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSubscriptionAlert() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.SubscriptionAlert = ctrl
        ctrl.ID = "SubscriptionAlert"
        ' Hiding the parent hides the whole subtree, so showing the alert needs only this one
        ' flag; Image5's own Visible setting is left untouched.
        ctrl.Visible = False
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding-left: 20px; float: left;")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control43()
        Dim alertImage As Global.System.Web.UI.WebControls.Image
        Dim messageLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        ' Add order is render order: line break first, then the icon, then the text.
        parser.AddParsedSubObject(leadingLiteral)
        alertImage = Me.__BuildControlImage5()
        parser.AddParsedSubObject(alertImage)
        messageLiteral = Me.__BuildControl__control44()
        parser.AddParsedSubObject(messageLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15471, 398, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As Global.System.Web.UI.LiteralControl
        ' Whitespace-only literal.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15869, 20, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As Global.System.Web.UI.LiteralControl
        ' Opens a full-width table and its first row without closing either. The closing tags must
        ' come from markup rendered later in sequence.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <table style=""width: 100%;"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15988, 110, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As Global.System.Web.UI.LiteralControl
        ' Whitespace-only literal.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16166, 34, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            ")
        ' This is the only literal in the file whose TemplateControl is set, and it is set to this
        ' page. Its content is whitespace, so what it renders does not depend on that setting.
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16747, 46, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As Global.System.Web.UI.LiteralControl
        ' Whitespace-only literal.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                " & vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16868, 100, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As Global.System.Web.UI.LiteralControl
        ' Opens a legend, a padded div, a table, a row and a cell for the credential selector, and
        ' carries the fixed instruction text. The cell is closed by __BuildControl__control53 and
        ' the row by __BuildControl__control55, so these literals and the controls between them
        ' must keep their order.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    <legend class=""title"" style=""margin-left: 10px;"">Remote Session Launcher</legend>" & vbCrLf & vbCrLf & "                                                    <div style=""padding: 5px 10px 5px 10px;"">" & vbCrLf & vbCrLf & "                                                        <span style=""font-size: 13px;"">Please choose appropriate authentication credential and Launch button below.</span><br /><br />" & vbCrLf & "                                                        <table style=""border: 0; padding: 0px; margin-left: -2px;"">" & vbCrLf & "                                                        <tr>" & vbCrLf & "                                                            <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17054, 772, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds LinkedCredentialsLabel with fixed text. The black ForeColor is set after the skin is
    ''' applied, so it overrides any colour the theme gives labels.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkedCredentialsLabel() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.LinkedCredentialsLabel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkedCredentialsLabel"
        ctrl.Text = "Linked Credential(s)"
        ctrl.ForeColor = Global.System.Drawing.Color.Black
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17826, 112, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As Global.System.Web.UI.LiteralControl
        ' Puts a colon after LinkedCredentialsLabel, closes the label's cell and opens the cell
        ' that holds CredentialsNodeImage and the Credentials combo box.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                : " & vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17938, 310, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds CredentialsNodeImage with its size fixed at 16 by 16 pixels and no ImageUrl. It
    ''' starts hidden, so page code must supply both the URL and Visible before it appears. The
    ''' fixed size keeps the layout the same whatever the image's natural dimensions are.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCredentialsNodeImage() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As New Global.System.Web.UI.WebControls.Image()
        Me.CredentialsNodeImage = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CredentialsNodeImage"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsMiddle
        ctrl.Visible = False
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18248, 116, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As Global.System.Web.UI.LiteralControl
        ' Whitespace-only literal between the node image and the Credentials combo box.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18364, 66, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Credentials combo box. AutoPostBack makes every selection change post the page
    ''' back, and CausesValidation False means that postback does not run the page's validators. The
    ''' Contains filter narrows the list to items containing the typed text. With AllowCustomText
    ''' False, the user cannot type a value that is not in the list.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCredentials() As Global.Telerik.Web.UI.RadComboBox
        Dim ctrl As New Global.Telerik.Web.UI.RadComboBox()
        Me.Credentials = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Credentials"
        ctrl.Skin = "Metro"
        ctrl.AutoPostBack = True
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(392.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' MaxHeight caps the dropdown at 220 pixels, so a longer item list scrolls instead of
        ' growing the popup.
        ctrl.MaxHeight = New Global.System.Web.UI.WebControls.Unit(220.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.CausesValidation = False
        ctrl.Filter = Global.Telerik.Web.UI.RadComboBoxFilter.Contains
        ctrl.AllowCustomText = False
        ' MarkFirstMatch False stops the combo from auto-highlighting the first item that matches
        ' while the user types.
        ctrl.MarkFirstMatch = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18430, 226, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As Global.System.Web.UI.LiteralControl
        ' Closes the cell opened by __BuildControl__control53 and the row opened by
        ' __BuildControl__control52. The SQL cells that follow are server-side HtmlTableCell
        ' controls rather than literal markup.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr> " & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18656, 189, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As Global.System.Web.UI.LiteralControl
        ' Whitespace-only literal that opens the SQL label cell's content.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19015, 66, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds SQLLinkedCredentialsLabel the same way as LinkedCredentialsLabel: the field is
    ''' assigned first, the skin is applied, then fixed text and a black colour override it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSQLLinkedCredentialsLabel() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.SQLLinkedCredentialsLabel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SQLLinkedCredentialsLabel"
        ctrl.Text = "SQL Linked Credential(s)"
        ctrl.ForeColor = Global.System.Drawing.Color.Black
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19081, 119, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As Global.System.Web.UI.LiteralControl
        ' Puts a colon after the SQL label. Unlike __BuildControl__control53, it contains no
        ' closing td, because the enclosing HtmlTableCell renders its own closing tag.
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                : " & vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19200, 130, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the SQL label cell as an HtmlTableCell. It carries the same inline style as the
    ''' literal td cells in the row above, so the two rows line up. Its children render in the order
    ''' whitespace, SQLLinkedCredentialsLabel, colon.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 20px; vertical-align: top;")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control58()
        Dim sqlLabel As Global.System.Web.UI.WebControls.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(leadingLiteral)
        sqlLabel = Me.__BuildControlSQLLinkedCredentialsLabel()
        parser.AddParsedSubObject(sqlLabel)
        trailingLiteral = Me.__BuildControl__control59()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18968, 367, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19444, 66, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds SQLCredentialsNodeImage the same way as CredentialsNodeImage: hidden, fixed at 16 by
    ''' 16 pixels, and with no ImageUrl until page code sets one.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSQLCredentialsNodeImage() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As New Global.System.Web.UI.WebControls.Image()
        Me.SQLCredentialsNodeImage = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SQLCredentialsNodeImage"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsMiddle
        ctrl.Visible = False
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19510, 119, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19629, 66, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds SQLCredentials with the same skin, width, postback, validation, filter and text
    ''' settings as Credentials. Here Width is assigned before AutoPostBack, and that order has no
    ''' effect on the result.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSQLCredentials() As Global.Telerik.Web.UI.RadComboBox
        Dim ctrl As New Global.Telerik.Web.UI.RadComboBox()
        Me.SQLCredentials = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SQLCredentials"
        ctrl.Skin = "Metro"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(392.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.AutoPostBack = True
        ctrl.MaxHeight = New Global.System.Web.UI.WebControls.Unit(220.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.CausesValidation = False
        ctrl.Filter = Global.Telerik.Web.UI.RadComboBoxFilter.Contains
        ctrl.AllowCustomText = False
        ctrl.MarkFirstMatch = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19695, 229, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19924, 62, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the SQL combo cell: whitespace, SQLCredentialsNodeImage, whitespace, SQLCredentials,
    ''' whitespace. The image is added before the combo, so once page code makes it visible it
    ''' renders to the combo's left.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 20px; vertical-align: top;")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control61()
        Dim nodeImage As Global.System.Web.UI.WebControls.Image
        Dim middleLiteral As Global.System.Web.UI.LiteralControl
        Dim sqlCombo As Global.Telerik.Web.UI.RadComboBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        ' These five AddParsedSubObject calls fix the render order inside the cell; reordering
        ' them moves the image or the combo box.
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(leadingLiteral)
        nodeImage = Me.__BuildControlSQLCredentialsNodeImage()
        parser.AddParsedSubObject(nodeImage)
        middleLiteral = Me.__BuildControl__control62()
        parser.AddParsedSubObject(middleLiteral)
        sqlCombo = Me.__BuildControlSQLCredentials()
        parser.AddParsedSubObject(sqlCombo)
        trailingLiteral = Me.__BuildControl__control63()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19397, 594, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds the label cell from __BuildControl__control57, then the combo cell from
    ''' __BuildControl__control60, to the Cells collection passed in. Add order is column order, so
    ''' swapping the two calls would place the combo box before its label.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control56(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim labelCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control57()
        __ctrl.Add(labelCell)
        Dim comboCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control60()
        __ctrl.Add(comboCell)
    End Sub
End Class
End Namespace
