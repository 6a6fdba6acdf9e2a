Namespace Pelravia.Framework
    ''' <summary>
    ''' What the site keeps in the session about the signed-in user.
    ''' </summary>
    Public NotInheritable Class SessionHelper

        ''' <summary>
        ''' The signed-in user, Nothing until one signs in.
        ''' </summary>
        Public Shared Property User() As SessionUser
            Get
                Return CType(HttpContext.Current.Session("User"), SessionUser)
            End Get
            Set(value As SessionUser)
                HttpContext.Current.Session("User") = value
            End Set
        End Property

    End Class

    Public Class SessionUser
        Public Property UserId As Integer
    End Class
End Namespace
