Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_erdoctorsnotes_aspx
    Inherits Global.EMR_ERDoctorsNotes

    ''' <summary>
    ''' Footer cell for additives: a left-aligned cell 25% wide that holds the input from
    ''' __BuildControl__control145 between two whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left;")
        cell.Width = "25%"
        cell.ID = "tdAdditivesFtr"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        input = __BuildControl__control145()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' A Label renders as a span. The name, spellcheck, maxlength and disabled attributes set
    ''' through IAttributeAccessor are written onto that tag as given. The label is not stored in a
    ''' page field, so code reaches it by the ID txtDoctor with FindControl on the footer item.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As Label
        Dim lbl As New Label()
        ' ApplyStyleSheetSkin applies the page's stylesheet theme skin for Label, if one exists,
        ' before the settings below. Values set afterwards win over the skin.
        lbl.ApplyStyleSheetSkin(Me)
        CType(lbl, IAttributeAccessor).SetAttribute("name", "txtDoctor")
        CType(lbl, IAttributeAccessor).SetAttribute("spellcheck", "false")
        lbl.ID = "txtDoctor"
        CType(lbl, IAttributeAccessor).SetAttribute("Style", "width: 90%; text-align: left;")
        CType(lbl, IAttributeAccessor).SetAttribute("maxlength", "5")
        CType(lbl, IAttributeAccessor).SetAttribute("disabled", "disabled")
        Return lbl
    End Function

    ''' <summary>
    ''' Not stored in any page field. Code reaches this hidden input only through FindControl on the
    ''' footer item, by the ID hidFooterDrCode.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control148() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidFooterDrCode"
        Return hidden
    End Function

    ''' <summary>
    ''' Doctor cell: the txtDoctor label and the hidFooterDrCode hidden input sit side by side in
    ''' one left-aligned cell 10% wide. A literal separates them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left;")
        cell.Width = "10%"
        cell.ID = "tdDoctorFtr"
        Dim lbl As Label
        Dim hidden As HtmlInputHidden
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        lbl = __BuildControl__control147()
        parser.AddParsedSubObject(lbl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        hidden = __BuildControl__control148()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Start-time label: same pattern as txtDoctor, but with autocomplete off, width 88% and a
    ''' maxlength attribute of 10.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As Label
        Dim lbl As New Label()
        lbl.ApplyStyleSheetSkin(Me)
        CType(lbl, IAttributeAccessor).SetAttribute("name", "txtStarttime")
        CType(lbl, IAttributeAccessor).SetAttribute("spellcheck", "false")
        lbl.ID = "txtStarttime"
        CType(lbl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(lbl, IAttributeAccessor).SetAttribute("Style", "width: 88%;")
        CType(lbl, IAttributeAccessor).SetAttribute("maxlength", "10")
        CType(lbl, IAttributeAccessor).SetAttribute("disabled", "disabled")
        Return lbl
    End Function

    ''' <summary>
    ''' Cell 7% wide with id tdStartTimeFtr. It holds only the txtStarttime label, wrapped in
    ''' whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        cell.NoWrap = True
        cell.Width = "7%"
        cell.ID = "tdStartTimeFtr"
        Dim lbl As Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        lbl = __BuildControl__control150()
        parser.AddParsedSubObject(lbl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' End-time label with the same attributes as txtStarttime, under the ID txtEndtime.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As Label
        Dim lbl As New Label()
        lbl.ApplyStyleSheetSkin(Me)
        CType(lbl, IAttributeAccessor).SetAttribute("name", "txtEndtime")
        CType(lbl, IAttributeAccessor).SetAttribute("spellcheck", "false")
        lbl.ID = "txtEndtime"
        CType(lbl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(lbl, IAttributeAccessor).SetAttribute("Style", "width: 88%;")
        CType(lbl, IAttributeAccessor).SetAttribute("maxlength", "10")
        CType(lbl, IAttributeAccessor).SetAttribute("disabled", "disabled")
        Return lbl
    End Function

    ''' <summary>
    ''' Cell 7% wide with id tdEndTimeFtr, holding the txtEndtime label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control151() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        cell.NoWrap = True
        cell.Width = "7%"
        cell.ID = "tdEndTimeFtr"
        Dim lbl As Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        lbl = __BuildControl__control152()
        parser.AddParsedSubObject(lbl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Given-by label with width 95%. Like the other footer labels it carries a disabled attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control154() As Label
        Dim lbl As New Label()
        lbl.ApplyStyleSheetSkin(Me)
        CType(lbl, IAttributeAccessor).SetAttribute("name", "txtGivenBy")
        CType(lbl, IAttributeAccessor).SetAttribute("spellcheck", "false")
        lbl.ID = "txtGivenBy"
        CType(lbl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(lbl, IAttributeAccessor).SetAttribute("Style", "width: 95%;")
        CType(lbl, IAttributeAccessor).SetAttribute("maxlength", "10")
        CType(lbl, IAttributeAccessor).SetAttribute("disabled", "disabled")
        Return lbl
    End Function

    ''' <summary>
    ''' Cell 15% wide with id tdGvnByFtr, holding the txtGivenBy label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        cell.NoWrap = True
        cell.Width = "15%"
        cell.ID = "tdGvnByFtr"
        Dim lbl As Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        lbl = __BuildControl__control154()
        parser.AddParsedSubObject(lbl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Label with the ID txtReviewdBy, spelled as it stands. FindControl calls must use exactly
    ''' this spelling.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control156() As Label
        Dim lbl As New Label()
        lbl.ApplyStyleSheetSkin(Me)
        CType(lbl, IAttributeAccessor).SetAttribute("name", "txtReviewdBy")
        CType(lbl, IAttributeAccessor).SetAttribute("spellcheck", "false")
        lbl.ID = "txtReviewdBy"
        CType(lbl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(lbl, IAttributeAccessor).SetAttribute("Style", "width: 95%;")
        CType(lbl, IAttributeAccessor).SetAttribute("maxlength", "10")
        CType(lbl, IAttributeAccessor).SetAttribute("disabled", "disabled")
        Return lbl
    End Function

    ''' <summary>
    ''' Cell 15% wide with id tdChkdByFtr, holding the txtReviewdBy label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control155() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        cell.NoWrap = True
        cell.Width = "15%"
        cell.ID = "tdChkdByFtr"
        Dim lbl As Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        lbl = __BuildControl__control156()
        parser.AddParsedSubObject(lbl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Hidden input hidFootMrp. Like the other footer controls it has no page field, so only
    ''' FindControl on the footer item reaches it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control157() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidFootMrp"
        Return hidden
    End Function

    ''' <summary>
    ''' Clicking this button raises a Command event with CommandName AddRow. The event bubbles up to
    ''' rptInsusion as ItemCommand, where a handler tells it apart from ClearRow by that name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control158() As ImageButton
        Dim button As New ImageButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ImageUrl = "../Img/OK.png"
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
        button.CommandName = "AddRow"
        button.CssClass = "NewButton"
        button.ID = "imgAdd"
        button.ToolTip = "Add Item"
        Return button
    End Function

    ''' <summary>
    ''' Hidden input hidFootItemSlno, placed in the last cell next to the ClearRow button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control159() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidFootItemSlno"
        Return hidden
    End Function

    ''' <summary>
    ''' Raises a Command event with CommandName ClearRow, which bubbles to rptInsusion's ItemCommand
    ''' like AddRow. It has padding 0px where AddRow has 2px.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control160() As ImageButton
        Dim button As New ImageButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "imgClear"
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 0px")
        button.CssClass = "NewButton"
        button.ImageUrl = "../Img/boxclose.png"
        button.ToolTip = "Clear"
        button.CommandName = "ClearRow"
        Return button
    End Function

    ''' <summary>
    ''' Footer template of rptInsusion. It writes one entry row, starting with the slice
    ''' 28614..28920 (28614+306), then the inputs, cells, hidden inputs and buttons, and ends with
    ''' literals that close the row and the table. Each AddParsedSubObject appends to the end of the
    ''' container, so the call order here is the column order on screen.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control134(ByVal container As Control)
        Dim input135 As HtmlInputText
        Dim cellEndTime, cellGivenBy, cellCheckedBy As HtmlTableCell
        Dim hidFootMrp As HtmlInputHidden
        Dim imgAdd As ImageButton
        Dim hidFootItemSlno As HtmlInputHidden
        Dim imgClear As ImageButton
        Dim input136 As HtmlInputText
        Dim cell137 As HtmlTableCell
        Dim input141 As HtmlInputText
        Dim hidden142 As HtmlInputHidden
        Dim input143 As HtmlInputText
        Dim cellAdditives, cellDoctor, cellStartTime As HtmlTableCell
        Dim parser As IParserAccessor = container
        ' This slice ends at 28920, which is exactly where form1's first slice begins.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28614, 306, True))
        input135 = __BuildControl__control135()
        parser.AddParsedSubObject(input135)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td width=""6%"">" & vbCrLf & "                                                        "))
        input136 = __BuildControl__control136()
        parser.AddParsedSubObject(input136)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                    </td>" & vbCrLf & "                                                    "))
        cell137 = __BuildControl__control137()
        parser.AddParsedSubObject(cell137)
        ' This cell is written as plain markup with display: none. The input from control141 and
        ' the hidden input from control142 still post back, but they are not visible.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <td width=""6%"" style=""display: none;"">" & vbCrLf & "                                                        "))
        input141 = __BuildControl__control141()
        parser.AddParsedSubObject(input141)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        hidden142 = __BuildControl__control142()
        parser.AddParsedSubObject(hidden142)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td width=""6%"">" & vbCrLf & "                                                        "))
        input143 = __BuildControl__control143()
        parser.AddParsedSubObject(input143)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                    </td>" & vbCrLf & "                                                    "))
        ' The six server-side cells from here on are built by their own methods: additives,
        ' doctor, start time, end time, given by and reviewed by. The literals between them hold
        ' only whitespace.
        cellAdditives = __BuildControl__control144()
        parser.AddParsedSubObject(cellAdditives)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        cellDoctor = __BuildControl__control146()
        parser.AddParsedSubObject(cellDoctor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        cellStartTime = __BuildControl__control149()
        parser.AddParsedSubObject(cellStartTime)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        cellEndTime = __BuildControl__control151()
        parser.AddParsedSubObject(cellEndTime)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        cellGivenBy = __BuildControl__control153()
        parser.AddParsedSubObject(cellGivenBy)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        cellCheckedBy = __BuildControl__control155()
        parser.AddParsedSubObject(cellCheckedBy)
        ' The right-aligned cell that holds hidFootMrp and the AddRow button is plain markup, not
        ' a server control. Its contents are still server controls.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <td align=""right"" nowrap>" & vbCrLf & "                                                        "))
        hidFootMrp = __BuildControl__control157()
        parser.AddParsedSubObject(hidFootMrp)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        imgAdd = __BuildControl__control158()
        parser.AddParsedSubObject(imgAdd)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & vbCrLf & "                                                    <td nowrap>" & vbCrLf & "                                                        "))
        hidFootItemSlno = __BuildControl__control159()
        parser.AddParsedSubObject(hidFootItemSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        imgClear = __BuildControl__control160()
        parser.AddParsedSubObject(imgClear)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                </table>" & vbCrLf & "                                            "))
    End Sub

    ''' <summary>
    ''' Repeater for the infusion rows: the header comes from control96, one item per data row from
    ''' control101, and the entry row above is the footer. The page field rptInsusion lets the
    ''' code-behind bind it and handle its ItemCommand.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptInsusion() As Repeater
        Dim repeater As New Repeater()
        rptInsusion = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control96))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control101))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control134))
        repeater.ID = "rptInsusion"
        Return repeater
    End Function

    ''' <summary>
    ''' Hidden5 and Hidden6 both start as N on a fresh render, like hidDischargePrepared. After that
    ''' only code or a posted value changes them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHidden5() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Hidden5 = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "Hidden5"
        hidden.Value = "N"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHidden6() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Hidden6 = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "Hidden6"
        hidden.Value = "N"
        Return hidden
    End Function

    ''' <summary>
    ''' Holds the message that complaints or a diagnosis must be entered before ER medicines. The
    ''' page field MsgDivInfusion lets the code-behind reach it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMsgDivInfusion() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        MsgDivInfusion = div
        div.TemplateControl = Me
        div.ID = "MsgDivInfusion"
        CType(div, IAttributeAccessor).SetAttribute("class", "MsgDiv")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Need to give Complaints or Diagnosis before ER Medicines Entry" & vbCrLf & "                                        "))
        Return div
    End Function

    ''' <summary>
    ''' Content template of UpdatePanel4: hdnInfEdit, the rptInsusion repeater, Hidden5, Hidden6 and
    ''' the message div, in that order with whitespace between them. All of it is rendered again
    ''' whenever the panel refreshes, so these hidden inputs are sent back to the browser on each
    ''' partial update.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control95(ByVal container As Control)
        Dim infEdit As HtmlInputHidden
        Dim repeater As Repeater
        Dim hidden5Control, hidden6Control As HtmlInputHidden
        Dim msgDiv As HtmlGenericControl
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        infEdit = __BuildControlhdnInfEdit()
        parser.AddParsedSubObject(infEdit)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        repeater = __BuildControlrptInsusion()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden5Control = __BuildControlHidden5()
        parser.AddParsedSubObject(hidden5Control)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden6Control = __BuildControlHidden6()
        parser.AddParsedSubObject(hidden6Control)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        msgDiv = __BuildControlMsgDivInfusion()
        parser.AddParsedSubObject(msgDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Links btSave's Click to UpdatePanel4, so clicking Save posts back asynchronously and
    ''' refreshes this Conditional panel. ControlID is matched by ID at run time, so renaming btSave
    ''' without changing this string breaks the trigger.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control162() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btSave"
        trigger.EventName = "Click"
        Return trigger
    End Function

    ''' <summary>
    ''' Same link for btnMedicationData. EventName is ServerClick because that is the event
    ''' HtmlInputButton raises; Click would not match it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnMedicationData"
        trigger.EventName = "ServerClick"
        Return trigger
    End Function

    ''' <summary>
    ''' Adds the Save trigger and then the medication trigger to the panel's trigger collection.
    ''' Either one refreshes the panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control161(ByVal triggers As UpdatePanelTriggerCollection)
        Dim saveTrigger As AsyncPostBackTrigger = __BuildControl__control162()
        triggers.Add(saveTrigger)
        Dim medicationTrigger As AsyncPostBackTrigger = __BuildControl__control163()
        triggers.Add(medicationTrigger)
    End Sub

    ''' <summary>
    ''' Both trigger controls sit outside this panel, later in form1. They are declared as triggers
    ''' because a Conditional panel refreshes on its own children but not on outside controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel4() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel4 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control95))
        panel.ID = "UpdatePanel4"
        panel.UpdateMode = UpdatePanelUpdateMode.Conditional
        __BuildControl__control161(panel.Triggers)
        Return panel
    End Function

    ''' <summary>
    ''' Exposed through the page field hdnChanged and placed between two resource slices in form1.
    ''' It starts empty.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnChanged() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnChanged = hidden
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnChanged"
        Return hidden
    End Function

    ''' <summary>
    ''' Save button. Its Click event is the async trigger of UpdatePanel4, so saving refreshes the
    ''' infusion panel without a full page reload.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As Button
        Dim saveButton As New Button()
        btSave = saveButton
        saveButton.ApplyStyleSheetSkin(Me)
        saveButton.ID = "btSave"
        saveButton.CssClass = "NewButton"
        saveButton.Text = "Save[Alt+S]"
        CType(saveButton, IAttributeAccessor).SetAttribute("Style", "margin-right: 40px")
        Return saveButton
    End Function

    ''' <summary>
    ''' Renders as an input of type button labelled refresh, hidden with display: none. It never
    ''' shows on screen, yet its ServerClick is the second trigger that refreshes UpdatePanel4.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnMedicationData() As HtmlInputButton
        Dim inputButton As New HtmlInputButton()
        btnMedicationData = inputButton
        CType(inputButton, IAttributeAccessor).SetAttribute("type", "button")
        inputButton.ID = "btnMedicationData"
        inputButton.Value = "refresh"
        CType(inputButton, IAttributeAccessor).SetAttribute("style", "display: none")
        Return inputButton
    End Function

    ''' <summary>
    ''' Builds the form with its children in markup order, interleaving plain literals, resource
    ''' slices and server controls. The slices chain without gaps: 28920+289=29209,
    ''' 29209+1470=30679, 30679+444=31123, 31123+693=31816, 31816+1739=33555, 33555+1034=34589. The
    ''' last slice ends at 34589+529=35118. Each server control is stored in its page field by its
    ''' own builder method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim opnKey As HtmlInputHidden
        Dim panel4 As UpdatePanel
        Dim changed As HtmlInputHidden
        Dim saveButton As Button
        Dim medicationButton As HtmlInputButton
        Dim mode, dischargePrepared, pharmacyCode As HtmlInputHidden
        Dim panel1, panel2 As UpdatePanel
        Dim dispAllGeneric, dispAllMedicine As HtmlInputCheckBox
        Dim updPanel As UpdatePanel
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28920, 289, True))
        opnKey = __BuildControlhidOpnKey()
        parser.AddParsedSubObject(opnKey)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        mode = __BuildControlhidMode()
        parser.AddParsedSubObject(mode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""TitleDisplay"">" & vbCrLf & "            ER ASSESSMENT AND MEDICATION" & vbCrLf & "        </div>" & vbCrLf & "        "))
        dischargePrepared = __BuildControlhidDischargePrepared()
        parser.AddParsedSubObject(dischargePrepared)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        pharmacyCode = __BuildControlhidPharmacyCode()
        parser.AddParsedSubObject(pharmacyCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""DivMain_container"">" & vbCrLf & "            <div class=""contents_container"" id=""contents_container"">" & vbCrLf & vbCrLf & "                "))
        ' The ScriptManager is added before any UpdatePanel. Each panel needs the page's
        ' ScriptManager to be present when it initializes.
        Dim __scriptManager As ScriptManager
        __scriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(__scriptManager)
        panel1 = __BuildControlupdatepanel1()
        parser.AddParsedSubObject(panel1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        panel2 = __BuildControlupdatepanel2()
        parser.AddParsedSubObject(panel2)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29209, 1470, True))
        dispAllGeneric = __BuildControlchkDispAllGeneric()
        parser.AddParsedSubObject(dispAllGeneric)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30679, 444, True))
        dispAllMedicine = __BuildControlchkDispAllMedicine()
        parser.AddParsedSubObject(dispAllMedicine)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31123, 693, True))
        updPanel = __BuildControlupdPanel1()
        parser.AddParsedSubObject(updPanel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31816, 1739, True))
        panel4 = __BuildControlUpdatePanel4()
        parser.AddParsedSubObject(panel4)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33555, 1034, True))
        changed = __BuildControlhdnChanged()
        parser.AddParsedSubObject(changed)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34589, 529, True))
        saveButton = __BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        medicationButton = __BuildControlbtnMedicationData()
        parser.AddParsedSubObject(medicationButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
        Return form
    End Function

    ''' <summary>
    ''' Entry point for building the page's control tree. It turns off event validation and runs
    ''' InitializeCulture before any control exists. It then adds the doctype and opening html tag,
    ''' the head, the body with form1, and the closing tags as page children in output order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal pageControl As emr_erdoctorsnotes_aspx)
        ' With event validation off, ASP.NET does not check posted values and event arguments
        ' against what was rendered. Client script can therefore add options or send postback
        ' arguments without the page rejecting them.
        pageControl.EnableEventValidation = False
        ' Running InitializeCulture here puts any culture it sets in place before the controls are
        ' built and before the CurrentCulture conversions in the data-binding handlers.
        InitializeCulture()
        Dim head As HtmlHead
        Dim form As HtmlForm
        Dim parser As IParserAccessor = pageControl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControl__control2()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        form = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub
End Class
End Namespace
