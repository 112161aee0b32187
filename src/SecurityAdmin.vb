Namespace Passwordstate

    ''' <summary>
    ''' Answers role checks against the SecurityAdminRoles table.
    ''' </summary>
    Public Class SecurityAdmin

        ' True when the session's user holds the named security administrator role.
        Public Shared Function QueryIfSecurityAdminRole(ByVal RoleName As String) As Boolean
            Using conn As New SqliteConnection(ConfigurationManager.ConnectionStrings("PasswordResetPortal").ConnectionString)
                Using cmd As New SqliteCommand("SELECT COUNT(*) FROM SecurityAdminRoles WHERE UserName = @UserName AND RoleName = @RoleName", conn)
                    ' The role is looked up in the database on every call and is not cached, so
                    ' deleting a row takes effect on the user's next check.
                    cmd.Parameters.AddWithValue("@UserName", System.Web.HttpContext.Current.Session("UserName"))
                    cmd.Parameters.AddWithValue("@RoleName", RoleName)
                    conn.Open()
                    ' COUNT(*) always yields one row; duplicate role rows still give True.
                    Return CInt(cmd.ExecuteScalar()) > 0
                End Using
            End Using
        End Function

    End Class

End Namespace
