' Builds the closing part of one repeater row that lists infusion entries, plus several input
' controls for adding a new entry. Each builder function creates a single control and sets its
' fixed properties. Builders whose output depends on the row also register a DataBinding handler,
' which reads a named field from the row's RepeaterItem.DataItem when DataBind reaches that
' control. __BuildControl__control101 assembles the row by adding children in markup order through
' IParserAccessor, with LiteralControl strings between them that carry the surrounding td and tr
' tags. Because those tags live in the literals, the order of the AddParsedSubObject calls is the
' order of the rendered HTML.
Namespace ASP
Partial Class emr_erdoctorsnotes_aspx
    Inherits Global.EMR_ERDoctorsNotes

    ''' <summary>
    ''' Creates the hidOrderTime hidden input. It carries the row's OrderTime value, which the
    ''' DataBinding handler fills in during DataBind, so the value is empty until then.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control122() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidOrderTime"
        ' The handler runs later, when DataBind is called on the repeater or page, not while the
        ' control tree is being built.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control122

        Return __ctrl
    End Function

    ''' <summary>
    ''' DataBinding handler for hidOrderTime. BindingContainer must be a RepeaterItem: CType throws
    ''' InvalidCastException for any other container, and a Nothing container makes the DataItem
    ''' lookup throw NullReferenceException.
    ''' </summary>
    Public Sub __DataBinding__control122(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is typed Object, so the ("OrderTime") lookup is late-bound and resolved at run
        ' time against whatever row object the repeater was given. Convert.ToString turns DBNull
        ' or Nothing into an empty string, and it formats dates and numbers with the current
        ' culture, so the posted text depends on the server's culture settings.
        __ctrl.Value = Convert.ToString(Container.DataItem("OrderTime"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control123() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The arguments (2, 1) reserve two static strings and one data-bound slot. At render time
        ' the control writes static 0, then the bound string, then static 1, so one object emits a
        ' complete table cell around a single field.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me
        ' Static string 0 first closes the cell that holds hidOrderTime and then opens a nowrap
        ' cell for the doctor name. Because of this, the hidden field and this literal must stay
        ' adjacent in __BuildControl__control101.
        __ctrl.SetStaticString(0, vbCrLf & vbCrLf & "                                                    </td>" & vbCrLf & _
                "                                                    <td nowrap>" & vbCrLf & "                                                        ")
        ' Static string 1 closes the doctor-name cell, so the next control added starts a new
        ' cell.
        __ctrl.SetStaticString(1, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control123

        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the single bound slot with OrderedDRName. A null name renders as an empty cell, not as
    ''' an error.
    ''' </summary>
    Public Sub __DataBind__control123(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, Convert.ToString(Container.DataItem("OrderedDRName"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control125() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' This literal and the similar ones below contain only whitespace in their static parts,
        ' because the enclosing HtmlTableCell writes the td tags itself.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                        " & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control125

        Return __ctrl
    End Function

    Public Sub __DataBind__control125(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' StartTime is converted with the current culture, exactly like OrderTime.
        __ctrl.SetDataBoundString(0, Convert.ToString(Container.DataItem("StartTime"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control124() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ' This is a server-side td, so its ID is available to server code. Because RepeaterItem is
        ' a naming container, the rendered client ID is prefixed per row, and two rows never share
        ' the same td id.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        ' NoWrap renders the nowrap attribute, which keeps the time on a single line.
        __ctrl.NoWrap = True
        __ctrl.ID = "tdStartTimeItem"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' The cell's only child is the bound literal, so its visible text is just the StartTime
        ' value wrapped in whitespace.
        __parser.AddParsedSubObject(__BuildControl__control125())

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control127() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                        " & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control127

        Return __ctrl
    End Function

    Public Sub __DataBind__control127(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' EndTime follows the same rule: DBNull becomes an empty cell.
        __ctrl.SetDataBoundString(0, Convert.ToString(Container.DataItem("EndTime"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control126() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ' Server-side cell for the end time, built the same way as tdStartTimeItem.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        __ctrl.NoWrap = True
        __ctrl.ID = "tdEndTimeItem"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' Adds the EndTime literal as the cell's only content.
        __parser.AddParsedSubObject(__BuildControl__control127())

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control129() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        " & vbCrLf & _
                "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                       " & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control129

        Return __ctrl
    End Function

    Public Sub __DataBind__control129(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' This reads "GivenBy". The edit and delete buttons test "GIVENBY", so whether both names
        ' reach the same column depends on how the row object matches names.
        __ctrl.SetDataBoundString(0, Convert.ToString(Container.DataItem("GivenBy"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control128() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ' Server-side cell for the given-by name. Its ID is tdGvnByItem.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        __ctrl.NoWrap = True
        __ctrl.ID = "tdGvnByItem"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__BuildControl__control129())

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control131() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control131

        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the checked-by cell. A null value gives an empty cell.
    ''' </summary>
    Public Sub __DataBind__control131(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, Convert.ToString(Container.DataItem("CheckedBy"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control130() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ' Server-side cell for the checked-by name, with the same nowrap layout as the other item
        ' cells.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        __ctrl.NoWrap = True
        __ctrl.ID = "tdChkdByItem"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__BuildControl__control131())

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the edit button for a row. Clicking it posts back and raises a command event that
    ''' bubbles up to the repeater's ItemCommand.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control132() As System.Web.UI.WebControls.ImageButton

        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        ' The page's stylesheet theme skin is applied before the property assignments that follow,
        ' so the explicit ID, CssClass, ImageUrl and ToolTip values override anything the skin
        ' sets.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "imgEdit"
        ' Padding is written as a raw Style attribute, not through the Style collection.
        __ctrl.Attributes("Style") = "padding: 0px"
        __ctrl.CssClass = "NewButton"
        __ctrl.ImageUrl = "../Img/Edit.png"
        __ctrl.ToolTip = "Edit Row"
        ' CommandName tells an ItemCommand handler which action was clicked. The row key travels
        ' separately in CommandArgument.
        __ctrl.CommandName = "EditRow"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control132

        Return __ctrl
    End Function

    ''' <summary>
    ''' DataBinding handler for the edit button. It runs once per row as the repeater binds.
    ''' </summary>
    Public Sub __DataBinding__control132(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Slno is stored as text in CommandArgument, so a handler gets the row key back as a
        ' string and must convert it itself.
        __ctrl.CommandArgument = Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture)
        ' The button is visible only when GIVENBY is DBNull. For example, a row with no given-by
        ' value shows Edit, while a row whose GIVENBY holds a name hides it. A value of Nothing
        ' also hides it, because IsDBNull is True only for DBNull.
        __ctrl.Visible = IsDBNull(Container.DataItem("GIVENBY"))
    End Sub

    ''' <summary>
    ''' Creates the delete button. It mirrors imgEdit but uses CommandName DeleteRow.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control133() As System.Web.UI.WebControls.ImageButton

        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "imgDelete"
        __ctrl.Attributes("Style") = "padding: 0px"
        __ctrl.CssClass = "NewButton"
        __ctrl.ImageUrl = "../Img/boxclose.png"
        __ctrl.ToolTip = "Delete Row"
        ' ItemCommand handlers tell delete apart from edit by this name. Both buttons carry the
        ' same Slno argument.
        __ctrl.CommandName = "DeleteRow"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control133

        Return __ctrl
    End Function

    Public Sub __DataBinding__control133(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.CommandArgument = Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture)
        ' The same GIVENBY rule as imgEdit, so a row always shows both buttons or neither.
        __ctrl.Visible = IsDBNull(Container.DataItem("GIVENBY"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control101(ByVal __ctrl As System.Web.UI.Control)

        ' Controls are added through IParserAccessor in markup order. Reordering the calls moves
        ' the td/tr tags held in the literals and breaks the table nesting.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__BuildControl__control102())
        __parser.AddParsedSubObject(__BuildControl__control103())
        __parser.AddParsedSubObject(__BuildControl__control104())
        __parser.AddParsedSubObject(__BuildControl__control105())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control106())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control107())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control108())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control109())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control110())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control111())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control112())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control113())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control114())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control115())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control116())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control117())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control118())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control119())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control120())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control121())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        ' From here the row's tail is added: the order-time hidden field, the doctor-name literal
        ' cell, four server-side cells, then the two button cells.
        __parser.AddParsedSubObject(__BuildControl__control122())
        ' No whitespace literal sits between the hidden field and this control, because its first
        ' static string closes the hidden field's cell directly.
        __parser.AddParsedSubObject(__BuildControl__control123())
        __parser.AddParsedSubObject(__BuildControl__control124())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(__BuildControl__control126())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(__BuildControl__control128())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(__BuildControl__control130())
        ' This literal opens a right-aligned cell, which then holds the edit button.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                    <td align=""ri" & _
                "ght"" nowrap>" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control132())
        ' This literal closes the edit cell and opens the cell for the delete button.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                    </td>" & _
                vbCrLf & "                                                    <td nowrap>" & vbCrLf & "                                   " & _
                "                     "))
        __parser.AddParsedSubObject(__BuildControl__control133())
        ' This literal closes the delete cell and the row's tr element, ending the item's markup.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                    </td>" & _
                vbCrLf & "                                                </tr>" & vbCrLf & "                                            "))
    End Sub

    ''' <summary>
    ''' Creates the visit-date input. Its value is taken from the request, not from a data row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control135() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"
        __ctrl.Name = "txtDate"
        ' Disabled renders the disabled attribute. Browsers leave disabled inputs out of a form
        ' post, so this field's displayed value is not submitted.
        __ctrl.Disabled = True
        __ctrl.ID = "txtMedDate"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("spellcheck") = "false"
        __ctrl.Attributes("style") = "width: 88%;"
        ' The field accepts at most 11 characters on the client.
        __ctrl.MaxLength = 11
        __ctrl.Attributes("class") = "Mandatory"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control135

        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs during DataBind like the row handlers. The cast to RepeaterItem still requires the
    ''' control to sit inside a repeater item.
    ''' </summary>
    Public Sub __DataBinding__control135(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Request("VisitDate") searches the query string, the form, cookies and server variables,
        ' in that order. The page must be requested with a VisitDate value: when none of these
        ' collections has one, ToString is called on Nothing and throws.
        __ctrl.Value = Request("VisitDate").ToString()
    End Sub

    ''' <summary>
    ''' Creates the time input for a new entry. No DataBinding handler is attached, so it starts
    ''' empty.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control136() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"
        __ctrl.Name = "txtTime"
        __ctrl.Attributes("placeholder") = "HH:mm"
        __ctrl.ID = "txtMedTIme"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("spellcheck") = "false"
        __ctrl.Attributes("style") = "width: 88%;"
        __ctrl.Attributes("class") = "Mandatory TimeField"
        ' MaxLength 5 fits the HH:mm pattern given in the placeholder, for example 14:30.
        __ctrl.MaxLength = 5
        ' When the field gains focus, the browser runs the client-side function maskedit.
        __ctrl.Attributes("onfocus") = "javascript:maskedit()"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the fluid-type text input. Unlike most builders here, it does not set
    ''' TemplateControl.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control138() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.Attributes("type") = "text"
        __ctrl.Name = "txtFluidType"
        __ctrl.Attributes("placeholder") = "Fluid Type..."
        __ctrl.ID = "txtFluidType"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("spellcheck") = "false"
        __ctrl.Attributes("style") = "width: 95%;"
        ' Fluid type text is limited to 100 characters on the client.
        __ctrl.MaxLength = 100
        __ctrl.Attributes("class") = "Mandatory"

        Return __ctrl
    End Function

    ''' <summary>
    ''' A hidden input with no value set here. It is grouped in the same cell as txtFluidType.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control139() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "txtFootFluidType"

        Return __ctrl
    End Function

    ''' <summary>
    ''' A second hidden input in the fluid-type cell. No value is assigned to it here either.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control140() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidFootFluidTypeCode"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds a server-side cell, 15 percent wide, that holds the fluid-type input and its two
    ''' hidden fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control137() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        __ctrl.Width = "15%"
        __ctrl.ID = "tdFluidTypeFtr"

        ' Each child is followed by a whitespace literal, so the cell's markup keeps the
        ' indentation of the page source.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control138())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control139())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(__BuildControl__control140())
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the rate input. It is read-only for the user.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control141() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"
        __ctrl.Name = "txtRate"
        __ctrl.Attributes("placeholder") = "Rate"
        ' Unlike disabled, a readonly input is still included in the form post, so its value
        ' reaches the server even though the user cannot type into it.
        __ctrl.Attributes("readonly") = "readonly"
        __ctrl.Attributes("spellcheck") = "false"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.ID = "txtRate"
        __ctrl.Attributes("style") = "width: 88%;"
        ' Rate text is limited to 100 characters on the client.
        __ctrl.MaxLength = 100
        __ctrl.Attributes("class") = "Mandatory"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the hidRate hidden input, which sits beside txtRate. No value is set here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control142() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidRate"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the infusion-time text input. It is marked Mandatory by CSS class and has no bound
    ''' value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control143() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"
        __ctrl.Name = "txtInfTime"
        __ctrl.Attributes("placeholder") = "Infusion Time..."
        __ctrl.Attributes("spellcheck") = "false"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.ID = "txtInfTime"
        __ctrl.Attributes("style") = "width: 88%;"
        ' Infusion time text is limited to 25 characters on the client.
        __ctrl.MaxLength = 25
        __ctrl.Attributes("class") = "Mandatory"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the additives input. It has no autocomplete attribute, unlike most of the other
    ''' inputs here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control145() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.Attributes("type") = "text"
        __ctrl.Name = "txtAdditives"
        __ctrl.Attributes("spellcheck") = "false"
        __ctrl.ID = "txtAdditives"
        __ctrl.Attributes("style") = "width: 95%; text-align: left;"
        ' Additives allow up to 1500 characters, the largest limit among these inputs.
        __ctrl.MaxLength = 1500
        __ctrl.Attributes("class") = "Mandatory"

        Return __ctrl
    End Function

End Class
End Namespace
