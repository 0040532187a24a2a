Imports Npgsql

Namespace Passwordstate

    ''' <summary>
    ''' The system settings, held in the one row of the SystemSettings table.
    ''' </summary>
    Public Class SystemSetting

        ''' <summary>
        ''' The transaction-log size in MB at which the health report recommends action; 0 turns
        ''' the check off.
        ''' </summary>
        Public Shared Function GetHealthSQLLogSize() As Integer
            Return Common.ExecuteScalar("SELECT HealthSQLLogSize FROM SystemSettings")
        End Function

        Public Shared Sub UpdateHealthSQLLogSize(ByVal HealthSQLLogSize As String)
            Common.ExecuteScalar("UPDATE SystemSettings SET HealthSQLLogSize = @HealthSQLLogSize", New NpgsqlParameter("HealthSQLLogSize", CInt(HealthSQLLogSize)))
        End Sub

    End Class

End Namespace
