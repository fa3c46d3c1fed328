Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class hosts_host_aspx
        Inherits Global.hosts_host

        ''' <summary>
        ''' Creates the HostType label and returns it. It has no caption text and no ForeColor, so
        ''' it serves as a value slot that page code fills through the HostType member. The method
        ''' returns the same object it stores in that member, so the caller and the member always
        ''' refer to one instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlHostType() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            ' The member is assigned before any other setup. Page code can therefore use this
            ' label through the HostType field directly, without looking it up by ID after the
            ' control tree is built.
            HostType = ctrl
            ' This applies the skin from the page's stylesheet theme first. Properties set later
            ' in this method override the matching skin values, so any explicit setting must come
            ' after this call to take effect.
            ctrl.ApplyStyleSheetSkin(Me)
            ' This ID is what FindControl and any markup references resolve against. Renaming it
            ' without updating those lookups breaks them, even though the HostType field still
            ' points at the control.
            ctrl.ID = "HostType"
            Dim owner As hosts_host_aspx = Me
            ' The array has five slots, indices 0 to 4. In every method in this file, slot 0 holds
            ' the control, slot 1 is Nothing, slots 2 and 3 hold integers, and slot 4 is False for
            ' labels and True for literal markup.
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            ' Across this file, slot 2 plus slot 3 equals slot 2 of the next method. For example,
            ' 51076 + 52 = 51128, the value used by __BuildControl__control188. Changing one pair
            ' without adjusting the following ones breaks that chain.
            traceData(2) = 51076
            traceData(3) = 52
            traceData(4) = False
            ' The call is made on the owning page before the control is returned, so each build of
            ' this label passes through it exactly once.
            owner.__PageInspector_SetTraceData(traceData)
            ' Label is a reference type, so result and ctrl are the same object. Nothing is copied
            ' here.
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds a fixed block of HTML that closes the current value cell and row, then opens a
        ''' new row. The new row's caption cell is 20px high, 135px wide and top-aligned. A
        ''' LiteralControl renders its text exactly as given, without HTML encoding.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control188() As LiteralControl
            Dim result As LiteralControl
            ' The vbCrLf and space runs only reproduce indentation in the emitted page source. The
            ' doubled quotes are VB escapes that each produce a single quote around the style
            ' attribute.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                            </td>" & vbCrLf & "                                                                        </tr>" & vbCrLf & "                                                                        <tr>" & vbCrLf & "                                                                            <td style=""height: 20px; width: 135px; vertical-align: top;"">" & vbCrLf & "                                                                                ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 51128
            traceData(3) = 461
            ' The flag is True here, as in every LiteralControl built in this file.
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label for the operating-system row. Both Text and a black ForeColor
        ''' are set after the skin is applied, so they win over any theme values for those two
        ''' properties; other skin properties still apply.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel5() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label5"
            ' This is the static caption shown to the user. To reword the row, change this string
            ' and leave the OperatingSystem value label alone.
            ctrl.Text = "Operating System"
            ' The color is set explicitly, so captions stay black even if a theme skin gives
            ' labels another color.
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 51589
            traceData(3) = 92
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Emits the " : " separator that follows a caption. It then closes the caption cell and
        ''' opens the top-aligned value cell where the operating-system value label is rendered.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control189() As LiteralControl
            Dim result As LiteralControl
            ' The colon is plain text inside the caption cell, not part of the caption label.
            ' Changing the label's Text therefore never removes it.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                : " & vbCrLf & "                                                                            </td>" & vbCrLf & "                                                                            <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                                ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 51681
            traceData(3) = 374
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the operating system. It follows the same pattern as
        ''' HostType: the member is assigned first, then the skin is applied and the ID set, and no
        ''' Text or color is given here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlOperatingSystem() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            ' Page code reaches this label through the OperatingSystem member to show the host's
            ' value. The ID set below must stay "OperatingSystem" for any lookup by name.
            OperatingSystem = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "OperatingSystem"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 52055
            traceData(3) = 59
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the row break before the virtual machine caption. This caption cell keeps the
        ''' 135px width but, unlike the one in __BuildControl__control188, it omits vertical-align,
        ''' so it takes the browser's default alignment.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control190() As LiteralControl
            Dim result As LiteralControl
            ' Only the style attribute differs from the earlier row break. Keeping every caption
            ' cell at 135px is what lines up the colons in this column.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                            </td>" & vbCrLf & "                                                                        </tr>" & vbCrLf & "                                                                        <tr>" & vbCrLf & "                                                                            <td style=""height: 20px; width: 135px;"">" & vbCrLf & "                                                                                ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 52114
            traceData(3) = 440
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label for the virtual machine row. Its Text and black ForeColor are
        ''' set after the skin, in the same order as the other captions, so the explicit values
        ''' override the theme.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel16() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label16 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label16"
            ' This is static caption text. The matching value label is VirtualMachine, built
            ' separately in __BuildControlVirtualMachine.
            ctrl.Text = "Virtual Machine"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 52554
            traceData(3) = 92
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the separator and value-cell opener for the virtual machine row. This value cell
        ''' sets only its height, with no vertical-align, unlike the cell opened by
        ''' __BuildControl__control189.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control191() As LiteralControl
            Dim result As LiteralControl
            ' The markup matches __BuildControl__control193 character for character. Each method
            ' builds its own string, so editing one does not change the other.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                : " & vbCrLf & "                                                                            </td>" & vbCrLf & "                                                                            <td style=""height: 20px;"">" & vbCrLf & "                                                                                ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 52646
            traceData(3) = 353
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the virtual machine field. No Text is set here; its content
        ''' comes from page code through the VirtualMachine member.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlVirtualMachine() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            ' Both the member and the ID are named VirtualMachine, so lookups by field and by name
            ' find the same control.
            VirtualMachine = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "VirtualMachine"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 52999
            traceData(3) = 58
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the row break before the virtual machine type caption, with a 135px caption cell.
        ''' The markup is identical to __BuildControl__control190 but is kept as a separate
        ''' instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control192() As LiteralControl
            Dim result As LiteralControl
            ' A LiteralControl can have only one parent, so each position in the page needs its
            ' own instance even when the text repeats.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                            </td>" & vbCrLf & "                                                                        </tr>" & vbCrLf & "                                                                        <tr>" & vbCrLf & "                                                                            <td style=""height: 20px; width: 135px;"">" & vbCrLf & "                                                                                ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 53057
            traceData(3) = 440
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label "Virtual Machine Type". The skin is applied first, then Text
        ''' and the black ForeColor, matching the other caption labels in this file.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel19() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label19 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label19"
            ' This is the longest caption in the left column. The 135px caption cell is given as a
            ' width, not a maximum, so longer text can widen or wrap the cell.
            ctrl.Text = "Virtual Machine Type"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 53497
            traceData(3) = 97
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the separator and value-cell opener for the virtual machine type row. The text is
        ''' identical to __BuildControl__control191.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control193() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                : " & vbCrLf & "                                                                            </td>" & vbCrLf & "                                                                            <td style=""height: 20px;"">" & vbCrLf & "                                                                                ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 53594
            traceData(3) = 353
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the virtual machine type. It is created like the other value
        ''' labels, with only its member, skin and ID set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlVirtualMachineType() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            ' Page code sets the displayed type through this member. The ID below keeps the same
            ' name for lookups by string.
            VirtualMachineType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "VirtualMachineType"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 53947
            traceData(3) = 62
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the largest fragment. It closes the last row of the left column's inner table,
        ''' that table and its column cell, then adds a 20px spacer cell. It then opens the right
        ''' column, top-aligned and half the width, with a borderless zero-padding table and its
        ''' first row and cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control194() As LiteralControl
            Dim result As LiteralControl
            ' The spacer cell holds a non-breaking space so it still renders with its 20px width
            ' when otherwise empty. Any change to the table nesting opened here must be matched by
            ' the closing tags in __BuildControl__control208.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                            </td>" & vbCrLf & "                                                                        </tr>" & vbCrLf & "                                                                    </table>" & vbCrLf & "                                                                </td>" & vbCrLf & vbCrLf & "                                                                <td style=""height: 25px; width: 20px;"">&nbsp;</td>" & vbCrLf & vbCrLf & "                                                                <td style=""vertical-align: top; width: 50%;"">" & vbCrLf & "                                                                    <table style=""border: 0; padding: 0px;"">" & vbCrLf & "                                                                            <tr>" & vbCrLf & "                                                                                <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            ' In the slot 2 chain, 54009 + 949 = 54958, which matches the next label's slot 2. The
            ' large slot 3 value follows the size of this fragment.
            traceData(2) = 54009
            traceData(3) = 949
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label "Internal IP", the first row of the right column. Text and a
        ''' black ForeColor are set after the skin, as for every caption label in this file.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel20() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label20 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label20"
            ctrl.Text = "Internal IP"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 54958
            traceData(3) = 88
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the separator after the Internal IP caption and opens a top-aligned value cell.
        ''' The deeper indentation in this text only reflects the extra table nesting in the emitted
        ''' source.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control195() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                    : " & vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                                <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 55046
            traceData(3) = 390
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the internal IP. It has no text or color of its own and
        ''' relies on page code assigning content through InternalIP.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlInternalIP() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            ' The member is set before skinning and before the ID, the same order used by every
            ' label builder here.
            InternalIP = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "InternalIP"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 55436
            traceData(3) = 54
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the row break within the right column. The caption cell sets height and
        ''' vertical-align but no 135px width, so caption widths here are sized by their content
        ''' rather than fixed like the left column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control196() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                            </tr>" & vbCrLf & "                                                                            <tr>" & vbCrLf & "                                                                                <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 55490
            traceData(3) = 467
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label "External IP". Its ID, Label121, does not follow the numbering
        ''' of the neighbouring caption labels, so code that looks it up must use this exact string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel121() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label121 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label121"
            ctrl.Text = "External IP"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 55957
            traceData(3) = 89
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the separator after the External IP caption and opens a top-aligned value cell.
        ''' The markup is identical to __BuildControl__control195.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control197() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                    : " & vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                                <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 56046
            traceData(3) = 390
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the external IP. It is paired with the ExternalIP member,
        ''' which page code uses to set the displayed address.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlExternalIP() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            ExternalIP = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ExternalIP"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 56436
            traceData(3) = 54
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the row break before the MAC address row. The markup is the same as
        ''' __BuildControl__control196: a top-aligned caption cell with no fixed width.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control198() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                            </tr>" & vbCrLf & "                                                                            <tr>" & vbCrLf & "                                                                                <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 56490
            traceData(3) = 467
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label "MAC Address". The skin is applied before Text and ForeColor so
        ''' those explicit values take effect.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel22() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label22 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label22"
            ctrl.Text = "MAC Address"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 56957
            traceData(3) = 88
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the separator after the MAC address caption and opens a top-aligned value cell,
        ''' with the same text as the other right-column separators.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control199() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                    : " & vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                                <td style=""height: 20px; vertical-align: top;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 57045
            traceData(3) = 390
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the MAC address. It carries only the ID and skin, so its text
        ''' comes from page code through the MACAddress member.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlMACAddress() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            MACAddress = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MACAddress"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 57435
            traceData(3) = 54
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the row break before the database server row. The new caption cell sets only
        ''' height, with no vertical-align, so rows from here down use the browser's default
        ''' alignment.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control200() As LiteralControl
            Dim result As LiteralControl
            ' The long run of spaces after the closing tr tag is emitted as whitespace between
            ' table rows.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                            </tr>                                                                                                                                             " & vbCrLf & "                                                                            <tr>" & vbCrLf & "                                                                                <td style=""height: 20px;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 57489
            traceData(3) = 587
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label "Database Server". Text and the black ForeColor follow
        ''' ApplyStyleSheetSkin so they override the theme.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel23() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label23 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label23"
            ctrl.Text = "Database Server"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 58076
            traceData(3) = 92
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds a separator that, unlike the others, begins directly with " : &lt;/td&gt;" and no
        ''' leading line break. The colon therefore follows the caption label on the same output
        ''' line, and the value cell is opened with height only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control201() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(" : </td>" & vbCrLf & "                                                                                <td style=""height: 20px;"">" & vbCrLf & "                                                                                 ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            ' The chain holds here too: 58076 + 92 = 58168, and 58168 + 199 = 58367 for the
            ' following label.
            traceData(2) = 58168
            traceData(3) = 199
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the database server. It is created like the other value
        ''' labels and is reached through the DatabaseServer member.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlDatabaseServer() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            DatabaseServer = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DatabaseServer"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 58367
            traceData(3) = 58
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the row break before the database instance row. It closes the value cell and row
        ''' and opens a caption cell that sets only its 20px height.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control202() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                            </tr>" & vbCrLf & "                                                                            <tr>" & vbCrLf & "                                                                                <td style=""height: 20px;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 58425
            traceData(3) = 446
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label "Database Instance". Its value label uses the ID
        ''' SQLInstanceName, so the caption and the value do not share a name stem.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel24() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label24 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label24"
            ctrl.Text = "Database Instance"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 58871
            traceData(3) = 94
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the separator after the database instance caption and opens a value cell that
        ''' sets only its height.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control203() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                    : " & vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                                <td style=""height: 20px;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 58965
            traceData(3) = 369
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the database instance. Both the ID and the member are
        ''' SQLInstanceName, so code that looks it up by name must use that string, not the
        ''' caption's wording.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlSQLInstanceName() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            SQLInstanceName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SQLInstanceName"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 59334
            traceData(3) = 59
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the row break before the database port row. The tr line carries one extra leading
        ''' space, which only changes the whitespace in the emitted source.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control204() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                            </tr>" & vbCrLf & "                                                                             <tr>" & vbCrLf & "                                                                                <td style=""height: 20px;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 59393
            traceData(3) = 447
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label "Database Port". Like the other captions, it gets black text
        ''' set after the skin.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel4() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label4"
            ctrl.Text = "Database Port"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 59840
            traceData(3) = 89
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the separator after the database port caption and opens a 20px-high value cell,
        ''' with text identical to __BuildControl__control203.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control205() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                    : " & vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                                <td style=""height: 20px;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 59929
            traceData(3) = 369
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the database port number. The port is shown through the
        ''' label's text, so any numeric formatting is left to page code working through
        ''' DatabasePortNumber.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlDatabasePortNumber() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            DatabasePortNumber = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DatabasePortNumber"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 60298
            traceData(3) = 62
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the row break before the remote connection port row. It closes the previous value
        ''' cell and row, then opens the next caption cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control206() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                            </tr>" & vbCrLf & "                                                                            <tr>" & vbCrLf & "                                                                                <td style=""height: 20px;"""">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 60360
            traceData(3) = 447
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the caption label "Remote Connection Port", the last caption in the right column.
        ''' Text and ForeColor are set after the skin.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlLabel25() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            Label25 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label25"
            ctrl.Text = "Remote Connection Port"
            ctrl.ForeColor = System.Drawing.Color.Black
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 60807
            traceData(3) = 99
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the separator after the remote connection port caption and opens its 20px-high
        ''' value cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control207() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                    : " & vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                                <td style=""height: 20px;"">" & vbCrLf & "                                                                                    ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 60906
            traceData(3) = 369
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the value label for the remote connection port, reached through
        ''' RemoteConnectionPortNumber. Its ID uses the same name, so lookups by field and by string
        ''' stay consistent.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlRemoteConnectionPortNumber() As Label
            Dim result As Label
            Dim ctrl As Label = New Label()
            RemoteConnectionPortNumber = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RemoteConnectionPortNumber"
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 61275
            traceData(3) = 70
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the closing fragment. It ends the last row, the right column's inner table and
        ''' its cell, the outer row and the outer table, then a div. This balances the tags opened
        ''' in __BuildControl__control194 and the outer table opened before this file's fragments.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control208() As LiteralControl
            Dim result As LiteralControl
            ' The text ends with indentation only after the closing div, so whatever control
            ' follows starts on a new, indented line of the output.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                                                                </td>" & vbCrLf & "                                                                            </tr>" & vbCrLf & "                                                                        </table>" & vbCrLf & "                                                                    </td>" & vbCrLf & "                                                            </tr>" & vbCrLf & "                                                        </table>" & vbCrLf & vbCrLf & "                                                        " & vbCrLf & "                                                     </div>" & vbCrLf & "                                                ")
            Dim owner As hosts_host_aspx = Me
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            ' The slot 2 chain ends here: 61275 + 70 = 61345, the last value in this file.
            traceData(2) = 61345
            traceData(3) = 631
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function
    End Class
End Namespace
