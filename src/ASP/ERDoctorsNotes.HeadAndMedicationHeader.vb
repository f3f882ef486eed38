Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Public Class emr_erdoctorsnotes_aspx
        Inherits Global.EMR_ERDoctorsNotes

        ''' <summary>
        ''' Shared by every instance of the page class. The first constructor run sets it True so
        ''' that the resource and dependency setup runs once per application domain instead of once
        ''' per request.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the value ReadStringResource returns, which is the handle to the page's UTF-8
        ''' string resource. Every WriteUTF8ResourceString and CreateResourceBasedLiteralControl
        ''' call in this class copies a slice of it by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the two virtual paths listed in the constructor. ASP.NET uses a page's
        ''' file dependencies to decide when the compiled page no longer matches its markup or code
        ''' file.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Runs on every request, because ASP.NET creates a new page instance each time. Only the
        ''' block guarded by __initialized is one-time work. The virtual path and the script timeout
        ''' are set again on each instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' The head links use relative Href values such as ../css/EMRStyle.css. These resolve
            ' against the folder of this path, ~/EMR/, so they point one level up from the page.
            Me.AppRelativeVirtualPath = "~/EMR/ERDoctorsNotes.aspx"
            ' __initialized is set only after both shared fields are filled, so an instance that
            ' sees True finds the resource handle and the dependencies ready.
            If Not emr_erdoctorsnotes_aspx.__initialized Then
                ' Loads the embedded string resource for this page type. Every offset and length
                ' pair used by the render delegate and by the resource-based literals indexes into
                ' it.
                emr_erdoctorsnotes_aspx.__stringResource = Me.ReadStringResource()
                ' New String(1) {} gives two elements, indexes 0 and 1, because a Visual Basic
                ' array bound is the upper index and not the length.
                Dim dependencies() As String = New String(1) {}
                dependencies(0) = "~/EMR/ERDoctorsNotes.aspx"
                dependencies(1) = "~/EMR/ERDoctorsNotes.aspx.vb"
                ' Only the wrapped result is kept in the shared field. The local array is
                ' discarded after this call.
                emr_erdoctorsnotes_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                emr_erdoctorsnotes_aspx.__initialized = True
            End If
            ' ScriptTimeout is measured in seconds. 30000000 seconds is 30,000,000 / 86,400 ≈ 347
            ' days before ASP.NET would end a running request.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off the wiring of Page_Load-style methods by their names. Event
        ''' handlers in the code-behind must therefore be attached explicitly, for example with
        ''' Handles, or they never run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' HtmlTitle renders its children between the title tags, so this single literal is the
        ''' whole window title, written exactly as given.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim __ctrl As HtmlTitle
            __ctrl = New HtmlTitle()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("ER Dotors Notes"))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Only rel is set here, so this link has no type attribute. The other three links set both
        ''' rel and type text/css.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim __ctrl As HtmlLink
            __ctrl = New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return __ctrl
        End Function

        ''' <summary>
        ''' The stylesheets load in the order they are added to the head. That order decides which
        ''' rule wins when two selectors of equal weight conflict, so EMRStyle overrides the jQuery
        ''' UI theme where they clash.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As HtmlLink
            __ctrl = New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Becomes head child 3, the last link rendered before the first resource slice in
        ''' __Render__control2.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As HtmlLink
            __ctrl = New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Becomes head child 4. __Render__control2 renders it only after the slice 0..625, so the
        ''' datetimepicker stylesheet comes after whatever markup that slice holds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As HtmlLink
            __ctrl = New HtmlLink()
            __ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the head with its children in a fixed order: the title at index 0, the jQuery UI,
        ''' EMRStyle and EMRPatientRecord links at 1 to 3, and the datetimepicker link at 4. The
        ''' render delegate addresses the children by these indexes. Adding, removing or reordering
        ''' a child here therefore needs a matching change in __Render__control2, or it renders the
        ''' wrong control or fails on a missing index.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim __ctrl As HtmlHead
            __ctrl = New HtmlHead("head")
            Dim __title As HtmlTitle = Me.__BuildControl__control3()
            Dim __link1, __link2, __link3, __link4 As HtmlLink
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__title)
            __link1 = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__link1)
            __link2 = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__link2)
            __link3 = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(__link3)
            __link4 = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__link4)
            ' SetRenderMethodDelegate replaces the head's normal rendering of its children with
            ' __Render__control2. Without it the five children would still render, but none of the
            ' resource slices or request values would.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Writes the head content as a chain of resource slices, interleaved with child controls
        ''' and encoded request values. Each slice starts where the previous one ended: 0+625=625,
        ''' 625+6987=7612, 7612+431=8043, 8043+8412=16455, 16455+2047=18502, 18502+3786=22288. The
        ''' last slice ends at 22288+1372=23660, which is exactly where the slice in updatepanel1's
        ''' template begins. A shifted offset or length here makes later output start mid-text.
        ''' </summary>
        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Indexes 0 to 3 are the title and the first three links, in the order
            ' __BuildControl__control2 added them.
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            ' This slice sits between the third and fourth links, so the markup it holds comes
            ' before the datetimepicker stylesheet.
            Me.WriteUTF8ResourceString(__w, 0, 625, True)
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 625, 6987, True)
            ' JavaScriptStringEncode escapes quotes, backslashes and control characters so the
            ' value can sit inside a JavaScript string literal in the surrounding slice. Request
            ' searches the query string, form, cookies and server variables in turn. A missing
            ' name gives Nothing, which encodes to an empty string.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 7612, 431, True)
            ' The same DoCode value is written again, this time between the 431-character slice
            ' and the 8412-character slice.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 8043, 8412, True)
            ' These writes splice pt_no, VisitNo, DoCode and VisitDate into one single-quoted
            ' script string that forms a query string. For pt_no=5, VisitNo=2, DoCode=D1 and
            ' VisitDate=x, the output reads 5' + '&VisitNo=' + '2' + '&DoCode=' + 'D1' +
            ' '&VisitDate=' + 'x. Encoding each value keeps a quote inside it from closing the
            ' string early.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + '&DoCode=' + '")
            ' Request lookups ignore case, so Docode reads the same value as DoCode in the writes
            ' above.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Docode")))
            __w.Write("' + '&VisitDate=' + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
            Me.WriteUTF8ResourceString(__w, 16455, 2047, True)
            ' The same four-value sequence is written a second time, after the 2047-character
            ' slice, with the same encoding and separators.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + '&DoCode=' + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Docode")))
            __w.Write("' + '&VisitDate=' + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
            Me.WriteUTF8ResourceString(__w, 18502, 3786, True)
            ' Only VisitDate is written here. It sits between the slices 18502..22288 and
            ' 22288..23660.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
            Me.WriteUTF8ResourceString(__w, 22288, 1372, True)
        End Sub

        ''' <summary>
        ''' Storing the control in the page field hidOpnKey lets the code-behind read or set its
        ''' value. The ID matches the posted form field back to this control on postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidOpnKey() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            Me.hidOpnKey = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidOpnKey"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Same pattern as hidOpnKey, exposed to the code-behind through the page field hidMode.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidMode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            Me.hidMode = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidMode"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Value N is the initial state on a fresh render. A different value can only come from
        ''' code or from the posted form value on a postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidDischargePrepared() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            Me.hidDischargePrepared = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidDischargePrepared"
            __ctrl.Value = "N"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Exposed through the page field hidPharmacyCode. It starts empty because no Value is set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidPharmacyCode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            Me.hidPharmacyCode = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidPharmacyCode"
            Return __ctrl
        End Function

        ''' <summary>
        ''' An UpdatePanel requires the page to have a ScriptManager, and a page may have only one.
        ''' __BuildControlform1 adds this one immediately before updatepanel1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As ScriptManager
            __ctrl = New ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Content template of updatepanel1: a whitespace literal followed by the resource slice
        ''' 23660..24215 (23660+555). The slice is kept as a child control, not written at render
        ''' time, so it belongs to the panel and is sent again on each partial update of the panel.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23660, 555, True))
        End Sub

        ''' <summary>
        ''' Conditional mode means a partial postback refreshes this panel only when one of its own
        ''' children posts back or code calls Update. No explicit triggers are added to it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel1() As UpdatePanel
            Dim __ctrl As UpdatePanel
            __ctrl = New UpdatePanel()
            Me.updatepanel1 = __ctrl
            ' The template method runs when the panel instantiates its content. It adds the
            ' children into the panel's content container, not directly into the panel.
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            __ctrl.ID = "updatepanel1"
            __ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
            Return __ctrl
        End Function

        ''' <summary>
        ''' Content of updatepanel2: the single slice 24215..24766 (24215+551), which continues
        ''' directly from the slice in updatepanel1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24215, 551, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel2() As UpdatePanel
            Dim __ctrl As UpdatePanel
            __ctrl = New UpdatePanel()
            Me.updatepanel2 = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            __ctrl.ID = "updatepanel2"
            __ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
            Return __ctrl
        End Function

        ''' <summary>
        ''' Checked = True makes the box start ticked on the first render. On a postback the posted
        ''' form decides, and an unticked box posts nothing, so it reads as unchecked.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkDispAllGeneric() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox
            __ctrl = New HtmlInputCheckBox()
            Me.chkDispAllGeneric = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.Name = "chkDispAllGeneric"
            __ctrl.ID = "chkDispAllGeneric"
            __ctrl.Checked = True
            Return __ctrl
        End Function

        ''' <summary>
        ''' Same rule as chkDispAllGeneric: ticked on the first render, then driven by the posted
        ''' form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkDispAllMedicine() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox
            __ctrl = New HtmlInputCheckBox()
            Me.chkDispAllMedicine = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.Name = "chkDispAllMedicine"
            __ctrl.ID = "chkDispAllMedicine"
            __ctrl.Checked = True
            Return __ctrl
        End Function

        ''' <summary>
        ''' Exposed through the page field hdnMode. It is a separate control from hidMode, with its
        ''' own ID and its own posted value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnMode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            Me.hdnMode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnMode"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Exposed through the page field hdnErx. It starts empty because no Value is set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnErx() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            Me.hdnErx = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnErx"
            Return __ctrl
        End Function

        ''' <summary>
        ''' First of seven header cells. The rendered cell has id tdRouteHdr and the text Dosage.
        ''' The cells from __BuildControl__control16 onward differ from the first four by having
        ''' class hidclm and no NoWrap.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            ' Passing "th" makes this HtmlTableCell render as a header cell instead of the default
            ' td.
            __ctrl = New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%")
            __ctrl.Align = "center"
            __ctrl.NoWrap = True
            __ctrl.ID = "tdRouteHdr"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Dosage" & vbCrLf & "                                                        "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Header with id Th1 and text Unit. It is left-aligned, while the Dosage heading is
        ''' centered.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%")
            __ctrl.Align = "left"
            __ctrl.NoWrap = True
            __ctrl.ID = "Th1"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Unit" & vbCrLf & "                                                        "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Header with id tdDosageHdr and text Route. The id and the text do not match, so script
        ''' or CSS targeting this id acts on the Route heading.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%")
            __ctrl.Align = "left"
            __ctrl.NoWrap = True
            __ctrl.ID = "tdDosageHdr"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Route" & vbCrLf & "                                                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%")
            __ctrl.Align = "left"
            __ctrl.NoWrap = True
            __ctrl.ID = "Th2"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Remarks" & vbCrLf & "                                                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%")
            __ctrl.Align = "left"
            ' The Given By, Time Given and Reviewed By headings share class hidclm, so one CSS
            ' rule or script selector can act on all three together.
            __ctrl.ID = "thhideHeader"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "hidclm")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Given By" & vbCrLf & "                                                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%")
            __ctrl.Align = "left"
            __ctrl.ID = "thhideHeader1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "hidclm")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Time Given" & vbCrLf & "                                                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 20%")
            __ctrl.Align = "left"
            __ctrl.ID = "thhideHeader2"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "hidclm")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Reviewed By" & vbCrLf & "                                                        "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Header template: the slice 24766..25867 (24766+1101), then the seven header cells
        ''' separated by whitespace literals, then the slice 25867..26280 (25867+413). Children
        ''' render in the order they are added, so the call order here sets the left-to-right order
        ''' of the headings.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim __cell1, __cell2, __cell3, __cell4, __cell5, __cell6, __cell7 As HtmlTableCell
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24766, 1101, True))
            __cell1 = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__cell1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                         "))
            __cell2 = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(__cell2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            __cell3 = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__cell3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            __cell4 = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(__cell4)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            __cell5 = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(__cell5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            __cell6 = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(__cell6)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            __cell7 = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(__cell7)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25867, 413, True))
        End Sub

        ''' <summary>
        ''' Opens each data row. The six static strings and five bound slots render alternately:
        ''' static 0, value 0, static 1, and so on up to value 4 and static 5. Slno therefore lands
        ''' in the first cell, OrderDate in the second, GenericName in the third, MedicineName in
        ''' the fourth and OrderTime in the fifth. Static 5 closes the fifth cell and leaves the row
        ''' open for the cells that follow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl
            __ctrl = New DataBoundLiteralControl(6, 5)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                <tr class=""TableData"" style=""height: 30px;"">" & vbCrLf & "                                                    <td nowrap align=""left"">" & vbCrLf & "                                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
            __ctrl.SetStaticString(2, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
            __ctrl.SetStaticString(3, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
            __ctrl.SetStaticString(4, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
            __ctrl.SetStaticString(5, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    ")
            ' The bound slots are filled only in the DataBinding event, so the values appear only
            ' after DataBind runs on the containing repeater item.
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control20
            Return __ctrl
        End Function

        ''' <summary>
        ''' Reads five columns from the current repeater item's data and stores them in bound slots
        ''' 0 to 4, in column order. The cast of BindingContainer to RepeaterItem requires this
        ''' literal to sit inside a Repeater item; anywhere else CType throws InvalidCastException.
        ''' Convert.ToString turns Nothing or DBNull into an empty string, so a missing value
        ''' renders as an empty cell.
        ''' </summary>
        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' CurrentCulture formats values such as OrderDate by the request thread's culture,
            ' which InitializeCulture in __BuildControlTree can set.
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("OrderDate"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("GenericName"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("MedicineName"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(Container.DataItem("OrderTime"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Two static strings around one bound slot give whitespace, the Dosage value, then
        ''' whitespace. This literal is the only child of the tdDosageItem cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl
            __ctrl = New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control22
            Return __ctrl
        End Function

        ''' <summary>
        ''' Same binding rules as __DataBind__control20, applied to the Dosage column only.
        ''' </summary>
        Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Dosage"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Centers the dosage value through an inline style rather than the Align property. NoWrap
        ''' keeps it on one line.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            __ctrl.TemplateControl = Me
            __ctrl.NoWrap = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center;")
            __ctrl.ID = "tdDosageItem"
            Dim __literal As DataBoundLiteralControl = Me.__BuildControl__control22()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__literal)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Same two-static, one-slot shape as the Dosage literal, used for the unit value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl
            __ctrl = New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control24
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the single slot from the UOM column, with an empty string for Nothing or DBNull.
        ''' </summary>
        Public Sub __DataBind__control24(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("UOM"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Server-side cell with id td1 holding the unit value, left-aligned and kept on one line.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            __ctrl.TemplateControl = Me
            __ctrl.NoWrap = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left;")
            __ctrl.ID = "td1"
            Dim __literal As DataBoundLiteralControl = Me.__BuildControl__control24()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__literal)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Same shape again, used for the route value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl
            __ctrl = New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control26
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the single slot from the Route column, with the same empty-string rule.
        ''' </summary>
        Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Route"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' The route cell sets no alignment of its own, so it follows whatever the stylesheets give
        ''' td elements.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            __ctrl.TemplateControl = Me
            __ctrl.NoWrap = True
            __ctrl.ID = "tdRouteItem"
            Dim __literal As DataBoundLiteralControl = Me.__BuildControl__control26()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__literal)
            Return __ctrl
        End Function

    End Class

End Namespace
