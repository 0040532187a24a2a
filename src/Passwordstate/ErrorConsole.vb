Namespace Passwordstate

    Public Class ErrorConsole

        ''' <summary>
        ''' The number of errors in the error console.
        ''' </summary>
        Public Shared Function CountErrorConsoleErrors() As Integer
            Return Common.ExecuteScalar("SELECT COUNT(*) FROM ErrorConsole")
        End Function

    End Class

End Namespace
