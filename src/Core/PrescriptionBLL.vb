Imports Cylaza.Sysatro.CAS.Domain

Namespace Cylaza.Sysatro.CAS.Core

    Public Class PrescriptionBLL

        ''' <summary>The consultation's ER medications, removed ones included, in serial order.</summary>
        Public Function LoadERMedications(ByVal opnKey As Integer) As DataTable
            ' Removed rows come back as well, so the caller decides what to hide. ItemSlno repeats
            ' the serial under the name the save uses as its key for updates, and OrderDate comes
            ' back as day/month/year text. The left join keeps a row whose UOM code has no UOM
            ' entry, with UOM null.
            Return Database.GetTable("SELECT M.ITEM_SLNO AS Slno, M.ITEM_SLNO AS ItemSlno, M.GENERIC_NAME AS GenericName, M.GENERIC_CODE AS GenericCode, " &
                "M.MEDICINE_NAME AS MedicineName, M.ITEM_CODE AS ItemCode, M.DOSAGE AS Dosage, U.UOM_NAME AS UOM, M.UOM_CODE AS UOMCODE, " &
                "M.ROUTE AS Route, M.ROUTE_CODE AS RouteCode, M.REMARKS AS Remarks, 1 AS Saved, M.REMOVED AS Removed, M.GIVEN_BY AS GivenBy, " &
                "M.GIVEN_TIME AS GivenTime, M.CHECKED_BY AS CheckedBy, DATE_FORMAT(M.ORDER_DATE, '%d/%m/%Y') AS OrderDate, M.ORDER_TIME AS OrderTime " &
                "FROM ER_MEDICATION M LEFT JOIN UOM U ON U.UOM_CODE = M.UOM_CODE WHERE M.OPN_KEY = @p0 ORDER BY M.ITEM_SLNO", opnKey)
        End Function

        ''' <summary>The consultation's ER infusions, removed ones included, in serial order.</summary>
        Public Function LoadERInfusionMedications(ByVal opnKey As Integer) As DataTable
            ' Both joins are left joins, so an infusion whose fluid or ordering doctor is missing
            ' from FLUID or DOCTOR still comes back, with FluidName or OrderedDRName null.
            Return Database.GetTable("SELECT I.SLNO, I.SLNO AS ItemSlno, I.INF_TIME AS InfTime, F.FLUID_NAME AS FluidName, I.FLUID_CODE AS FluidCode, " &
                "I.ADDITIVES AS Additives, I.QTY AS Qty, I.RATE AS Rate, I.ORDERED_DR AS OrderedDR, D.DO_NAME AS OrderedDRName, " &
                "I.START_TIME AS StartTime, I.END_TIME AS EndTime, I.REMARKS AS Remarks, 1 AS Saved, I.REMOVED AS Removed, " &
                "I.CHECKED_BY AS CheckedBy, I.GIVEN_BY AS GivenBy, DATE_FORMAT(I.ORDER_DATE, '%d/%m/%Y') AS OrderDate, I.ORDER_TIME AS OrderTime " &
                "FROM ER_INFUSION I LEFT JOIN FLUID F ON F.FLUID_CODE = I.FLUID_CODE LEFT JOIN DOCTOR D ON D.DO_CODE = I.ORDERED_DR " &
                "WHERE I.OPN_KEY = @p0 ORDER BY I.SLNO", opnKey)
        End Function

        ''' <summary>The pharmacy's sale lines of the visit; only of that sale type when it is given.</summary>
        Public Function GetBilledStatus(ByVal visitNo As String, ByVal ptNo As String, ByVal doCode As String, ByVal saleType As String) As DataTable
            ' An empty saleType makes @p3 = '' true and returns every sale type, while 'ER'
            ' returns only ER lines. Each line gives the sold and cancelled quantities for one
            ' IT_CODE.
            Return Database.GetTable("SELECT IT_CODE, DRN_SALEQTY, DRN_CANCELQTY FROM PHARMACY_SALE WHERE VSC_SLNO = @p0 AND PT_NO = @p1 AND DO_CODE = @p2 " &
                "AND (@p3 = '' OR SALE_TYPE = @p3)", visitNo, ptNo, doCode, saleType)
        End Function

        ''' <summary>False when the patient has a recorded allergy to the generic.</summary>
        Public Function ValidatePrescribtion(ByVal ptNo As String, ByVal genericCode As String, ByVal itemCode As String, ByVal arg4 As String,
                                             ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As Boolean) As Boolean
            ' Any PATIENT_ALLERGY row for this patient and generic makes the count nonzero and the
            ' result False. With no such row the result is True.
            Return Database.GetTable("SELECT 1 FROM PATIENT_ALLERGY WHERE PT_NO = @p0 AND GENERIC_CODE = @p1", ptNo, genericCode).Rows.Count = 0
        End Function

        ''' <summary>
        ''' In one transaction: a new row is inserted with the next serial, a saved row that is removed is marked removed,
        ''' a saved row is updated. A row is known by (opnKey, ItemSlno). True when all went through.
        ''' </summary>
        Public Function SaveERMedication(ByVal list As List(Of ERMedicationDto), ByVal opnKey As Integer, ByVal visitDate As Date) As Boolean
            ' The lambda runs inside Save's transaction, so every row of the list goes through the
            ' same tx, in list order.
            Return Save(Sub(tx)
                            For Each m As ERMedicationDto In list
                                ' The three branches cover the flag pairs. A row that is Removed
                                ' but not Saved matches none of them and writes nothing.
                                If Not m.Saved And Not m.Removed Then
                                    ' The serial comes from MAX(ITEM_SLNO) + 1 over the same
                                    ' consultation, so the DTO's ItemSlno is not used here. With
                                    ' stored serials 1 and 2, a new row gets 3, and a second new
                                    ' row in the same list sees it and gets 4. With none stored,
                                    ' COALESCE gives 0 + 1 = 1.
                                    Database.Execute(tx, "INSERT INTO ER_MEDICATION (OPN_KEY, ITEM_SLNO, DO_CODE, PT_NO, VSC_SLNO, VISIT_DATE, GENERIC_CODE, GENERIC_NAME, " &
                                        "ITEM_CODE, MEDICINE_NAME, DOSAGE, UOM_CODE, ROUTE, ROUTE_CODE, REMARKS, ORDER_DATE, ORDER_TIME, ORDER_BY, US_CODE) " &
                                        "SELECT @p0, COALESCE(MAX(ITEM_SLNO), 0) + 1, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17 " &
                                        "FROM ER_MEDICATION WHERE OPN_KEY = @p0", opnKey, m.Docode, m.PatientNo, m.VisitSlNo, visitDate, m.GenericCode, m.GenericName,
                                        m.ItemCode, m.MedicineName, m.Dosage, m.UOM, m.Route, m.RouteCode, m.Remarks, m.OrderDate, m.OrderTime, m.OrderBy, m.USCode)
                                ElseIf m.Saved And m.Removed Then
                                    ' The row stays in the table with REMOVED = 1 and the acting
                                    ' user recorded, and the load still returns it.
                                    Database.Execute(tx, "UPDATE ER_MEDICATION SET REMOVED = 1, US_CODE = @p2 WHERE OPN_KEY = @p0 AND ITEM_SLNO = @p1", opnKey, m.ItemSlno, m.USCode)
                                ElseIf m.Saved Then
                                    ' Patient, doctor, visit and serial are not rewritten; only
                                    ' the prescription fields and the user change.
                                    Database.Execute(tx, "UPDATE ER_MEDICATION SET GENERIC_CODE = @p2, GENERIC_NAME = @p3, ITEM_CODE = @p4, MEDICINE_NAME = @p5, DOSAGE = @p6, " &
                                        "UOM_CODE = @p7, ROUTE = @p8, ROUTE_CODE = @p9, REMARKS = @p10, ORDER_DATE = @p11, ORDER_TIME = @p12, US_CODE = @p13 " &
                                        "WHERE OPN_KEY = @p0 AND ITEM_SLNO = @p1", opnKey, m.ItemSlno, m.GenericCode, m.GenericName, m.ItemCode, m.MedicineName,
                                        m.Dosage, m.UOM, m.Route, m.RouteCode, m.Remarks, m.OrderDate, m.OrderTime, m.USCode)
                                End If
                            Next
                        End Sub)
        End Function

        ''' <summary>The same for infusions; a row is known by (opnKey, SlNo).</summary>
        Public Function SaveERInfusion(ByVal list As List(Of ERInfusionDto), ByVal opnKey As Integer) As Boolean
            Return Save(Sub(tx)
                            For Each inf As ERInfusionDto In list
                                If Not inf.Saved And Not inf.Removed Then
                                    ' The serial is MAX(SLNO) + 1 within the consultation, so the
                                    ' first infusion gets 1.
                                    Database.Execute(tx, "INSERT INTO ER_INFUSION (OPN_KEY, SLNO, DO_CODE, PT_NO, VSC_SLNO, FLUID_CODE, INF_TIME, ADDITIVES, " &
                                        "ORDERED_DR, USER_CODE, ORDER_DATE, ORDER_TIME) SELECT @p0, COALESCE(MAX(SLNO), 0) + 1, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10 " &
                                        "FROM ER_INFUSION WHERE OPN_KEY = @p0", opnKey, inf.DO_CODE, inf.PT_NO, inf.VSC_SLNO, inf.FluidCode, inf.InfTime, inf.Additives,
                                        inf.OrderedDR, inf.UserCode, inf.OrderDate, inf.OrderTime)
                                ElseIf inf.Saved And inf.Removed Then
                                    Database.Execute(tx, "UPDATE ER_INFUSION SET REMOVED = 1, USER_CODE = @p2 WHERE OPN_KEY = @p0 AND SLNO = @p1", opnKey, inf.SlNo, inf.UserCode)
                                ElseIf inf.Saved Then
                                    ' ORDERED_DR is not in the update, so an edited infusion keeps
                                    ' the doctor who first ordered it.
                                    Database.Execute(tx, "UPDATE ER_INFUSION SET FLUID_CODE = @p2, INF_TIME = @p3, ADDITIVES = @p4, ORDER_DATE = @p5, ORDER_TIME = @p6, " &
                                        "USER_CODE = @p7 WHERE OPN_KEY = @p0 AND SLNO = @p1", opnKey, inf.SlNo, inf.FluidCode, inf.InfTime, inf.Additives,
                                        inf.OrderDate, inf.OrderTime, inf.UserCode)
                                End If
                            Next
                        End Sub)
        End Function

        ''' <summary>
        ''' Turns any exception from the transaction into False after logging it, so callers check
        ''' the Boolean instead of catching. The logged method name is read by reflection inside
        ''' Save, so it is Save's own name, not the public caller's.
        ''' </summary>
        Private Function Save(ByVal work As Action(Of MySqlConnector.MySqlTransaction)) As Boolean
            Try
                Database.InTransaction(work)
                Return True
            Catch ex As Exception
                Call New GenFunction().AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function

    End Class

End Namespace
