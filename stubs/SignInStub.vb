' Stand-in for the larger application's sign-in service, which is not part of this module.
' It checks no password: it takes a user code, keeps it in Session("UserCode") and returns to
' the page that asked (ReturnUrl).
Imports System.Web
Imports System.Web.SessionState

Public Class SignInStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userCode As String = context.Request.Form("UserCode")
        If context.Request.HttpMethod = "POST" AndAlso Not String.IsNullOrEmpty(userCode) Then
            context.Session("UserCode") = userCode
            context.Response.Redirect(context.Request.QueryString("ReturnUrl"))
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<html><body><form method=""post"">User code <input name=""UserCode"" /> <input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub

End Class
