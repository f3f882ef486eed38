''' <summary>
''' Drives the medication repeater of the running page the same way as the infusion tests: a fresh
''' visit per test, footer fields posted with a footer button, then the rendered rows checked.
''' Paracetamol is a complete, valid footer, and fields appended after it override it. Seeded rows
''' come from Db.SavedMedication and from PHARMACY_SALE inserts, and ctlNN in a button name counts
''' data rows from ctl01.
''' </summary>
Public Class MedicationTests

    Public Shared ReadOnly Paracetamol As String() = {"txtGeneric=Paracetamol", "txtFootGenericCode=PCM", "txtMedicine=Dolo 650", "txtFootItemCode=IT01",
        "txtDosage=1", "txtUOM=Tablet", "hidFootUOMCode=TAB", "txtRoute=Oral", "txtFootRouteCode=PO", "txtMedTIme=10:30"}

    Private Shared Function Add(ByVal page As PageClient, ByVal ParamArray fields() As String) As PageClient
        Return page.Post(page.Footer("rptItemSelection", "imgAdd"), fields)
    End Function

    <Fact>
    Public Sub AddShowsANewRow()
        Dim page = Add(New PageClient(NewVisit()), Paracetamol)
        Dim row = Assert.Single(page.Rows("rptItemSelection"))
        ' Cell 0 is the serial, 4 the order time as typed, 5 the dosage, 6 the UOM name and 7 the
        ' route.
        Assert.Equal({"1", "15/12/2026", "Paracetamol", "Dolo 650", "10:30", "1", "Tablet", "Oral"}, row.Take(8))
    End Sub

    <Fact>
    Public Sub AddChecksEachFieldTheAllergyAndFillsABlankTime()
        Dim page As New PageClient(NewVisit())
        ' Each blank code or invalid time must be rejected with its own warning and add nothing.
        ' All cases run on the same page, so the list must stay empty throughout.
        For Each check In {({"txtFootGenericCode="}, "Generic Name cannot be blank"), ({"txtFootItemCode="}, "Medicine Name cannot be blank"),
                           ({"txtDosage="}, "Dosage cannot be blank"), ({"hidFootUOMCode="}, "UOM cannot be blank"),
                           ({"txtFootRouteCode="}, "Route cannot be blank"), ({"txtMedTIme=25:99"}, "Invalid Time")}
            Add(page, Paracetamol.Concat(check.Item1).ToArray())
            Assert.Contains("ShowError('Warning','" & check.Item2 & "')", page.Html)
            Assert.Empty(page.Rows("rptItemSelection"))
        Next
        ' PEN is recorded as an allergy of P0001 in the test database, so ValidatePrescribtion
        ' returns False and the page shows an Error instead of a Warning.
        Add(page, Paracetamol.Concat({"txtGeneric=Penicillin", "txtFootGenericCode=PEN"}).ToArray())
        Assert.Contains("ShowError('Error','Generic Penicillin is Allergetic to this Patient')", page.Html)
        Assert.Empty(page.Rows("rptItemSelection"))
        ' A blank time is accepted and filled as hh:mm AM/PM. The regex checks the form only,
        ' since the value is the current time.
        Add(page, Paracetamol.Concat({"txtMedTIme="}).ToArray())
        Assert.Matches("^\d\d:\d\d [AP]M$", Assert.Single(page.Rows("rptItemSelection"))(4))
    End Sub

    <Fact>
    Public Sub EditChangesTheRowInPlace()
        ' The two rows differ in generic and item. Editing ctl02 loads Ibuprofen with dosage 1
        ' into the footer, and posting dosage 5 changes only that row and keeps the order.
        Dim page = Add(Add(New PageClient(NewVisit()), Paracetamol), Paracetamol.Concat({"txtGeneric=Ibuprofen", "txtFootGenericCode=IBU", "txtFootItemCode=IT02"}).ToArray())
        page.Post("rptItemSelection$ctl02$imgEdit")
        Assert.Equal("Ibuprofen", page.Value(page.Footer("rptItemSelection", "txtGeneric")))
        Assert.Equal("1", page.Value(page.Footer("rptItemSelection", "txtDosage")))
        Add(page, "txtDosage=5")
        Assert.Equal({"1", "5"}, page.Rows("rptItemSelection").Select(Function(r) r(5)))
        Assert.Equal({"Paracetamol", "Ibuprofen"}, page.Rows("rptItemSelection").Select(Function(r) r(2)))
    End Sub

    <Fact>
    Public Sub AddIsNotHeldBackByAnInfusionBeingEdited()
        Dim page As New PageClient(NewVisit())
        ' Putting an infusion into edit first checks that the two footers work independently.
        page.Post(page.Footer("rptInsusion", "imgAdd"), InfusionTests.Saline)
        page.Post("rptInsusion$ctl01$imgEdit")
        Assert.Equal("Paracetamol", Assert.Single(Add(page, Paracetamol).Rows("rptItemSelection"))(2))
    End Sub

    <Fact>
    Public Sub DeleteDropsAnUnsavedRowAndHidesASavedOne()
        Dim visitNo = NewVisit()
        ' The saved row renders as ctl01 and the added one as ctl02. The first delete removes the
        ' unsaved row, and the second hides the saved one, leaving no rows shown.
        SavedMedication(visitNo, 3, "IT09", "Cetirizine")
        Dim page = Add(New PageClient(visitNo), Paracetamol)
        page.Post("rptItemSelection$ctl02$imgDelete")
        Assert.Equal("Cetirizine", Assert.Single(page.Rows("rptItemSelection"))(2))
        page.Post("rptItemSelection$ctl01$imgDelete")
        Assert.Empty(page.Rows("rptItemSelection"))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFooter()
        Dim page = Add(New PageClient(NewVisit()), Paracetamol)
        page.Post("rptItemSelection$ctl01$imgEdit")
        page.Post(page.Footer("rptItemSelection", "imgClear"))
        Assert.Equal("", page.Value(page.Footer("rptItemSelection", "txtGeneric")))
        Assert.Equal("", page.Value(page.Footer("rptItemSelection", "txtFootItemCode")))
    End Sub

    <Fact>
    Public Sub ABilledRowShowsBilledWithoutEditOrDelete()
        Dim visitNo = NewVisit()
        SavedMedication(visitNo, 1, "IT01", "Paracetamol")
        SavedMedication(visitNo, 2, "IT02", "Ibuprofen")
        ' IT01 sold 1 and cancelled 0, so it counts as billed. IT02 sold 1 and cancelled 1, so it
        ' does not, and only ctl02 keeps its edit button.
        Scalar("INSERT INTO PHARMACY_SALE (VSC_SLNO, PT_NO, DO_CODE, SALE_TYPE, IT_CODE, DRN_SALEQTY, DRN_CANCELQTY) VALUES " &
               "(@p0, 'P0001', 'D001', 'ER', 'IT01', 1, 0), (@p0, 'P0001', 'D001', 'ER', 'IT02', 1, 1)", visitNo)
        Dim page As New PageClient(visitNo)
        Dim rows = page.Rows("rptItemSelection")
        Assert.Contains("Billed", rows(0).Last())
        Assert.DoesNotContain("rptItemSelection$ctl01$imgEdit", page.Html)
        Assert.DoesNotContain("rptItemSelection$ctl01$imgDelete", page.Html)
        Assert.DoesNotContain("Billed", rows(1).Last())
        Assert.Contains("rptItemSelection$ctl02$imgEdit", page.Html)
    End Sub

End Class
