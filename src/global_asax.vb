Namespace ASP

    ' The application class that the page's ApplicationInstance names; the site has no Global.asax.
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class

End Namespace
