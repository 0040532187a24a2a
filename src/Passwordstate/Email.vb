Namespace Passwordstate

    Public Class Email

        ''' <summary>
        ''' The number of emails waiting in the queue.
        ''' </summary>
        Public Shared Function CountQueuedEmails() As Integer
            Return Common.ExecuteScalar("SELECT COUNT(*) FROM QueuedEmail")
        End Function

    End Class

End Namespace
