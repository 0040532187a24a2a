Imports System.Configuration
Imports System.Web
Imports Npgsql

Namespace Passwordstate

    ''' <summary>
    ''' Helpers shared by the pages: the sign-in check, the styling written into a page's head, and
    ''' the database the checks read.
    ''' </summary>
    Public Class Common

        ''' <summary>
        ''' Sends a session that has not signed in to the sign-in page, which returns it to pageURL.
        ''' The response ends there; a signed-in session goes on.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(ByVal pageURL As String)
            If HttpContext.Current.Session("UserIsAdministrator") Is Nothing Then
                HttpContext.Current.Response.Redirect("/logon.aspx?ReturnUrl=" & HttpUtility.UrlEncode(pageURL), True)
            End If
        End Sub

        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & vbCrLf &
                "    .stLink2 { color: #1f5f9f; cursor: pointer; text-decoration: underline; }" & vbCrLf &
                "    .stLink2_Disabled { color: #a0a0a0; cursor: default; text-decoration: none; }" & vbCrLf &
                "</style>" & vbCrLf
        End Function

        ''' <summary>
        ''' The size in MB of the database's transaction log, which on PostgreSQL is the write-ahead
        ''' log. The signed-in role needs membership in pg_monitor to list it.
        ''' </summary>
        Public Shared Function QueryDBLogFileSize() As Integer
            Return ExecuteScalar("SELECT COALESCE(SUM(size), 0) / 1048576 FROM pg_ls_waldir()")
        End Function

        Friend Shared Function ExecuteScalar(ByVal sql As String, ByVal ParamArray parameters As NpgsqlParameter()) As Object
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
                connection.Open()
                Using command As New NpgsqlCommand(sql, connection)
                    command.Parameters.AddRange(parameters)
                    Return command.ExecuteScalar()
                End Using
            End Using
        End Function

    End Class

End Namespace
