' The type that ASP.NET makes of Global.asax, which the page's designer file names. The site ships
' no Global.asax: the class generated from it would take this same name.
Namespace ASP

    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class

End Namespace
