Namespace ASP

    Partial Public Class hosts_host_aspx
        Inherits Global.hosts_host

        ''' <summary>
        ''' Adds two line breaks between the filter panel and the Documents header.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control101() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            ' Plain whitespace around two br tags; it renders exactly as written.
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                " & vbCrLf & "                                <br /><br />" & vbCrLf & vbCrLf & "                                ")
            ' New Object(4) gives the upper bound, not the length, so the array has five slots, 0
            ' to 4. Each slot is filled below before the array is passed on.
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 29768
            traceData(3) = 116
            ' The last slot is True in each plain LiteralControl builder in this file. It is False
            ' for the server controls and the bound literals.
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control104() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                            ")
            ' This literal belongs to the actions template, which is built per row rather than on
            ' the page's own build path. It therefore records the page as its TemplateControl.
            ctrl.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 30451
            traceData(3) = 46
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control105() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            ' This literal opens two header divs that the literal after Image2 closes. The image
            ' sits inside the header, so these three must stay in this order.
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                                <div class=""homePageTitle"" style=""height: 32px;"">" & vbCrLf & "                                                    <div class=""HomePageHeader"" style=""height: 27px !important; padding-top: 5px;"">" & vbCrLf & "                                                    ")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 30567
            traceData(3) = 286
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlImage2() As System.Web.UI.WebControls.Image
            Dim result As System.Web.UI.WebControls.Image
            Dim ctrl As System.Web.UI.WebControls.Image = New System.Web.UI.WebControls.Image()
            ' The Image2 field is set here so the page class can reach the control by name.
            Image2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image2"
            ' The ~ prefix resolves against the application root when the image renders, so the
            ' path keeps working when the application runs under a virtual directory.
            ctrl.ImageUrl = "~/images/black-copy-16.png"
            ' Baseline lines up the icon's bottom with the text baseline of the Documents title
            ' that follows it.
            ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.Baseline
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding-left: 3px;")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 30853
            traceData(3) = 127
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control106() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            ' This literal closes the two header divs opened before Image2.
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("&nbsp;Documents" & vbCrLf & "                                                    </div>" & vbCrLf & "                                                </div>" & vbCrLf & vbCrLf & "                                            ")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 30980
            traceData(3) = 179
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control107() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                 ")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 31216
            traceData(3) = 53
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control112() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            ' This is the leading whitespace of each row's actions cell, placed before the menu.
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                                                    ")
            ctrl.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 32103
            traceData(3) = 70
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control117() As Telerik.Web.UI.RadMenuItem
            Dim result As Telerik.Web.UI.RadMenuItem
            Dim ctrl As Telerik.Web.UI.RadMenuItem = New Telerik.Web.UI.RadMenuItem()
            ' As with the other items, the skin is applied before the item's own settings, so
            ' FocusedCssClass, Text and ImageUrl take precedence over skin values.
            ctrl.ApplyStyleSheetSkin(Me)
            ' BaseColor is the CSS class applied while the item has focus. All four child items
            ' share it.
            ctrl.FocusedCssClass = "BaseColor"
            ctrl.Text = "Delete"
            ctrl.ImageUrl = "~/images/black-delete-16.png"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 33197
            traceData(3) = 130
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control118() As Telerik.Web.UI.RadMenuItem
            Dim result As Telerik.Web.UI.RadMenuItem
            Dim ctrl As Telerik.Web.UI.RadMenuItem = New Telerik.Web.UI.RadMenuItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.FocusedCssClass = "BaseColor"
            ctrl.Text = "Download Document"
            ctrl.ImageUrl = "~/images/black-download-16.png"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 33413
            traceData(3) = 143
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control119() As Telerik.Web.UI.RadMenuItem
            Dim result As Telerik.Web.UI.RadMenuItem
            Dim ctrl As Telerik.Web.UI.RadMenuItem = New Telerik.Web.UI.RadMenuItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.FocusedCssClass = "BaseColor"
            ctrl.Text = "Edit Properties"
            ctrl.ImageUrl = "~/images/black-edit-16.png"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 33642
            traceData(3) = 137
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control120() As Telerik.Web.UI.RadMenuItem
            Dim result As Telerik.Web.UI.RadMenuItem
            Dim ctrl As Telerik.Web.UI.RadMenuItem = New Telerik.Web.UI.RadMenuItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.FocusedCssClass = "BaseColor"
            ctrl.Text = "Upload Updated Document"
            ' The upload item is added last, so it appears at the bottom of the submenu.
            ctrl.ImageUrl = "~/images/black-upload-16.png"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 33949
            traceData(3) = 147
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control116(ByVal __ctrl As Telerik.Web.UI.RadMenuItemCollection)
            ' The add order fixes each item's index in the collection: Delete 0, Download 1, Edit
            ' 2, Upload 3. None of them sets a Value, so Text is the only field that differs
            ' between them.
            Dim deleteItem As Telerik.Web.UI.RadMenuItem = Me.__BuildControl__control117()
            __ctrl.Add(deleteItem)
            Dim downloadItem As Telerik.Web.UI.RadMenuItem = Me.__BuildControl__control118()
            __ctrl.Add(downloadItem)
            Dim editItem As Telerik.Web.UI.RadMenuItem = Me.__BuildControl__control119()
            __ctrl.Add(editItem)
            Dim uploadItem As Telerik.Web.UI.RadMenuItem = Me.__BuildControl__control120()
            __ctrl.Add(uploadItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control115() As Telerik.Web.UI.RadMenuItem
            Dim result As Telerik.Web.UI.RadMenuItem
            Dim ctrl As Telerik.Web.UI.RadMenuItem = New Telerik.Web.UI.RadMenuItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ' The offsets shift the opened submenu by 2 px vertically and 1 px horizontally from
            ' its default position next to the action icon.
            ctrl.GroupSettings.OffsetY = 2
            ctrl.GroupSettings.OffsetX = 1
            ' PostBack False stops the root icon from posting back; clicking it only opens the
            ' submenu. The four child items keep the default PostBack, so choosing one raises
            ' ItemClick on the server.
            ctrl.PostBack = False
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "height: 18px; margin-top: -2px; cursor: pointer;")
            ctrl.ImageUrl = "~/images/action3.png"
            ' Three images give the root icon a normal, a hovered and an expanded look, so the
            ' icon changes while its submenu is open.
            ctrl.HoveredImageUrl = "~/images/action3_hover.png"
            ctrl.ExpandedImageUrl = "~/images/action3_expanded.png"
            ' RootMenu is the only Value set anywhere in this menu. It singles out the root from
            ' the four children, whose Value stays empty.
            ctrl.Value = "RootMenu"
            ' The children go into the root's Items, which makes them a submenu of the icon rather
            ' than top-level items.
            Me.__BuildControl__control116(ctrl.Items)
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 32732
            traceData(3) = 1554
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control114(ByVal __ctrl As Telerik.Web.UI.RadMenuItemCollection)
            ' The menu has one top-level item, the action icon. Every command sits in its submenu.
            Dim rootItem As Telerik.Web.UI.RadMenuItem = Me.__BuildControl__control115()
            __ctrl.Add(rootItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control113() As Telerik.Web.UI.RadMenu
            Dim result As Telerik.Web.UI.RadMenu
            ' This runs once for each grid row through the actions template, so every row gets its
            ' own menu, root item and four children.
            Dim ctrl As Telerik.Web.UI.RadMenu = New Telerik.Web.UI.RadMenu()
            ctrl.TemplateControl = Me
            ' The theme skin is applied before the explicit properties, so the values set below
            ' override the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ' Every row repeats the ID RadMenu1. Each grid row is its own naming container, so the
            ' client IDs still differ per row.
            ctrl.ID = "RadMenu1"
            ctrl.Skin = "Metro"
            ' z-index 10 keeps the open submenu above the neighbouring grid rows.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding-left: 15px; z-index: 10;")
            ' onGridMenuClicked names a client-side function. It runs in the browser before the
            ' item's postback, and a clicking handler can cancel the click, in which case no
            ' postback follows.
            ctrl.OnClientItemClicking = "onGridMenuClicked"
            ' Transparent border, back and fore colours leave only the action images visible.
            ctrl.BorderColor = System.Drawing.Color.Transparent
            ctrl.BackColor = System.Drawing.Color.Transparent
            ctrl.ForeColor = System.Drawing.Color.Transparent
            ' The submenu opens on click rather than hover. With 1 ms expand and collapse
            ' animations it appears almost at once.
            ctrl.ClickToOpen = True
            ctrl.ExpandAnimation.Duration = 1
            ctrl.CollapseAnimation.Duration = 1
            Me.__BuildControl__control114(ctrl.Items)
            ' Child item clicks reach RadMenu1_ItemClick after the browser has run
            ' onGridMenuClicked.
            AddHandler ctrl.ItemClick, AddressOf Me.RadMenu1_ItemClick
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 32173
            traceData(3) = 2283
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control121() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                                                ")
            ctrl.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 34456
            traceData(3) = 66
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control111(ByVal __ctrl As System.Web.UI.Control)
            Dim leadingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control112()
            Dim menu As Telerik.Web.UI.RadMenu
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The menu sits between two whitespace literals, matching the layout of the item
            ' template.
            parser.AddParsedSubObject(leadingLiteral)
            menu = Me.__BuildControl__control113()
            parser.AddParsedSubObject(menu)
            trailingLiteral = Me.__BuildControl__control121()
            parser.AddParsedSubObject(trailingLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control110() As Telerik.Web.UI.GridTemplateColumn
            Dim result As Telerik.Web.UI.GridTemplateColumn
            Dim ctrl As Telerik.Web.UI.GridTemplateColumn = New Telerik.Web.UI.GridTemplateColumn()
            ' The second argument is Nothing, so the template has no extract method and cell
            ' values are never read back into the data item. The grid's automatic updates are also
            ' off.
            ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control111), Nothing)
            ' UniqueName is the key used to find this column in the grid's column collection. It
            ' differs from the other columns' UniqueNames: DocumentID, DocumentName and
            ' DocumentDescription.
            ctrl.UniqueName = "ActionsColumn"
            ctrl.HeaderText = "Actions"
            ' The action column binds no field, so it has no filter box.
            ctrl.AllowFiltering = False
            ctrl.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            ' The header is centred while the cells are left-aligned, so the menu starts at the
            ' cell's left edge, inset only by its own 15 px padding.
            ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
            ' Header and item widths are both 60 px so the header and the cells line up.
            Dim columnHeaderStyle As System.Web.UI.WebControls.TableItemStyle = ctrl.HeaderStyle
            Dim columnWidth As System.Web.UI.WebControls.Unit = New System.Web.UI.WebControls.Unit(60.0, System.Web.UI.WebControls.UnitType.Pixel)
            columnHeaderStyle.Width = columnWidth
            Dim columnItemStyle As System.Web.UI.WebControls.TableItemStyle = ctrl.ItemStyle
            columnWidth = New System.Web.UI.WebControls.Unit(60.0, System.Web.UI.WebControls.UnitType.Pixel)
            columnItemStyle.Width = columnWidth
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control124() As System.Web.UI.DataBoundLiteralControl
            Dim result As System.Web.UI.DataBoundLiteralControl
            ' The literal has one static slot and one bound slot. The static slot is never set, so
            ' the literal renders just the bound ID.
            Dim ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(1, 1)
            ctrl.TemplateControl = Me
            ' DataBinding fires when the row binds. The handler then fills the bound slot from
            ' that row's DocumentID.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control124
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 35156
            traceData(3) = 23
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Me.Eval reads the row currently being bound and works only during data binding. The cast
        ''' to GridItem throws InvalidCastException if this template is bound anywhere but a grid
        ''' row.
        ''' </summary>
        Public Sub __DataBind__control124(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As Telerik.Web.UI.GridItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Container = CType(target.BindingContainer, Telerik.Web.UI.GridItem)
            ' The ID is converted with the current culture. Int32 formatting adds no group
            ' separators, so 1234 renders as "1234".
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("DocumentID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control123(ByVal __ctrl As System.Web.UI.Control)
            Dim idLiteral As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control124()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The bound ID literal is the only content of the cell.
            parser.AddParsedSubObject(idLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control125(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        End Sub

        ''' <summary>
        ''' Builds the hidden DocumentID column, whose cells hold only the bound ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control122() As Telerik.Web.UI.GridTemplateColumn
            Dim result As Telerik.Web.UI.GridTemplateColumn
            Dim ctrl As Telerik.Web.UI.GridTemplateColumn = New Telerik.Web.UI.GridTemplateColumn()
            ' Each row's cell is built by __BuildControl__control123, which adds one bound ID
            ' literal.
            ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control123), Nothing)
            ctrl.DataField = "DocumentID"
            ctrl.UniqueName = "DocumentID"
            ctrl.SortExpression = "DocumentID"
            ctrl.HeaderText = "DocumentID"
            ' With an Integer data type, sorting and filtering on DocumentID compare numbers
            ' rather than text, so 9 sorts before 10.
            ctrl.DataType = GetType(Integer)
            Dim columnHeaderStyle As System.Web.UI.WebControls.TableItemStyle = ctrl.HeaderStyle
            ' Both header and cells get 90 px. The width applies only if the column is later made
            ' visible.
            Dim columnWidth As System.Web.UI.WebControls.Unit = New System.Web.UI.WebControls.Unit(90.0, System.Web.UI.WebControls.UnitType.Pixel)
            columnHeaderStyle.Width = columnWidth
            Dim columnItemStyle As System.Web.UI.WebControls.TableItemStyle = ctrl.ItemStyle
            columnWidth = New System.Web.UI.WebControls.Unit(90.0, System.Web.UI.WebControls.UnitType.Pixel)
            columnItemStyle.Width = columnWidth
            ctrl.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            ' FromArgb(255, 51, 51) is the markup colour #ff3333.
            ctrl.HeaderStyle.ForeColor = System.Drawing.Color.FromArgb(255, 51, 51)
            ctrl.ItemStyle.ForeColor = System.Drawing.Color.FromArgb(255, 51, 51)
            ' The column stays hidden. Row identity comes from DataKeyNames on the table view, not
            ' from this column.
            ctrl.Visible = False
            Me.__BuildControl__control125(ctrl.ItemStyle)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control128() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                                                ")
            ctrl.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 35735
            traceData(3) = 66
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control129() As System.Web.UI.WebControls.Image
            Dim result As System.Web.UI.WebControls.Image
            Dim ctrl As System.Web.UI.WebControls.Image = New System.Web.UI.WebControls.Image()
            ctrl.TemplateControl = Me
            ' DocumentImage repeats in every row. The row naming containers keep the client IDs
            ' distinct, as they do for RadMenu1.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DocumentImage"
            Dim borderTarget As System.Web.UI.WebControls.Image = ctrl
            ' A 0 px border width removes the default image border.
            Dim imageBorder As System.Web.UI.WebControls.Unit = New System.Web.UI.WebControls.Unit(0.0, System.Web.UI.WebControls.UnitType.Pixel)
            borderTarget.BorderWidth = imageBorder
            ' The inline style forces a 14 by 14 px box, whatever size the image picked by
            ' ReturnFileTypeImage has.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-bottom: -1px; width: 14px; height: 14px;")
            ' ImageUrl is left empty here. It is filled for each row when the image binds.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control129
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 35801
            traceData(3) = 212
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' This handler sets the row's icon from its document name; it has the same binding rules
        ''' as the ID literal.
        ''' </summary>
        Public Sub __DataBinding__control129(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As Telerik.Web.UI.GridItem
            Dim target As System.Web.UI.WebControls.Image = CType(sender, System.Web.UI.WebControls.Image)
            Container = CType(target.BindingContainer, Telerik.Web.UI.GridItem)
            ' CStr throws InvalidCastException when DocumentName is DBNull, so every row bound
            ' here must carry a name.
            target.ImageUrl = System.Convert.ToString(Passwordstate.Common.ReturnFileTypeImage(CStr(Me.Eval("DocumentName"))), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control130() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                                                ")
            ctrl.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 36013
            traceData(3) = 66
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control132() As System.Web.UI.DataBoundLiteralControl
            Dim result As System.Web.UI.DataBoundLiteralControl
            ' The literal has one static slot and one bound slot, and the static slot is never
            ' set, so it renders only the encoded name.
            Dim ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(1, 1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control132
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 36257
            traceData(3) = 50
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' This handler fills the link text from the DocumentName of the row being bound, so the
        ''' text always matches the icon chosen for the same row.
        ''' </summary>
        Public Sub __DataBind__control132(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As Telerik.Web.UI.GridItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Container = CType(target.BindingContainer, Telerik.Web.UI.GridItem)
            ' The name is HTML-encoded, so characters such as < and & in a file name show as text
            ' rather than being parsed as markup.
            target.SetDataBoundString(0, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("DocumentName")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control131() As System.Web.UI.WebControls.LinkButton
            Dim result As System.Web.UI.WebControls.LinkButton
            Dim ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' LinkButton1 repeats in every row, like the other template IDs.
            ctrl.ID = "LinkButton1"
            ctrl.CssClass = "GridHyperlink"
            ' A click bubbles up through the row, so the grid sees the OpenDocument command
            ' together with the CommandArgument set during binding.
            ctrl.CommandName = "OpenDocument"
            ' The encoded name becomes the link's only child, so the link text is the document
            ' name.
            Dim nameLiteral As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control132()
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(nameLiteral)
            ' When the link binds, its DataBinding handler runs first and the binding then reaches
            ' its child literal. The argument and the text therefore come from the same row.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control131
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 36079
            traceData(3) = 245
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' This handler sets the link's CommandArgument from the DocumentID of the row being bound.
        ''' The ID then travels with the OpenDocument command.
        ''' </summary>
        Public Sub __DataBinding__control131(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As Telerik.Web.UI.GridItem
            Dim target As System.Web.UI.WebControls.LinkButton = CType(sender, System.Web.UI.WebControls.LinkButton)
            Container = CType(target.BindingContainer, Telerik.Web.UI.GridItem)
            ' ToString throws on a Nothing ID. For an integer ID the encoding leaves the digits
            ' unchanged, so CommandArgument holds the plain ID: 42 stays "42".
            target.CommandArgument = System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("DocumentID").ToString()), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control133() As System.Web.UI.LiteralControl
            Dim result As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                                                ")
            ctrl.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 36324
            traceData(3) = 108
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control127(ByVal __ctrl As System.Web.UI.Control)
            ' This runs once per row and builds a new icon, link and set of literals for each
            ' cell.
            Dim leadingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control128()
            Dim documentImage As System.Web.UI.WebControls.Image
            Dim middleLiteral As System.Web.UI.LiteralControl
            Dim documentLink As System.Web.UI.WebControls.LinkButton
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Parse order is render order: icon, whitespace, link, whitespace. The middle
            ' whitespace renders as one space between the icon and the name.
            parser.AddParsedSubObject(leadingLiteral)
            documentImage = Me.__BuildControl__control129()
            parser.AddParsedSubObject(documentImage)
            middleLiteral = Me.__BuildControl__control130()
            parser.AddParsedSubObject(middleLiteral)
            documentLink = Me.__BuildControl__control131()
            parser.AddParsedSubObject(documentLink)
            trailingLiteral = Me.__BuildControl__control133()
            parser.AddParsedSubObject(trailingLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control126() As Telerik.Web.UI.GridTemplateColumn
            Dim result As Telerik.Web.UI.GridTemplateColumn
            Dim ctrl As Telerik.Web.UI.GridTemplateColumn = New Telerik.Web.UI.GridTemplateColumn()
            ' Each row's cell comes from __BuildControl__control127, which adds the icon, a space
            ' and the link.
            ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control127), Nothing)
            ' A template column's cells are free markup, so it can filter and sort only through
            ' DataField and SortExpression.
            ctrl.DataField = "DocumentName"
            ctrl.UniqueName = "DocumentName"
            ' SortExpression names the field the grid sorts on when the Document Name header is
            ' clicked.
            ctrl.SortExpression = "DocumentName"
            ctrl.HeaderText = "Document Name"
            ' A String data type makes the filter compare text, which the Contains function works
            ' on.
            ctrl.DataType = GetType(String)
            ctrl.AutoPostBackOnFilter = True
            ' Contains matches the filter text anywhere in the name, so "plan" finds "Network
            ' plan.pdf". AutoPostBackOnFilter posts back as soon as the filter text is committed.
            ctrl.CurrentFilterFunction = Telerik.Web.UI.GridKnownFunction.Contains
            result = ctrl
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control136() As System.Web.UI.DataBoundLiteralControl
            Dim result As System.Web.UI.DataBoundLiteralControl
            ' This literal has two static strings and one bound slot, rendered as static 0, bound
            ' 0, static 1. The description sits between the two whitespace runs set below.
            Dim ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Static string 0 renders before the description and static string 1 after it, so the
            ' description sits indented on its own line in the output.
            ctrl.SetStaticString(0, vbCrLf & "                                                                    ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control136
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = ctrl
            traceData(1) = Nothing
            traceData(2) = 36964
            traceData(3) = 255
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' This handler fills the description cell for the row being bound.
        ''' </summary>
        Public Sub __DataBind__control136(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As Telerik.Web.UI.GridItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Container = CType(target.BindingContainer, Telerik.Web.UI.GridItem)
            ' IIf is an ordinary function, so both branches are always evaluated and
            ' DocumentDescription is read and encoded twice per row. A DBNull description gives ""
            ' from ToString and renders as &nbsp;, so the cell is never empty. A Nothing value
            ' throws NullReferenceException before the test is reached. Encoding "" still yields
            ' "", so the test behaves the same as checking the raw value.
            target.SetDataBoundString(0, System.Convert.ToString(IIf(System.Web.HttpUtility.HtmlEncode(System.Web.UI.DataBinder.Eval(Container.DataItem, "DocumentDescription").ToString()) = "", "&nbsp;", System.Web.HttpUtility.HtmlEncode(Me.Eval("DocumentDescription").ToString())), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control135(ByVal __ctrl As System.Web.UI.Control)
            ' The description literal is the cell's only child, so the cell holds either the
            ' encoded description or &nbsp;.
            Dim descriptionLiteral As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control136()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(descriptionLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control134() As Telerik.Web.UI.GridTemplateColumn
            Dim result As Telerik.Web.UI.GridTemplateColumn
            Dim ctrl As Telerik.Web.UI.GridTemplateColumn = New Telerik.Web.UI.GridTemplateColumn()
            ' Each row's description cell is built by __BuildControl__control135.
            ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control135), Nothing)
            ctrl.UniqueName = "DocumentDescription"
            ctrl.DataField = "DocumentDescription"
            ctrl.SortExpression = "DocumentDescription"
            ctrl.HeaderText = "Description"
            ' Unlike the ID and actions columns, this column sets no width, so its width follows
            ' the table layout.
            ctrl.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
            ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
            ' The description column uses the same Contains filter with an immediate postback.
            ctrl.AutoPostBackOnFilter = True
            ctrl.CurrentFilterFunction = Telerik.Web.UI.GridKnownFunction.Contains
            result = ctrl
            Return result
        End Function

    End Class

End Namespace
