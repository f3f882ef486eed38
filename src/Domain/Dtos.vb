Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>A visit's consultation by a doctor; OpnKey 0 when there is none.</summary>
    Public Class OpConsultDto
        ''' <summary>
        ''' Zero stands for no consultation. The page then puts 0 in hidOpnKey and asks for
        ''' complaints or diagnosis first.
        ''' </summary>
        Public Property OpnKey As Integer
        Public Property DoctorName As String = ""
    End Class

    Public Class DoctorSettingsDto
        ''' <summary>The pharmacy the doctor orders ER medicines from.</summary>
        Public Property ERPharmacy As String = ""
    End Class

    ''' <summary>
    ''' One medication row as edited on the page. SaveERMedication uses ItemSlno as the key for
    ''' updates and removals, and takes a new row's serial from the database, so ItemSlno matters
    ''' only for rows already Saved.
    ''' </summary>
    Public Class ERMedicationDto
        Public Property Docode As String
        Public Property PatientNo As String
        Public Property OpnKey As Integer
        Public Property SlNo As Integer
        Public Property VisitSlNo As Integer
        Public Property GenericName As String
        Public Property GenericCode As String
        Public Property Dosage As Double
        ''' <summary>The UOM code.</summary>
        Public Property UOM As String
        Public Property Remarks As String
        Public Property Route As String
        Public Property MedicineName As String
        ''' <summary>
        ''' Saved and Removed together pick the write. Neither flag inserts, both mark the row
        ''' removed, Saved alone updates, and Removed alone writes nothing.
        ''' </summary>
        Public Property Saved As Boolean
        Public Property Removed As Boolean
        Public Property ItemCode As String
        Public Property RouteCode As String
        Public Property OrderDate As Date
        Public Property OrderTime As String
        Public Property GivenBY As String
        Public Property OrderBy As String
        Public Property ItemSlno As Integer
        Public Property USCode As String
    End Class

    ''' <summary>
    ''' The infusion counterpart, keyed by SlNo. FluidCode is numeric here, while the medication
    ''' codes are strings.
    ''' </summary>
    Public Class ERInfusionDto
        Public Property DO_CODE As String
        Public Property PT_NO As String
        Public Property OpnKey As Integer
        Public Property SlNo As Integer
        Public Property VSC_SLNO As Integer
        Public Property OrderDate As Date
        Public Property OrderTime As String
        Public Property FluidCode As Integer
        Public Property OrderedDR As String
        Public Property UserCode As String
        Public Property InfTime As String
        Public Property Additives As String
        Public Property Saved As Boolean
        Public Property Removed As Boolean
    End Class

End Namespace
