Option Explicit On


Namespace ASP
Partial Public Class emr_erdoctorsnotes_aspx
    Inherits Global.EMR_ERDoctorsNotes
    
    ''' <summary>
    ''' Fills the output of each Repeater row with fields of its bound data item: one data-bound
    ''' literal writes visible table cells, and a set of hidden inputs carries row values in the
    ''' posted form. Each builder function creates one control for a row, sets its ID and attaches a
    ''' DataBinding handler. The handler runs later, when the repeater binds that item. It casts the
    ''' control's BindingContainer to a RepeaterItem and copies one or more columns of its DataItem
    ''' into the control. A builder must therefore run, and its control must sit inside a
    ''' RepeaterItem, before DataBind is called, or the cast fails; every value becomes text through
    ''' Convert.ToString under the current culture.
    ''' </summary>
    Public Sub __DataBind__control102(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        ' The cast throws InvalidCastException if this handler is ever attached to a control that
        ' is not a DataBoundLiteralControl.
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the nearest naming container, which here is the RepeaterItem for the
        ' current row; if the literal is placed anywhere else, this cast throws at bind time.
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' Slot indexes must follow the order of the data-bound parts in the markup, because the
        ' literal renders its static and bound strings alternately. DataItem is typed Object, so
        ' the column is looked up by name at run time, and a missing column fails only when a row
        ' binds. A DBNull value comes out as an empty string.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Slno"),System.Globalization.CultureInfo.CurrentCulture))
        ' If OrderDate holds a DateTime, the current culture decides its layout: the same day
        ' prints month first under en-US and day first under en-GB.
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("OrderDate"),System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("OrderTime"),System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("FluidName"),System.Globalization.CultureInfo.CurrentCulture))
        ' Rate follows the current culture too, so a numeric 2.5 renders as "2.5" under en-US and
        ' "2,5" under de-DE; hidRate receives the same string from the same column.
        target.SetDataBoundString(4, System.Convert.ToString(Container.DataItem("Rate"),System.Globalization.CultureInfo.CurrentCulture))
    End Sub
    
    '''<summary>
    '''__BuildControl__control103 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control103() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds the hidRate field for one row. RepeaterItem is a naming container, so this fixed
        ' ID repeats in every row yet still yields distinct client names, and server code must
        ' look it up per row with FindControl.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ' The type attribute is written through IAttributeAccessor, so the control's attribute
        ' collection carries the value given in the markup.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRate"
        ' Only the handler is attached here; the value is set when the row's DataBind runs, so a
        ' row that is built but never bound has no bound value.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control103
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies the row's Rate column into hidRate. On a postback the hidden input loads its value
    ''' from the posted form field, so server code reads what the browser sent back rather than this
    ''' bound string.
    ''' </summary>
    Public Sub __DataBinding__control103(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Rate"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control104 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control104() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ' The constructor arguments reserve three static strings and two data-bound strings, and
        ' rendering alternates them: static 0, bound 0, static 1, bound 1, static 2.
        ctrl = New System.Web.UI.DataBoundLiteralControl(3,2)
        ctrl.TemplateControl = Me
        ' Static 0 closes the previous cell and opens the cell that shows InfTime.
        ctrl.SetStaticString(0, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        ' Static 1 closes the InfTime cell and opens a left-aligned, non-wrapping cell for
        ' Additives.
        ctrl.SetStaticString(1, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td nowrap style=""text-align: left;"">" & vbCrLf & "                                                        ")
        ' Static 2 is only whitespace after the Additives text, which leaves that cell open for
        ' the markup that follows.
        ctrl.SetStaticString(2, vbCrLf & "                                                        ")
        ' Without __DataBind__control104 the two bound slots would render empty between the static
        ' strings.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control104
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Fills slot 0 with InfTime and slot 1 with Additives. For a row with InfTime "10:30" and
    ''' Additives "KCl", the output is static 0, then 10:30, then the cell break, then KCl, then
    ''' trailing whitespace.
    ''' </summary>
    Public Sub __DataBind__control104(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("InfTime"),System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("Additives"),System.Globalization.CultureInfo.CurrentCulture))
    End Sub
    
    '''<summary>
    '''__BuildControl__control105 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control105() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds the hdSlNo field, whose ID uses the "hd" prefix rather than "hid"; any
        ' FindControl lookup must use this exact ID.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdSlNo"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control105
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Stores the row's Slno in hdSlNo; hidItemSlno is bound from the same column, so both fields
    ''' start with an identical value for every row.
    ''' </summary>
    Public Sub __DataBinding__control105(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Slno"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control106 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control106() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidFluidName, which carries the same FluidName text that the visible literal
        ' shows for this row.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFluidName"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control106
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies FluidName into the hidden field; a DBNull name gives an empty value rather than an
    ''' error.
    ''' </summary>
    Public Sub __DataBinding__control106(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("FluidName"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control107 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control107() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidInfTime, the posted copy of the InfTime value that the visible cell from
        ' control104 displays.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidInfTime"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control107
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies InfTime as text; if the column is a DateTime, the string uses the current culture's
    ''' general date and time pattern.
    ''' </summary>
    Public Sub __DataBinding__control107(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("InfTime"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control108 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control108() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidAdditives, the posted copy of the Additives text shown in the non-wrapping
        ' cell.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAdditives"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control108
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies Additives unchanged apart from conversion to string; an empty or DBNull value posts
    ''' back as an empty string.
    ''' </summary>
    Public Sub __DataBinding__control108(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Additives"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control109 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control109() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidOrderedDR, which is not shown in any visible cell built here and so travels
        ' only through the form.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrderedDR"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control109
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies the OrderedDR column; a numeric value is formatted with the current culture.
    ''' </summary>
    Public Sub __DataBinding__control109(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("OrderedDR"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control110 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control110() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidOrderedDRName, kept next to hidOrderedDR so that both fields come from the
        ' same row.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrderedDRName"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control110
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies OrderedDRName; the column must exist in every bound row, or binding that row fails.
    ''' </summary>
    Public Sub __DataBinding__control110(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("OrderedDRName"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control111 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control111() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidRemarks, which holds the row's Remarks text in the form.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemarks"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control111
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies Remarks as text; DBNull gives an empty string, so an empty field does not tell a null
    ''' from an empty remark.
    ''' </summary>
    Public Sub __DataBinding__control111(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Remarks"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control112 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control112() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidStartTime for the row's StartTime column.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidStartTime"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control112
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies StartTime; a DateTime value is formatted by the current culture, so script or server
    ''' code that parses it back must use the same culture.
    ''' </summary>
    Public Sub __DataBinding__control112(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("StartTime"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control113 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control113() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidEndTime, bound the same way as hidStartTime so the pair comes from one row.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidEndTime"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control113
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies EndTime under the same culture rules as StartTime; a DBNull end time gives an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control113(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("EndTime"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control114 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control114() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidItemSlno, a second hidden field fed from Slno alongside hdSlNo.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItemSlno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control114
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies Slno again; because the two fields post back separately, they can differ after a
    ''' postback if client script changes only one of them.
    ''' </summary>
    Public Sub __DataBinding__control114(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Slno"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control115 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control115() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidFluidCode, which carries a column that no visible cell built here displays.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFluidCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control115
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies FluidCode as text; a numeric code is formatted with the current culture.
    ''' </summary>
    Public Sub __DataBinding__control115(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("FluidCode"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control116 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control116() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidSaved, which carries the row's Saved column in the form.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSaved"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control116
        Return ctrl
    End Function
    
    ''' <summary>
    ''' If Saved is a Boolean column, Convert.ToString yields "True" or "False", and a DBNull yields
    ''' an empty string, so readers must handle three cases.
    ''' </summary>
    Public Sub __DataBinding__control116(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Saved"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control117 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control117() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidQty for the row's Qty column.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control117
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies Qty under the current culture: a quantity of 1.5 becomes "1.5" under en-US and "1,5"
    ''' under de-DE, which parsing code must accept.
    ''' </summary>
    Public Sub __DataBinding__control117(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Qty"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control118 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control118() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidRemoved, a posted copy of the row's Removed column.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemoved"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control118
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies Removed; a Boolean column becomes "True" or "False", and a DBNull becomes an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control118(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Removed"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control119 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control119() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidGivenby; its ID case differs from the bound column name, which is written as
        ' GIVENBY.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGivenby"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control119
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Reads the column by the name GIVENBY exactly as written; whether a differently cased name
    ''' would match depends on the bound data item's own lookup rules.
    ''' </summary>
    Public Sub __DataBinding__control119(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("GIVENBY"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control120 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control120() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidChkBy; its ID does not match the CheckedBy column that fills it, so look it up
        ' by this ID.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidChkBy"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control120
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies the CheckedBy column into hidChkBy as text in the current culture.
    ''' </summary>
    Public Sub __DataBinding__control120(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("CheckedBy"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    '''<summary>
    '''__BuildControl__control121 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control121() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds hidOrderDate, the posted copy of the OrderDate that the visible literal from
        ' control102 also shows.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrderDate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control121
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies OrderDate under the same culture as the visible cell, so for a given request the
    ''' hidden value and the shown date produce the same text.
    ''' </summary>
    Public Sub __DataBinding__control121(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("OrderDate"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
End Class
End Namespace
