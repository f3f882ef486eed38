Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

Public Class RulesTests

    ''' <summary>
    ''' xUnit builds a new class instance for each test, so each test gets its own business-layer
    ''' object.
    ''' </summary>
    Private ReadOnly _prescription As New PrescriptionBLL

    ''' <summary>
    ''' Builds medication rows for one patient and doctor that differ only in item serial, dosage
    ''' and the Saved/Removed flags. These flags tell the save whether a row is new, an update, or
    ''' to be marked removed.
    ''' </summary>
    Private Shared Function Medication(ByVal itemSlno As Integer, ByVal dosage As Double, ByVal saved As Boolean, ByVal removed As Boolean) As ERMedicationDto
        Return New ERMedicationDto With {.Docode = "D001", .PatientNo = "P0001", .ItemSlno = itemSlno, .GenericCode = "PCM", .GenericName = "Paracetamol",
            .ItemCode = "IT01", .MedicineName = "Dolo 650", .Dosage = dosage, .UOM = "TAB", .Route = "Oral", .RouteCode = "PO", .Remarks = "",
            .OrderDate = #12/15/2026#, .OrderTime = "10:00", .OrderBy = "D001", .USCode = "U001", .Saved = saved, .Removed = removed}
    End Function

    <Fact>
    Public Sub SaveERMedicationInsertsUpdatesAndMarksRemoved()
        ' Each test works on a fresh visit, so rows saved by other tests cannot turn up in its
        ' results.
        Dim opn = OpnKey(NewVisit())
        Assert.True(_prescription.SaveERMedication(New List(Of ERMedicationDto) From {Medication(1, 1, False, False), Medication(2, 2, False, False)}, opn, #12/15/2026#))
        ' Both rows now carry Saved=True. Item 1 changes dosage from 1 to 4 and item 2 is flagged
        ' removed. The expected output shows item 2 is still loaded with Removed as 1 rather than
        ' deleted.
        Assert.True(_prescription.SaveERMedication(New List(Of ERMedicationDto) From {Medication(1, 4, True, False), Medication(2, 2, True, True)}, opn, #12/15/2026#))
        Dim dt = _prescription.LoadERMedications(opn)
        ' The load returns the UOM code TAB under its display name and the order date formatted
        ' day-first, so item 1 joins as serial 1, dosage 4, Tablet, not removed.
        Assert.Equal({"1:4:Tablet:0:15/12/2026", "2:2:Tablet:1:15/12/2026"},
                     dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r("ItemSlno"), r("Dosage"), r("UOM"), r("Removed"), r("OrderDate"))))
    End Sub

    <Fact>
    Public Sub SaveERInfusionInsertsUpdatesAndMarksRemoved()
        Dim opn = OpnKey(NewVisit())
        ' Mirrors the medication helper for infusions; on load, fluid code 1 and the ordering
        ' doctor's code come back as display names.
        Dim infusion = Function(slno As Integer, additives As String, saved As Boolean, removed As Boolean) New ERInfusionDto With {
            .DO_CODE = "D001", .PT_NO = "P0001", .SlNo = slno, .FluidCode = 1, .InfTime = "30 min", .Additives = additives, .OrderedDR = "D001",
            .UserCode = "U001", .OrderDate = #12/15/2026#, .OrderTime = "09:00", .Saved = saved, .Removed = removed}
        Assert.True(_prescription.SaveERInfusion(New List(Of ERInfusionDto) From {infusion(1, "KCl", False, False), infusion(2, "None", False, False)}, opn))
        ' Changes row 1's additives and flags row 2 removed, the same insert-then-update pattern
        ' as the medication test.
        Assert.True(_prescription.SaveERInfusion(New List(Of ERInfusionDto) From {infusion(1, "MgSO4", True, False), infusion(2, "None", True, True)}, opn))
        Dim dt = _prescription.LoadERInfusionMedications(opn)
        Assert.Equal({"1:MgSO4:Normal Saline 0.9%:Dr. Anil Kumar:0", "2:None:Normal Saline 0.9%:Dr. Anil Kumar:1"},
                     dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r("SLNO"), r("Additives"), r("FluidName"), r("OrderedDRName"), r("Removed"))))
    End Sub

    <Fact>
    Public Sub ValidatePrescribtionRefusesTheGenericThePatientIsAllergicTo()
        ' For the same patient, the generic the patient is allergic to is refused and another
        ' generic is accepted; the remaining arguments stay empty.
        Assert.False(_prescription.ValidatePrescribtion("P0001", "PEN", "IT05", "", "", "", "", False))
        Assert.True(_prescription.ValidatePrescribtion("P0001", "PCM", "IT01", "", "", "", "", False))
    End Sub

    <Fact>
    Public Sub ConvertToDateAndTimeTakeOnlyTheirFormats()
        Dim gen As New GenFunction, value As Date
        ' Parsing follows the format given: a day-first string succeeds, while 12/31 fails because
        ' 31 cannot be a month.
        Assert.True(gen.ConvertToDate("15/12/2026", value, "dd/MM/yyyy"))
        Assert.Equal(#12/15/2026#, value)
        Assert.False(gen.ConvertToDate("12/31/2026", value, "dd/MM/yyyy"))
        Assert.True(gen.ConvertToTime("21:05", value, "HH:mm"))
        Assert.Equal(New TimeSpan(21, 5, 0), value.TimeOfDay)
        ' A 12-hour string with an AM/PM marker is still accepted under HH:mm and gives the same
        ' time of day, 21:05.
        Assert.True(gen.ConvertToTime(New DateTime(2026, 12, 15, 21, 5, 0).ToString("hh:mm tt"), value, "HH:mm"))
        Assert.Equal(New TimeSpan(21, 5, 0), value.TimeOfDay)
        ' Hour 25 is out of range, so the parse fails.
        Assert.False(gen.ConvertToTime("25:00", value, "HH:mm"))
    End Sub

    <Fact>
    Public Sub GetOpConsultationGivesTheConsultationOrNone()
        Dim visitNo = NewVisit()
        Dim consult = New OpConsultBLL().GetOpConsultation(visitNo, "P0001", "D001", "N")
        Assert.Equal(OpnKey(visitNo), consult.OpnKey)
        Assert.Equal("Dr. Anil Kumar", consult.DoctorName)
        ' A visit created without a consultation still yields an object, with OpnKey 0 rather than
        ' Nothing.
        Assert.Equal(0, New OpConsultBLL().GetOpConsultation(NewVisit(withConsult:=False), "P0001", "D001", "N").OpnKey)
    End Sub

    <Fact>
    Public Sub GetBilledStatusFiltersBySaleTypeWhenGiven()
        Dim visitNo = NewVisit()
        ' Seeds two sales for one visit, patient and doctor that differ only in sale type and
        ' item, so the sale-type filter alone decides which rows return.
        Scalar("INSERT INTO PHARMACY_SALE (VSC_SLNO, PT_NO, DO_CODE, SALE_TYPE, IT_CODE, DRN_SALEQTY, DRN_CANCELQTY) VALUES " &
               "(@p0, 'P0001', 'D001', 'ER', 'IT01', 1, 0), (@p0, 'P0001', 'D001', 'OP', 'IT02', 1, 0)", visitNo)
        Assert.Equal({"IT01"}, _prescription.GetBilledStatus(visitNo, "P0001", "D001", "ER").Rows.Cast(Of DataRow).Select(Function(r) r("IT_CODE")))
        ' An empty sale type applies no filter, so both rows come back.
        Assert.Equal(2, _prescription.GetBilledStatus(visitNo, "P0001", "D001", "").Rows.Count)
    End Sub

End Class
