Namespace ASP
    ''' <summary>
    ''' Application class for ~/Global.asax. The site handles no application events of its own.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
