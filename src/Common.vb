Namespace Passwordstate

    Public Class Common

        ' A new session takes the user that the web server signed in, and whether this server is a
        ' passive node, whose pages must not save.
        Public Shared Sub QuerySessionStatus(ByVal PagePath As String)
            Dim Session As System.Web.SessionState.HttpSessionState = System.Web.HttpContext.Current.Session
            If Session("UserName") Is Nothing Then
                Session("UserName") = System.Web.HttpContext.Current.Request.ServerVariables("REMOTE_USER")
                Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
            End If
        End Sub

        Public Shared Function ReturnCSSStyling() As String
            Return "<link href=""/styles.css"" rel=""stylesheet"" type=""text/css"" />"
        End Function

    End Class

End Namespace
