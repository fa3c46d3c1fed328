Namespace ASP
Partial Public Class hosts_host_aspx
    Inherits Global.hosts_host

    ''' <summary>
    ''' Builds the primary browser launch link and stores it in the BrowserRemoteSessionButton
    ''' field. Its clickable body is the launch icon followed by the caption literal, added in that
    ''' order so the icon renders first.
    ''' </summary>
    Private Function __BuildControlBrowserRemoteSessionButton() As Global.System.Web.UI.WebControls.LinkButton
        Dim ctrl As Global.System.Web.UI.WebControls.LinkButton

        ctrl = New Global.System.Web.UI.WebControls.LinkButton()
        ' The field is set right after construction so that the page's field and the rendered
        ' control are the same instance.
        Me.BrowserRemoteSessionButton = ctrl
        ' The page theme skin goes on before any explicit property, so the CssClass,
        ' CausesValidation and Height set below override whatever the skin supplies.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "BrowserRemoteSessionButton"
        ctrl.CssClass = "stLink2"
        ' A click posts back without running the page's validators, so invalid input elsewhere on
        ' the page cannot block a launch.
        ctrl.CausesValidation = False
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(28, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' Children passed to AddParsedSubObject become the link's inner content in the order they
        ' are added; swapping the two calls would put the text before the icon.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        Dim __ctrl As Global.System.Web.UI.Control
        __ctrl = __BuildControlBrowserLaunchImage()
        __parser.AddParsedSubObject(__ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControl__control84()
        __parser.AddParsedSubObject(__ctrl1)
        ' Registration with the page inspector comes last, after all children are attached. In
        ' this file the final array element is False for server controls and True for plain
        ' literal text.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25534, 323, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal between the primary and manual launch links, made of spaces, a CRLF and
    ''' more spaces. Inside inline content it renders as one space between the two links.
    ''' </summary>
    Private Function __BuildControl__control85() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = "                                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25857, 122, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the icon shown inside the manual launch link and keeps it in the
    ''' BrowserManualLaunchImage field.
    ''' </summary>
    Private Function __BuildControlBrowserManualLaunchImage() As Global.System.Web.UI.HtmlControls.HtmlImage
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlImage

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlImage()
        Me.BrowserManualLaunchImage = ctrl
        ctrl.ID = "BrowserManualLaunchImage"
        ' The path starts with "/" rather than "~/", so it points at the site root and does not
        ' move with the application's virtual directory, unlike the Image controls further down.
        ctrl.Src = "/images/rsl_manual.png"
        ' The empty alt text leaves the icon unannounced by screen readers; the "Manual Launch"
        ' literal beside it carries the meaning.
        ctrl.Alt = ""
        ' The 8px right padding separates the icon from the caption, and text-bottom alignment
        ' keeps it level with the text.
        ctrl.Attributes("style") = "vertical-align: text-bottom; padding-right: 8px; margin-top: 2px; border-style: none;"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26104, 182, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Caption of the manual launch link, placed after the icon inside the link body.
    ''' </summary>
    Private Function __BuildControl__control86() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = "Manual Launch"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26286, 13, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the manual launch link. It matches the primary link except for its ID, icon and
    ''' caption, and no click handler is attached here, so any event wiring happens outside this
    ''' method.
    ''' </summary>
    Private Function __BuildControlBrowserManualRemoteSessionButton() As Global.System.Web.UI.WebControls.LinkButton
        Dim ctrl As Global.System.Web.UI.WebControls.LinkButton

        ctrl = New Global.System.Web.UI.WebControls.LinkButton()
        Me.BrowserManualRemoteSessionButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "BrowserManualRemoteSessionButton"
        ctrl.CssClass = "stLink2"
        ctrl.CausesValidation = False
        ' Both launch links share the "stLink2" class and a 28px height, so they line up side by
        ' side.
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(28, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        Dim __ctrl As Global.System.Web.UI.Control
        __ctrl = __BuildControlBrowserManualLaunchImage()
        __parser.AddParsedSubObject(__ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControl__control86()
        __parser.AddParsedSubObject(__ctrl1)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25979, 337, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Trailing whitespace after the manual link, which closes the run of content inside the
    ''' BrowserButtons div.
    ''' </summary>
    Private Function __BuildControl__control87() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = "  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26316, 64, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the BrowserButtons div. It holds, in render order, a literal, the RecordingWarning
    ''' control, a literal, Div2, a literal, the primary launch link, a spacer, the manual launch
    ''' link and a trailing literal.
    ''' </summary>
    Private Function __BuildControlBrowserButtons() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.BrowserButtons = ctrl
        ctrl.ID = "BrowserButtons"
        ' The nine children are added strictly in markup order; because each builder also assigns
        ' its page field, calling them here fills RecordingWarning, Div2 and both launch-link
        ' fields as a side effect.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        Dim __ctrl As Global.System.Web.UI.Control
        __ctrl = __BuildControl__control80()
        __parser.AddParsedSubObject(__ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControlRecordingWarning()
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.Control
        __ctrl2 = __BuildControl__control82()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As Global.System.Web.UI.Control
        __ctrl3 = __BuildControlDiv2()
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As Global.System.Web.UI.Control
        __ctrl4 = __BuildControl__control83()
        __parser.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As Global.System.Web.UI.Control
        ' The launch links come after the warning and Div2, so those render above or before the
        ' buttons.
        __ctrl5 = __BuildControlBrowserRemoteSessionButton()
        __parser.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As Global.System.Web.UI.Control
        __ctrl6 = __BuildControl__control85()
        __parser.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As Global.System.Web.UI.Control
        __ctrl7 = __BuildControlBrowserManualRemoteSessionButton()
        __parser.AddParsedSubObject(__ctrl7)
        Dim __ctrl8 As Global.System.Web.UI.Control
        __ctrl8 = __BuildControl__control87()
        __parser.AddParsedSubObject(__ctrl8)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24914, 1472, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Two CRLFs plus indentation between the BrowserButtons div and the first checked-out alert;
    ''' in HTML this collapses to whitespace.
    ''' </summary>
    Private Function __BuildControl__control88() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26386, 64, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Opens the credential alert with a line break, so the warning starts on its own line below
    ''' the buttons.
    ''' </summary>
    Private Function __BuildControl__control89() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                <br />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26519, 138, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Warning icon for the credential alert. Its "~/" URL is resolved against the application root
    ''' when the page renders, and AbsBottom aligns the icon's bottom with the text line.
    ''' </summary>
    Private Function __BuildControlImage3() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As Global.System.Web.UI.WebControls.Image

        ctrl = New Global.System.Web.UI.WebControls.Image()
        Me.Image3 = ctrl
        ' The skin is applied before ImageUrl and ImageAlign, so those two settings take
        ' precedence over the skin.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Image3"
        ctrl.ImageUrl = "~/images/red-info-16.png"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsBottom
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26657, 99, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Message text that follows the icon; the leading space keeps it from touching the image.
    ''' </summary>
    Private Function __BuildControl__control90() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = " The selected Credential is checked out to another user, and you cannot authe" &
            "nticate with it until it's checked back in. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26756, 183, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the span warning that the selected credential is checked out. It contains a line
    ''' break, the red info icon and the message, in that order.
    ''' </summary>
    Private Function __BuildControlCredentialsCheckedOutAlert() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.CredentialsCheckedOutAlert = ctrl
        ctrl.ID = "CredentialsCheckedOutAlert"
        ' With Visible False the span and all its children are left out of the HTML entirely;
        ' server code must set Visible to True before render for the warning to appear.
        ctrl.Visible = False
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        Dim __ctrl As Global.System.Web.UI.Control
        __ctrl = __BuildControl__control89()
        __parser.AddParsedSubObject(__ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControlImage3()
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.Control
        __ctrl2 = __BuildControl__control90()
        __parser.AddParsedSubObject(__ctrl2)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26450, 496, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Whitespace between the two checked-out alerts.
    ''' </summary>
    Private Function __BuildControl__control91() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26946, 64, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Same leading line break as the credential alert, with deeper indentation to match its
    ''' position in the markup.
    ''' </summary>
    Private Function __BuildControl__control92() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    <br />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 27082, 146, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Icon for the SQL credential alert; the lower-case name is used as given in both the ID and
    ''' the field.
    ''' </summary>
    Private Function __BuildControlimage4() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As Global.System.Web.UI.WebControls.Image

        ctrl = New Global.System.Web.UI.WebControls.Image()
        Me.image4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "image4"
        ctrl.ImageUrl = "~/images/red-info-16.png"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsBottom
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 27228, 99, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' SQL-specific version of the checked-out message, worded the same apart from "SQL".
    ''' </summary>
    Private Function __BuildControl__control93() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = " The selected SQL Credential is checked out to another user, and you cannot " &
            "authenticate with it until it's checked back in. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 27327, 191, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the SQL credential checked-out span. It mirrors the credential alert structure and
    ''' fills the SQLCredentialsCheckedOutAlert and image4 fields.
    ''' </summary>
    Private Function __BuildControlSQLCredentialsCheckedOutAlert() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.SQLCredentialsCheckedOutAlert = ctrl
        ctrl.ID = "SQLCredentialsCheckedOutAlert"
        ' Hidden on the server like the other alert, so it emits no markup until code sets Visible
        ' to True.
        ctrl.Visible = False
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        Dim __ctrl As Global.System.Web.UI.Control
        __ctrl = __BuildControl__control92()
        __parser.AddParsedSubObject(__ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControlimage4()
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.Control
        __ctrl2 = __BuildControl__control93()
        __parser.AddParsedSubObject(__ctrl2)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 27010, 515, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Whitespace between the SQL alert and the reason block.
    ''' </summary>
    Private Function __BuildControl__control94() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 27525, 64, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Opens the reason layout: a line break, then a table, row and first cell as raw text. Those
    ''' tags stay open here and are closed by the literals that follow the label and the text box.
    ''' </summary>
    Private Function __BuildControl__control95() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                <br />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                <tab" &
            "le style=""border: 0; padding: 0px;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    " &
            "                                                    <td style=""height: 20px; vertical-align: top;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 27651, 451, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Label shown in the first table cell of the reason block, stored in the Label6 field.
    ''' </summary>
    Private Function __BuildControlLabel6() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label

        ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.Label6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Label6"
        ctrl.Text = "Provide a Reason"
        ' The explicit black foreground is set after the skin is applied, so it wins over any skin
        ' colour.
        ctrl.ForeColor = Global.System.Drawing.Color.Black
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 28102, 92, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Puts a colon after the label, closes the first cell and opens the second cell, which
    ''' receives the text box. Its td tags must stay balanced with those in the literals before and
    ''' after it.
    ''' </summary>
    Private Function __BuildControl__control96() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                            : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        " &
            "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                        <td style=""height: " &
            "20px; vertical-align: top;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 28194, 358, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Single-line input for the reason, stored in the Reason field and 347px wide.
    ''' </summary>
    Private Function __BuildControlReason() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox()
        Me.Reason = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Reason"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(347, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.SingleLine
        ' MaxLength is written out as the input's maxlength attribute, so the browser stops typing
        ' after 100 characters.
        ctrl.MaxLength = 100
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 28552, 104, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Ends the second cell with a line break and an explanatory sentence, then closes the cell,
    ''' row and table that the earlier literal opened.
    ''' </summary>
    Private Function __BuildControl__control97() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                            <br />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                " &
            "            This is required due to a configured setting on this record's Password List" &
            "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                             " &
            "       </tr> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 28656, 529, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the ProvideReason div. Its five children must stay in this order because the table
    ''' markup is split across three literals around the label and the text box.
    ''' </summary>
    Private Function __BuildControlProvideReason() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.ProvideReason = ctrl
        ctrl.ID = "ProvideReason"
        ' Unlike the alert spans, this div is rendered but hidden with CSS display none, so its
        ' markup and the Reason input reach the browser even while hidden.
        ctrl.Attributes("style") = "display: none;"
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        Dim __ctrl As Global.System.Web.UI.Control
        __ctrl = __BuildControl__control95()
        __parser.AddParsedSubObject(__ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControlLabel6()
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.Control
        __ctrl2 = __BuildControl__control96()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As Global.System.Web.UI.Control
        __ctrl3 = __BuildControlReason()
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As Global.System.Web.UI.Control
        __ctrl4 = __BuildControl__control97()
        __parser.AddParsedSubObject(__ctrl4)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 27589, 1602, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Emits two closing div tags as raw text, plus whitespace. This method opens no div for them,
    ''' so they have to balance opening tags written by earlier literal content; removing or adding
    ''' one would break the nesting of everything after it.
    ''' </summary>
    Private Function __BuildControl__control98() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = "         " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        </div>                " &
            "                                                                                        " &
            "                       " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        " &
            "      "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29191, 340, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the full-width fieldset that holds the whole remote-session panel. It has 23 children
    ''' in render order: credential labels and pickers, permission and launcher notices, client and
    ''' browser buttons, the checked-out alerts, the reason block and a closing literal.
    ''' </summary>
    Private Function __BuildControlRemoteSessionsFieldSet() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("fieldset")
        Me.RemoteSessionsFieldSet = ctrl
        ctrl.ID = "RemoteSessionsFieldSet"
        ' Zero padding with 100% width lets the contents fill the dock without inset.
        ctrl.Attributes("style") = "width: 100%; padding: 0;"
        ' Each builder below is called once, in markup order; besides returning the control, each
        ' named builder assigns its page field, so all those fields are filled by the end of this
        ' method.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        Dim __ctrl As Global.System.Web.UI.Control
        __ctrl = __BuildControl__control52()
        __parser.AddParsedSubObject(__ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControlLinkedCredentialsLabel()
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.Control
        __ctrl2 = __BuildControl__control53()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As Global.System.Web.UI.Control
        __ctrl3 = __BuildControlCredentialsNodeImage()
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As Global.System.Web.UI.Control
        __ctrl4 = __BuildControl__control54()
        __parser.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As Global.System.Web.UI.Control
        __ctrl5 = __BuildControlCredentials()
        __parser.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As Global.System.Web.UI.Control
        __ctrl6 = __BuildControl__control55()
        __parser.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As Global.System.Web.UI.Control
        __ctrl7 = __BuildControlSQLServerCredentials()
        __parser.AddParsedSubObject(__ctrl7)
        Dim __ctrl8 As Global.System.Web.UI.Control
        __ctrl8 = __BuildControl__control64()
        __parser.AddParsedSubObject(__ctrl8)
        Dim __ctrl9 As Global.System.Web.UI.Control
        __ctrl9 = __BuildControlNoRSLPermissions()
        __parser.AddParsedSubObject(__ctrl9)
        Dim __ctrl10 As Global.System.Web.UI.Control
        __ctrl10 = __BuildControl__control66()
        __parser.AddParsedSubObject(__ctrl10)
        Dim __ctrl11 As Global.System.Web.UI.Control
        __ctrl11 = __BuildControlClientLauncherRequired()
        __parser.AddParsedSubObject(__ctrl11)
        Dim __ctrl12 As Global.System.Web.UI.Control
        __ctrl12 = __BuildControl__control68()
        __parser.AddParsedSubObject(__ctrl12)
        Dim __ctrl13 As Global.System.Web.UI.Control
        __ctrl13 = __BuildControlClientButtons()
        __parser.AddParsedSubObject(__ctrl13)
        Dim __ctrl14 As Global.System.Web.UI.Control
        __ctrl14 = __BuildControl__control79()
        __parser.AddParsedSubObject(__ctrl14)
        Dim __ctrl15 As Global.System.Web.UI.Control
        ' The browser launch buttons render after the client buttons and the literal that follows
        ' them.
        __ctrl15 = __BuildControlBrowserButtons()
        __parser.AddParsedSubObject(__ctrl15)
        Dim __ctrl16 As Global.System.Web.UI.Control
        __ctrl16 = __BuildControl__control88()
        __parser.AddParsedSubObject(__ctrl16)
        Dim __ctrl17 As Global.System.Web.UI.Control
        ' Both checked-out alerts come after the launch buttons, so when made visible they show
        ' beneath them.
        __ctrl17 = __BuildControlCredentialsCheckedOutAlert()
        __parser.AddParsedSubObject(__ctrl17)
        Dim __ctrl18 As Global.System.Web.UI.Control
        __ctrl18 = __BuildControl__control91()
        __parser.AddParsedSubObject(__ctrl18)
        Dim __ctrl19 As Global.System.Web.UI.Control
        __ctrl19 = __BuildControlSQLCredentialsCheckedOutAlert()
        __parser.AddParsedSubObject(__ctrl19)
        Dim __ctrl20 As Global.System.Web.UI.Control
        __ctrl20 = __BuildControl__control94()
        __parser.AddParsedSubObject(__ctrl20)
        Dim __ctrl21 As Global.System.Web.UI.Control
        ' The reason block comes last before the closing literal, so it appears at the bottom of
        ' the panel.
        __ctrl21 = __BuildControlProvideReason()
        __parser.AddParsedSubObject(__ctrl21)
        Dim __ctrl22 As Global.System.Web.UI.Control
        __ctrl22 = __BuildControl__control98()
        __parser.AddParsedSubObject(__ctrl22)
        ' Registered only after all 23 children have been attached.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16968, 12574, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Whitespace after the fieldset inside the RemoteSessions_Div.
    ''' </summary>
    Private Function __BuildControl__control99() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29542, 48, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the outer div around the fieldset, with a literal before and after it. It runs only
    ''' from inside the dock's content template.
    ''' </summary>
    Private Function __BuildControlRemoteSessions_Div() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.RemoteSessions_Div = ctrl
        ' Sets this page as the template control, because the div is created by the template
        ' callback rather than placed directly in the page's own control tree.
        ctrl.TemplateControl = Me
        ctrl.ID = "RemoteSessions_Div"
        ' word-break break-all lets long unbroken text wrap anywhere, so it cannot push the panel
        ' wider than the dock.
        ctrl.Attributes("style") = "word-break: break-all;"
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        Dim __ctrl As Global.System.Web.UI.Control
        __ctrl = __BuildControl__control51()
        __parser.AddParsedSubObject(__ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControlRemoteSessionsFieldSet()
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.Control
        __ctrl2 = __BuildControl__control99()
        __parser.AddParsedSubObject(__ctrl2)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16793, 12803, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Trailing whitespace in the dock's template, added after the RemoteSessions_Div.
    ''' </summary>
    Private Function __BuildControl__control100() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl

        ctrl = New Global.System.Web.UI.LiteralControl()
        ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "
        ' Like the div, this literal is built inside the template, so it is also given this page
        ' as its template control.
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29596, 42, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Template callback for the dock's content: it adds a leading literal, the RemoteSessions_Div
    ''' subtree and a trailing literal to the container it receives. Every field assigned further
    ''' down, from RemoteSessions_Div to Reason, stays Nothing until the dock instantiates this
    ''' template.
    ''' </summary>
    Private Sub __BuildControl__control49(ByVal __ctrl As System.Web.UI.Control)
        ' The container is cast to IParserAccessor so the children are added through the same path
        ' used for parsed markup, in order.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        Dim ctrl As System.Web.UI.LiteralControl

        ctrl = __BuildControl__control50()
        __parser.AddParsedSubObject(ctrl)
        Dim __ctrl1 As Global.System.Web.UI.Control
        __ctrl1 = __BuildControlRemoteSessions_Div()
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.Control
        __ctrl2 = __BuildControl__control100()
        __parser.AddParsedSubObject(__ctrl2)

    End Sub

    ''' <summary>
    ''' Builds the RemoteSessionsDock and stores it in its field. Its content is supplied as a
    ''' template rather than built here, so calling this method does not yet create the panel's
    ''' inner controls.
    ''' </summary>
    Private Function __BuildControlRemoteSessionsDock() As Global.Telerik.Web.UI.RadDock
        Dim ctrl As Global.Telerik.Web.UI.RadDock

        ctrl = New Global.Telerik.Web.UI.RadDock()
        Me.RemoteSessionsDock = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' Wraps the template callback in a CompiledTemplateBuilder; the dock invokes it with its
        ' content container when it instantiates the template.
        ctrl.ContentTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control49)
        ctrl.ID = "RemoteSessionsDock"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100, Global.System.Web.UI.WebControls.UnitType.Percentage)
        ' The dock sits docked, with no drag handle and no default title-bar commands, so the user
        ' cannot grab or collapse it through the dock's own UI.
        ctrl.DockMode = Global.Telerik.Web.UI.DockMode.Docked
        ctrl.DockHandle = Global.Telerik.Web.UI.DockHandle.None
        ctrl.DefaultCommands = Global.Telerik.Web.UI.Dock.DefaultCommands.None
        ' Lists the zone IDs the dock may be placed in; only Zone1 is built in this code.
        ctrl.AllowedZones = New String() {"Zone1", "Zone2", "Zone3", "Zone4"}
        ' The "rdDisabled" class and the zero border are applied through CssClass and the style
        ' attribute.
        ctrl.CssClass = "rdDisabled"
        ctrl.Attributes("style") = "border: 0px;"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16478, 13234, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds the dock to whatever control collection it is given; Zone1 passes its own Controls,
    ''' which makes the dock a direct child of the zone.
    ''' </summary>
    Private Sub __BuildControl__control48(ByVal __ctrl As System.Web.UI.ControlCollection)
        Dim ctrl As Telerik.Web.UI.RadDock
        ctrl = __BuildControlRemoteSessionsDock()
        __ctrl.Add(ctrl)
    End Sub

    ''' <summary>
    ''' Builds Zone1, the vertical dock zone that hosts RemoteSessionsDock, and stores it in the
    ''' Zone1 field.
    ''' </summary>
    Private Function __BuildControlZone1() As Global.Telerik.Web.UI.RadDockZone
        Dim ctrl As Global.Telerik.Web.UI.RadDockZone

        ctrl = New Global.Telerik.Web.UI.RadDockZone()
        Me.Zone1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Zone1"
        ctrl.Orientation = Global.System.Web.UI.WebControls.Orientation.Vertical
        ' EnableAnimation is set through the Attributes collection as the string "true", not
        ' through a typed property of the zone.
        ctrl.Attributes("EnableAnimation") = "true"
        ctrl.BorderStyle = Global.System.Web.UI.WebControls.BorderStyle.None
        ' The inline z-index with !important outranks stylesheet z-index rules for this zone.
        ctrl.Attributes("style") = "z-index: 30 !important;"
        ' The dock is added after the zone's own properties are set; because its content is
        ' templated, this attaches only the dock, not the remote-session panel inside it.
        __BuildControl__control48(ctrl.Controls)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16200, 13568, False})
        Return ctrl
    End Function

End Class
End Namespace
