Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.Core
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web

''' <summary>
''' Page for one doctor's ER medication and infusion notes on one visit. The query-string values
''' DoCode, pt_no, VisitNo and VisitDate, together with session HoCode and UserCode, pick the
''' doctor, patient, visit and user. Rows in both grids are added, edited and removed only in the
''' posted repeater state through the ItemCommand handlers. Nothing reaches the database until
''' btSave_Click calls FillAssesDTO.
''' </summary>
Public Class EMR_ERDoctorsNotes
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Holds the consultation key. Page_Load, LoadMedication and LoadInfusionDetails each overwrite
    ''' it from GetOpConsultation. Page_Load runs after posted values are applied, so each response
    ''' carries the looked-up key, not the one the browser sent back.
    ''' </summary>
    Protected WithEvents hidOpnKey As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Set to Y when an ER discharge summary row exists and to N otherwise. It is written only on
    ''' the first load, not on postbacks.
    ''' </summary>
    Protected WithEvents hidDischargePrepared As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Receives the doctor's ER pharmacy setting on first load, but only when that setting has at
    ''' least one character.
    ''' </summary>
    Protected WithEvents hidPharmacyCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents updatepanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents updatepanel2 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents chkDispAllGeneric As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkDispAllMedicine As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    ''' <summary>
    ''' Medication edit-mode marker. EditRow sets it to E. The next AddRow overwrites the row whose
    ''' Slno matches the footer's hidFootSlno and then clears the marker. Because this is a posted
    ''' hidden field, the mode survives from the edit postback to the add postback.
    ''' </summary>
    Protected WithEvents hdnMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnErx As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents rptItemSelection As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents hidPending As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Set to Y by either loader when it returns at least one row. Nothing in this class ever sets
    ''' it to another value.
    ''' </summary>
    Protected WithEvents hidSave As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents MsgDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents updPanel1 As Global.System.Web.UI.UpdatePanel
    ''' <summary>
    ''' Infusion counterpart of hdnMode. It is set to E by the infusion EditRow and cleared by
    ''' AddRow when AddRow overwrites the row whose ItemSlno matches hidFootItemSlno.
    ''' </summary>
    Protected WithEvents hdnInfEdit As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents rptInsusion As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents Hidden5 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents Hidden6 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents MsgDivInfusion As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents UpdatePanel4 As Global.System.Web.UI.UpdatePanel
    ''' <summary>
    ''' N after the first load and after each save through FillAssesDTO, and 1 on every other
    ''' postback. This class writes it but never reads it.
    ''' </summary>
    Protected WithEvents hdnChanged As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnMedicationData As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Page-wide helper used for client script, logging and date and time parsing. Some handlers
    ''' create a local GenFunction instead for the same calls.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Replaced each time GetOpConsultation is called. Only OpnKey and DoctorName are read from it.
    ''' </summary>
    Dim _OpConsultDto As New OpConsultDto
    Dim _OpConsultBLL As New OpConsultBLL
    Dim _objCaredeskBLL As New CareDeskBLL
    ''' <summary>
    ''' The consultation doctor's name, set whenever OpnKey is above zero. rptInsusion_ItemDataBound
    ''' writes it into the footer's txtDoctor label, so it must be set before the infusion repeater
    ''' binds. LoadInfusionDetails sets it just before its DataBind. On postbacks, Page_Load sets it
    ''' before any event handler rebinds.
    ''' </summary>
    Dim docName As String
    ''' <summary>
    ''' Per-request latch for the medication grid. It is 0 until a bound row carries a given time, a
    ''' checked-by or a given-by value, and 1 from then on. It decides whether the three
    ''' administration columns show. rptInsusion_ItemDataBound also raises it, but every handler
    ''' that binds both grids binds medications first.
    ''' </summary>
    Dim _flag As Integer = 0
    ''' <summary>
    ''' Same latch for the infusion grid. It is raised by given-by, start time, end time or
    ''' checked-by, and controls four columns plus the footer widths.
    ''' </summary>
    Dim _INFflag As Integer = 0


    ''' <summary>
    ''' The first request reads settings, binds both grids and checks for a discharge summary. Every
    ''' request, including postbacks, then refreshes the consultation key and doctor name before any
    ''' control event handler runs.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            Dim _SettingBLL As New SettingsBLL
            Dim _SettingsDto As New DoctorSettingsDto
            ' Settings are keyed by the query-string DoCode. When nothing is found,
            ' hidPharmacyCode keeps whatever value the markup gave it.
            _SettingsDto = _SettingBLL.GetDoctorSettings(Request("DoCode"))
            If Not IsNothing(_SettingsDto) Then
                If _SettingsDto.ERPharmacy.Length > 0 Then
                    hidPharmacyCode.Value = _SettingsDto.ERPharmacy
                End If
            End If

            ' Asks the client-side DrawPicker routine to run. The same call is registered again
            ' after rebinding in btnMedicationData_ServerClick and after successful infusion
            ' commands.
            _genFun.RunScript(Me, "DrawPicker();", True)
            ' Medications bind before infusions, which keeps the infusion binder's changes to
            ' _flag from reaching the medication grid in this request.
            LoadMedication()
            LoadInfusionDetails()
            hdnChanged.Value = "N"
            ' Cleared only after both repeaters have finished binding, so it does not change what
            ' they rendered on this load.
            _flag = 0
            ' Any row for this doctor, patient, visit and session HoCode means a discharge summary
            ' is prepared. btSave_Click runs the same query again before saving, because the lock
            ' below is applied in the browser and only on the first load.
            Dim dtDischSumm As DataTable = _objCaredeskBLL.loadERDischargeSummary(Request("DoCode"), Request("Pt_No"), Request("VisitNo"), Session("HoCode"))
            If dtDischSumm.Rows.Count > 0 Then
                hidDischargePrepared.Value = "Y"
                ' The warning and the lock are two separate script registrations. Both go through
                ' GenFunction.RunScript with the same final argument.
                _genFun.RunScript(Me, "ShowError('Warning','Entry is not allowed as discharge summary is prepared.');", True)
                ' Disables every input, select and textarea, plus #btnSave, in the browser.
                ' Server-side control state is not changed.
                _genFun.RunScript(Me, "$('input,select,  textarea, #btnSave').attr('disabled','disabled');", True)
            Else
                hidDischargePrepared.Value = "N"
                ' Re-enables the same set of elements when no discharge summary exists.
                _genFun.RunScript(Me, "$('input, select,  textarea, #btnSave').removeAttr('disabled','disabled');", True)
            End If

        Else
            ' Any postback marks the page as changed. If that postback is a successful or failed
            ' save, FillAssesDTO puts N back later in the same request.
            hdnChanged.Value = "1"
        End If
        ' Runs on every request after the first-load block, so hidOpnKey and docName are current
        ' before a postback handler reads them. An OpnKey of zero or less leaves docName unset,
        ' and the infusion footer label then gets nothing.
        _OpConsultDto = _OpConsultBLL.GetOpConsultation(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "N")
        hidOpnKey.Value = _OpConsultDto.OpnKey
        If _OpConsultDto.OpnKey > 0 Then
            docName = _OpConsultDto.DoctorName
        End If
        ' Every response registers script that disables all elements whose id contains txtMedDate.
        ' Order dates therefore cannot be typed into directly in the browser.
        _genFun.RunScript(Me, "$('[id*=txtMedDate]').attr('disabled','disabled');", True)
        _genFun.RunScript(Me, "$('[id*=txtMedDate]').attr('disabled','disabled');", True)
    End Sub
    ''' <summary>
    ''' Registers a client script block under a key made from the current time to the second plus a
    ''' Rnd value. ScriptManager ignores a second block with the same type and key. The random part
    ''' keeps two messages registered in the same second from collapsing into one.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
    ''' <summary>
    ''' Rebinds the medication grid from the database for the current consultation, then locks rows
    ''' that are already billed. It replaces any rows that exist only in the posted repeater state.
    ''' </summary>
    Private Sub LoadMedication()
        Dim objPres As New PrescriptionBLL
        Dim dt As New DataTable
        Try
            ' Looks the consultation up itself, so the method can be called from Page_Load,
            ' btSave_Click or btnMedicationData_ServerClick without depending on earlier state.
            _OpConsultDto = _OpConsultBLL.GetOpConsultation(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "N")
            hidOpnKey.Value = _OpConsultDto.OpnKey

            If _OpConsultDto.OpnKey > 0 Then
                docName = _OpConsultDto.DoctorName
                MsgDiv.Visible = False
                ' Whatever columns this table has must supply the values the repeater markup binds
                ' into its hidden fields. FillAssesDTO and the ItemCommand handler read those
                ' fields back.
                dt = objPres.LoadERMedications(_OpConsultDto.OpnKey)
                rptItemSelection.DataSource = dt
                rptItemSelection.DataBind()
                ' Sets hidSave to Y when at least one medication row exists. An empty result
                ' leaves hidSave as it was.
                If dt.Rows.Count > 0 Then
                    hidSave.Value = "Y"
                End If
                ' Fetches billing rows for this visit with the ER argument. The marking has to
                ' happen after DataBind, because it works on the RepeaterItems that DataBind
                ' creates.
                Dim dtBilled As DataTable = objPres.GetBilledStatus(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "ER")
                If dtBilled.Rows.Count > 0 Then
                    For Each drBilledRow As DataRow In dtBilled.Rows
                        For Each itm As RepeaterItem In rptItemSelection.Items
                            ' Each billing row is compared with every item by item code. Several
                            ' items with the same code are therefore all locked by one billing
                            ' row.
                            If drBilledRow("IT_CODE") = CType(itm.FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value Then
                                ' A row locks only when sale quantity is above zero and cancel
                                ' quantity is zero. For example, SALEQTY 2 with CANCELQTY 0 locks.
                                ' SALEQTY 2 with CANCELQTY 1, or SALEQTY 0, stays editable. VB's
                                ' And evaluates both sides.
                                If drBilledRow("DRN_SALEQTY") > 0 And drBilledRow("DRN_CANCELQTY") = 0 Then
                                    ' A locked row shows the Billed cell and hides the edit and
                                    ' delete images and their cells, so EditRow and DeleteRow
                                    ' cannot be raised for it from the page.
                                    CType(itm.FindControl("lblBilled"), HtmlControls.HtmlGenericControl).Visible = True
                                    CType(itm.FindControl("imgEdit"), Image).Visible = False
                                    CType(itm.FindControl("imgDelete"), Image).Visible = False
                                    CType(itm.FindControl("tdBilled"), HtmlControls.HtmlTableCell).Visible = True
                                    CType(itm.FindControl("tdEdit"), HtmlControls.HtmlTableCell).Visible = False
                                    CType(itm.FindControl("tdDelete"), HtmlControls.HtmlTableCell).Visible = False
                                End If
                            End If
                        Next
                    Next
                End If
                MsgDiv.Visible = False
            Else
                ' With no consultation, the message div shows and the repeater is not rebound. It
                ' keeps whatever items it already had.
                MsgDiv.Visible = True
            End If
        Catch ex As Exception
            ' Any failure is logged with the method name and raw URL, and the user sees a generic
            ' load error. The grid stays as it was before the failure.
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to Load ER Medication.');", False)
        End Try
    End Sub
    ''' <summary>
    ''' Infusion counterpart of LoadMedication. It rebinds rptInsusion from the database for the
    ''' current consultation, with no billing step.
    ''' </summary>
    Private Sub LoadInfusionDetails()
        Dim objPresc As New PrescriptionBLL
        Dim dt As New DataTable

        Try
            ' A local column set is built first. When a consultation exists it is replaced by the
            ' table LoadERInfusionMedications returns. When none exists nothing is bound, so these
            ' columns never reach the repeater.
            dt.Columns.Add("SLNO")
            dt.Columns.Add("InfTime")
            dt.Columns.Add("FluidName")
            dt.Columns.Add("FluidCode")
            dt.Columns.Add("Additives")
            dt.Columns.Add("Qty")
            dt.Columns.Add("OrderedDR")
            dt.Columns.Add("OrderedDRName")
            dt.Columns.Add("VSC_SLNO")
            dt.Columns.Add("StartTime")
            dt.Columns.Add("EndTime")
            dt.Columns.Add("Remarks")
            dt.Columns.Add("Saved")
            dt.Columns.Add("Removed")
            dt.Columns.Add("UserCode")
            dt.Columns.Add("UserName")
            dt.Columns.Add("OrderBy")
            dt.Columns.Add("OrderedDoc")
            dt.Columns.Add("CheckedBy")
            dt.Columns.Add("GivenBy")
            dt.Columns.Add("OrderDate")
            dt.Columns.Add("OrderTime")
            dt.Columns.Add("Rate")

            _OpConsultDto = _OpConsultBLL.GetOpConsultation(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "N")
            hidOpnKey.Value = _OpConsultDto.OpnKey

            If _OpConsultDto.OpnKey > 0 Then
                ' docName must be set before the DataBind below, because the footer's doctor label
                ' is filled from it during binding.
                docName = _OpConsultDto.DoctorName

                MsgDivInfusion.Visible = False

                dt = objPresc.LoadERInfusionMedications(_OpConsultDto.OpnKey)
                ' Same rule as in LoadMedication: any infusion row sets hidSave to Y.
                If dt.Rows.Count > 0 Then
                    hidSave.Value = "Y"
                End If
                rptInsusion.DataSource = dt
                rptInsusion.DataBind()
                MsgDivInfusion.Visible = False
            Else
                MsgDivInfusion.Visible = True
            End If
        Catch ex As Exception
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to Load ER Infusion Details.');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Save path used by btSave_Click. It turns every medication and infusion repeater item into
    ''' DTOs, saves both lists, and tells two embedded frames to save too. It reports success or
    ''' failure in the browser and returns the combined result, which btSave_Click does not use.
    ''' </summary>
    Function FillAssesDTO() As Boolean
        Dim objPhysicianAssessmentBLL As New PhysicianAssesmentBLL
        Dim dt As New DataTable
        Dim consultDto As New OpConsultDto
        Dim consultBll As New OpConsultBLL
        Dim genFun As New GenFunction

        Dim blnStatus As Boolean = False
        Dim objPres As New PrescriptionBLL
        Dim strDiagnosis As String = ""
        Dim lstErMedication As New List(Of ERMedicationDto)
        Dim lstErInfusion As New List(Of ERInfusionDto)
        Try

            ' Uses its own consultation lookup. Every DTO gets this OpnKey, not the posted
            ' hidOpnKey.
            consultDto = consultBll.GetOpConsultation(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "N")

            With rptItemSelection
                ' Walks every item, including those hidden because Removed is 1. Those rows carry
                ' the Removed flag so the save can act on them rather than just dropping them.
                For i As Integer = 0 To rptItemSelection.Items.Count - 1

                    Dim erMedDto As New ERMedicationDto

                    erMedDto.Docode = Request("DoCode")
                    erMedDto.PatientNo = Request("pt_no")
                    erMedDto.OpnKey = consultDto.OpnKey
                    ' SlNo, ItemSlno and the other posted values come from the hidden fields each
                    ' repeater item rendered. Rows added through AddRow carry the numbers that
                    ' handler gave them.
                    erMedDto.SlNo = CType(.Items(i).FindControl("hdSlNo"), HtmlControls.HtmlInputHidden).Value
                    erMedDto.VisitSlNo = Request("VisitNo")

                    erMedDto.GenericName = CType(.Items(i).FindControl("hidGenericName"), HtmlControls.HtmlInputHidden).Value
                    erMedDto.GenericCode = CType(.Items(i).FindControl("hidGenericCode"), HtmlControls.HtmlInputHidden).Value
                    ' Val reads the leading number and ignores the rest. For example, "2.5" gives
                    ' 2.5, "5 ml" gives 5, and "" or "abc" gives 0.
                    erMedDto.Dosage = Val(CType(.Items(i).FindControl("hidDosage"), HtmlControls.HtmlInputHidden).Value)
                    erMedDto.UOM = CType(.Items(i).FindControl("hidUOMCode"), HtmlControls.HtmlInputHidden).Value
                    erMedDto.Remarks = CType(.Items(i).FindControl("hidRemarks"), HtmlControls.HtmlInputHidden).Value
                    erMedDto.Route = CType(.Items(i).FindControl("hidRoute"), HtmlControls.HtmlInputHidden).Value
                    erMedDto.MedicineName = CType(.Items(i).FindControl("hidMedicineName"), HtmlControls.HtmlInputHidden).Value
                    ' Zero maps to False and any other number to True. So "" and "0" give False
                    ' and "1" gives True. The same rule is used for Removed and in the infusion
                    ' loop.
                    erMedDto.Saved = IIf(Val(CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value) = 0, False, True)
                    erMedDto.Removed = IIf(Val(CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value) = 0, False, True)
                    erMedDto.ItemCode = CType(.Items(i).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value
                    erMedDto.RouteCode = CType(.Items(i).FindControl("hidRouteCode"), HtmlControls.HtmlInputHidden).Value
                    ' Passes the posted order date and the DTO's OrderDate to ConvertToDate with
                    ' the day-before-month pattern used everywhere on this page.
                    _genFun.ConvertToDate(CType(.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value, erMedDto.OrderDate, "dd/MM/yyyy")
                    erMedDto.OrderTime = CType(.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value
                    erMedDto.GivenBY = CType(.Items(i).FindControl("hidGivenby"), HtmlControls.HtmlInputHidden).Value
                    ' OrderBy always comes from the query-string DoCode, not from the row, and
                    ' USCode from the session user. Every row in the save is therefore attributed
                    ' to the current doctor and user.
                    erMedDto.OrderBy = Request("DoCode")
                    erMedDto.ItemSlno = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                    erMedDto.USCode = Session("UserCode")
                    lstErMedication.Add(erMedDto)

                Next
            End With
            Dim vstdate As Date
            ' The visit date comes from the query string and is parsed with the same day-first
            ' pattern before it goes to SaveERMedication.
            _genFun.ConvertToDate(Request("VisitDate"), vstdate, "dd/MM/yyyy")
            ' Medications are saved first as one list with the consultation key. The result starts
            ' the combined status.
            blnStatus = objPres.SaveERMedication(lstErMedication, consultDto.OpnKey, vstdate)
            With rptInsusion
                For i As Integer = 0 To rptInsusion.Items.Count - 1

                    Dim erInfDto As New ERInfusionDto
                    erInfDto.DO_CODE = Request("DoCode")
                    erInfDto.PT_NO = Request("pt_no")
                    erInfDto.OpnKey = consultDto.OpnKey
                    erInfDto.SlNo = CType(.Items(i).FindControl("hdSlNo"), HtmlControls.HtmlInputHidden).Value
                    erInfDto.VSC_SLNO = Request("VisitNo")
                    ' Infusion order dates use the same day-first parsing as medication order
                    ' dates.
                    _genFun.ConvertToDate(CType(.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value, erInfDto.OrderDate, "dd/MM/yyyy")
                    erInfDto.OrderTime = CType(.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value
                    ' Val turns a non-numeric fluid code into 0.
                    erInfDto.FluidCode = Val(CType(.Items(i).FindControl("hidFluidCode"), HtmlControls.HtmlInputHidden).Value)
                    ' As with medications, the ordering doctor and user come from the request and
                    ' session, not from the row's own OrderedDR and UserCode fields.
                    erInfDto.OrderedDR = Request("DoCode")
                    erInfDto.UserCode = Session("UserCode")
                    erInfDto.InfTime = CType(.Items(i).FindControl("hidInfTime"), HtmlControls.HtmlInputHidden).Value
                    erInfDto.Additives = CType(.Items(i).FindControl("hidAdditives"), HtmlControls.HtmlInputHidden).Value

                    erInfDto.Saved = IIf(Val(CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value) = 0, False, True)
                    erInfDto.Removed = IIf(Val(CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value) = 0, False, True)
                    lstErInfusion.Add(erInfDto)

                Next
            End With

            ' The infusion save runs whatever the medication result was. The status is True only
            ' when both saves return True. For example, medications True and infusions False give
            ' False.
            blnStatus = objPres.SaveERInfusion(lstErInfusion, consultDto.OpnKey) And blnStatus
            ' After the server saves, the browser is told to click the #btSave button inside the
            ' #MedicalHistory and #LoadDiagnosis frames. This is registered whatever the status.
            ' jQuery's contents() can only reach a frame's document when it is same-origin.
            _genFun.RunScript(Me, "$('#MedicalHistory').contents().find('#btSave').trigger('click');", False)
            _genFun.RunScript(Me, "$('#LoadDiagnosis').contents().find('#btSave').trigger('click');", False)
            hdnChanged.Value = "N"
            ' Success is reported through GenFunction.RunScript. Failure is reported through this
            ' page's private RunScript, whose random key lets it sit beside other blocks
            ' registered in this request.
            If blnStatus Then
                genFun.RunScript(Me, "ShowSuccess();", True)
            Else
                RunScript("ShowError('Error','ERDoctorsNOtes.aspx, Failed to save Data');")
            End If
            Return blnStatus
        Catch ex As Exception
            ' Any exception while building or saving is logged and reported. The method then
            ' returns False, and scripts registered before the exception stay registered.
            genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','ERDoctorsNOtes.aspx, Failed to save Data');")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reloads both grids from the database. Rows added or edited only in the repeaters since the
    ''' last save are replaced by what the database returns.
    ''' </summary>
    Protected Sub btnMedicationData_ServerClick(sender As Object, e As EventArgs) Handles btnMedicationData.ServerClick
        LoadMedication()
        LoadInfusionDetails()
        _genFun.RunScript(Me, "DrawPicker();", True)

    End Sub

    ''' <summary>
    ''' Handles the medication grid's AddRow, EditRow, DeleteRow and ClearRow commands. The repeater
    ''' keeps no data source across postbacks, so AddRow and DeleteRow rebuild a DataTable from
    ''' every item's posted hidden fields, change it, and rebind. EditRow and ClearRow only change
    ''' the footer entry row. Afterwards billed rows are locked again.
    ''' </summary>
    Protected Sub rptItemSelection_ItemCommand(source As Object, e As RepeaterCommandEventArgs) Handles rptItemSelection.ItemCommand


        Try

            Dim objDtNew As New DataTable

            Dim objDr As DataRow
            Dim count As Integer = 0
            Dim itemSlno As Integer = 0

            Dim medDt As DateTime
            Dim medTm As DateTime

            Dim _objPrescriptionBLL As New PrescriptionBLL

            ' DataRow column lookup by name ignores case when there is no exact match. Later
            ' writes to "SlNo" and "GIVENBY" therefore land in the "Slno" and "GivenBy" columns
            ' added here.
            objDtNew.Columns.Add("Slno")
            objDtNew.Columns.Add("EditTime")
            objDtNew.Columns.Add("GenericName")
            objDtNew.Columns.Add("GenericCode")
            objDtNew.Columns.Add("MedicineName")
            objDtNew.Columns.Add("ItemCode")
            objDtNew.Columns.Add("Dosage")
            objDtNew.Columns.Add("UOM")
            objDtNew.Columns.Add("UOMCODE")
            objDtNew.Columns.Add("Route")
            objDtNew.Columns.Add("RouteCode")
            objDtNew.Columns.Add("Remarks")
            objDtNew.Columns.Add("VSC_SLNO")
            objDtNew.Columns.Add("MedicineDrugCode")
            objDtNew.Columns.Add("ROA_CODE")
            objDtNew.Columns.Add("FullMedicineName")

            objDtNew.Columns.Add("Saved")
            objDtNew.Columns.Add("Removed")
            objDtNew.Columns.Add("UserCode")
            objDtNew.Columns.Add("UserName")
            objDtNew.Columns.Add("OrderBy")
            objDtNew.Columns.Add("OrderedDoc")
            objDtNew.Columns.Add("CheckedBy")
            objDtNew.Columns.Add("GivenBy")
            objDtNew.Columns.Add("GivenTime")
            objDtNew.Columns.Add("ItemSlno")
            objDtNew.Columns.Add("OrderDate")
            objDtNew.Columns.Add("OrderTime")
            Select Case e.CommandName
                Case "AddRow"
                    ' The repeater's last control is its footer item, which holds the entry row.
                    ' FindControl called on the footer's first child resolves inside the footer's
                    ' naming container.
                    With rptItemSelection.Controls(rptItemSelection.Controls.Count - 1).Controls(0)
                        ' A blank order time is filled with the current 12-hour clock time, such
                        ' as 02:30 PM, before validation.
                        If CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value = "" Then
                            CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value = DateTime.Now.ToString("hh:mm tt")
                        End If
                        ' Checks run in order: generic, medicine, dosage, UOM, then route. The
                        ' first failure shows a warning, focuses the field and exits. That leaves
                        ' the grid as posted and skips the billed re-marking at the end.
                        If CType(.FindControl("txtFootGenericCode"), HtmlControls.HtmlInputHidden).Value = "" Then
                            RunScript("ShowError('Warning','Generic Name cannot be blank');")
                            CType(.FindControl("txtGeneric"), HtmlControls.HtmlInputText).Focus()
                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptItemSelection, 1);", True)
                            Exit Sub
                        End If
                        If CType(.FindControl("txtFootItemCode"), HtmlControls.HtmlInputHidden).Value = "" Then
                            RunScript("ShowError('Warning','Medicine Name cannot be blank');")
                            CType(.FindControl("txtMedicine"), HtmlControls.HtmlInputText).Focus()
                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptItemSelection, 1);", True)
                            Exit Sub
                        End If
                        ' Dosage passes only when Val gives a non-zero number. For example, "0",
                        ' "" or "abc" is rejected, while "0.5" or "2 tabs" is accepted.
                        If Val(CType(.FindControl("txtDosage"), HtmlControls.HtmlInputText).Value) = 0 Then
                            RunScript("ShowError('Warning','Dosage cannot be blank');")
                            CType(.FindControl("txtDosage"), HtmlControls.HtmlInputText).Focus()
                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptItemSelection, 1);", True)
                            Exit Sub
                        End If
                        If CType(.FindControl("hidFootUOMCode"), HtmlControls.HtmlInputHidden).Value = "" Then
                            RunScript("ShowError('Warning','UOM cannot be blank');")
                            CType(.FindControl("txtUOM"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        If CType(.FindControl("txtFootRouteCode"), HtmlControls.HtmlInputHidden).Value = "" Then
                            RunScript("ShowError('Warning','Route cannot be blank');")
                            CType(.FindControl("txtRoute"), HtmlControls.HtmlInputText).Focus()
                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptItemSelection, 1);", True)
                            Exit Sub
                        End If

                    End With
                    With rptItemSelection
                        ' Rebuilds the table from the posted items in display order. This includes
                        ' hidden removed rows, so their Removed flag survives the rebind.
                        objDtNew.Clear()
                        For i As Integer = 0 To rptItemSelection.Items.Count - 1
                            objDr = objDtNew.NewRow
                            count = count + 1
                            ' Slno is renumbered 1..n on every add. For example, if rows 1 and 3
                            ' remain after a delete, the next add makes them 1 and 2 and gives the
                            ' new row 3.
                            objDr("SlNo") = count
                            objDr("GenericName") = CType(.Items(i).FindControl("hidGenericName"), HtmlControls.HtmlInputHidden).Value
                            objDr("MedicineName") = CType(.Items(i).FindControl("hidMedicineName"), HtmlControls.HtmlInputHidden).Value
                            objDr("Dosage") = CType(.Items(i).FindControl("hidDosage"), HtmlControls.HtmlInputHidden).Value
                            objDr("UOM") = CType(.Items(i).FindControl("hidUOM"), HtmlControls.HtmlInputHidden).Value
                            objDr("UOMCODE") = CType(.Items(i).FindControl("hidUOMCode"), HtmlControls.HtmlInputHidden).Value
                            objDr("Route") = CType(.Items(i).FindControl("hidRoute"), HtmlControls.HtmlInputHidden).Value
                            objDr("Remarks") = CType(.Items(i).FindControl("hidRemarks"), HtmlControls.HtmlInputHidden).Value
                            objDr("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value
                            objDr("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value
                            objDr("ItemCode") = CType(.Items(i).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value
                            objDr("GenericCode") = CType(.Items(i).FindControl("hidGenericCode"), HtmlControls.HtmlInputHidden).Value
                            objDr("RouteCode") = CType(.Items(i).FindControl("hidRouteCode"), HtmlControls.HtmlInputHidden).Value
                            ' When the loop ends, this holds the last item's ItemSlno, not the
                            ' largest. With items 3, 7 and 4 in that order, a new row gets 5.
                            itemSlno = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                            objDr("ItemSlno") = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                            objDr("GivenBy") = CType(.Items(i).FindControl("hidGivenby"), HtmlControls.HtmlInputHidden).Value
                            ' Empty administration values become DBNull in the rebuilt table
                            ' instead of empty strings.
                            If objDr("GivenBy") = "" Then
                                objDr("GivenBy") = System.DBNull.Value
                            End If
                            objDr("GivenTime") = CType(.Items(i).FindControl("hidGivenTime"), HtmlControls.HtmlInputHidden).Value
                            If objDr("GivenTime") = "" Then
                                objDr("GivenTime") = System.DBNull.Value
                            End If
                            objDr("CheckedBy") = CType(.Items(i).FindControl("hidCheckedBy"), HtmlControls.HtmlInputHidden).Value
                            If objDr("CheckedBy") = "" Then
                                objDr("CheckedBy") = System.DBNull.Value
                            End If
                            objDr("OrderDate") = CType(.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value
                            objDr("OrderTime") = CType(.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value
                            objDtNew.Rows.Add(objDr)
                        Next
                    End With
                    With rptItemSelection.Controls(rptItemSelection.Controls.Count - 1).Controls(0)
                        ' Overwrites an existing row only when edit mode is E and hidFootSlno,
                        ' which EditRow set, matches a renumbered Slno. The match compares Slno
                        ' text. objDr then points at the row already in the table, so the
                        ' assignments below change it in place.
                        If Not objDtNew.Select("Slno='" & CType(.FindControl("hidFootSlno"), HtmlControls.HtmlInputHidden).Value & "'").Count = 0 And hdnMode.Value = "E" Then
                            hdnMode.Value = ""
                            objDr = objDtNew.Select("Slno='" & CType(.FindControl("hidFootSlno"), HtmlControls.HtmlInputHidden).Value & "'").FirstOrDefault
                        Else
                            ' Otherwise a new row is prepared as unsaved and not removed, with the
                            ' next Slno and no given-by. It is appended only after the allergy
                            ' check passes.
                            objDr = objDtNew.NewRow

                            count = count + 1
                            objDr("SlNo") = count
                            objDr("Saved") = 0
                            objDr("Removed") = 0
                            objDr("ItemSlno") = itemSlno + 1
                            objDr("GivenBy") = System.DBNull.Value
                        End If
                        objDr("GenericName") = CType(.FindControl("txtGeneric"), HtmlControls.HtmlInputText).Value
                        objDr("MedicineName") = CType(.FindControl("txtMedicine"), HtmlControls.HtmlInputText).Value
                        objDr("Dosage") = CType(.FindControl("txtDosage"), HtmlControls.HtmlInputText).Value
                        objDr("UOM") = CType(.FindControl("txtUOM"), HtmlControls.HtmlInputText).Value
                        objDr("UOMCODE") = CType(.FindControl("hidFootUOMCode"), HtmlControls.HtmlInputHidden).Value
                        objDr("Route") = CType(.FindControl("txtRoute"), HtmlControls.HtmlInputText).Value
                        objDr("Remarks") = CType(.FindControl("txtRemarks"), HtmlControls.HtmlInputText).Value
                        objDr("GenericCode") = CType(.FindControl("txtFootGenericCode"), HtmlControls.HtmlInputHidden).Value
                        ' A name whose matching code is empty is blanked, so a name and code are
                        ' stored together or not at all.
                        If objDr("GenericCode").ToString = String.Empty Then
                            objDr("GenericName") = String.Empty
                        End If
                        objDr("ItemCode") = CType(.FindControl("txtFootItemCode"), HtmlControls.HtmlInputHidden).Value
                        If objDr("ItemCode").ToString = String.Empty Then
                            objDr("MedicineName") = String.Empty
                        End If
                        objDr("RouteCode") = CType(.FindControl("txtFootRouteCode"), HtmlControls.HtmlInputHidden).Value
                        If objDr("RouteCode").ToString = String.Empty Then
                            objDr("Route") = String.Empty
                        End If

                        ' The order date must parse with the day-first pattern, or the add stops
                        ' with a warning before anything is rebound.
                        If _genFun.ConvertToDate(CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Value, medDt, "dd/MM/yyyy") = True Then
                            objDr("OrderDate") = CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Value
                        Else
                            RunScript("ShowError('Warning','Invalid OrderDate');")
                            CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Focus()
                            Me.Page.MaintainScrollPositionOnPostBack = True
                            Exit Sub
                        End If
                        ' The order time must parse with the 24-hour HH:mm pattern, or the add
                        ' stops with a warning.
                        If _genFun.ConvertToTime(CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value, medTm, "HH:mm") = True Then
                            objDr("OrderTime") = CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value
                        Else
                            RunScript("ShowError('Warning','Invalid Time');")
                            CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Focus()

                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToADiv", "setTimeout(scrollToDivrptItemSelection, 1);", True)

                            Exit Sub
                        End If

                        ' Rows with an item code go through ValidatePrescribtion with the patient,
                        ' generic code and item code. A False result is shown as an allergy error
                        ' and the row is not kept.
                        If objDr("ItemCode").ToString <> String.Empty Then
                            If _objPrescriptionBLL.ValidatePrescribtion(Request("PT_NO"), objDr("GenericCode").ToString, objDr("ItemCode").ToString,
                                                            "", "", "", "", False) Then
                                ' A new row is appended only when hidFootSlno matches no row and
                                ' edit mode is not E. An edited row is already in the table, so it
                                ' is not added twice.
                                If objDtNew.Select("Slno='" & CType(.FindControl("hidFootSlno"), HtmlControls.HtmlInputHidden).Value & "'").Count = 0 And Not hdnMode.Value = "E" Then
                                    objDtNew.Rows.Add(objDr)
                                End If
                            Else
                                ' JavaScriptStringEncode escapes quotes and backslashes in the
                                ' generic name, so a name with an apostrophe cannot end the
                                ' script's string literal early.
                                RunScript("ShowError('Error','Generic " & HttpUtility.JavaScriptStringEncode(objDr("GenericName").ToString) & " is Allergetic to this Patient');")
                                ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptItemSelection, 1);", True)
                                Exit Sub
                            End If
                        End If
                    End With


                    ' Rebinding runs rptItemSelection_ItemDataBound for every row and then the
                    ' footer. Rows with Removed 1 are hidden and the administration columns are
                    ' set again.
                    objDtNew.AcceptChanges()
                    rptItemSelection.DataSource = objDtNew
                    rptItemSelection.DataBind()

                ' Copies the chosen row into the footer inputs and switches to edit mode. Nothing
                ' is rebound, so the grid keeps its posted items.
                Case "EditRow"
                    hdnMode.Value = "E"
                    With rptItemSelection
                        objDtNew.Clear()
                        For i As Integer = 0 To rptItemSelection.Items.Count - 1

                            ' CommandArgument is compared with the row's hdSlno text using VB's
                            ' loose comparison.
                            If e.CommandArgument = CType(.Items(i).FindControl("hdSlno"), HtmlControls.HtmlInputHidden).Value Then

                                With rptItemSelection.Controls(rptItemSelection.Controls.Count - 1).Controls(0)
                                    ' objDtNew was just cleared and has no rows here, so this
                                    ' filter finds nothing and the copy always runs for the
                                    ' matching item.
                                    If objDtNew.Select("ItemCode='" & CType(.FindControl("txtFootItemCode"), HtmlControls.HtmlInputHidden).Value & "'").Count = 0 Then
                                        CType(.FindControl("txtGeneric"), HtmlControls.HtmlInputText).Value = CType(rptItemSelection.Items(i).FindControl("hidGenericName"), HtmlControls.HtmlInputHidden).Value

                                        CType(.FindControl("txtFootGenericCode"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hidGenericCode"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("hidFootGeneric"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hidGenericName"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtMedicine"), HtmlControls.HtmlInputText).Value = CType(rptItemSelection.Items(i).FindControl("hidMedicineName"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("hidFootItem"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hidMedicineName"), HtmlControls.HtmlInputHidden).Value


                                        CType(.FindControl("txtFootItemCode"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtRoute"), HtmlControls.HtmlInputText).Value = CType(rptItemSelection.Items(i).FindControl("hidRoute"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("hidFootRoute"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hidRoute"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtFootRouteCode"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hidRouteCode"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtRemarks"), HtmlControls.HtmlInputText).Value = CType(rptItemSelection.Items(i).FindControl("hidRemarks"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtDosage"), HtmlControls.HtmlInputText).Value = CType(rptItemSelection.Items(i).FindControl("hidDosage"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("hidFootUOMCode"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hidUOMCode"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtUOM"), HtmlControls.HtmlInputText).Value = CType(rptItemSelection.Items(i).FindControl("hidUOM"), HtmlControls.HtmlInputHidden).Value

                                        CType(.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                                        ' hidFootSlno is the key AddRow later uses to find and
                                        ' overwrite this row. hidFootItemSlno carries the row's
                                        ' ItemSlno alongside it.
                                        CType(.FindControl("hidFootSlno"), HtmlControls.HtmlInputHidden).Value = CType(rptItemSelection.Items(i).FindControl("hdSlNo"), HtmlControls.HtmlInputHidden).Value

                                        CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Value = CType(rptItemSelection.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value = CType(rptItemSelection.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value

                                    End If
                                End With
                            End If
                        Next
                    End With
                    ' Scrolls the content container to its bottom, where the footer is, and puts
                    ' focus in the medicine input.
                    RunScript("$('#contents_container').animate({ scrollTop: $('#contents_container')[0].scrollHeight}, 1000);")
                    RunScript("$('#rptItemSelection_txtMedicine').focus();")
                ' Rebuilds the table without the chosen row, unless that row is already saved. A
                ' saved row stays in the table with Removed 1.
                Case "DeleteRow"
                    With rptItemSelection
                        objDtNew.Clear()
                        For i As Integer = 0 To rptItemSelection.Items.Count - 1
                            ' A row is kept when it is not the target or is saved. For example,
                            ' deleting unsaved row 2 drops it, while deleting saved row 2 keeps it
                            ' for the next step.
                            If e.CommandArgument <> Val(CType(.Items(i).FindControl("hdSlNo"), HtmlControls.HtmlInputHidden).Value) Or Val(CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value) = 1 Then
                                objDr = objDtNew.NewRow

                                count = count + 1
                                ' Unlike AddRow, Slno keeps its posted value here. Gaps stay until
                                ' the next AddRow renumbers.
                                objDr("SlNo") = CType(.Items(i).FindControl("hdSlNo"), HtmlControls.HtmlInputHidden).Value
                                objDr("GenericName") = CType(.Items(i).FindControl("hidGenericName"), HtmlControls.HtmlInputHidden).Value
                                objDr("MedicineName") = CType(.Items(i).FindControl("hidMedicineName"), HtmlControls.HtmlInputHidden).Value
                                objDr("Dosage") = CType(.Items(i).FindControl("hidDosage"), HtmlControls.HtmlInputHidden).Value
                                objDr("UOM") = CType(.Items(i).FindControl("hidUOM"), HtmlControls.HtmlInputHidden).Value
                                objDr("UOMCODE") = CType(.Items(i).FindControl("hidUOMCode"), HtmlControls.HtmlInputHidden).Value
                                objDr("Route") = CType(.Items(i).FindControl("hidRoute"), HtmlControls.HtmlInputHidden).Value
                                objDr("Remarks") = CType(.Items(i).FindControl("hidRemarks"), HtmlControls.HtmlInputHidden).Value
                                objDr("ItemSlno") = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                                objDr("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value
                                ' A saved target is marked Removed 1. ItemDataBound then hides it,
                                ' and FillAssesDTO sends Removed True for it.
                                If e.CommandArgument = Val(CType(.Items(i).FindControl("hdSlNo"), HtmlControls.HtmlInputHidden).Value) And Val(CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value) = 1 Then
                                    objDr("Removed") = 1
                                Else
                                    objDr("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value
                                End If
                                objDr("GenericCode") = CType(.Items(i).FindControl("hidGenericCode"), HtmlControls.HtmlInputHidden).Value
                                objDr("ItemCode") = CType(.Items(i).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value
                                objDr("RouteCode") = CType(.Items(i).FindControl("hidRouteCode"), HtmlControls.HtmlInputHidden).Value
                                objDr("ItemSlno") = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value

                                objDr("GIVENBY") = CType(.Items(i).FindControl("hidGivenby"), HtmlControls.HtmlInputHidden).Value
                                If objDr("GivenBy") = "" Then
                                    objDr("GivenBy") = System.DBNull.Value
                                End If
                                objDr("GivenTime") = CType(.Items(i).FindControl("hidGivenTime"), HtmlControls.HtmlInputHidden).Value
                                If objDr("GivenTime") = "" Then
                                    objDr("GivenTime") = System.DBNull.Value
                                End If
                                objDr("CheckedBy") = CType(.Items(i).FindControl("hidCheckedBy"), HtmlControls.HtmlInputHidden).Value
                                If objDr("CheckedBy") = "" Then
                                    objDr("CheckedBy") = System.DBNull.Value
                                End If
                                objDr("OrderDate") = CType(.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value
                                objDr("OrderTime") = CType(.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value

                                objDtNew.Rows.Add(objDr)
                            End If
                        Next
                    End With


                    objDtNew.AcceptChanges()
                    rptItemSelection.DataSource = objDtNew
                    rptItemSelection.DataBind()
                ' Blanks every footer field, including hidFootSlno, so the next AddRow appends a
                ' new row instead of overwriting one. hdnMode is not touched.
                Case "ClearRow"
                    With rptItemSelection.Controls(rptItemSelection.Controls.Count - 1).Controls(0)
                        CType(.FindControl("txtGeneric"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("txtFootGenericCode"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("hidFootGeneric"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtMedicine"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("hidFootItem"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtFootItemCode"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtRoute"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("hidFootRoute"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtFootRouteCode"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtRemarks"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("txtDosage"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("txtUOM"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("hidFootSlno"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value = ""

                    End With
            End Select
            ' Rebinding recreates items from the template and drops earlier billed locks, so they
            ' are applied again after each command that reaches this point. This call passes an
            ' empty last argument, while LoadMedication passes ER.
            Dim dtBilled As DataTable = _objPrescriptionBLL.GetBilledStatus(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "")
            If dtBilled.Rows.Count > 0 Then
                For Each drBilledRow As DataRow In dtBilled.Rows
                    For Each itm As RepeaterItem In rptItemSelection.Items
                        If drBilledRow("IT_CODE") = CType(itm.FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value Then
                            ' Same lock rule as in LoadMedication: sale quantity above zero and
                            ' cancel quantity zero.
                            If drBilledRow("DRN_SALEQTY") > 0 And drBilledRow("DRN_CANCELQTY") = 0 Then
                                CType(itm.FindControl("lblBilled"), HtmlControls.HtmlGenericControl).Visible = True
                                CType(itm.FindControl("imgEdit"), Image).Visible = False
                                CType(itm.FindControl("imgDelete"), Image).Visible = False
                                CType(itm.FindControl("tdBilled"), HtmlControls.HtmlTableCell).Visible = True
                                CType(itm.FindControl("tdEdit"), HtmlControls.HtmlTableCell).Visible = False
                                CType(itm.FindControl("tdDelete"), HtmlControls.HtmlTableCell).Visible = False
                            End If
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            ' Any failure in a command is logged and shown as a generic add or remove error.
            ' Whatever was bound before the failure stays.
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to Add/Remove ER Medication.');", False)

        End Try
    End Sub

    ''' <summary>
    ''' Runs once per medication item and once for the footer. It hides removed rows, fills
    ''' administration user names, and shows or hides three administration columns in rows, footer
    ''' and header according to _flag.
    ''' </summary>
    Protected Sub rptItemSelection_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptItemSelection.ItemDataBound


        Dim _userProfBll As New UserProfileBLL
        Dim _dtUsers As New DataTable
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            ' Rows whose hidden Removed value is 1 stay in Items but are not rendered.
            If CType(e.Item.FindControl("hidRemoved"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value = 1 Then
                e.Item.Visible = False
            End If
            ' Any given time, checked-by or given-by on any row raises _flag. Once raised it stays
            ' 1 for the rest of the request.
            If CType(e.Item.FindControl("hidGivenTime"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                If _flag = 0 Then
                    _flag = 1
                End If
            End If
            If CType(e.Item.FindControl("hidCheckedBy"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                If _flag = 0 Then
                    _flag = 1
                End If
                ' Looks up the checked-by user by code. Single quotes in the code are doubled,
                ' which is how a quote is written inside a SQL string literal. The found UserName
                ' fills the cell, and no match leaves it empty.
                _dtUsers = _userProfBll.GetDatatable("A.US_CODE = '" & CType(e.Item.FindControl("hidCheckedBy"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value.Trim.Replace("'", "''") & "'")
                If _dtUsers.Rows.Count > 0 Then
                    CType(e.Item.FindControl("tdhideItems2"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = _dtUsers.Rows(0)("UserName").ToString
                Else
                    CType(e.Item.FindControl("tdhideItems2"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = ""
                End If
            Else
                CType(e.Item.FindControl("tdhideItems2"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = ""
            End If

            If CType(e.Item.FindControl("hidGivenby"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                If _flag = 0 Then
                    _flag = 1
                End If
                ' Same lookup for the given-by user, whose name goes into the lblGIvenby label.
                _dtUsers = _userProfBll.GetDatatable("A.US_CODE = '" & CType(e.Item.FindControl("hidGivenby"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value.Trim.Replace("'", "''") & "'")
                If _dtUsers.Rows.Count > 0 Then
                    CType(e.Item.FindControl("lblGIvenby"), Global.System.Web.UI.WebControls.Label).Text = _dtUsers.Rows(0)("UserName").ToString
                Else
                    CType(e.Item.FindControl("lblGIvenby"), Global.System.Web.UI.WebControls.Label).Text = ""
                End If
            Else
                CType(e.Item.FindControl("lblGIvenby"), Global.System.Web.UI.WebControls.Label).Text = ""
            End If

            ' Uses _flag as it stands when this row binds. For example, if row A has no
            ' administration data and row B has a given-by, A's cells are hidden at A's turn, and
            ' B's bind raises the flag.
            If _flag = 0 Then
                CType(e.Item.FindControl("tdhideItems"), HtmlControls.HtmlTableCell).Visible = False
                CType(e.Item.FindControl("tdhideItems1"), HtmlControls.HtmlTableCell).Visible = False
                CType(e.Item.FindControl("tdhideItems2"), HtmlControls.HtmlTableCell).Visible = False
            Else
                CType(e.Item.FindControl("tdhideItems"), HtmlControls.HtmlTableCell).Visible = True
                CType(e.Item.FindControl("tdhideItems1"), HtmlControls.HtmlTableCell).Visible = True
                CType(e.Item.FindControl("tdhideItems2"), HtmlControls.HtmlTableCell).Visible = True

            End If

        End If


        ' The footer binds after every row, so _flag here reflects all rows. The header item is
        ' reached as the repeater's first control.
        If e.Item.ItemType = ListItemType.Footer Then
            If _flag = 0 Then
                CType(e.Item.FindControl("tdhideItem"), HtmlControls.HtmlTableCell).Visible = False
                CType(e.Item.FindControl("tdhideItem1"), HtmlControls.HtmlTableCell).Visible = False
                CType(e.Item.FindControl("tdhideItem2"), HtmlControls.HtmlTableCell).Visible = False

                CType(rptItemSelection.Controls(0).Controls(0).FindControl("thhideHeader"), HtmlControls.HtmlTableCell).Visible = False
                CType(rptItemSelection.Controls(0).Controls(0).FindControl("thhideHeader1"), HtmlControls.HtmlTableCell).Visible = False
                CType(rptItemSelection.Controls(0).Controls(0).FindControl("thhideHeader2"), HtmlControls.HtmlTableCell).Visible = False
            Else
                CType(e.Item.FindControl("tdhideItem"), HtmlControls.HtmlTableCell).Visible = True
                CType(e.Item.FindControl("tdhideItem1"), HtmlControls.HtmlTableCell).Visible = True
                CType(e.Item.FindControl("tdhideItem2"), HtmlControls.HtmlTableCell).Visible = True

                CType(rptItemSelection.Controls(0).Controls(0).FindControl("thhideHeader"), HtmlControls.HtmlTableCell).Visible = True
                CType(rptItemSelection.Controls(0).Controls(0).FindControl("thhideHeader1"), HtmlControls.HtmlTableCell).Visible = True
                CType(rptItemSelection.Controls(0).Controls(0).FindControl("thhideHeader2"), HtmlControls.HtmlTableCell).Visible = True
                ' Re-shows the administration cells on every item, undoing hides made on rows that
                ' bound before the flag was raised. In the A and B example, A's cells become
                ' visible here.
                For Each itm As RepeaterItem In rptItemSelection.Items
                    CType(itm.FindControl("tdhideItems"), HtmlControls.HtmlTableCell).Visible = True
                    CType(itm.FindControl("tdhideItems1"), HtmlControls.HtmlTableCell).Visible = True
                    CType(itm.FindControl("tdhideItems2"), HtmlControls.HtmlTableCell).Visible = True
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Infusion counterpart of rptItemSelection_ItemCommand. AddRow and DeleteRow rebuild the table
    ''' from posted hidden fields and rebind, EditRow and ClearRow change only the footer, and rows
    ''' are matched by ItemSlno instead of Slno. There is no billing step. DrawPicker is registered
    ''' again only when the command finishes without an early exit or exception.
    ''' </summary>
    Protected Sub rptInsusion_ItemCommand(source As Object, e As RepeaterCommandEventArgs) Handles rptInsusion.ItemCommand
        Try


            Dim objDt As New DataTable
            Dim objDr As DataRow
            Dim count As Integer = 0
            Dim itemSlno As Integer = 0

            Dim objPrescBLL As New PrescriptionBLL

            Dim infDate As DateTime
            Dim infTime As DateTime

            objDt.Columns.Add("SLNO")
            objDt.Columns.Add("InfTime")

            objDt.Columns.Add("FluidName")
            objDt.Columns.Add("FluidCode")
            objDt.Columns.Add("Additives")
            objDt.Columns.Add("Qty")
            objDt.Columns.Add("OrderedDR")
            objDt.Columns.Add("OrderedDRName")
            objDt.Columns.Add("ItemSlno")
            objDt.Columns.Add("VSC_SLNO")
            objDt.Columns.Add("StartTime")
            objDt.Columns.Add("EndTime")
            objDt.Columns.Add("Remarks")
            objDt.Columns.Add("Saved")
            objDt.Columns.Add("Removed")
            objDt.Columns.Add("UserCode")
            objDt.Columns.Add("UserName")
            objDt.Columns.Add("CheckedBy")
            objDt.Columns.Add("GivenBy")
            objDt.Columns.Add("OrderDate")
            objDt.Columns.Add("OrderTime")
            objDt.Columns.Add("Rate")
            Select Case e.CommandName
                Case "AddRow"

                    With rptInsusion.Controls(rptInsusion.Controls.Count - 1).Controls(0)
                        ' A blank order time gets the current 12-hour clock time, as in the
                        ' medication grid.
                        If CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value = "" Then
                            CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value = DateTime.Now.ToString("hh:mm tt")
                        End If
                        ' Required in order: fluid type code, infusion time, then additives. The
                        ' first blank one stops the add with a warning and scrolls to the infusion
                        ' grid.
                        If CType(.FindControl("hidFootFluidTypeCode"), HtmlControls.HtmlInputHidden).Value = "" Then
                            RunScript("ShowError('Warning','Fluid Type cannot be blank');")
                            CType(.FindControl("txtFluidType"), HtmlControls.HtmlInputText).Focus()

                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptInsusion, 1);", True)
                            Exit Sub
                        End If
                        If CType(.FindControl("txtInfTime"), HtmlControls.HtmlInputText).Value = "" Then
                            RunScript("ShowError('Warning','Infusion Time cannot be blank');")
                            CType(.FindControl("txtInfTime"), HtmlControls.HtmlInputText).Focus()

                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptInsusion, 1);", True)
                            Exit Sub
                        End If
                        If CType(.FindControl("txtAdditives"), HtmlControls.HtmlInputText).Value = "" Then

                            RunScript("ShowError('Warning','Additives cannot be blank');")
                            CType(.FindControl("txtAdditives"), HtmlControls.HtmlInputText).Focus()
                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptInsusion, 1);", True)
                            Exit Sub
                        End If

                    End With
                    With rptInsusion
                        objDt.Clear()

                        ' Slno is renumbered 1..n, and itemSlno ends as the last item's ItemSlno.
                        ' A new row gets that value plus one.
                        For i As Integer = 0 To rptInsusion.Items.Count - 1
                            objDr = objDt.NewRow
                            count = count + 1
                            objDr("SlNo") = count
                            itemSlno = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                            objDr("ItemSlno") = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                            objDr("InfTime") = CType(.Items(i).FindControl("hidInfTime"), HtmlControls.HtmlInputHidden).Value
                            objDr("FluidName") = CType(.Items(i).FindControl("hidFluidName"), HtmlControls.HtmlInputHidden).Value
                            objDr("FluidCode") = CType(.Items(i).FindControl("hidFluidCode"), HtmlControls.HtmlInputHidden).Value
                            objDr("Additives") = CType(.Items(i).FindControl("hidAdditives"), HtmlControls.HtmlInputHidden).Value
                            objDr("Qty") = CType(.Items(i).FindControl("hidQty"), HtmlControls.HtmlInputHidden).Value
                            objDr("OrderedDR") = CType(.Items(i).FindControl("hidOrderedDR"), HtmlControls.HtmlInputHidden).Value
                            objDr("OrderedDRName") = CType(.Items(i).FindControl("hidOrderedDRName"), HtmlControls.HtmlInputHidden).Value
                            objDr("Remarks") = CType(.Items(i).FindControl("hidRemarks"), HtmlControls.HtmlInputHidden).Value
                            ' Existing rows take UserCode and UserName from their ordering doctor
                            ' fields, not from the session.
                            objDr("UserCode") = CType(.Items(i).FindControl("hidOrderedDR"), HtmlControls.HtmlInputHidden).Value
                            objDr("UserName") = CType(.Items(i).FindControl("hidOrderedDRName"), HtmlControls.HtmlInputHidden).Value

                            objDr("GivenBy") = CType(.Items(i).FindControl("hidGivenby"), HtmlControls.HtmlInputHidden).Value
                            ' Empty given-by, start time, end time and checked-by values become
                            ' DBNull in the rebuilt table.
                            If objDr("GivenBy") = "" Then
                                objDr("GivenBy") = System.DBNull.Value
                            End If
                            objDr("StartTime") = CType(.Items(i).FindControl("hidStartTime"), HtmlControls.HtmlInputHidden).Value
                            If objDr("StartTime") = "" Then
                                objDr("StartTime") = System.DBNull.Value
                            End If
                            objDr("EndTime") = CType(.Items(i).FindControl("hidEndTime"), HtmlControls.HtmlInputHidden).Value
                            If objDr("EndTime") = "" Then
                                objDr("EndTime") = System.DBNull.Value
                            End If
                            objDr("CheckedBy") = CType(.Items(i).FindControl("hidChkBy"), HtmlControls.HtmlInputHidden).Value
                            If objDr("CheckedBy") = "" Then
                                objDr("CheckedBy") = System.DBNull.Value
                            End If
                            objDr("OrderDate") = CType(.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value
                            objDr("OrderTime") = CType(.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value
                            objDr("Rate") = CType(.Items(i).FindControl("hidRate"), HtmlControls.HtmlInputHidden).Value
                            objDr("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value
                            objDr("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value


                            objDt.Rows.Add(objDr)
                        Next
                    End With
                    With rptInsusion.Controls(rptInsusion.Controls.Count - 1).Controls(0)

                        ' Overwrites in place only when edit mode is E and hidFootItemSlno matches
                        ' a row's ItemSlno. That mode is cleared before the fields are filled in.
                        If Not objDt.Select("ItemSlno='" & CType(.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value & "'").Count = 0 And hdnInfEdit.Value = "E" Then
                            hdnInfEdit.Value = ""
                            objDr = objDt.Select("ItemSlno='" & CType(.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value & "'").FirstOrDefault
                        Else
                            ' A new infusion starts unsaved, not removed, with the next Slno and
                            ' ItemSlno and no given-by.
                            objDr = objDt.NewRow

                            count = count + 1
                            objDr("SlNo") = count

                            objDr("Saved") = 0
                            objDr("Removed") = 0
                            objDr("ItemSlno") = itemSlno + 1
                            objDr("GivenBy") = System.DBNull.Value
                        End If
                        ' The fluid name comes from a hidden footer field. It is blanked below
                        ' when the fluid code is empty.
                        objDr("FluidName") = CType(.FindControl("txtFootFluidType"), HtmlControls.HtmlInputHidden).Value
                        objDr("FluidCode") = CType(.FindControl("hidFootFluidTypeCode"), HtmlControls.HtmlInputHidden).Value

                        objDr("Additives") = CType(.FindControl("txtAdditives"), HtmlControls.HtmlInputText).Value
                        objDr("InfTime") = CType(.FindControl("txtInfTime"), HtmlControls.HtmlInputText).Value
                        ' The ordering doctor is always the query-string DoCode. The displayed
                        ' name is the footer label, which footer binding fills from docName and
                        ' EditRow fills from the row. The user comes from the session.
                        objDr("OrderedDR") = Request("DoCode")
                        objDr("OrderedDRName") = CType(.FindControl("txtDoctor"), Label).Text
                        objDr("Remarks") = ""
                        objDr("UserCode") = Session("usercode")
                        objDr("UserName") = Session("username")
                        objDr("FluidCode") = CType(.FindControl("hidFootFluidTypeCode"), HtmlControls.HtmlInputHidden).Value
                        If objDr("FluidCode").ToString = String.Empty Then
                            objDr("FluidName") = String.Empty
                        End If
                        ' The order date must parse with the day-first pattern and the order time
                        ' with HH:mm. Either failure stops the add with a warning and nothing is
                        ' rebound.
                        If _genFun.ConvertToDate(CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Value, infDate, "dd/MM/yyyy") = True Then
                            objDr("OrderDate") = CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Value
                        Else
                            RunScript("ShowError('Warning','Invalid OrderDate');")
                            CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Focus()

                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptInsusion, 1);", True)

                            Exit Sub
                        End If
                        If _genFun.ConvertToTime(CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value, infTime, "HH:mm") = True Then
                            objDr("OrderTime") = CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value
                        Else
                            RunScript("ShowError('Warning','Invalid Time');")
                            CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Focus()

                            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), "ScrollToBDiv", "setTimeout(scrollToDivrptInsusion, 1);", True)


                            Exit Sub
                        End If
                        ' The rate is taken from the footer's hidden hidRate field.
                        objDr("Rate") = CType(.FindControl("hidRate"), HtmlControls.HtmlInputHidden).Value

                        ' Appends only a new row. A row edited in place is already in the table.
                        If objDt.Select("ItemSlno='" & CType(.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value & "'").Count = 0 And Not hdnInfEdit.Value = "E" Then
                            objDt.Rows.Add(objDr)
                        End If

                    End With


                    objDt.AcceptChanges()
                    rptInsusion.DataSource = objDt
                    rptInsusion.DataBind()
                    ' After rebinding, focus goes to the order-date input of the new footer.
                    rptInsusion.Controls(rptInsusion.Controls.Count - 1).Controls(0).FindControl("txtMedDate").Focus()
                ' Copies the chosen infusion into the footer and sets edit mode. There is no
                ' rebind.
                Case "EditRow"
                    hdnInfEdit.Value = "E"
                    With rptInsusion
                        objDt.Clear()
                        For i As Integer = 0 To rptInsusion.Items.Count - 1

                            ' The row is found by ItemSlno text compared with CommandArgument.
                            If e.CommandArgument = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value Then

                                With rptInsusion.Controls(rptInsusion.Controls.Count - 1).Controls(0)

                                    ' objDt has just been cleared, so this filter finds no rows
                                    ' and the copy always runs.
                                    If objDt.Select("FluidCode='" & CType(.FindControl("hidFootFluidTypeCode"), HtmlControls.HtmlInputHidden).Value & "'").Count = 0 Then
                                        CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Value = CType(rptInsusion.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value = CType(rptInsusion.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtFluidType"), HtmlControls.HtmlInputText).Value = CType(rptInsusion.Items(i).FindControl("hidFluidName"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("hidFootFluidTypeCode"), HtmlControls.HtmlInputHidden).Value = CType(rptInsusion.Items(i).FindControl("hidFluidCode"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtFootFluidType"), HtmlControls.HtmlInputHidden).Value = CType(rptInsusion.Items(i).FindControl("hidFluidName"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtInfTime"), HtmlControls.HtmlInputText).Value = CType(rptInsusion.Items(i).FindControl("hidInfTime"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtAdditives"), HtmlControls.HtmlInputText).Value = CType(rptInsusion.Items(i).FindControl("hidAdditives"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtDoctor"), Label).Text = CType(rptInsusion.Items(i).FindControl("hidOrderedDRName"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("hidFooterDrCode"), HtmlControls.HtmlInputHidden).Value = CType(rptInsusion.Items(i).FindControl("hidOrderedDR"), HtmlControls.HtmlInputHidden).Value
                                        ' hidFootItemSlno is the key AddRow uses to find the row
                                        ' to overwrite.
                                        CType(.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value = CType(rptInsusion.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("hidRate"), HtmlControls.HtmlInputHidden).Value = CType(rptInsusion.Items(i).FindControl("hidRate"), HtmlControls.HtmlInputHidden).Value
                                        CType(.FindControl("txtRate"), HtmlControls.HtmlInputText).Value = CType(rptInsusion.Items(i).FindControl("hidRate"), HtmlControls.HtmlInputHidden).Value

                                    End If
                                End With
                            End If
                        Next
                    End With
                    RunScript("$('#contents_container').animate({ scrollTop: $('#contents_container')[0].scrollHeight}, 1000);")
                ' Same keep rule as medications, keyed by ItemSlno: an unsaved target is dropped,
                ' a saved one is kept with Removed 1.
                Case "DeleteRow"
                    With rptInsusion
                        objDt.Clear()
                        For i As Integer = 0 To rptInsusion.Items.Count - 1
                            If e.CommandArgument <> Val(CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value) Or Val(CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value) = 1 Then
                                objDr = objDt.NewRow

                                count = count + 1
                                ' Unlike the medication delete, Slno is renumbered here, so
                                ' surviving rows read 1..n straight away.
                                objDr("SlNo") = count
                                objDr("OrderDate") = CType(.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value
                                objDr("OrderTime") = CType(.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value

                                objDr("OrderedDR") = CType(.Items(i).FindControl("hidOrderedDR"), HtmlControls.HtmlInputHidden).Value
                                objDr("OrderedDRName") = CType(.Items(i).FindControl("hidOrderedDRName"), HtmlControls.HtmlInputHidden).Value
                                objDr("FluidName") = CType(.Items(i).FindControl("hidFluidName"), HtmlControls.HtmlInputHidden).Value
                                objDr("FluidCode") = CType(.Items(i).FindControl("hidFluidCode"), HtmlControls.HtmlInputHidden).Value

                                objDr("FluidName") = CType(.Items(i).FindControl("hidFluidName"), HtmlControls.HtmlInputHidden).Value
                                objDr("InfTime") = CType(.Items(i).FindControl("hidInfTime"), HtmlControls.HtmlInputHidden).Value
                                objDr("Additives") = CType(.Items(i).FindControl("hidAdditives"), HtmlControls.HtmlInputHidden).Value
                                objDr("Remarks") = CType(.Items(i).FindControl("hidRemarks"), HtmlControls.HtmlInputHidden).Value
                                objDr("ItemSlno") = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value

                                objDr("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value
                                If e.CommandArgument = Val(CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value) And Val(CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value) = 1 Then
                                    objDr("Removed") = 1
                                Else
                                    objDr("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value
                                End If
                                objDr("ItemSlno") = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value

                                objDr("GivenBy") = CType(.Items(i).FindControl("hidGivenby"), HtmlControls.HtmlInputHidden).Value
                                If objDr("GivenBy") = "" Then
                                    objDr("GivenBy") = System.DBNull.Value
                                End If
                                objDr("StartTime") = CType(.Items(i).FindControl("hidStartTime"), HtmlControls.HtmlInputHidden).Value
                                If objDr("StartTime") = "" Then
                                    objDr("StartTime") = System.DBNull.Value
                                End If
                                objDr("EndTime") = CType(.Items(i).FindControl("hidEndTime"), HtmlControls.HtmlInputHidden).Value
                                If objDr("EndTime") = "" Then
                                    objDr("EndTime") = System.DBNull.Value
                                End If
                                objDr("CheckedBy") = CType(.Items(i).FindControl("hidchkBy"), HtmlControls.HtmlInputHidden).Value
                                If objDr("CheckedBy") = "" Then
                                    objDr("CheckedBy") = System.DBNull.Value
                                End If
                                objDr("OrderDate") = CType(.Items(i).FindControl("hidOrderDate"), HtmlControls.HtmlInputHidden).Value
                                objDr("OrderTime") = CType(.Items(i).FindControl("hidOrderTime"), HtmlControls.HtmlInputHidden).Value
                                objDr("Rate") = CType(.Items(i).FindControl("hidRate"), HtmlControls.HtmlInputHidden).Value
                                objDt.Rows.Add(objDr)
                            End If
                        Next
                    End With
                    objDt.AcceptChanges()
                    rptInsusion.DataSource = objDt
                    rptInsusion.DataBind()
                ' Blanks the footer, including hidFootItemSlno, so the next AddRow appends a new
                ' infusion. hdnInfEdit is not touched.
                Case "ClearRow"

                    With rptInsusion.Controls(rptInsusion.Controls.Count - 1).Controls(0)
                        CType(.FindControl("txtMedDate"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("txtMedTIme"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("txtFluidType"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("hidFootFluidTypeCode"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtFootFluidType"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtInfTime"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("txtAdditives"), HtmlControls.HtmlInputText).Value = ""
                        CType(.FindControl("txtDoctor"), Label).Text = ""
                        CType(.FindControl("hidFooterDrCode"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("hidRate"), HtmlControls.HtmlInputHidden).Value = ""
                        CType(.FindControl("txtRate"), HtmlControls.HtmlInputText).Value = ""
                    End With
            End Select


            ' Reached only when the command ran to the end. Validation exits inside the Try skip
            ' this DrawPicker registration.
            RunScript("DrawPicker();")

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to Load ER Infusion Details.');", False)
        End Try
    End Sub



    ''' <summary>
    ''' Runs per infusion item and for the footer. It hides removed rows, fills checked-by and
    ''' given-by names, and uses _INFflag to decide whether the start, end, given-by and checked-by
    ''' columns show and how wide the remaining footer columns are.
    ''' </summary>
    Protected Sub rptInsusion_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptInsusion.ItemDataBound
        Try
            Dim _userProfBll As New UserProfileBLL
            Dim _dtUsers As New DataTable
            If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
                ' Rows whose hidden Removed value is 1 are kept in Items but not rendered.
                If CType(e.Item.FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value = 1 Then
                    e.Item.Visible = False
                End If
                ' Any given-by, start time, end time or checked-by raises _INFflag. It stays
                ' raised for the rest of the request.
                If CType(e.Item.FindControl("hidGivenby"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                    If _INFflag = 0 Then
                        _INFflag = 1
                    End If
                End If
                If CType(e.Item.FindControl("hidStartTime"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                    If _INFflag = 0 Then
                        _INFflag = 1
                    End If
                End If
                If CType(e.Item.FindControl("hidEndTime"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                    If _INFflag = 0 Then
                        _INFflag = 1
                    End If
                End If
                If CType(e.Item.FindControl("hidChkBy"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                    If _INFflag = 0 Then
                        _INFflag = 1
                    End If
                End If


                ' These checks also raise _flag, the medication grid's latch. Every handler that
                ' binds both grids binds medications first, so this does not change the medication
                ' columns.
                If CType(e.Item.FindControl("hidChkBy"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                    If _flag = 0 Then
                        _flag = 1
                    End If
                    ' Looks up the checked-by user by code, with single quotes doubled inside the
                    ' filter literal. No match leaves the cell empty.
                    _dtUsers = _userProfBll.GetDatatable("A.US_CODE = '" & CType(e.Item.FindControl("hidChkBy"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value.Trim.Replace("'", "''") & "'")
                    If _dtUsers.Rows.Count > 0 Then
                        CType(e.Item.FindControl("tdChkdByItem"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = _dtUsers.Rows(0)("UserName").ToString
                    Else
                        CType(e.Item.FindControl("tdChkdByItem"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = ""
                    End If
                Else
                    CType(e.Item.FindControl("tdChkdByItem"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = ""
                End If
                If CType(e.Item.FindControl("hidGivenby"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value <> "" Then
                    If _flag = 0 Then
                        _flag = 1
                    End If
                    _dtUsers = _userProfBll.GetDatatable("A.US_CODE = '" & CType(e.Item.FindControl("hidGivenby"), Global.System.Web.UI.HtmlControls.HtmlInputHidden).Value.Trim.Replace("'", "''") & "'")
                    If _dtUsers.Rows.Count > 0 Then
                        CType(e.Item.FindControl("tdGvnByItem"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = _dtUsers.Rows(0)("UserName").ToString
                    Else
                        CType(e.Item.FindControl("tdGvnByItem"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = ""
                    End If
                Else
                    CType(e.Item.FindControl("tdGvnByItem"), Global.System.Web.UI.HtmlControls.HtmlTableCell).InnerHtml = ""
                End If

                ' There is no else branch. Cells hidden while the latch was still 0 stay hidden
                ' unless the footer pass re-shows them.
                If _INFflag = 0 Then
                    CType(e.Item.FindControl("tdStartTimeItem"), HtmlControls.HtmlTableCell).Visible = False
                    CType(e.Item.FindControl("tdEndTimeItem"), HtmlControls.HtmlTableCell).Visible = False
                    CType(e.Item.FindControl("tdGvnByItem"), HtmlControls.HtmlTableCell).Visible = False
                    CType(e.Item.FindControl("tdChkdByItem"), HtmlControls.HtmlTableCell).Visible = False
                End If

            End If
            ' The footer binds last, so _INFflag here covers every row. The doctor label gets
            ' docName in both branches.
            If e.Item.ItemType = ListItemType.Footer Then
                If _INFflag = 0 Then
                    CType(e.Item.FindControl("tdStartTimeFtr"), HtmlControls.HtmlTableCell).Visible = False
                    CType(e.Item.FindControl("tdEndTimeFtr"), HtmlControls.HtmlTableCell).Visible = False
                    CType(e.Item.FindControl("tdGvnByFtr"), HtmlControls.HtmlTableCell).Visible = False
                    CType(e.Item.FindControl("tdChkdByFtr"), HtmlControls.HtmlTableCell).Visible = False
                    CType(e.Item.FindControl("txtDoctor"), Label).Text = docName
                    ' With the four administration columns hidden, fluid type, additives and
                    ' doctor widen to 25%, 30% and 19%. When the columns show, they narrow to 15%,
                    ' 25% and 10%.
                    CType(e.Item.FindControl("tdFluidTypeFtr"), HtmlControls.HtmlTableCell).Style.Add("Width", "25%")
                    CType(e.Item.FindControl("tdAdditivesFtr"), HtmlControls.HtmlTableCell).Style.Add("Width", "30%")
                    CType(e.Item.FindControl("tdDoctorFtr"), HtmlControls.HtmlTableCell).Style.Add("Width", "19%")
                    CType(rptInsusion.Controls(0).Controls(0).FindControl("tdStartTimeHdr"), HtmlControls.HtmlTableCell).Visible = False
                    CType(rptInsusion.Controls(0).Controls(0).FindControl("tdEndTimeHdr"), HtmlControls.HtmlTableCell).Visible = False
                    CType(rptInsusion.Controls(0).Controls(0).FindControl("tdGvnByHdr"), HtmlControls.HtmlTableCell).Visible = False
                    CType(rptInsusion.Controls(0).Controls(0).FindControl("tdChkdByHdr"), HtmlControls.HtmlTableCell).Visible = False
                Else
                    CType(e.Item.FindControl("tdStartTimeFtr"), HtmlControls.HtmlTableCell).Visible = True
                    CType(e.Item.FindControl("tdEndTimeFtr"), HtmlControls.HtmlTableCell).Visible = True
                    CType(e.Item.FindControl("tdGvnByFtr"), HtmlControls.HtmlTableCell).Visible = True
                    CType(e.Item.FindControl("tdChkdByFtr"), HtmlControls.HtmlTableCell).Visible = True
                    CType(e.Item.FindControl("txtDoctor"), Label).Text = docName
                    CType(e.Item.FindControl("tdFluidTypeFtr"), HtmlControls.HtmlTableCell).Style.Add("Width", "15%")
                    CType(e.Item.FindControl("tdAdditivesFtr"), HtmlControls.HtmlTableCell).Style.Add("Width", "25%")
                    CType(e.Item.FindControl("tdDoctorFtr"), HtmlControls.HtmlTableCell).Style.Add("Width", "10%")
                    CType(rptInsusion.Controls(0).Controls(0).FindControl("tdStartTimeHdr"), HtmlControls.HtmlTableCell).Visible = True
                    CType(rptInsusion.Controls(0).Controls(0).FindControl("tdEndTimeHdr"), HtmlControls.HtmlTableCell).Visible = True
                    CType(rptInsusion.Controls(0).Controls(0).FindControl("tdGvnByHdr"), HtmlControls.HtmlTableCell).Visible = True
                    CType(rptInsusion.Controls(0).Controls(0).FindControl("tdChkdByHdr"), HtmlControls.HtmlTableCell).Visible = True
                    ' Re-shows the administration cells on every item, including rows that bound
                    ' before the latch was raised.
                    For Each itm As RepeaterItem In rptInsusion.Items
                        CType(itm.FindControl("tdStartTimeItem"), HtmlControls.HtmlTableCell).Visible = True
                        CType(itm.FindControl("tdEndTimeItem"), HtmlControls.HtmlTableCell).Visible = True
                        CType(itm.FindControl("tdGvnByItem"), HtmlControls.HtmlTableCell).Visible = True
                        CType(itm.FindControl("tdChkdByItem"), HtmlControls.HtmlTableCell).Visible = True
                    Next
                End If
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to Load ER Infusion Details.');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Saves only when no discharge summary exists. It checks the server again because the
    ''' Page_Load lock is client-side and first-load only. Either way both grids are then reloaded
    ''' from the database, so the page shows what was stored and any unsaved in-memory rows are
    ''' replaced.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        ' Uses the same query and arguments as the first-load check in Page_Load. Any returned row
        ' blocks the save.
        If _objCaredeskBLL.loadERDischargeSummary(Request("DoCode"), Request("Pt_No"), Request("VisitNo"), Session("HoCode")).Rows.Count = 0 Then
            FillAssesDTO()
        Else
            _genFun.RunScript(Me, "ShowError('Warning','Entry is not allowed as discharge summary is prepared.');", True)
        End If
        ' Reloading after the save replaces the posted rows with stored ones. This lets newly
        ' saved rows come back with the Saved flag and billing locks from the database.
        LoadMedication()
        LoadInfusionDetails()
        ' Scrolls the content container to its bottom after the reload.
        _genFun.RunScript(Me, "$('#contents_container').animate({ scrollTop: $('#contents_container')[0].scrollHeight}, 1000);", True)
    End Sub

End Class
