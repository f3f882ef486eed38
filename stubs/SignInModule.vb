' Stand-in for the larger program's sign-in, which is not part of this page: when the session
' has no user, it signs in the user that the SignInUser setting of web.config names, as that
' sign-in would, setting Session UserCode, username and HoCode from the user's profile.
Public Class SignInModule
    Implements IHttpModule

    Public Sub Init(ByVal app As HttpApplication) Implements IHttpModule.Init
        AddHandler app.PostAcquireRequestState, AddressOf SignIn
    End Sub

    Private Sub SignIn(ByVal sender As Object, ByVal e As EventArgs)
        Dim session As SessionState.HttpSessionState = CType(sender, HttpApplication).Context.Session
        If session Is Nothing OrElse session("UserCode") IsNot Nothing Then Return
        Dim user As DataTable = Cylaza.Sysatro.CAS.Core.Database.GetTable("SELECT US_NAME, HO_CODE FROM USER_PROFILE WHERE US_CODE = @p0",
                                                                        System.Configuration.ConfigurationManager.AppSettings("SignInUser"))
        If user.Rows.Count = 0 Then Return
        session("UserCode") = System.Configuration.ConfigurationManager.AppSettings("SignInUser")
        session("username") = user.Rows(0)("US_NAME").ToString
        session("HoCode") = user.Rows(0)("HO_CODE").ToString
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub
End Class
