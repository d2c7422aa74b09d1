Namespace ASP
    ''' <summary>
    ''' The application class, registered by App_global.asax.compiled; the page's ApplicationInstance is one.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
