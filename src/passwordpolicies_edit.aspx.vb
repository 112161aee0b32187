' Edits one password reset portal password policy, chosen by the PasswordPolicyID query string. On
' first load the page checks the session and the "PR Password Policies" role, then fills the form
' from the stored policy. SaveButton_Click writes the edited values back and returns to
' default.aspx, and Cancel returns without saving.
Imports Passwordstate

Partial Class admin_passwordresetportal_passwordpolicies_edit
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

        If SecurityAdmin.QueryIfSecurityAdminRole("PR Password Policies") = False Then
            ' Passing True ends the request here, so fields never load and nothing is saved for a
            ' user without this role.
            Response.Redirect("/error/nonsecurityadmin.aspx", True)
        End If

        ' Fields load only on the first request, because reloading on a postback would overwrite
        ' the user's edits before SaveButton_Click reads them.
        If Page.IsPostBack = False Then
            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            PopulateFields()
            
            PolicyName.Focus()

            ' On a passive node the Save button is disabled, its client script is cleared, and it
            ' gets the disabled style.
            If Session("PassiveNode") = True Then
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
            End If

        End If

    End Sub

    Public Sub PopulateFields()

        Dim dt As DataTable
        ' The policy query takes its parameters as an array, with the policy ID at index 0.
        Dim PasswordResetPortalArray(0) As String

        PasswordResetPortalArray(0) = Request.QueryString("PasswordPolicyID")
        dt = PasswordResetPortal.PasswordPolicy.QueryPasswordPolicy(PasswordResetPortalArray)

        If dt.Rows.Count = 0 Then
            ' Records the page path and method name, such as "Method = PopulateFields", for the
            ' record-not-found page.
            System.Web.HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodInfo.GetCurrentMethod.Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else

            ' If more than one row comes back, the last row's values are the ones left in the
            ' fields.
            For Each dr As DataRow In dt.Rows
                PolicyName.Text = dr("PolicyName")
                PolicyDescription.Text = dr("PolicyDescription")
                MinimumLowerCaseCharacters.Text = dr("MinimumLowerCaseCharacters")
                MinimumUpperCaseCharacters.Text = dr("MinimumUpperCaseCharacters")
                MinimumNumericCharacters.Text = dr("MinimumNumericCharacters")
                MinimumSymbolCharacters.Text = dr("MinimumSymbolCharacters")
                PreferredPasswordLength.Text = dr("PreferredPasswordLength")
                RequiresUpperAndLowerCase.SelectedValue = dr("RequiresUpperAndLowerCase")
                FailedResetMessage.Text = dr("FailedResetMessage")

            Next
        End If
        dt.Dispose()

    End Sub

    Protected Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        ' A message of exactly 1000 characters is accepted.
        If FailedResetMessage.Text.Length > 1000 Then
            RadAjaxManager1.Alert("The Failed Reset error message can only be a maximum of 1000 characters.")
        Else
            ' The ID is read again from the query string, and each numeric box must hold text that
            ' CInt accepts, such as "8".
            PasswordResetPortal.PasswordPolicy.UpdatePasswordPolicy(CInt(Request.QueryString("PasswordPolicyID")), PolicyName.Text, PolicyDescription.Text, CInt(MinimumLowerCaseCharacters.Text), CInt(MinimumUpperCaseCharacters.Text), CInt(MinimumNumericCharacters.Text), CInt(MinimumSymbolCharacters.Text), CInt(PreferredPasswordLength.Text), CBool(RequiresUpperAndLowerCase.SelectedItem.Value), FailedResetMessage.Text)
            Response.Redirect("default.aspx")
        End If

    End Sub

    Protected Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Response.Redirect("default.aspx")
    End Sub

End Class
