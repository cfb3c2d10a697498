Namespace Passwordstate

    Public Module EmergencyAccess

        ''' <summary>The stored emergency access password rows, column EA_Password.</summary>
        Public Function QueryEmergencyAccessPassword() As DataTable
            Return Database.Query("SELECT EA_Password FROM EmergencyAccess")
        End Function

    End Module

End Namespace
