Namespace Passwordstate

    Public Class Audit

        ''' <summary>
        ''' The number of records in the Auditing table.
        ''' </summary>
        Public Shared Function CountAuditingRecords() As Integer
            Return Common.ExecuteScalar("SELECT COUNT(*) FROM Auditing")
        End Function

    End Class

End Namespace
