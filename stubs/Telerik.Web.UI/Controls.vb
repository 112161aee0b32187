' Stand-in for the commercial Telerik.Web.UI control library, which no package registry here serves.
' Only what the password policy page and its markup use: each container renders its children as
' plain markup (no client-side tabs or partial-page updates; postbacks are whole-page), and
' RadAjaxManager.Alert puts a browser alert into the page that goes back.
Namespace Telerik.Web.UI

    Public Class RadScriptManager
        Inherits System.Web.UI.Control
    End Class

    Public Class RadCodeBlock
        Inherits System.Web.UI.Control
    End Class

    Public Class RadAjaxPanel
        Inherits System.Web.UI.Control
    End Class

    Public Class RadTabStrip
        Inherits System.Web.UI.Control
    End Class

    Public Class RadMultiPage
        Inherits System.Web.UI.Control
    End Class

    Public Class RadPageView
        Inherits System.Web.UI.Control
    End Class

    Public Class RadAjaxManager
        Inherits System.Web.UI.Control

        Public Sub Alert(ByVal message As String)
            Page.ClientScript.RegisterStartupScript(GetType(RadAjaxManager), "Alert", "window.alert(" & System.Web.HttpUtility.JavaScriptStringEncode(message, True) & ");", True)
        End Sub

    End Class

End Namespace
