Namespace ASP
Partial Public Class emr_erdoctorsnotes_aspx
    Inherits Global.EMR_ERDoctorsNotes

    '''<summary>
    '''__BuildControl__control28 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control28() As Global.System.Web.UI.DataBoundLiteralControl
        ' DataBoundLiteralControl keeps fixed text and bound text in separate numbered slots and
        ' renders them interleaved: static 0, bound 0, static 1, bound 1, and so on, skipping any
        ' slot left empty.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' Two static slots and one bound slot give the output static 0, then the REMARKS text,
        ' then static 1. For example, a REMARKS value of "After food" renders as a line break with
        ' indentation, then "After food", then another line break with indentation.
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ' Slot 0 holds the markup whitespace before the bound text. It only shapes the page
        ' source, because browsers collapse it inside the cell.
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ' Slot 1 holds the whitespace after the bound text, so the closing tag of the cell keeps
        ' its indentation in the emitted HTML.
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        ' The bound slot is filled only when DataBind reaches this control, once per repeater
        ' item. A literal that is never bound renders just the two whitespace strings.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBind__control28)
        ' The literal is returned without a parent; __BuildControl__control27 is the caller that
        ' attaches it to the td2 cell.
        Return ctrl
    End Function

    '''<summary>
    '''__DataBind__control28 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control28(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs during DataBind for one repeater row and copies that row's REMARKS column into
        ' bound slot 0 of the literal that raised the event.
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        ' The sender is always the literal this handler was attached to in
        ' __BuildControl__control28, so the cast matches.
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the nearest enclosing naming container that supports binding. It
        ' must be a RepeaterItem, or CType throws InvalidCastException, so this literal only works
        ' inside a Repeater item template.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is typed Object, so ("REMARKS") is a late-bound lookup resolved at run time
        ' against the actual row object. Convert.ToString turns Nothing and DBNull into an empty
        ' string and formats numbers and dates with the current culture.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("REMARKS"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control27 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control27() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' Builds the left-aligned td2 cell whose only content is the REMARKS literal from
        ' __BuildControl__control28.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' The string argument is the tag name, so the cell renders as a td element.
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' Points the cell at this page as its template, so template-relative paths resolve against
        ' the page that declared it.
        ctrl.TemplateControl = Me
        ' NoWrap renders the nowrap attribute, which keeps long remark text on one line instead of
        ' wrapping inside the cell.
        ctrl.NoWrap = True
        ' Going through IAttributeAccessor stores the style as a raw attribute string, so it
        ' renders exactly as declared without being parsed into a style object first.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left;")
        ' Inside a RepeaterItem the rendered id is prefixed with the item's naming path, so every
        ' row gets a distinct id and FindControl("td2") on an item returns that row's cell.
        ctrl.ID = "td2"
        Dim literal As Global.System.Web.UI.DataBoundLiteralControl
        literal = Me.__BuildControl__control28()
        Dim parser As Global.System.Web.UI.IParserAccessor
        parser = ctrl
        ' AddParsedSubObject makes the literal a child control, so it is rendered between the
        ' opening and closing td tags and is bound when the cell's children are bound.
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control31 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control31() As Global.System.Web.UI.DataBoundLiteralControl
        ' Builds the content of the lblGIvenby label and wires it to the GIVENBY column.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' There is one static slot and one bound slot, but static slot 0 is never set, so only the
        ' bound text renders. A GIVENBY value of 12 renders as exactly "12" with no surrounding
        ' whitespace.
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(1, 1)
        ' Binding is deferred to __DataBind__control31, which runs once per repeater item when
        ' DataBind reaches the literal.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBind__control31)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBind__control31 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's GIVENBY column into the label's literal. The same column also feeds the
        ' hidGivenby hidden field through __DataBinding__control44, so a rename of the column must
        ' change both lookups.
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' As with REMARKS, this throws InvalidCastException unless the literal sits inside a
        ' RepeaterItem.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull or missing value becomes an empty string, so the label renders empty rather
        ' than failing.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("GIVENBY"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control30 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control30() As Global.System.Web.UI.WebControls.Label

        ' Builds the lblGIvenby label, whose visible text comes from a bound child literal rather
        ' than from its Text property.
        Dim ctrl As Global.System.Web.UI.WebControls.Label

        ctrl = New Global.System.Web.UI.WebControls.Label()
        ' The page's stylesheet theme skin is applied first, so the ID set next and any later
        ' property assignments override skin values rather than being overwritten by them.
        ctrl.ApplyStyleSheetSkin(Me)
        ' The ID is used as written. Within a repeater row it is unique only per item, which is
        ' why FindControl on the item is the way to reach it.
        ctrl.ID = "lblGIvenby"
        Dim literal As Global.System.Web.UI.DataBoundLiteralControl
        literal = Me.__BuildControl__control31()
        Dim parser As Global.System.Web.UI.IParserAccessor
        parser = ctrl
        ' Once the label has child controls it renders them instead of Text. Any value written to
        ' Text while this literal is present would not appear on the page.
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control32 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control32() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hdSlNo hidden input that carries the row's Slno value in the posted form.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ' The attribute is written into the control's attribute collection through
        ' IAttributeAccessor, so the tag renders with type="hidden".
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Repeater naming gives each row's hdSlNo a distinct client name, so posted values map
        ' back to the right item.
        ctrl.ID = "hdSlNo"
        ' Value is set only by the DataBinding handler. On a postback without rebinding,
        ' HtmlInputHidden reloads Value from the posted form field instead.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control32)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control32 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's Slno column into the hidden field's Value, which renders as the value
        ' attribute.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        ' Requires a RepeaterItem binding container; any other container makes CType throw.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString with the current culture turns an Slno of 7 into "7", and DBNull or
        ' Nothing into "".
        target.Value = Global.System.Convert.ToString(Container.DataItem("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control33 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control33() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidGenericName hidden input, bound to the GenericName column in the same way
        ' as the other hidden fields.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGenericName"
        ' Without this handler the field would render an empty value on first load, since nothing
        ' else assigns Value here.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control33)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control33 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Writes the row's GenericName into the hidden field; an empty string results when the
        ' column is DBNull.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The key "GenericName" is passed as written, and how it is matched depends on the
        ' run-time type of DataItem.
        target.Value = Global.System.Convert.ToString(Container.DataItem("GenericName"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control34 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control34() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidMedicineName hidden input; its Value is filled per row at bind time.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMedicineName"
        ' The handler attaches per instance, so each repeater row's field binds to its own row.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control34)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control34 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's MedicineName column into the hidden field's Value.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Text values pass through Convert.ToString unchanged; only DBNull or Nothing collapse to
        ' "".
        target.Value = Global.System.Convert.ToString(Container.DataItem("MedicineName"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control35 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control35() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidDosage hidden input bound to the Dosage column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDosage"
        ' Binding runs once per DataBind of the repeater, so rebinding overwrites any value posted
        ' back from the client.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control35)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control35 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's Dosage column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' If Dosage holds a number, the current culture picks the decimal separator: 2.5 becomes
        ' "2.5" under an English culture but "2,5" under a culture that uses a comma. Code parsing
        ' it back must use the same culture.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Dosage"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control36 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control36() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidRoute hidden input bound to the Route column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRoute"
        ' Route and RouteCode are bound by separate handlers, __DataBinding__control36 and
        ' __DataBinding__control41, so each can change without affecting the other.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control36)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control36 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's Route column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Any failure in the late-bound lookup surfaces during DataBind of the repeater, not at
        ' render time.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Route"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control37 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control37() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidRemarks hidden input, which carries the same remark text that the td2 cell
        ' shows.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemarks"
        ' The visible cell and this hidden field bind independently, so each needs its own change
        ' if the column changes.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control37)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control37 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's Remarks column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The key here is "Remarks" while the visible cell uses "REMARKS". Both strings go to the
        ' same late-bound lookup, and whether case matters is decided by the row type.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Remarks"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control38 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control38() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidItemSlno hidden input bound to the ItemSlno column, separate from hdSlNo,
        ' which binds Slno.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItemSlno"
        ' The hidden field keeps the value in the page, so it is available from the posted form on
        ' the next request.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control38)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control38 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's ItemSlno column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' An integer ItemSlno of 3 becomes "3". The current culture does not add group separators
        ' when a plain integer is converted this way.
        target.Value = Global.System.Convert.ToString(Container.DataItem("ItemSlno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control39 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control39() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidGenericCode hidden input bound to the GENERICCODE column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGenericCode"
        ' Like the other hidden fields, this one gets a value only when the repeater is
        ' data-bound.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control39)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control39 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's GENERICCODE column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The upper-case key is passed as it stands; a DBNull code yields "".
        target.Value = Global.System.Convert.ToString(Container.DataItem("GENERICCODE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control40 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control40() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidItemCode hidden input bound to the ItemCode column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItemCode"
        ' The per-instance handler means every repeater row's hidItemCode reflects that row only.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control40)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control40 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's ItemCode column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem must expose a string-keyed default indexer, or the late-bound call fails at run
        ' time.
        target.Value = Global.System.Convert.ToString(Container.DataItem("ItemCode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control41 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control41() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidRouteCode hidden input bound to the RouteCode column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRouteCode"
        ' The field's client name is qualified by its repeater item, so codes from different rows
        ' never collide in the posted form.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control41)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control41 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's RouteCode column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' An empty string here means the column held DBNull or Nothing.
        target.Value = Global.System.Convert.ToString(Container.DataItem("RouteCode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control42 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control42() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidSaved hidden input bound to the Saved column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSaved"
        ' Because the value is written on bind and posted back, this flag travels with each row
        ' across a round trip.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control42)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control42 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's Saved column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' If Saved is a Boolean, Convert.ToString yields "True" or "False", not "1" or "0", so
        ' readers must compare against those strings.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Saved"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control43 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control43() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidRemoved hidden input bound to the Removed column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemoved"
        ' As with hidSaved, the value is written at bind time and then travels with the posted
        ' form.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control43)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control43 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's Removed column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The same Boolean-to-text rule as Saved applies: True becomes "True".
        target.Value = Global.System.Convert.ToString(Container.DataItem("Removed"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control44 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control44() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidGivenby hidden input; it duplicates the GIVENBY value that lblGIvenby
        ' displays, so the value also arrives in the posted form.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGivenby"
        ' The label's literal and this field bind the same column through different handlers,
        ' __DataBind__control31 and __DataBinding__control44.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control44)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control44 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's GIVENBY column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The same conversion as the label's literal applies here, so both show identical text for
        ' a given row.
        target.Value = Global.System.Convert.ToString(Container.DataItem("GIVENBY"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control45 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control45() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidGivenTime hidden input bound to the GivenTime column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGivenTime"
        ' The handler fills Value per row during DataBind.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control45)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control45 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's GivenTime column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A DateTime value is formatted with the current culture's general pattern, so the text
        ' differs between cultures and must be parsed back with the same culture.
        target.Value = Global.System.Convert.ToString(Container.DataItem("GivenTime"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control46 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control46() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidCheckedBy hidden input bound to the CheckedBy column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidCheckedBy"
        ' Nothing else assigns Value, so before binding the field is empty.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control46)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control46 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's CheckedBy column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DBNull, for a row not yet checked, becomes an empty string rather than throwing.
        target.Value = Global.System.Convert.ToString(Container.DataItem("CheckedBy"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control47 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control47() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidOrderDate hidden input bound to the OrderDate column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrderDate"
        ' Binding is per row, so each item carries its own order date.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control47)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control47 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control47(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's OrderDate column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' If OrderDate is a DateTime, the text follows the current culture's date and time
        ' pattern, so day and month order can swap between cultures.
        target.Value = Global.System.Convert.ToString(Container.DataItem("OrderDate"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control48 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control48() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidOrderTime hidden input bound to the OrderTime column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrderTime"
        ' The date and time are kept in separate fields, each filled by its own handler.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control48)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control48 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's OrderTime column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The current culture decides the time format when the value is a DateTime, and a DBNull
        ' time yields "".
        target.Value = Global.System.Convert.ToString(Container.DataItem("OrderTime"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control49 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control49() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidUOM hidden input bound to the UOM column.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidUOM"
        ' Value is assigned only by __DataBinding__control49.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control49)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control49 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's UOM column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Text passes through unchanged, and a missing value becomes "".
        target.Value = Global.System.Convert.ToString(Container.DataItem("UOM"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control50 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control50() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Builds the hidUOMCode hidden input bound to the UOMCODE column, which sits alongside
        ' hidUOM in the same row.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidUOMCode"
        ' Like every hidden field here, the value is set at bind time and reloaded from the posted
        ' form on a postback.
        AddHandler ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control50)
        Return ctrl
    End Function

    '''<summary>
    '''__DataBinding__control50 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the row's UOMCODE column into the hidden field.
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The key "UOMCODE" is upper case here, and how it is matched depends on the run-time type
        ' of DataItem.
        target.Value = Global.System.Convert.ToString(Container.DataItem("UOMCODE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

End Class
End Namespace
