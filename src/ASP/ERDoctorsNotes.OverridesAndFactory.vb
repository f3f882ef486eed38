Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class emr_erdoctorsnotes_aspx
    Inherits Global.EMR_ERDoctorsNotes

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so later reads of form, query string and cookie values
        ' throw when they hold markup-like input.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed constant, so the hash is the same for this page type on every request.
        Return -1836308572
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

Namespace __ASP
Friend Class FastObjectFactory_app_web_erdoctorsnotes_aspx_24f97c27

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Builds a new page instance and returns it as Object; the private constructor means this
    ''' factory class is never instantiated.
    ''' </summary>
    Public Shared Function Create_ASP_emr_erdoctorsnotes_aspx() As Object
        Return New Global.ASP.emr_erdoctorsnotes_aspx()
    End Function
End Class
End Namespace
