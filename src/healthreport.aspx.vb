' Builds an administrator health report on four measures: error console entries, queued emails,
' auditing records and the database transaction log size. Each measure gets a status sentence and
' a recommendation, and the recommendation heading turns red when the value crosses its threshold.
' On the first request, Page_Load fills the log-size threshold textbox from the stored setting
' before building the report, because the log check reads that textbox. Save writes the textbox
' value back to storage and shows a confirmation popup, but does not rebuild the report.
Imports System.Drawing
Imports System.Web.UI
Imports Passwordstate

Public Class help_healthreport
    Inherits System.Web.UI.Page

    Protected WithEvents litHead As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadStyleSheetManager1 As Global.Telerik.Web.UI.RadStyleSheetManager
    Protected WithEvents RadScriptManager1 As Global.Telerik.Web.UI.RadScriptManager
    Protected WithEvents RadAjaxManager1 As Global.Telerik.Web.UI.RadAjaxManager
    Protected WithEvents Image1 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents ErrorConsoleStatus As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ErrorConsoleRecommendationLabel As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ErrorConsoleRecommendation As Global.System.Web.UI.WebControls.Label
    Protected WithEvents QueuedEmailStatus As Global.System.Web.UI.WebControls.Label
    Protected WithEvents QueuedEmailRecommendationLabel As Global.System.Web.UI.WebControls.Label
    Protected WithEvents QueuedEmailRecommendation As Global.System.Web.UI.WebControls.Label
    Protected WithEvents AuditingStatus As Global.System.Web.UI.WebControls.Label
    Protected WithEvents AuditingRecommendationLabel As Global.System.Web.UI.WebControls.Label
    Protected WithEvents AuditingRecommendation As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DBLogStatus As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DBLogRecommendationLabel As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DBLogRecommendation As Global.System.Web.UI.WebControls.Label
    Protected WithEvents HealthSQLLogSize As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SaveButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents ReturnButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents RegularExpressionValidator1 As Global.System.Web.UI.WebControls.RegularExpressionValidator
    Protected WithEvents ValidationSummary1 As Global.System.Web.UI.WebControls.ValidationSummary
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The session status check runs first, with the current path, before the styling is set or
        ' the administrator check is made.
        Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)
        litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

        ' Admin Check
        If Session("UserIsAdministrator") <> True Then
            ' Passing True ends the response, so a non-administrator never reaches the report
            ' queries below, nor the Save handler on a postback.
            Page.Response.Redirect("/error/nonsecurityadmin.aspx", True)
        End If

        ' The report and the threshold load only on the first request, so on a Save postback the
        ' textbox keeps the value the user typed.
        If Not Page.IsPostBack Then
            ' This line must come before QueryHealthReportInformation, because the log-size check
            ' compares against this textbox's text.
            HealthSQLLogSize.Text = SystemSetting.GetHealthSQLLogSize()
            QueryHealthReportInformation()

            ' On a passive node the setting stays visible, but Save is disabled, its client click
            ' script is cleared and it is styled as disabled.
            If Session("PassiveNode") = True Then
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
            End If
        End If

    End Sub


    ''' <summary>
    ''' Each section writes its count with singular or plural wording, then picks a recommendation
    ''' by threshold; the heading label, not the recommendation text, is coloured red.
    ''' </summary>
    Public Sub QueryHealthReportInformation()

        ' _count is reused by all four sections, and each section overwrites it before reading it.
        Dim _count As Integer = ErrorConsole.CountErrorConsoleErrors()
        ' Only exactly one uses singular wording, so zero reads "There are 0 errors".
        If _count = 1 Then
            ErrorConsoleStatus.Text = "There is " & _count.ToString() & " error in the error console."
        Else
            ErrorConsoleStatus.Text = "There are " & _count.ToString() & " errors in the error console."
        End If

        If _count = 0 Then
            ErrorConsoleRecommendation.Text = "No action required."
        Else
            ErrorConsoleRecommendationLabel.ForeColor = Color.Red

            ' Any nonzero count turns the heading red; 1 to 9 errors get the monitoring advice,
            ' and 10 or more get the investigation advice.
            If _count < 10 Then
                ErrorConsoleRecommendation.Text = "If users are not reporting any issues, it is recommended you monitor the error console to see if the number of errors increases."
            Else
                ErrorConsoleRecommendation.Text = "As there are more than 10 errors currently, it is recommended that you investigate these issues. If resolved, you can purge the errors from the console."
            End If
        End If

        _count = Email.CountQueuedEmails()
        If _count = 1 Then
            QueuedEmailStatus.Text = "There is " & _count.ToString() & " record currently in the Queued Email table."
        Else
            QueuedEmailStatus.Text = "There are " & _count.ToString() & " records currently in the Queued Email table."
        End If

        If _count = 0 Then
            QueuedEmailRecommendation.Text = "No action required."
        Else
            QueuedEmailRecommendationLabel.ForeColor = Color.Red

            ' Same thresholds as the error console: 1 to 9 queued records means monitor, 10 or
            ' more means investigate.
            If _count < 10 Then
                QueuedEmailRecommendation.Text = "Monitor to ensure this count does not continue to increase."
            Else
                QueuedEmailRecommendation.Text = "The Passwordstate Windows Service checks the Queued Email table once a minute to see if there are any emails to send. As there currently is more than 10 records in the queue, this could indicate an issue which needs to be investigated. Check your email settings in Passwordstate, and the Application Event Log on your web server for any errors."
            End If
        End If

        _count = Audit.CountAuditingRecords()
        If _count = 1 Then
            AuditingStatus.Text = "There is " & _count.ToString() & " record currently in the Auditing table."
        Else
            ' The plural branch uses "N0" grouping, so 1234567 records shows as 1,234,567 under a
            ' culture that uses comma separators.
            AuditingStatus.Text = "There are " & _count.ToString("N0") & " records currently in the Auditing table."
        End If

        If _count = 0 Then
            AuditingRecommendation.Text = "No action required."
        ElseIf _count < 1000000 Then
            AuditingRecommendation.Text = "Monitor progress as the quantity reaches 1 million records. Once it does, further recommendations will be provided."
        Else
            AuditingRecommendationLabel.ForeColor = Color.Red
            AuditingRecommendation.Text = "Once the number of auditing records surpasses 1 million records, it is recommended you export data from the Auditing screen and keep for compliance reasons if required, and then use the 'Purge' feature to remove old records. If you do not see the Purge button on the Auditing screen, you will need to enable the option on the System Settings -> Miscellaneous screen."
        End If

        _count = Common.QueryDBLogFileSize()
        ' The log size is an integer number of megabytes, formatted with group separators.
        DBLogStatus.Text = "Your Passwordstate database transaction log is currently " & _count.ToString("N0") & " MB's in size."

        ' Only the exact text "0" turns this check off; any other text is converted with CInt.
        If HealthSQLLogSize.Text = "0" Then
            DBLogRecommendation.Text = "No action required."
        ElseIf _count < CInt(HealthSQLLogSize.Text) Then
            DBLogRecommendation.Text = "No action required."
        Else
            DBLogRecommendationLabel.ForeColor = Color.Red

            ' The <br> tags in this text are rendered as line breaks by the label.
            Dim _recommendation As String = "Your transaction log file appears to be larger than expected, meaning that possibly you are not backing up the Passwordstate database correctly. Please consider the following:<br><br>"
            _recommendation &= "1. Create a Maintenance Plan in SQL which backs up the transaction log, and shrinks it at the same time<br>"
            _recommendation &= "2. Consider the use of SQL commands like 'DBCC SHRINKDATABASE' to shrink the file<br>"
            _recommendation &= "3. If you do not require point in time recovery throughout the day via transaction log restores, then you can enable a 'Simple' Recovery mode for your database, and then run the DBCC SHRINKDATABASE command."

            DBLogRecommendation.Text = _recommendation
        End If

    End Sub

    Protected Sub ReturnButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReturnButton.Click
        ' This Redirect overload ends the current response.
        Page.Response.Redirect("/admin/default.aspx")
    End Sub


    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        ' The textbox text is passed as entered, and the report is not re-run here.
        SystemSetting.UpdateHealthSQLLogSize(HealthSQLLogSize.Text)

        Dim strAlert As String = "displayPopupMessage('" & "Setting Successfully Saved." & "');"
        ' The static ScriptManager registration lets the popup script run after a partial postback
        ' inside the AJAX panel as well as after a full one; passing True wraps it in script tags.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", strAlert, True)

    End Sub
End Class
