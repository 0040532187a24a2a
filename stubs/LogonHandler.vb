' Stand-in for the larger program's sign-in, which is no part of this project. It signs the session
' in as the account that web.config's appSettings describe (UserIsAdministrator and PassiveNode,
' True or False) and sends the browser back to its ReturnUrl.
Imports System.Configuration
Imports System.Web
Imports System.Web.SessionState

Public Class LogonHandler
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("UserIsAdministrator") = CBool(ConfigurationManager.AppSettings("UserIsAdministrator"))
        context.Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
        context.Response.Redirect(context.Request.QueryString("ReturnUrl"), False)
    End Sub

End Class
