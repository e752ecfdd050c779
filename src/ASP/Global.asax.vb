Namespace ASP
    ' The application class, as the ASP.NET compiler makes it from an empty Global.asax.
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
