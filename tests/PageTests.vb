''' <summary>
''' Checks the page as a whole: what it loads on open, how it reacts to a missing consultation or a
''' prepared discharge summary, and what Save and the refresh button store and show. Tests seed rows
''' directly with Db.Scalar and drive the page through PageClient. Where storage matters, they read
''' ER_MEDICATION and ER_INFUSION back by the visit's OpnKey.
''' </summary>
Public Class PageTests

    <Fact>
    Public Sub OpenListsTheSavedRowsWithThePharmacyAndTheNurses()
        Dim visitNo = NewVisit()
        SavedMedication(visitNo, 1, "IT01", "Paracetamol", givenBy:="N001")
        ' Row 2 is stored as removed, so only row 1 shows. SavedMedication puts N001 in both
        ' GIVEN_BY and CHECKED_BY, hence the nurse's name appears twice.
        SavedMedication(visitNo, 2, "IT02", "Ibuprofen", removed:=1)
        Scalar("INSERT INTO ER_INFUSION (OPN_KEY, SLNO, FLUID_CODE, INF_TIME, ADDITIVES, ORDERED_DR, ORDER_DATE, ORDER_TIME) " &
               "VALUES (@p0, 1, 2, '1 hr', 'KCl', 'D001', '2026-12-15', '08:00')", OpnKey(visitNo))
        Dim page As New PageClient(visitNo)
        Assert.Equal("ERPH1", page.Value("hidPharmacyCode"))
        Dim row = Assert.Single(page.Rows("rptItemSelection"))
        Assert.Equal({"1", "15/12/2026", "Paracetamol"}, row.Take(3))
        Assert.Equal(2, row.Count(Function(cell) cell = "Nurse Mary"))
        ' Cells 3, 6 and 7 are the fluid name, additives and ordering doctor; FLUID_CODE 2 is
        ' expected to show as Ringer Lactate.
        Assert.Equal({"Ringer Lactate", "KCl", "Dr. Anil Kumar"}, Assert.Single(page.Rows("rptInsusion")).Where(Function(c, i) {3, 6, 7}.Contains(i)))
        Assert.Equal("N", page.Value("hidDischargePrepared"))
    End Sub

    <Fact>
    Public Sub OpenWithoutAConsultationAsksForIt()
        Dim page As New PageClient(NewVisit(withConsult:=False))
        ' The warning is expected twice in the markup, and hidOpnKey carries the 0 that marks no
        ' consultation.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(page.Html, "Need to give Complaints or Diagnosis before ER Medicines Entry").Count)
        Assert.Equal("0", page.Value("hidOpnKey"))
    End Sub

    <Fact>
    Public Sub OpenWritesTheQueryValuesEncoded()
        ' The apostrophes in DoCode and VisitDate must not come back raw, so the page must write
        ' the query values encoded.
        Dim html = New HttpClient().GetStringAsync("http://127.0.0.1:8080/EMR/ERDoctorsNotes.aspx?DoCode=D'001&pt_no=P0001&VisitNo=1&VisitDate=15'12'2026").Result
        Assert.DoesNotContain("D'001", html)
        Assert.DoesNotContain("15'12'2026", html)
    End Sub

    <Fact>
    Public Sub OpenWithTheDischargeSummaryPreparedLocksEntry()
        Dim visitNo = NewVisit()
        Scalar("INSERT INTO ER_DISCHARGE_SUMMARY (DO_CODE, PT_NO, VSC_SLNO, HO_CODE) VALUES ('D001', 'P0001', @p0, 'H01')", visitNo)
        Dim page As New PageClient(visitNo)
        Assert.Equal("Y", page.Value("hidDischargePrepared"))
        Assert.Contains("ShowError('Warning','Entry is not allowed as discharge summary is prepared.')", page.Html)
        ' With the summary prepared, an add followed by Save must store nothing and show no
        ' success.
        page.Post(page.Footer("rptItemSelection", "imgAdd"), MedicationTests.Paracetamol).Post("btSave")
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM ER_MEDICATION WHERE OPN_KEY = @p0", OpnKey(visitNo)))
        Assert.DoesNotContain("ShowSuccess()", page.Html)
    End Sub

    <Fact>
    Public Sub SaveStoresNewEditedAndDeletedRowsOnce()
        Dim visitNo = NewVisit()
        SavedMedication(visitNo, 1, "IT01", "Paracetamol")
        SavedMedication(visitNo, 2, "IT02", "Ibuprofen")
        Dim page As New PageClient(visitNo)
        page.Post("rptItemSelection$ctl01$imgEdit")
        ' Editing ctl01 and posting dosage 3 updates row 1, and deleting ctl02 marks row 2
        ' removed. The new row takes serial 3 from MAX + 1, and the apostrophe in its remark must
        ' reach the database intact.
        page.Post(page.Footer("rptItemSelection", "imgAdd"), "txtDosage=3")
        page.Post("rptItemSelection$ctl02$imgDelete")
        page.Post(page.Footer("rptItemSelection", "imgAdd"), "txtGeneric=Cetirizine", "txtFootGenericCode=CTZ", "txtMedicine=Alerid", "txtFootItemCode=IT03",
                  "txtDosage=1", "txtUOM=Tablet", "hidFootUOMCode=TAB", "txtRoute=Oral", "txtFootRouteCode=PO", "txtMedTIme=11:00", "txtRemarks=pt's own")
        page.Post(page.Footer("rptInsusion", "imgAdd"), InfusionTests.Saline)
        ' Saving twice checks that rows stored by the first save are not inserted again by the
        ' second.
        page.Post("btSave").Post("btSave")
        Dim opn = OpnKey(visitNo)
        ' US_CODE and USER_CODE are expected to be U001, the signed-in user. VISIT_DATE comes from
        ' the page's VisitDate.
        Assert.Equal("1:3:0|2:1:1|3:1:0:IT03:U001:2026-12-15:pt's own", Scalar("SELECT GROUP_CONCAT(CONCAT_WS(':', ITEM_SLNO, DOSAGE, REMOVED, " &
            "IF(ITEM_SLNO = 3, CONCAT_WS(':', ITEM_CODE, US_CODE, VISIT_DATE, REMARKS), NULL)) ORDER BY ITEM_SLNO SEPARATOR '|') FROM ER_MEDICATION WHERE OPN_KEY = @p0", opn))
        Assert.Equal("1:1:KCl:U001", Scalar("SELECT GROUP_CONCAT(CONCAT_WS(':', SLNO, FLUID_CODE, ADDITIVES, USER_CODE)) FROM ER_INFUSION WHERE OPN_KEY = @p0", opn))
        Assert.Equal({"Paracetamol", "Cetirizine"}, page.Rows("rptItemSelection").Select(Function(r) r(2)))
        Assert.Contains("ShowSuccess()", page.Html)
    End Sub

    <Fact>
    Public Sub SaveShowsTheFailureWhenTheMedicationsAreNotStored()
        Dim page As New PageClient(NewVisit())
        ' A 501-character remark is expected to make the medication insert fail. SaveERMedication
        ' then returns False, and the page shows its error instead of success.
        page.Post(page.Footer("rptItemSelection", "imgAdd"), MedicationTests.Paracetamol.Concat({"txtRemarks=" & New String("x"c, 501)}).ToArray())
        page.Post(page.Footer("rptInsusion", "imgAdd"), InfusionTests.Saline).Post("btSave")
        Assert.Contains("ShowError('Error','ERDoctorsNOtes.aspx, Failed to save Data')", page.Html)
        Assert.DoesNotContain("ShowSuccess()", page.Html)
    End Sub

    <Fact>
    Public Sub RefreshReloadsBothListsFromTheDatabase()
        Dim visitNo = NewVisit()
        SavedMedication(visitNo, 1, "IT01", "Paracetamol")
        Dim page As New PageClient(visitNo)
        page.Post(page.Footer("rptInsusion", "imgAdd"), InfusionTests.Saline)
        SavedMedication(visitNo, 2, "IT02", "Ibuprofen")
        ' btnMedicationData is posted as __EVENTTARGET. The reload picks up the row inserted after
        ' the page opened and drops the unsaved infusion.
        page.Post("btnMedicationData")
        Assert.Equal({"Paracetamol", "Ibuprofen"}, page.Rows("rptItemSelection").Select(Function(r) r(2)))
        Assert.Empty(page.Rows("rptInsusion"))
    End Sub

End Class
