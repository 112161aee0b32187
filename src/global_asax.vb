' The site's application class: the type that ASP.NET makes of Global.asax, named by the page's
' designer file.
Namespace ASP

    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class

End Namespace
