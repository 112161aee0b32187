Partial Public Class error_recordnotfound
    Inherits System.Web.UI.Page

    Protected WithEvents FunctionCall As Global.System.Web.UI.WebControls.Literal

    ' Shows where the record was looked for, as the page that sent the browser here set it.
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FunctionCall.Text = Session("FunctionCall")
    End Sub

End Class
