Namespace Passwordstate.PasswordResetPortal

    ''' <summary>
    ''' Each method opens its own connection or adapter from the PasswordResetPortal connection
    ''' string, and releases it before returning.
    ''' </summary>
    Public Class PasswordPolicy

        ' Element 0 is the PasswordPolicyID of the query string; no row comes back where no policy has it.
        Public Shared Function QueryPasswordPolicy(ByVal PasswordResetPortalArray() As String) As DataTable
            Dim dt As New DataTable
            ' The policy ID is bound as a parameter and is not spliced into the SQL text, so a
            ' crafted query string value cannot change the statement.
            Using da As New SqliteDataAdapter("SELECT PolicyName, PolicyDescription, MinimumLowerCaseCharacters, MinimumUpperCaseCharacters, MinimumNumericCharacters, MinimumSymbolCharacters, PreferredPasswordLength, RequiresUpperAndLowerCase, FailedResetMessage FROM PasswordPolicies WHERE PasswordPolicyID = @PasswordPolicyID", ConfigurationManager.ConnectionStrings("PasswordResetPortal").ConnectionString)
                ' An empty array throws IndexOutOfRangeException here, before any query runs.
                da.SelectCommand.Parameters.AddWithValue("@PasswordPolicyID", PasswordResetPortalArray(0))
                ' An unknown ID leaves the table with zero rows rather than raising an error, so
                ' callers must test Rows.Count.
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' Overwrites every editable column of one policy as given, without checking ranges or the
        ''' message length here.
        ''' </summary>
        Public Shared Sub UpdatePasswordPolicy(ByVal PasswordPolicyID As Integer, ByVal PolicyName As String, ByVal PolicyDescription As String, ByVal MinimumLowerCaseCharacters As Integer, ByVal MinimumUpperCaseCharacters As Integer, ByVal MinimumNumericCharacters As Integer, ByVal MinimumSymbolCharacters As Integer, ByVal PreferredPasswordLength As Integer, ByVal RequiresUpperAndLowerCase As Boolean, ByVal FailedResetMessage As String)
            Using conn As New SqliteConnection(ConfigurationManager.ConnectionStrings("PasswordResetPortal").ConnectionString)
                Using cmd As New SqliteCommand("UPDATE PasswordPolicies SET PolicyName = @PolicyName, PolicyDescription = @PolicyDescription, MinimumLowerCaseCharacters = @MinimumLowerCaseCharacters, MinimumUpperCaseCharacters = @MinimumUpperCaseCharacters, MinimumNumericCharacters = @MinimumNumericCharacters, MinimumSymbolCharacters = @MinimumSymbolCharacters, PreferredPasswordLength = @PreferredPasswordLength, RequiresUpperAndLowerCase = @RequiresUpperAndLowerCase, FailedResetMessage = @FailedResetMessage WHERE PasswordPolicyID = @PasswordPolicyID", conn)
                    cmd.Parameters.AddWithValue("@PasswordPolicyID", PasswordPolicyID)
                    cmd.Parameters.AddWithValue("@PolicyName", PolicyName)
                    cmd.Parameters.AddWithValue("@PolicyDescription", PolicyDescription)
                    cmd.Parameters.AddWithValue("@MinimumLowerCaseCharacters", MinimumLowerCaseCharacters)
                    cmd.Parameters.AddWithValue("@MinimumUpperCaseCharacters", MinimumUpperCaseCharacters)
                    cmd.Parameters.AddWithValue("@MinimumNumericCharacters", MinimumNumericCharacters)
                    cmd.Parameters.AddWithValue("@MinimumSymbolCharacters", MinimumSymbolCharacters)
                    cmd.Parameters.AddWithValue("@PreferredPasswordLength", PreferredPasswordLength)
                    cmd.Parameters.AddWithValue("@RequiresUpperAndLowerCase", RequiresUpperAndLowerCase)
                    cmd.Parameters.AddWithValue("@FailedResetMessage", FailedResetMessage)
                    ' The connection opens only after all parameters are bound, and the Using
                    ' blocks close it even when the update throws.
                    conn.Open()
                    ' The affected-row count is discarded, so an ID that matches no row changes
                    ' nothing and raises no error.
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace
