Namespace Passwordstate

    Public Module Audit

        ''' <summary>Stores one audit row with the time it was added.</summary>
        Public Sub AddAuditing(ByVal Activity As String, ByVal Description As String, ByVal PasswordListID As Integer, ByVal PasswordID As Integer)
            Database.Execute("INSERT INTO Auditing (Activity, Description, PasswordListID, PasswordID, AuditTime) VALUES (@p0, @p1, @p2, @p3, now())", Activity, Description, PasswordListID, PasswordID)
        End Sub

    End Module

End Namespace
