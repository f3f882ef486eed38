''' <summary>
''' Drives the infusion repeater of the running page over HTTP. Each test opens a fresh visit, posts
''' footer fields through the footer's add, edit, delete or clear buttons, and checks the rendered
''' rows or footer inputs. Add posts through the last item that carries an add button. Later fields
''' overwrite earlier ones of the same name, so a test varies Saline by appending fields after it.
''' </summary>
Public Class InfusionTests

    Public Shared ReadOnly Saline As String() = {"txtFluidType=Normal Saline 0.9%", "txtFootFluidType=Normal Saline 0.9%", "hidFootFluidTypeCode=1",
        "txtInfTime=30 min", "txtAdditives=KCl", "txtMedTIme=09:00"}

    Private Shared Function Add(ByVal page As PageClient, ByVal ParamArray fields() As String) As PageClient
        Return page.Post(page.Footer("rptInsusion", "imgAdd"), fields)
    End Function

    <Fact>
    Public Sub AddShowsANewRowWithTheDoctor()
        Dim row = Assert.Single(Add(New PageClient(NewVisit()), Saline).Rows("rptInsusion"))
        ' Cell 4 is blank on a new row, and cell 7 is the ordering doctor's name looked up from
        ' D001.
        Assert.Equal({"1", "15/12/2026", "09:00", "Normal Saline 0.9%", "", "30 min", "KCl", "Dr. Anil Kumar"}, row.Take(8))
    End Sub

    <Fact>
    Public Sub AddChecksEachField()
        Dim page As New PageClient(NewVisit())
        ' Each case blanks or spoils one field. All cases share one page, so each failed add must
        ' show its warning and leave the list empty.
        For Each check In {("hidFootFluidTypeCode=", "Fluid Type cannot be blank"), ("txtInfTime=", "Infusion Time cannot be blank"),
                           ("txtAdditives=", "Additives cannot be blank"), ("txtMedTIme=9 o'clock", "Invalid Time")}
            Add(page, Saline.Concat({check.Item1}).ToArray())
            Assert.Contains("ShowError('Warning','" & check.Item2 & "')", page.Html)
            Assert.Empty(page.Rows("rptInsusion"))
        Next
    End Sub

    <Fact>
    Public Sub EditChangesTheSecondRowInPlace()
        Dim page = Add(Add(New PageClient(NewVisit()), Saline), Saline.Concat({"hidFootFluidTypeCode=2", "txtFootFluidType=Ringer Lactate"}).ToArray())
        page.Post("rptInsusion$ctl02$imgEdit")
        Assert.Equal("Ringer Lactate", page.Value(page.Footer("rptInsusion", "txtFluidType")))
        ' Only the additives are sent; the other footer fields are posted as rendered from the
        ' edited row. The second row therefore changes in place and no third row is added.
        Add(page, "txtAdditives=MgSO4")
        Assert.Equal({"KCl", "MgSO4"}, page.Rows("rptInsusion").Select(Function(r) r(6)))
    End Sub

    <Fact>
    Public Sub DeleteDropsAnUnsavedRowAndHidesASavedOne()
        Dim visitNo = NewVisit()
        Scalar("INSERT INTO ER_INFUSION (OPN_KEY, SLNO, FLUID_CODE, INF_TIME, ADDITIVES, ORDERED_DR, ORDER_DATE, ORDER_TIME) " &
               "VALUES (@p0, 1, 3, '1 hr', 'None', 'D001', '2026-12-15', '08:00')", OpnKey(visitNo))
        ' The stored infusion renders first as ctl01, followed by the two added rows. Deleting
        ' ctl02 drops the unsaved KCl row, and deleting ctl01 hides the saved one.
        Dim page = Add(Add(New PageClient(visitNo), Saline), Saline.Concat({"txtAdditives=MgSO4"}).ToArray())
        page.Post("rptInsusion$ctl02$imgDelete")
        Assert.Equal({"None", "MgSO4"}, page.Rows("rptInsusion").Select(Function(r) r(6)))
        page.Post("rptInsusion$ctl01$imgDelete")
        Assert.Equal("MgSO4", Assert.Single(page.Rows("rptInsusion"))(6))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFooter()
        Dim page = Add(New PageClient(NewVisit()), Saline)
        page.Post("rptInsusion$ctl01$imgEdit")
        page.Post(page.Footer("rptInsusion", "imgClear"))
        Assert.Equal("", page.Value(page.Footer("rptInsusion", "txtFluidType")))
        Assert.Equal("", page.Value(page.Footer("rptInsusion", "txtAdditives")))
    End Sub

End Class
