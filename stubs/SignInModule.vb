' Stand-in for the larger program's sign-in, which puts the signed-in user's hospital code into
' Session("HoCode"). This module sets it from the HoCode setting in web.config when the session has none.
Public Class SignInModule
    Implements IHttpModule

    Public Sub Init(ByVal application As HttpApplication) Implements IHttpModule.Init
        AddHandler application.PostAcquireRequestState, AddressOf SetHospitalCode
    End Sub

    Private Sub SetHospitalCode(ByVal sender As Object, ByVal e As EventArgs)
        Dim session = CType(sender, HttpApplication).Context.Session
        If session IsNot Nothing AndAlso session("HoCode") Is Nothing Then
            session("HoCode") = ConfigurationManager.AppSettings("HoCode")
        End If
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub

End Class
