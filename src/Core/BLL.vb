Imports Cylaza.Sysatro.CAS.Domain

Namespace Cylaza.Sysatro.CAS.Core

    Public Class OpConsultBLL
        ''' <summary>The visit's consultation by the doctor with that cancelled flag; OpnKey 0 when there is none.</summary>
        Public Function GetOpConsultation(ByVal visitNo As String, ByVal ptNo As String, ByVal doCode As String, ByVal cancelled As String) As OpConsultDto
            Dim dt As DataTable = Database.GetTable("SELECT C.OPN_KEY, D.DO_NAME FROM OP_CONSULT C LEFT JOIN DOCTOR D ON D.DO_CODE = C.DO_CODE " &
                "WHERE C.VSC_SLNO = @p0 AND C.PT_NO = @p1 AND C.DO_CODE = @p2 AND C.CANCELLED = @p3 ORDER BY C.OPN_KEY DESC LIMIT 1", visitNo, ptNo, doCode, cancelled)
            Dim dto As New OpConsultDto
            If dt.Rows.Count > 0 Then
                dto.OpnKey = dt.Rows(0)("OPN_KEY")
                dto.DoctorName = dt.Rows(0)("DO_NAME").ToString
            End If
            Return dto
        End Function
    End Class

    Public Class CareDeskBLL
        ''' <summary>The ER discharge summaries of the visit, of that hospital when its code is given.</summary>
        Public Function loadERDischargeSummary(ByVal doCode As String, ByVal ptNo As String, ByVal visitNo As String, ByVal hoCode As String) As DataTable
            Return Database.GetTable("SELECT * FROM ER_DISCHARGE_SUMMARY WHERE DO_CODE = @p0 AND PT_NO = @p1 AND VSC_SLNO = @p2 " &
                "AND (COALESCE(@p3, '') = '' OR HO_CODE = @p3)", doCode, ptNo, visitNo, hoCode)
        End Function
    End Class

    Public Class SettingsBLL
        ''' <summary>The doctor's settings, or Nothing when the doctor has none.</summary>
        Public Function GetDoctorSettings(ByVal doCode As String) As DoctorSettingsDto
            Dim dt As DataTable = Database.GetTable("SELECT ER_PHARMACY FROM DOCTOR_SETTINGS WHERE DO_CODE = @p0", doCode)
            If dt.Rows.Count = 0 Then Return Nothing
            Return New DoctorSettingsDto With {.ERPharmacy = dt.Rows(0)("ER_PHARMACY").ToString}
        End Function
    End Class

    Public Class UserProfileBLL
        ''' <summary>The users that match the where clause, written against alias A.</summary>
        Public Function GetDatatable(ByVal where As String) As DataTable
            Return Database.GetTable("SELECT A.US_CODE, A.US_NAME AS UserName FROM USER_PROFILE A WHERE " & where)
        End Function
    End Class

    Public Class PhysicianAssesmentBLL
    End Class

End Namespace
