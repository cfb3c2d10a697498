Namespace Passwordstate

    Public Module SecurityAdmin

        ''' <summary>True when the session's user holds the given security-administrator role.</summary>
        Public Function QueryIfSecurityAdminRole(ByVal Role As String) As Boolean
            Return Database.Query("SELECT UserID FROM SecurityAdministrators WHERE UserID = @p0 AND Role = @p1", HttpContext.Current.Session("UserID") & "", Role).Rows.Count > 0
        End Function

    End Module

End Namespace
