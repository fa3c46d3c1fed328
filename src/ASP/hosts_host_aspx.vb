' Builds the server control tree for the host page. The head holds two stylesheet links, script
' includes, an empty title, a placeholder literal, an inline style block and two code blocks. The
' body opener, a script manager and the AJAX settings that map each trigger control to the
' controls it refreshes come next. Each builder creates one control, stores it in its field where
' one exists, and hands it to an optional tracing helper found by reflection; when that helper
' cannot be loaded every tracing call does nothing. The code-block render delegates interleave
' slices of the page's string resource with live client IDs, so their output depends on both the
' resource offsets and the control IDs staying in step.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    <CompilerGlobalScope()>
    Partial Public Class hosts_host_aspx
        Inherits Global.hosts_host

        ''' <summary>
        ''' Shared by every instance in the process; the first constructor sets it after filling the
        ''' shared resource and dependency data, so later instances skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Resolved once when the type initialises; Nothing when the helper type or the named
        ''' method can't be found, which makes the matching wrapper below a no-op.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set before the first-instance block so the page's virtual path is in place for
            ' everything that runs after construction.
            Me.AppRelativeVirtualPath = "~/hosts/host.aspx"
            ' Runs only until the first instance completes it; the string resource read here is
            ' the source that the WriteUTF8ResourceString offsets further down index into.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Upper bound 1 gives two slots: the markup file and its code-behind file.
                Dim dependencies(1) As String
                dependencies(0) = "~/hosts/host.aspx"
                dependencies(1) = "~/hosts/host.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30,000,000 is roughly 347 days; unlike the block
            ' above, it is applied on every construction.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' False means handlers are not bound by method name, so page events must be wired
        ''' explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim result As LiteralControl
            ' Static markup emitted verbatim; the html element is opened here and is not closed by
            ' this builder.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' Five-slot trace payload: the control, Nothing, two integers and a Boolean. It is
            ' passed unchanged to the helper, and nothing in this class reads it back.
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 187
            traceData(3) = 68
            traceData(4) = True
            ' Does nothing unless the tracing helper was found when the type initialised.
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            Dim result As MethodInfo
            ' throwOnError and ignoreCase are both False, so a missing assembly or type yields
            ' Nothing instead of an exception, and the page still runs where the helper isn't
            ' installed.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' Looks up a public method by name only; Nothing comes back when no such method
                ' exists, leaving the cached field empty.
                result = helperType.GetMethod(helperName)
            Else
                result = Nothing
            End If
            Return result
        End Function

        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' A Nothing target calls it as a shared method. The array becomes the argument
                ' list, so its length must match the helper's parameters: callers here pass five
                ' items to SetTraceData and BeginRenderTracing and one to EndRenderTracing.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_BeginRenderTracing(parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim result As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ' The "~" app-relative path is resolved against the application root when the link
            ' renders, so it survives the site being hosted under a virtual directory.
            ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            ' Going through IAttributeAccessor writes rel and type as plain attributes on the
            ' rendered link tag.
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 289
            traceData(3) = 81
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim result As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "~/App_Themes/Menu.Metro.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 372
            traceData(3) = 76
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim result As LiteralControl
            ' Rooted script paths are written verbatim, unlike the "~" links above. Tag order is
            ' load order, and jQuery comes first because the script that RadCodeBlock1 renders
            ' later calls $(...).
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/jquery-3.4.1.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/xss.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/cs_library-8806.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/clipboard.min.js""></script>" & vbCrLf)
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 448
            traceData(3) = 313
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlTitle
            Dim result As HtmlTitle
            ' Renders a title element with no text of its own.
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 761
            traceData(3) = 15
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As WebControls.Literal
            Dim result As WebControls.Literal
            Dim ctrl As WebControls.Literal = New WebControls.Literal()
            ' Storing the instance in the litHead field is what lets page code set its Text. The
            ' same applies to every builder that assigns a field.
            litHead = ctrl
            ctrl.ID = "litHead"
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 778
            traceData(3) = 43
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Telerik.Web.UI.RadCodeBlock
            Dim result As Telerik.Web.UI.RadCodeBlock
            Dim ctrl As Telerik.Web.UI.RadCodeBlock = New Telerik.Web.UI.RadCodeBlock()
            ' With a render delegate set, the code block renders by calling __Render__control7
            ' rather than rendering child controls.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control7))
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 823
            traceData(3) = 980
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Writes three pieces in fixed order: a static resource slice, a skin image URL, then a
        ''' second slice. The URL must land between the two slices, so reordering the calls would
        ''' break the markup around it.
        ''' </summary>
        Private Sub __Render__control7(__w As HtmlTextWriter, parameterContainer As Control)
            Dim traceData(4) As Object
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 860
            traceData(3) = 349
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' Offset 0, size 349 bytes of the string resource; the True flag marks the slice as
            ' ASCII-only.
            Me.WriteUTF8ResourceString(__w, 0, 349, True)
            ' End tracing takes a one-item payload, just the writer, so the array is rebuilt at
            ' that size before each End call and back to five before each Begin.
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 1209
            traceData(3) = 131
            traceData(4) = False
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' Writes the URL of an image embedded in the assembly that defines RadGrid, obtained
            ' through the skin registrar for this page.
            __w.Write(Telerik.Web.SkinRegistrar.GetWebResourceUrl(Me.Page, GetType(Telerik.Web.UI.RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png"))
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 1340
            traceData(3) = 440
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' Continues exactly where the first slice stopped: 0 + 349 = 349, and this slice runs
            ' 440 bytes to 789.
            Me.WriteUTF8ResourceString(__w, 349, 440, True)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "<style type=""text/css"">" & vbCrLf &
                "  " & vbCrLf &
                "    #message{" & vbCrLf &
                "        text-align: center; margin:0px; margin-top: 165px;" & vbCrLf &
                "   " & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    /* Show the Raddock elements*/" & vbCrLf &
                "    .rdDisabled .rdTop .rdLeft," & vbCrLf &
                "    .rdDisabled .rdTop .rdCenter," & vbCrLf &
                "    .rdDisabled .rdTop .rdRight" & vbCrLf &
                "    {" & vbCrLf &
                "        background: #2d3e50 !important;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "     /* Hide the Raddock elements*/" & vbCrLf &
                "    .rdDisabled .rdMiddle .rdLeft," & vbCrLf &
                "    .rdDisabled .rdMiddle .rdRight," & vbCrLf &
                "    .rdDisabled .rdBottom .rdLeft," & vbCrLf &
                "    .rdDisabled .rdBottom .rdCenter," & vbCrLf &
                "    .rdDisabled .rdBottom .rdRight," & vbCrLf &
                "    .rdDisabled .rdTop .rdLeft," & vbCrLf &
                "    .rdDisabled .rdTop .rdCenter," & vbCrLf &
                "    .rdDisabled .rdTop .rdRight" & vbCrLf &
                "    {" & vbCrLf &
                "        background-image: none !important;" & vbCrLf &
                "        background: transparent !important;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    .rdContent,.raddock, .raddockzone, .rdSideBorders" & vbCrLf &
                "    {" & vbCrLf &
                "        overflow:visible !important;" & vbCrLf &
                "    } " & vbCrLf &
                "        " & vbCrLf &
                "</style>" & vbCrLf)
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 1803
            traceData(3) = 869
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim result As Telerik.Web.UI.RadCodeBlock
            Dim ctrl As Telerik.Web.UI.RadCodeBlock = New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock1 = ctrl
            ctrl.ID = "RadCodeBlock1"
            ' Same render-delegate mechanism as control7: this block's output comes entirely from
            ' __RenderRadCodeBlock1.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlock1))
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 2672
            traceData(3) = 9776
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds a script block by alternating static resource slices with ClientIDs of Permalink,
        ''' RadAjaxManager1, Reason and ProvideReason. Each ID is written into the middle of a
        ''' script string, so the surrounding fragments only make sense in this exact order.
        ''' </summary>
        Private Sub __RenderRadCodeBlock1(__w As HtmlTextWriter, parameterContainer As Control)
            Dim traceData(4) As Object
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 2728
            traceData(3) = 702
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' Resource slices here are contiguous and pick up after control7's: 789 + 702 = 1491,
            ' 1491 + 2618 = 4109, 4109 + 5421 = 9530, and the final slice covers 9530 to 10114.
            ' Editing one offset or size without the next shifts every later slice.
            Me.WriteUTF8ResourceString(__w, 789, 702, True)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 3430
            traceData(3) = 23
            traceData(4) = False
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' ClientID is the id the control renders in the browser, which can differ from its
            ' server ID inside naming containers; the script relies on the rendered form.
            __w.Write(Permalink.ClientID)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 3453
            traceData(3) = 2617
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' The only slice flagged False, so it is not treated as ASCII-only when written.
            Me.WriteUTF8ResourceString(__w, 1491, 2618, False)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 6070
            traceData(3) = 31
            traceData(4) = False
            Me.__PageInspector_BeginRenderTracing(traceData)
            __w.Write(RadAjaxManager1.ClientID)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 6101
            traceData(3) = 5421
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            Me.WriteUTF8ResourceString(__w, 4109, 5421, True)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 11522
            traceData(3) = 22
            traceData(4) = False
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' Reason.ClientID is written once here and again further down, and
            ' ProvideReason.ClientID twice, so renaming either control changes several spots in
            ' the output.
            __w.Write(Reason.ClientID)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 11544
            traceData(3) = 50
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' The inline fragments show how IDs become jQuery selectors. If ProvideReason.ClientID
            ' were "ProvideReason", the output would read var ProvideReason = '#' +
            ' 'ProvideReason'; giving the selector "#ProvideReason". A quote in a ClientID would
            ' therefore end the string early.
            __w.Write(""").val("""");" & vbCrLf & vbCrLf & "        var ProvideReason = '#' + '")
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 11594
            traceData(3) = 28
            traceData(4) = False
            Me.__PageInspector_BeginRenderTracing(traceData)
            __w.Write(ProvideReason.ClientID)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 11622
            traceData(3) = 109
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' Closes the selector string from the ID just written, hides that element, ends the
            ' enclosing function and opens highlightReason, whose first selector is again built
            ' from ProvideReason's ClientID.
            __w.Write("';" & vbCrLf & "        $(ProvideReason).hide();" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function highlightReason() {" & vbCrLf & "        var reason = '#' + '")
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 11731
            traceData(3) = 28
            traceData(4) = False
            Me.__PageInspector_BeginRenderTracing(traceData)
            __w.Write(ProvideReason.ClientID)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 11759
            traceData(3) = 61
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' After showing the ProvideReason element, opens another selector string that is
            ' completed by Reason's ClientID on the next write.
            __w.Write("';" & vbCrLf & "        $(reason).show();" & vbCrLf & vbCrLf & "        var reason = '#' + '")
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 11820
            traceData(3) = 21
            traceData(4) = False
            Me.__PageInspector_BeginRenderTracing(traceData)
            __w.Write(Reason.ClientID)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object(4) {}
            traceData(0) = __w
            traceData(1) = "/Passwordstate8/hosts/host.aspx"
            traceData(2) = 11841
            traceData(3) = 584
            traceData(4) = True
            Me.__PageInspector_BeginRenderTracing(traceData)
            ' Last slice, 584 bytes from offset 9530, closes the script that the earlier pieces
            ' opened.
            Me.WriteUTF8ResourceString(__w, 9530, 584, True)
            traceData = New Object(0) {}
            traceData(0) = __w
            Me.__PageInspector_EndRenderTracing(traceData)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim result As HtmlHead
            ' The "head" argument is the tag name the control renders.
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim stylesheetLink As HtmlLink = __BuildControl__control3()
            Dim menuLink As HtmlLink
            Dim scriptsLiteral As LiteralControl
            Dim pageTitle As HtmlTitle
            Dim headLiteral As WebControls.Literal
            Dim codeBlock As Telerik.Web.UI.RadCodeBlock
            Dim styleLiteral As LiteralControl
            Dim scriptCodeBlock As Telerik.Web.UI.RadCodeBlock
            ' Children are added through IParserAccessor in the order they should render. The
            ' sequence is links, script includes, title, placeholder literal, first code block,
            ' style block, then the script code block, which must follow the jQuery include.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(stylesheetLink)
            menuLink = __BuildControl__control4()
            parser.AddParsedSubObject(menuLink)
            scriptsLiteral = __BuildControl__control5()
            parser.AddParsedSubObject(scriptsLiteral)
            pageTitle = __BuildControl__control6()
            parser.AddParsedSubObject(pageTitle)
            headLiteral = __BuildControllitHead()
            parser.AddParsedSubObject(headLiteral)
            codeBlock = __BuildControl__control7()
            parser.AddParsedSubObject(codeBlock)
            styleLiteral = __BuildControl__control8()
            parser.AddParsedSubObject(styleLiteral)
            scriptCodeBlock = __BuildControlRadCodeBlock1()
            ' Added last so the page script follows everything else in the head.
            parser.AddParsedSubObject(scriptCodeBlock)
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 255
            traceData(3) = 12202
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim result As LiteralControl
            ' Opens the body element; the matching close is not written by this builder.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 12457
            traceData(3) = 14
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim result As LiteralControl
            ' Whitespace-only literal that keeps the rendered markup's line breaks and indentation
            ' between controls.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "         ")
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 12503
            traceData(3) = 11
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim result As Telerik.Web.UI.RadScriptManager
            Dim ctrl As Telerik.Web.UI.RadScriptManager = New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = ctrl
            ctrl.ID = "RadScriptManager1"
            ' Measured in seconds, so partial postbacks may take up to one hour before the client
            ' gives up on them.
            ctrl.AsyncPostBackTimeout = 3600
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 12514
            traceData(3) = 119
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim result As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Dim traceData(4) As Object
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 12633
            traceData(3) = 10
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As Telerik.Web.UI.AjaxUpdatedControl
            Dim result As Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "RadGrid1"
            ' Inline makes the AJAX wrapper around the grid render as a span rather than a block
            ' element.
            ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Telerik.Web.UI.AjaxUpdatedControl
            Dim result As Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "RadGrid2"
            ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim grid1Control As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control15()
            __ctrl.Add(grid1Control)
            Dim grid2Control As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control16()
            __ctrl.Add(grid2Control)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Telerik.Web.UI.AjaxSetting
            Dim result As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            ' The initiator and the updated controls are matched by ID string at runtime. A
            ' control renamed in the markup must be renamed here too, or the setting stops
            ' matching.
            setting.AjaxControlID = "RadAjaxManager1"
            __BuildControl__control14(setting.UpdatedControls)
            result = setting
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As Telerik.Web.UI.AjaxUpdatedControl
            Dim result As Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            ' A fresh AjaxUpdatedControl is built for each setting even when it names the same
            ' grid as another setting.
            ctrl.ControlID = "RadGrid1"
            ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control19()
            __ctrl.Add(updatedControl)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Telerik.Web.UI.AjaxSetting
            Dim result As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            ' RadGrid1 is both trigger and target, so its own requests refresh only itself.
            setting.AjaxControlID = "RadGrid1"
            __BuildControl__control18(setting.UpdatedControls)
            result = setting
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Telerik.Web.UI.AjaxUpdatedControl
            Dim result As Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "RadGrid2"
            ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control22()
            __ctrl.Add(updatedControl)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As Telerik.Web.UI.AjaxSetting
            Dim result As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            ' Mirrors the RadGrid1 setting: RadGrid2 requests refresh only RadGrid2.
            setting.AjaxControlID = "RadGrid2"
            __BuildControl__control21(setting.UpdatedControls)
            result = setting
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Telerik.Web.UI.AjaxUpdatedControl
            Dim result As Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            ' No render mode is set here, so this entry keeps the default, unlike the Inline
            ' entries elsewhere in the collection.
            ctrl.ControlID = "OpenDocumentButton"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control25()
            __ctrl.Add(updatedControl)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Telerik.Web.UI.AjaxSetting
            Dim result As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "OpenDocumentButton"
            __BuildControl__control24(setting.UpdatedControls)
            result = setting
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Telerik.Web.UI.AjaxUpdatedControl
            Dim result As Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "RemoteSessionButton"
            ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control28()
            __ctrl.Add(updatedControl)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Telerik.Web.UI.AjaxSetting
            Dim result As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            ' The remote session button refreshes only itself on its own AJAX requests.
            setting.AjaxControlID = "RemoteSessionButton"
            __BuildControl__control27(setting.UpdatedControls)
            result = setting
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As Telerik.Web.UI.AjaxUpdatedControl
            Dim result As Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "ManualRemoteSessionButton"
            ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control31()
            __ctrl.Add(updatedControl)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As Telerik.Web.UI.AjaxSetting
            Dim result As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            ' Same self-refresh pattern for the manual remote session button.
            setting.AjaxControlID = "ManualRemoteSessionButton"
            __BuildControl__control30(setting.UpdatedControls)
            result = setting
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(__ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            Dim managerSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control13()
            __ctrl.Add(managerSetting)
            Dim grid1Setting As Telerik.Web.UI.AjaxSetting = __BuildControl__control17()
            __ctrl.Add(grid1Setting)
            Dim grid2Setting As Telerik.Web.UI.AjaxSetting = __BuildControl__control20()
            __ctrl.Add(grid2Setting)
            Dim openDocumentSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control23()
            __ctrl.Add(openDocumentSetting)
            Dim remoteSessionSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control26()
            __ctrl.Add(remoteSessionSetting)
            Dim manualRemoteSessionSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control29()
            __ctrl.Add(manualRemoteSessionSetting)
        End Sub
    End Class
End Namespace
