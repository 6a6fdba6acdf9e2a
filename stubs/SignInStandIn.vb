' Stand-in for the larger program's sign-in pages and service, which this site lacks: an HTTP module
' (registered in web.config) that signs each new session in as the user whose id the web.config
' setting "SignIn.UserId" gives, or the environment variable SIGNIN_USERID where it is set, so that
' the page runs as that user.
Imports System.Web.Configuration
Imports Pelravia.Framework

Public Class SignInStandIn
    Implements IHttpModule

    Public Sub Init(application As HttpApplication) Implements IHttpModule.Init
        AddHandler application.PostAcquireRequestState, AddressOf SignIn
    End Sub

    Private Sub SignIn(sender As Object, e As EventArgs)
        If HttpContext.Current.Session IsNot Nothing AndAlso SessionHelper.User Is Nothing Then
            SessionHelper.User = New SessionUser With {.UserId = CInt(If(Environment.GetEnvironmentVariable("SIGNIN_USERID"), WebConfigurationManager.AppSettings("SignIn.UserId")))}
        End If
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub
End Class
