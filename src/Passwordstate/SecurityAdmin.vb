Namespace Passwordstate

    Public Class SecurityAdmin

        ''' <summary>True when the signed-in user holds the security-administrator role roleName.</summary>
        Public Shared Function QueryIfSecurityAdminRole(roleName As String) As Boolean
            Return Database.Query("SELECT 1 FROM SecurityAdminRoles WHERE UserID = @p0 AND RoleName = @p1",
                                  HttpContext.Current.Session("UserID"), roleName).Rows.Count > 0
        End Function

    End Class

End Namespace
