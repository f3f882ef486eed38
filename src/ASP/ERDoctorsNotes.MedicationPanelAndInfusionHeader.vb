' Builds the server-side control tree for a medication entry panel, an infusion table header and
' one data-bound infusion row. Each builder method creates one control, sets its ID and
' attributes, and, for container controls, appends children and whitespace or markup literals
' through IParserAccessor.AddParsedSubObject. Render order is exactly the order of those calls.
' The repeater's footer template lays out an entry row whose Add and Clear image buttons raise the
' repeater's item commands. The repeater sits inside a conditional UpdatePanel whose triggers are
' wired when the panel is built.
Namespace ASP
    Partial Public Class emr_erdoctorsnotes_aspx
        Inherits Global.EMR_ERDoctorsNotes

        ''' <summary>
        ''' Creates the hidden input "hidFootRoute", which the route cell places right after the
        ''' route text box built by __BuildControl__control76.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control77() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootRoute"
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the hidden input "txtFootRouteCode", which is added last inside the route cell.
        ''' The name reads like a text box, but the code builds a hidden input, so nothing is shown
        ''' on screen.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control78() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtFootRouteCode"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "tdRouteFtr" cell, which does not wrap and is 10% wide. It appends the route
        ''' text box and then the two hidden inputs, with whitespace literals between them, so they
        ''' render in that order inside the cell. The controls are created fresh on every call
        ''' because each builder returns a new instance, so every footer instance gets its own
        ''' copies.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control75() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ctrl.Width = "10%"
            ctrl.ID = "tdRouteFtr"
            Dim input76 As System.Web.UI.HtmlControls.HtmlInputText
            Dim hidden77, hidden78 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            input76 = __BuildControl__control76()
            parser.AddParsedSubObject(input76)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            hidden77 = __BuildControl__control77()
            parser.AddParsedSubObject(hidden77)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            hidden78 = __BuildControl__control78()
            parser.AddParsedSubObject(hidden78)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the free-text remarks input. Setting both Name and ID to "txtRemarks" keeps the
        ''' posted field name and the server ID the same inside the footer's naming container.
        ''' MaxLength 50 limits typing in the browser only; the posted value is not checked here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control79() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtRemarks"
            ctrl.ID = "txtRemarks"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 93%;")
            ctrl.MaxLength = 50
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the hidden input "hdnRemarks", which the footer places directly after the
        ''' remarks text box inside the same cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control80() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRemarks"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "txtGvnBy" Label. ApplyStyleSheetSkin(Me) applies any stylesheet theme skin
        ''' for this control type before the explicit attributes below. A Label renders as a span,
        ''' so the "name", "autocomplete", "maxlength" and "disabled" values added through
        ''' IAttributeAccessor go out as plain span attributes rather than input behaviour.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control82() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("name", "txtGvnBy")
            ctrl.ID = "txtGvnBy"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 96%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "50")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("disabled", "disabled")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "tdhideItem" cell, which does not wrap and is 10% wide, and wraps only the
        ''' given-by label between two whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control81() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ctrl.Width = "10%"
            ctrl.ID = "tdhideItem"
            Dim label82 As System.Web.UI.WebControls.Label
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            label82 = __BuildControl__control82()
            parser.AddParsedSubObject(label82)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "txtTimeGvn" Label with the same pattern as the given-by label, but adds a
        ''' "type" attribute and a width of 88%. All of these attributes are copied unchanged onto
        ''' the rendered span.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control84() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("name", "txtTimeGvn")
            ctrl.ID = "txtTimeGvn"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 88%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "50")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("disabled", "disabled")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "tdhideItem1" cell, which does not wrap and is 15% wide, and holds only the
        ''' time-given label. This is one of three sibling cells whose IDs share the "tdhideItem"
        ''' prefix.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control83() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ctrl.Width = "15%"
            ctrl.ID = "tdhideItem1"
            Dim label84 As System.Web.UI.WebControls.Label
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            label84 = __BuildControl__control84()
            parser.AddParsedSubObject(label84)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "txtRvwdBy" Label for the reviewed-by value. It carries the same disabled,
        ''' maxlength and autocomplete attributes as the other two labels, and its width is 93%.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control86() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("name", "txtRvwdBy")
            ctrl.ID = "txtRvwdBy"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "50")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("disabled", "disabled")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "tdhideItem2" cell, which does not wrap and is 20% wide, and holds only the
        ''' reviewed-by label. In the footer it is added right after the 10% and 15% cells built
        ''' above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control85() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ctrl.Width = "20%"
            ctrl.ID = "tdhideItem2"
            Dim label86 As System.Web.UI.WebControls.Label
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            label86 = __BuildControl__control86()
            parser.AddParsedSubObject(label86)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the hidden input "hidFootMrp", which renders in the right-aligned cell just
        ''' before the Add button.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control87() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootMrp"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Add image button. Because it is created inside the repeater's footer
        ''' template, clicking it posts back and bubbles a command named "AddRow" to the repeater's
        ''' ItemCommand event. Any handler that tests CommandName must match this exact string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control88() As System.Web.UI.WebControls.ImageButton
            Dim ctrl As New System.Web.UI.WebControls.ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/OK.png"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "AddRow"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgAdd"
            ctrl.ToolTip = "Add Item"
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the hidden input "hidFootItemSlno", which the footer places in the last cell
        ''' ahead of "hidFootSlno" and the Clear button.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control89() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItemSlno"
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the hidden input "hidFootSlno", the second of the two hidden inputs that precede
        ''' the Clear button in the footer's last cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control90() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootSlno"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Clear image button. Like the Add button, it bubbles to the repeater's
        ''' ItemCommand, but with CommandName "ClearRow", so one handler can tell the two buttons
        ''' apart by that name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control91() As System.Web.UI.WebControls.ImageButton
            Dim ctrl As New System.Web.UI.WebControls.ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgClear"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 0px")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/boxclose.png"
            ctrl.ToolTip = "Clear"
            ctrl.CommandName = "ClearRow"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills a repeater footer container each time the repeater creates its footer. It writes a
        ''' resource-based static literal first, then alternates server controls with literals that
        ''' hold the opening and closing td tags between them. The cells built by the cell builders
        ''' (control70, control75, control81, control83, control85) emit their own td tags, so the
        ''' surrounding literals skip them. The final literal closes the row and the table, so any
        ''' markup change here must keep opening and closing tags balanced with what the earlier
        ''' literals open.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control61(ByVal __ctrl As System.Web.UI.Control)
            Dim input62, input72 As System.Web.UI.HtmlControls.HtmlInputText
            Dim hidden73, hidden74 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim cell75 As System.Web.UI.HtmlControls.HtmlTableCell
            Dim input79 As System.Web.UI.HtmlControls.HtmlInputText
            Dim hidden80 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim cell81, cell83, cell85 As System.Web.UI.HtmlControls.HtmlTableCell
            Dim hidden87 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim input63 As System.Web.UI.HtmlControls.HtmlInputText
            Dim button88 As System.Web.UI.WebControls.ImageButton
            Dim hidden89, hidden90 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim button91 As System.Web.UI.WebControls.ImageButton
            Dim hidden64, hidden65 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim input66 As System.Web.UI.HtmlControls.HtmlInputText
            Dim hidden67, hidden68 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim input69 As System.Web.UI.HtmlControls.HtmlInputText
            Dim cell70 As System.Web.UI.HtmlControls.HtmlTableCell
            ' Children are added through IParserAccessor in document order, so moving any pair of
            ' calls below changes where that control renders in the row.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Static leading markup comes from the page's resource block by offset and length
            ' instead of an inline string. Both numbers must stay in step with that resource
            ' block.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26280, 306, True))
            input62 = __BuildControl__control62()
            parser.AddParsedSubObject(input62)
            ' This literal closes the cell around input62 and opens a 20% cell for input63 and its
            ' two hidden companions.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                    </td>" & vbCrLf & vbCrLf & "                                                    <td width=""20%"">" & vbCrLf & "                                                        "))
            input63 = __BuildControl__control63()
            parser.AddParsedSubObject(input63)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            hidden64 = __BuildControl__control64()
            parser.AddParsedSubObject(hidden64)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            hidden65 = __BuildControl__control65()
            parser.AddParsedSubObject(hidden65)
            ' This literal closes the 20% cell and opens a 25% cell that holds input66 and the
            ' hidden inputs control67 and control68.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td width=""25%"">" & vbCrLf & "                                                        "))
            input66 = __BuildControl__control66()
            parser.AddParsedSubObject(input66)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            hidden67 = __BuildControl__control67()
            parser.AddParsedSubObject(hidden67)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                        "))
            hidden68 = __BuildControl__control68()
            parser.AddParsedSubObject(hidden68)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td width=""6%"">" & vbCrLf & "                                                        "))
            input69 = __BuildControl__control69()
            parser.AddParsedSubObject(input69)
            ' This literal closes the 6% cell around input69. Cell70 is then added as a complete
            ' server-side td, so no td tags surround it here.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                    </td>" & vbCrLf & "                                                    "))
            cell70 = __BuildControl__control70()
            parser.AddParsedSubObject(cell70)
            ' This literal opens a plain nowrap td for input72 and its two hidden inputs. The
            ' literal after hidden74 closes it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    <td nowrap>" & vbCrLf & "                                            "))
            input72 = __BuildControl__control72()
            parser.AddParsedSubObject(input72)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            hidden73 = __BuildControl__control73()
            parser.AddParsedSubObject(hidden73)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            hidden74 = __BuildControl__control74()
            parser.AddParsedSubObject(hidden74)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                                    "))
            cell75 = __BuildControl__control75()
            parser.AddParsedSubObject(cell75)
            ' After the route cell, this literal opens the remarks cell, which the literal after
            ' hidden80 closes.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                     <td nowrap>" & vbCrLf & "                                                                "))
            input79 = __BuildControl__control79()
            parser.AddParsedSubObject(input79)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                             "))
            hidden80 = __BuildControl__control80()
            parser.AddParsedSubObject(hidden80)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                    "))
            cell81 = __BuildControl__control81()
            parser.AddParsedSubObject(cell81)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
            cell83 = __BuildControl__control83()
            parser.AddParsedSubObject(cell83)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
            cell85 = __BuildControl__control85()
            parser.AddParsedSubObject(cell85)
            ' This literal opens the right-aligned cell that holds the hidden "hidFootMrp" input
            ' and the Add button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    <td align=""right"" nowrap>" & vbCrLf & "                                                        "))
            hidden87 = __BuildControl__control87()
            parser.AddParsedSubObject(hidden87)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            button88 = __BuildControl__control88()
            parser.AddParsedSubObject(button88)
            ' This literal closes the Add cell and opens the last cell, which holds two hidden
            ' inputs and the Clear button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & vbCrLf & "                                                    <td nowrap>" & vbCrLf & "                                                        "))
            hidden89 = __BuildControl__control89()
            parser.AddParsedSubObject(hidden89)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            hidden90 = __BuildControl__control90()
            parser.AddParsedSubObject(hidden90)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            button91 = __BuildControl__control91()
            parser.AddParsedSubObject(button91)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                </table>" & vbCrLf & "                                            "))
        End Sub

        ''' <summary>
        ''' Builds the item repeater and stores it in the page field rptItemSelection before
        ''' anything else, so page code can reach it through that field. The three templates are
        ''' only delegates here. The header, item and footer builders run later, when the repeater
        ''' creates its items, for example during data binding.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlrptItemSelection() As System.Web.UI.WebControls.Repeater
            Dim ctrl As New System.Web.UI.WebControls.Repeater()
            rptItemSelection = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control11))
            ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control19))
            ' The footer template points at __BuildControl__control61, so the entry row with the
            ' Add and Clear buttons appears once, after all item rows.
            ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control61))
            ctrl.ID = "rptItemSelection"
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the hidden flag "hidPending", assigns it to its page field and starts it at "N".
        ''' That value is sent on first render and is posted back with the form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlhidPending() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            hidPending = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPending"
            ctrl.Value = "N"
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the hidden flag "hidSave" with the same pattern as "hidPending": it is assigned
        ''' to the page field hidSave and its initial value is "N".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlhidSave() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            hidSave = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSave"
            ctrl.Value = "N"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "MsgDiv" div, assigns it to the page field MsgDiv and fills it with a fixed
        ''' message that entries need complaints or a diagnosis first. Whether the div is visible is
        ''' not set here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlMsgDiv() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            MsgDiv = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "MsgDiv"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "MsgDiv")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            Need to give Complaints or Diagnosis before ER Medicines Entry" & vbCrLf & "                                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the UpdatePanel's content template in this order: mode and prescription hidden
        ''' fields, the item repeater, the two "N" flags and the message div. Everything added here
        ''' is replaced in the browser when the panel refreshes on a partial postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.Control)
            Dim modeHidden, erxHidden As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim itemRepeater As System.Web.UI.WebControls.Repeater
            Dim pendingHidden, saveHidden As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim msgDivControl As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                        "))
            modeHidden = __BuildControlhdnMode()
            parser.AddParsedSubObject(modeHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            erxHidden = __BuildControlhdnErx()
            parser.AddParsedSubObject(erxHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            itemRepeater = __BuildControlrptItemSelection()
            parser.AddParsedSubObject(itemRepeater)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            pendingHidden = __BuildControlhidPending()
            parser.AddParsedSubObject(pendingHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            saveHidden = __BuildControlhidSave()
            parser.AddParsedSubObject(saveHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            msgDivControl = __BuildControlMsgDiv()
            parser.AddParsedSubObject(msgDivControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                    "))
        End Sub

        ''' <summary>
        ''' Creates an async postback trigger on the "Click" event of control "btSave". ControlID is
        ''' resolved by ID when the panel registers its triggers, so renaming that control breaks
        ''' the partial refresh.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control93() As System.Web.UI.AsyncPostBackTrigger
            Dim trigger As New System.Web.UI.AsyncPostBackTrigger()
            trigger.ControlID = "btSave"
            trigger.EventName = "Click"
            Return trigger
        End Function

        ''' <summary>
        ''' Creates an async postback trigger on the "ServerClick" event of "btnMedicationData". The
        ''' event name must exist on that control's type, or trigger registration fails when the
        ''' panel initialises.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control94() As System.Web.UI.AsyncPostBackTrigger
            Dim trigger As New System.Web.UI.AsyncPostBackTrigger()
            trigger.ControlID = "btnMedicationData"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        ''' <summary>
        ''' Adds the save trigger and then the medication-data trigger to the panel's trigger
        ''' collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control92(ByVal __ctrl As System.Web.UI.UpdatePanelTriggerCollection)
            Dim saveTrigger As System.Web.UI.AsyncPostBackTrigger = __BuildControl__control93()
            __ctrl.Add(saveTrigger)
            Dim medicationTrigger As System.Web.UI.AsyncPostBackTrigger = __BuildControl__control94()
            __ctrl.Add(medicationTrigger)
        End Sub

        ''' <summary>
        ''' Builds "updPanel1", assigns it to its page field and sets its content template to
        ''' __BuildControl__control10. With UpdateMode set to Conditional, the panel re-renders on a
        ''' partial postback only when a trigger fires, a child control posts back, or page code
        ''' calls Update(). The triggers are registered before the panel is returned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlupdPanel1() As System.Web.UI.UpdatePanel
            Dim ctrl As New System.Web.UI.UpdatePanel()
            updPanel1 = ctrl
            ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control10))
            ctrl.ID = "updPanel1"
            ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional
            __BuildControl__control92(ctrl.Triggers)
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the hidden input "hdnInfEdit" and assigns it to the page field of the same name.
        ''' It has no initial value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlhdnInfEdit() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            hdnInfEdit = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnInfEdit"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "Start Time" header cell as a th that is 7% wide and left-aligned. It has an
        ''' ID so page code can reach it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control97() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("th")
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%")
            ctrl.Align = "left"
            ctrl.ID = "tdStartTimeHdr"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Start Time" & vbCrLf & "                                                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "End Time" header cell, another 7% wide, left-aligned th, with the ID
        ''' "tdEndTimeHdr".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control98() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("th")
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%")
            ctrl.Align = "left"
            ctrl.ID = "tdEndTimeHdr"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("End Time" & vbCrLf & "                                                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "GivenBy" header cell, a 15% wide, left-aligned th, with the ID "tdGvnByHdr".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control99() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("th")
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%")
            ctrl.Align = "left"
            ctrl.ID = "tdGvnByHdr"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("GivenBy" & vbCrLf & "                                                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "Reviewed By" header cell. Its ID "tdChkdByHdr" differs from its visible
        ''' text, so code that looks it up must use the ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control100() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("th")
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%")
            ctrl.Align = "left"
            ctrl.ID = "tdChkdByHdr"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Reviewed By" & vbCrLf & "                                                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills a template container with the infusion table header. A resource-based literal
        ''' comes first, then the four server-side th cells with whitespace between them, then a
        ''' second resource-based literal. Because only these four cells are server controls, only
        ''' they can be reached or hidden from page code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control96(ByVal __ctrl As System.Web.UI.Control)
            Dim startTimeCell, endTimeCell, givenByCell, checkedByCell As System.Web.UI.HtmlControls.HtmlTableCell
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26586, 1617, True))
            startTimeCell = __BuildControl__control97()
            parser.AddParsedSubObject(startTimeCell)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            endTimeCell = __BuildControl__control98()
            parser.AddParsedSubObject(endTimeCell)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            givenByCell = __BuildControl__control99()
            parser.AddParsedSubObject(givenByCell)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
            checkedByCell = __BuildControl__control100()
            parser.AddParsedSubObject(checkedByCell)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28203, 411, True))
        End Sub

        ''' <summary>
        ''' Creates one literal for a data-bound row: 6 static strings alternate with 5 bound
        ''' values, so the output is static0, value0, static1, and so on up to static5. The
        ''' DataBinding handler fills the five values on each bind. The static strings open the row
        ''' and five td cells; the fifth cell is hidden with display none. The last string holds
        ''' only whitespace, so the closing tags for that cell and the row must follow this control.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control102() As System.Web.UI.DataBoundLiteralControl
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(6, 5)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                <tr class=""TableData"" style=""height: 30px;"">" & vbCrLf & "                                                    <td nowrap align=""left"">" & vbCrLf & "                                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
            ctrl.SetStaticString(3, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
            ctrl.SetStaticString(4, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: center; display: none;"">" & vbCrLf & "                                                        ")
            ctrl.SetStaticString(5, vbCrLf & "                                                        ")
            ' Without this handler the five bound values are never set, and the row renders with
            ' only its static markup.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control102
            Return ctrl
        End Function

    End Class
End Namespace
