Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql
Imports Xunit

''' <summary>
''' Drives the health report as test.sh serves it: on port 8080 with src/web.config (an
''' administrator), on 8081 as a non-administrator and on 8082 on a passive node. The tests share
''' one database, so they sit in one class, which runs them one at a time.
''' </summary>
Public Class HealthReportTests

    ''' <summary>
    ''' Used both for the GET that opens the report and as the URL that every postback is sent to.
    ''' </summary>
    Private Const ReportPath As String = "/help/healthreport.aspx"
    Private Const NoAction As String = "No action required."

    ''' <summary>
    ''' Reads the same connection string the site uses, from the first add element of src/web.config
    ''' four folders above the test binaries; if the file is missing, every test fails when the
    ''' class is first used.
    ''' </summary>
    Private Shared ReadOnly ConnectionString As String =
        XDocument.Load(Path.Combine(AppContext.BaseDirectory, "../../../../src/web.config")).
            Descendants("connectionStrings").Elements("add").First().Attribute("connectionString").Value

    ''' <summary>
    ''' Opens the report as a new browser does: through the sign-in and back. Returns the answer to
    ''' the report's own request, unfollowed.
    ''' </summary>
    Private Shared Async Function OpenReportAsync(ByVal client As HttpClient) As Task(Of HttpResponseMessage)
        ' A fresh client has no session, so the sign-in check redirects; HttpUtility.UrlEncode
        ' writes lowercase hex, hence %2f.
        Dim response As HttpResponseMessage = Await client.GetAsync(ReportPath)
        Assert.Equal("/logon.aspx?ReturnUrl=%2fhelp%2fhealthreport.aspx", response.Headers.Location.OriginalString)
        ' The stub sign-in stores the session values and redirects back; the client's
        ' CookieContainer keeps the session cookie, so the next request counts as signed in.
        response = Await client.GetAsync(response.Headers.Location)
        Assert.Equal(ReportPath, response.Headers.Location.OriginalString)
        ' The third answer is returned without checking it, so a caller can assert a redirect, as
        ' the non-administrator test does, or a 200, as LoadReportAsync does.
        Return Await client.GetAsync(ReportPath)
    End Function

    Private Shared Function NewClient(Optional ByVal port As Integer = 8080) As HttpClient
        ' Redirects are not followed so that each hop can be asserted, and each client gets its
        ' own CookieContainer, so every NewClient call acts as a new browser with its own session.
        Dim handler As New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()}
        Return New HttpClient(handler) With {.BaseAddress = New Uri("http://127.0.0.1:" & port)}
    End Function

    ''' <summary>Signs in as an administrator and gives the report's HTML.</summary>
    Private Shared Async Function LoadReportAsync(ByVal client As HttpClient) As Task(Of String)
        Dim response As HttpResponseMessage = Await OpenReportAsync(client)
        ' Any redirect fails here, so tests that expect to be sent away call OpenReportAsync
        ' directly.
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return Await response.Content.ReadAsStringAsync()
    End Function

    ''' <summary>Posts the form of page back as a click on target does.</summary>
    Private Shared Function PostBackAsync(ByVal client As HttpClient, ByVal page As String, ByVal target As String, Optional ByVal logSize As String = Nothing) As Task(Of HttpResponseMessage)
        Dim fields As New Dictionary(Of String, String)
        ' Copies hidden fields such as __VIEWSTATE only when the attributes appear in exactly this
        ' order; values are HTML-decoded because FormUrlEncodedContent encodes them again.
        For Each field As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]+"" value=""([^""]*)""")
            fields(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        ' Names the control whose Click event the server raises, as __doPostBack does when a link
        ' button is clicked.
        fields("__EVENTTARGET") = target
        ' Only hidden inputs are scraped, so the threshold text box is posted only when logSize is
        ' given.
        If logSize IsNot Nothing Then fields("HealthSQLLogSize") = logSize
        Return client.PostAsync(ReportPath, New FormUrlEncodedContent(fields))
    End Function

    Private Shared Function Text(ByVal page As String, ByVal id As String) As String
        ' The match is non-greedy and spans line breaks, so it stops at the first closing span; an
        ' id that is not on the page gives an empty result, so the assertion fails instead of
        ' throwing.
        Return Regex.Match(page, "<span id=""" & id & """[^>]*>(.*?)</span>", RegexOptions.Singleline).Groups(1).Value
    End Function

    Private Shared Function IsRed(ByVal page As String, ByVal id As String) As Boolean
        ' Matches only the exact tag that a red ForeColor renders as; an extra attribute or a
        ' different attribute order makes this return False.
        Return page.Contains("<span id=""" & id & """ style=""color:Red;"">")
    End Function

    ''' <summary>Fills each counted table with the given number of rows and stores the threshold.</summary>
    Private Shared Sub SetDatabase(ByVal errors As Integer, ByVal emails As Integer, ByVal audits As Integer, ByVal logSize As Integer)
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            ' Empties all three tables and refills each with rows 1 to n; a count of 0 gives
            ' generate_series(1, 0), which yields no rows. The UPDATE has no WHERE, so it sets the
            ' threshold in every settings row.
            Using command As New NpgsqlCommand("TRUNCATE ErrorConsole, QueuedEmail, Auditing;
                INSERT INTO ErrorConsole SELECT generate_series(1, @errors);
                INSERT INTO QueuedEmail SELECT generate_series(1, @emails);
                INSERT INTO Auditing SELECT generate_series(1, @audits);
                UPDATE SystemSettings SET HealthSQLLogSize = @logSize", connection)
                ' Integer values bind as PostgreSQL integer, so generate_series is called with two
                ' integers.
                command.Parameters.AddWithValue("errors", errors)
                command.Parameters.AddWithValue("emails", emails)
                command.Parameters.AddWithValue("audits", audits)
                command.Parameters.AddWithValue("logSize", logSize)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Async Function NewBrowserPassesThroughLogonToTheReport() As Task
        Dim page As String = Await LoadReportAsync(NewClient())
        Assert.Contains("in the error console.", Text(page, "ErrorConsoleStatus"))
    End Function

    <Fact>
    Public Async Function NonAdministratorIsSentAwayAndShownNoReport() As Task
        Dim response As HttpResponseMessage = Await OpenReportAsync(NewClient(8081))
        ' A non-administrator is redirected, and the body carries none of the report's labels.
        Assert.Equal("/error/nonsecurityadmin.aspx", response.Headers.Location.OriginalString)
        Assert.DoesNotContain("ErrorConsoleStatus", Await response.Content.ReadAsStringAsync())

        ' A postback from a session that has not signed in is sent to sign in, and Save stores nothing.
        SetDatabase(0, 0, 0, 1000)
        ' The form comes from a signed-in client but is posted from a fresh client with no
        ' session, so the sign-in check redirects before Save can run.
        response = Await PostBackAsync(NewClient(), Await LoadReportAsync(NewClient()), "SaveButton", "1")
        Assert.StartsWith("/logon.aspx", response.Headers.Location.OriginalString)
        ' The threshold text box still shows 1000, so nothing was stored.
        Assert.Contains("value=""1000""", Await LoadReportAsync(NewClient()))
    End Function

    <Fact>
    Public Async Function PassiveNodeShowsTheReportWithSaveDisabled() As Task
        Dim page As String = Await LoadReportAsync(NewClient(8082))
        Assert.Contains("in the error console.", Text(page, "ErrorConsoleStatus"))
        ' Takes only the opening tag of the Save link.
        Dim save As String = Regex.Match(page, "<a id=""SaveButton""[^>]*>").Value
        Assert.Contains("stLink2_Disabled", save)
        ' Without an href the link cannot post back.
        Assert.DoesNotContain("href", save)
    End Function

    <Fact>
    Public Async Function ReturnPreviousScreenRedirectsToAdministration() As Task
        Dim client As HttpClient = NewClient()
        Dim response As HttpResponseMessage = Await PostBackAsync(client, Await LoadReportAsync(client), "ReturnButton")
        ' Found is the 302 status that Response.Redirect sends.
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/admin/default.aspx", response.Headers.Location.OriginalString)
    End Function

    <Fact>
    Public Async Function ReportShowsEachCheckFromTheDatabase() As Task
        ' Different counts show that each label reads its own table, and the maximum threshold
        ' keeps the log check below its limit.
        SetDatabase(2, 3, 4, Integer.MaxValue)
        Dim page As String = Await LoadReportAsync(NewClient())
        Assert.Equal("There are 2 errors in the error console.", Text(page, "ErrorConsoleStatus"))
        Assert.StartsWith("If users are not reporting any issues", Text(page, "ErrorConsoleRecommendation"))
        Assert.Equal("There are 3 records currently in the Queued Email table.", Text(page, "QueuedEmailStatus"))
        Assert.StartsWith("Monitor to ensure", Text(page, "QueuedEmailRecommendation"))
        Assert.Equal("There are 4 records currently in the Auditing table.", Text(page, "AuditingStatus"))
        Assert.StartsWith("Monitor progress", Text(page, "AuditingRecommendation"))
        ' The SQL divides by 1048576 with integer division, so a log under 1 MB would show 0;
        ' [1-9] requires at least 1 MB, with thousands separators allowed.
        Assert.Matches("^Your Passwordstate database transaction log is currently [1-9][0-9,]* MB's in size\.$", Text(page, "DBLogStatus"))
        Assert.Equal(NoAction, Text(page, "DBLogRecommendation"))
        Assert.Contains("value=""" & Integer.MaxValue & """", page)
    End Function

    <Fact>
    Public Async Function ErrorAndQueuedEmailRules() As Task
        ' A threshold of 0 turns the log check off; counts of 1 check the singular wording.
        SetDatabase(1, 1, 0, 0)
        Dim page As String = Await LoadReportAsync(NewClient())
        Assert.Equal("There is 1 error in the error console.", Text(page, "ErrorConsoleStatus"))
        Assert.Equal("There is 1 record currently in the Queued Email table.", Text(page, "QueuedEmailStatus"))
        Assert.StartsWith("If users are not reporting any issues", Text(page, "ErrorConsoleRecommendation"))
        Assert.StartsWith("Monitor to ensure", Text(page, "QueuedEmailRecommendation"))
        Assert.True(IsRed(page, "ErrorConsoleRecommendationLabel") And IsRed(page, "QueuedEmailRecommendationLabel"))

        ' At 10, both checks give their stronger recommendation.
        SetDatabase(10, 10, 0, 0)
        page = Await LoadReportAsync(NewClient())
        Assert.StartsWith("As there are more than 10 errors", Text(page, "ErrorConsoleRecommendation"))
        Assert.StartsWith("The Passwordstate Windows Service", Text(page, "QueuedEmailRecommendation"))
        Assert.True(IsRed(page, "ErrorConsoleRecommendationLabel") And IsRed(page, "QueuedEmailRecommendationLabel"))

        ' Zero gives the plural wording, no action and no red.
        SetDatabase(0, 0, 0, 0)
        page = Await LoadReportAsync(NewClient())
        Assert.Equal("There are 0 errors in the error console.", Text(page, "ErrorConsoleStatus"))
        Assert.Equal(NoAction, Text(page, "ErrorConsoleRecommendation"))
        Assert.Equal(NoAction, Text(page, "QueuedEmailRecommendation"))
        Assert.False(IsRed(page, "ErrorConsoleRecommendationLabel") Or IsRed(page, "QueuedEmailRecommendationLabel"))
    End Function

    <Fact>
    Public Async Function AuditingRules() As Task
        ' 999,999 is one below the million boundary; the count shows thousands separators.
        SetDatabase(0, 0, 999999, 0)
        Dim page As String = Await LoadReportAsync(NewClient())
        Assert.Equal("There are 999,999 records currently in the Auditing table.", Text(page, "AuditingStatus"))
        Assert.StartsWith("Monitor progress", Text(page, "AuditingRecommendation"))
        Assert.False(IsRed(page, "AuditingRecommendationLabel"))

        SetDatabase(0, 0, 1000000, 0)
        page = Await LoadReportAsync(NewClient())
        Assert.Equal("There are 1,000,000 records currently in the Auditing table.", Text(page, "AuditingStatus"))
        Assert.StartsWith("Once the number of auditing records surpasses 1 million", Text(page, "AuditingRecommendation"))
        Assert.True(IsRed(page, "AuditingRecommendationLabel"))

        ' A single row checks the singular wording of the auditing status.
        SetDatabase(0, 0, 1, 0)
        page = Await LoadReportAsync(NewClient())
        Assert.Equal("There is 1 record currently in the Auditing table.", Text(page, "AuditingStatus"))
    End Function

    <Fact>
    Public Async Function TransactionLogRules() As Task
        ' The log check is off, so no action is shown even though the log has a size.
        SetDatabase(0, 0, 0, 0)
        Dim page As String = Await LoadReportAsync(NewClient())
        Assert.Equal(NoAction, Text(page, "DBLogRecommendation"))
        Assert.False(IsRed(page, "DBLogRecommendationLabel"))

        ' At exactly the log's size the check turns red.
        Dim logSize As Integer = Integer.Parse(Regex.Match(Text(page, "DBLogStatus"), "[0-9,]+").Value.Replace(",", ""))
        SetDatabase(0, 0, 0, logSize)
        page = Await LoadReportAsync(NewClient())
        Assert.StartsWith("Your transaction log file appears to be larger than expected", Text(page, "DBLogRecommendation"))
        Assert.Contains("<br><br>1. Create a Maintenance Plan", Text(page, "DBLogRecommendation"))
        Assert.True(IsRed(page, "DBLogRecommendationLabel"))

        ' This stays below the limit only if the log grows by less than 1000 MB between the two
        ' loads.
        SetDatabase(0, 0, 0, logSize + 1000)
        page = Await LoadReportAsync(NewClient())
        Assert.Equal(NoAction, Text(page, "DBLogRecommendation"))
        Assert.False(IsRed(page, "DBLogRecommendationLabel"))
    End Function

    <Fact>
    Public Async Function SaveStoresTheThresholdThatTheNextLoadJudgesBy() As Task
        ' The starting threshold is above any log size, so the red label seen later comes from the
        ' saved value alone.
        SetDatabase(0, 0, 0, Integer.MaxValue)
        Dim client As HttpClient = NewClient()
        Dim response As HttpResponseMessage = Await PostBackAsync(client, Await LoadReportAsync(client), "SaveButton", "1")
        ' Save answers with the page itself, not a redirect, and the page carries the popup
        ' script.
        Assert.Contains("displayPopupMessage('Setting Successfully Saved.');", Await response.Content.ReadAsStringAsync())

        ' The same client still holds its session cookie, so a plain GET opens the report without
        ' signing in again.
        Dim page As String = Await client.GetStringAsync(ReportPath)
        Assert.Contains("value=""1""", page)
        ' The log is at least 1 MB, so the new 1 MB threshold marks it red.
        Assert.True(IsRed(page, "DBLogRecommendationLabel"))
    End Function

End Class
