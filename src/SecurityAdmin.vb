Namespace Passwordstate

    Public Class SecurityAdmin

        ''' <summary>
        ''' True when the session's user holds the named security administrator role.
        ''' </summary>
        Public Shared Function QueryIfSecurityAdminRole(ByVal Role As String) As Boolean
            Dim dt As DataTable = Query("SELECT Role FROM SecurityAdminRoles WHERE UserID = @UserID AND Role = @Role",
                "@UserID", HttpContext.Current.Session("UserID"), "@Role", Role)
            Return dt.Rows.Count > 0
        End Function

    End Class

End Namespace
