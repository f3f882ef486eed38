' Builds the controls for one medication row of a Repeater and for the entry inputs beneath it, as
' partial members of the page class. Each builder method creates one cell or control, sets its
' attributes and returns it. A parent builder then adds that result to its container's children,
' with whitespace literals between them, so the order of calls fixes the order in which columns
' render. Data-bound pieces register DataBinding handlers that read GivenTime, CheckedBy, Slno and
' GIVENBY from the current RepeaterItem's DataItem, so they only get values once the Repeater is
' data bound.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class emr_erdoctorsnotes_aspx
        Inherits Global.EMR_ERDoctorsNotes

        ''' <summary>
        ''' Builds the tdhideItems cell, which wraps a label and nineteen hidden inputs so that
        ''' values travel with the row without showing as visible text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ' The same ID is reused in every row, which works because each RepeaterItem is a
            ' naming container: the client ID gets a per-item prefix.
            ctrl.ID = "tdhideItems"
            ' The hidclm class is also set on tdhideItems1 and tdhideItems2, so a single style
            ' rule governs all three cells.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidclm")
            Dim label30 As Label
            ' The order of this Dim list does not matter. Children render in the order of the
            ' AddParsedSubObject calls below, which run 32 through 50 after the label.
            Dim hidden40, hidden41, hidden42, hidden43, hidden44, hidden45, hidden46, hidden47, hidden48, hidden49, hidden32, hidden50, hidden33, hidden34, hidden35, hidden36, hidden37, hidden38, hidden39 As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            ' The whitespace literals are real LiteralControl children and count in ctrl.Controls.
            ' Any code that reaches a child by index must allow for them.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                        " & vbCrLf & "                                                        "))
            label30 = __BuildControl__control30()
            parser.AddParsedSubObject(label30)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden32 = __BuildControl__control32()
            parser.AddParsedSubObject(hidden32)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden33 = __BuildControl__control33()
            parser.AddParsedSubObject(hidden33)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden34 = __BuildControl__control34()
            parser.AddParsedSubObject(hidden34)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                        "))
            hidden35 = __BuildControl__control35()
            parser.AddParsedSubObject(hidden35)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                        "))
            hidden36 = __BuildControl__control36()
            parser.AddParsedSubObject(hidden36)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden37 = __BuildControl__control37()
            parser.AddParsedSubObject(hidden37)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden38 = __BuildControl__control38()
            parser.AddParsedSubObject(hidden38)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                        "))
            hidden39 = __BuildControl__control39()
            parser.AddParsedSubObject(hidden39)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden40 = __BuildControl__control40()
            parser.AddParsedSubObject(hidden40)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                        "))
            hidden41 = __BuildControl__control41()
            parser.AddParsedSubObject(hidden41)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden42 = __BuildControl__control42()
            parser.AddParsedSubObject(hidden42)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden43 = __BuildControl__control43()
            parser.AddParsedSubObject(hidden43)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden44 = __BuildControl__control44()
            parser.AddParsedSubObject(hidden44)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden45 = __BuildControl__control45()
            parser.AddParsedSubObject(hidden45)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden46 = __BuildControl__control46()
            parser.AddParsedSubObject(hidden46)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden47 = __BuildControl__control47()
            parser.AddParsedSubObject(hidden47)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidden48 = __BuildControl__control48()
            parser.AddParsedSubObject(hidden48)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                         "))
            hidden49 = __BuildControl__control49()
            parser.AddParsedSubObject(hidden49)
            ' hidden50 is added last even though it is declared in the middle of the list. Its
            ' position among the children comes from this call.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hidden50 = __BuildControl__control50()
            parser.AddParsedSubObject(hidden50)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates a literal with one static slot and one bound slot, which render as static 0
        ''' followed by bound 0. Here that is a line break plus indentation, then the GivenTime
        ''' text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(1, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control52
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when the Repeater binds each item. BindingContainer must be a RepeaterItem, or the
        ''' CType throws InvalidCastException. DataItem is an Object indexed by column name at run
        ''' time, so the bound source needs a GivenTime field.
        ''' </summary>
        Public Sub __DataBind__control52(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Convert.ToString turns a DBNull GivenTime into an empty string, so the cell then
            ' shows only the leading whitespace. A date or number value is formatted with the
            ' server's current culture.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("GivenTime"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the tdhideItems1 cell around the GivenTime literal. It keeps NoWrap so the value
        ''' stays on one line.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ctrl.ID = "tdhideItems1"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidclm")
            Dim literal As DataBoundLiteralControl = __BuildControl__control52()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Works like the GivenTime literal: one static indentation slot, followed by one slot
        ''' filled when the item binds.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(1, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control54
            Return ctrl
        End Function

        ''' <summary>
        ''' Reads CheckedBy from the current row. A DBNull value renders as an empty string, so the
        ''' tdhideItems2 cell shows only whitespace.
        ''' </summary>
        Public Sub __DataBind__control54(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("CheckedBy"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ctrl.ID = "tdhideItems2"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidclm")
            Dim literal As DataBoundLiteralControl = __BuildControl__control54()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds a plain HTML label element whose text is fixed as "Billed...". Its colour comes
        ''' from the inline style attribute as well as the lblBilled class.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            ctrl.ID = "lblBilled"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblBilled")
            ' The label starts hidden, and so does its parent cell tdBilled. An invisible control
            ' hides all its children, so showing the text needs both Visible flags set to True.
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "background-color: #ab460b;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Billed..."))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the tdBilled cell, which spans two columns and is hidden by default. While it
        ''' stays hidden it renders no markup at all.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ctrl.ID = "tdBilled"
            ctrl.ColSpan = 2
            ctrl.Visible = False
            Dim billedLabel As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            billedLabel = __BuildControl__control56()
            parser.AddParsedSubObject(billedLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the per-row edit button. Clicking it raises a Command that bubbles up to the
        ''' Repeater's ItemCommand, carrying CommandName and CommandArgument.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As ImageButton
            Dim ctrl As New ImageButton()
            ' The page's stylesheet theme skin is applied before the properties below are set, so
            ' any value set here overrides the same property in the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgEdit"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/Edit.png"
            ctrl.ToolTip = "Edit Row"
            ' The Repeater's ItemCommand handler uses EditRow to tell this button apart from the
            ' DeleteRow button in the same row.
            ctrl.CommandName = "EditRow"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control58
            Return ctrl
        End Function

        Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Carries the row key as text. For example, a row with Slno 42 sends CommandArgument
            ' "42" to ItemCommand, and a DBNull Slno would send an empty string.
            target.CommandArgument = Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture)
            ' The button shows only while no one has recorded giving the dose; once GIVENBY has
            ' a value, the row can no longer be edited from here.
            target.Visible = IsDBNull(Container.DataItem("GIVENBY"))
        End Sub

        ''' <summary>
        ''' Builds the right-aligned tdEdit cell, which holds the edit button between whitespace
        ''' literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.Align = "right"
            ctrl.NoWrap = True
            ctrl.ID = "tdEdit"
            Dim editButton As ImageButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            editButton = __BuildControl__control58()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As ImageButton
            Dim ctrl As New ImageButton()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgDelete"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/boxclose.png"
            ctrl.ToolTip = "Delete Row"
            ctrl.CommandName = "DeleteRow"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control60
            Return ctrl
        End Function

        ''' <summary>
        ''' Binds the delete button to the same Slno key as the edit button, so both commands name
        ''' the same row.
        ''' </summary>
        Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture)
            ' Uses the same GIVENBY test as the edit button, so the two buttons always appear or
            ' disappear together for any given row.
            target.Visible = IsDBNull(Container.DataItem("GIVENBY"))
        End Sub

        ''' <summary>
        ''' Builds the tdDelete cell. It is the last cell added to the row before the closing tag.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            ctrl.ID = "tdDelete"
            Dim deleteButton As ImageButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            deleteButton = __BuildControl__control60()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the given item container with the row's cells, in column order. Moving one of
        ''' these calls moves that column in every rendered row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal ctrl As Control)
            Dim literal20 As DataBoundLiteralControl = __BuildControl__control20()
            Dim cell57, cell59, cell21, cell23, cell25, cell27, cell29, cell51, cell53, cell55 As HtmlTableCell
            Dim parser As IParserAccessor = ctrl
            ' The bound literal goes in before any cell, so its content renders ahead of the first
            ' td.
            parser.AddParsedSubObject(literal20)
            cell21 = __BuildControl__control21()
            parser.AddParsedSubObject(cell21)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                     "))
            cell23 = __BuildControl__control23()
            parser.AddParsedSubObject(cell23)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            cell25 = __BuildControl__control25()
            parser.AddParsedSubObject(cell25)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                     "))
            cell27 = __BuildControl__control27()
            parser.AddParsedSubObject(cell27)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            cell29 = __BuildControl__control29()
            parser.AddParsedSubObject(cell29)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            cell51 = __BuildControl__control51()
            parser.AddParsedSubObject(cell51)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            cell53 = __BuildControl__control53()
            parser.AddParsedSubObject(cell53)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            ' tdBilled is always added to the row. It only takes up space in the output once its
            ' Visible flag is turned on.
            cell55 = __BuildControl__control55()
            parser.AddParsedSubObject(cell55)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            cell57 = __BuildControl__control57()
            parser.AddParsedSubObject(cell57)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            cell59 = __BuildControl__control59()
            parser.AddParsedSubObject(cell59)
            ' The trailing literal closes the table row, so each item renders as one tr. The
            ' markup that opens the row must come before it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </tr>" & vbCrLf & "                                            "))
        End Sub

        ''' <summary>
        ''' Builds the date box for a new entry. It is disabled and filled from the request rather
        ''' than typed by the user.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtMedDate"
            ' Browsers neither let the user edit a disabled input nor include its value in a
            ' posted form, so this date does not come back on postback.
            ctrl.Disabled = True
            ctrl.ID = "txtMedDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 88%;")
            ctrl.MaxLength = 11
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control62
            Return ctrl
        End Function

        ''' <summary>
        ''' Handles DataBinding for the date box. Container is cast the same way as in the row
        ''' handlers, so the box must sit inside a RepeaterItem when it binds.
        ''' </summary>
        Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Request looks up VisitDate in the query string, form, cookies and server variables,
            ' in that order. The page must be reached with that value, or Request returns Nothing
            ' and ToString throws.
            target.Value = Request("VisitDate").ToString()
        End Sub

        ''' <summary>
        ''' Builds the generic-name search box, which accepts up to 100 characters. Autocomplete and
        ''' spellcheck are off, so the browser offers no saved entries and shows no underlining.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtGeneric"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Search Generic Name...")
            ctrl.ID = "txtGeneric"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

        ''' <summary>
        ''' A hidden input that posts with the form but has no visible text. It pairs with
        ''' hidFootGeneric next to the generic-name box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtFootGenericCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootGeneric"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the medicine search box, with the same 100-character limit and browser settings
        ''' as the generic-name box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtMedicine"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Search Medicine Name...")
            CType(ctrl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.ID = "txtMedicine"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

        ''' <summary>
        ''' One of a pair of hidden inputs, with hidFootItem, kept next to the medicine box. Both
        ''' post with the form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtFootItemCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItem"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the time box. Its placeholder shows the expected HH:mm form, and the TimeField
        ''' class sits beside Mandatory.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtMedTIme"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "HH:mm")
            ctrl.ID = "txtMedTIme"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 88%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory TimeField")
            ' Five characters fit HH:mm exactly, 2 + 1 + 2. For example, 09:30 fills the box, and
            ' any sixth character is refused.
            ctrl.MaxLength = 5
            ' Each time the box gets focus it calls the page's client function maskedit.
            CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "javascript:maskedit()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the dosage box, which centres its text and allows up to five characters, such as
        ''' 12.50 or 125.5.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtDosage"
            CType(ctrl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            ctrl.ID = "txtDosage"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%; text-align: center;")
            ctrl.MaxLength = 5
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            ' The handler's return value decides whether the browser accepts the key: returning
            ' false cancels the keystroke before it reaches the box.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the tdDosageFtr cell, which is 5% wide with centred content and wraps the dosage
        ''' box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center;")
            ctrl.Width = "5%"
            ctrl.ID = "tdDosageFtr"
            Dim dosageText As HtmlInputText
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            dosageText = __BuildControl__control71()
            parser.AddParsedSubObject(dosageText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the unit box, which allows up to five characters and is left-aligned. Its hidden
        ''' name and code companions follow.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtUOM"
            CType(ctrl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.ID = "txtUOM"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:85%; text-align: left;")
            ctrl.MaxLength = 5
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

        ''' <summary>
        ''' Holds a unit name that posts with the form without being shown. It pairs with
        ''' hidFootUOMCode.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootUOMName"
            Return ctrl
        End Function

        ''' <summary>
        ''' The code half of the hidden unit pair. It travels in the posted form next to
        ''' hidFootUOMName.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootUOMCode"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the route box, which allows up to ten characters and, like the other required
        ''' entry fields, carries the Mandatory class.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtRoute"
            CType(ctrl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            ctrl.ID = "txtRoute"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%;")
            ctrl.MaxLength = 10
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

    End Class
End Namespace
