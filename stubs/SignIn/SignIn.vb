' Stand-in for the application's sign-in page, which is not part of this project: it checks no user or
' password. It takes the four values that the real sign-in puts into the session from a form and goes on
' to Store/Damage.aspx. Served by the same application at /SignIn.ashx (setting SignInPage in src/web.config).
Imports System.Web

Public Class SignInStub
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Private Shared ReadOnly SessionKeys As String() = {"UserCode", "UserName", "OutletCode", "HoCode"}

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        If context.Request.HttpMethod = "POST" Then
            For Each sKey As String In SessionKeys
                context.Session(sKey) = context.Request.Form(sKey)
            Next
            context.Response.Redirect(VirtualPathUtility.ToAbsolute("~/Store/Damage.aspx"))
        End If
        context.Response.Write("<html><head><title>Sign in</title></head><body><form method=""post"">")
        For Each sKey As String In SessionKeys
            context.Response.Write(String.Format("<p><label>{0} <input name=""{0}"" /></label></p>", sKey))
        Next
        context.Response.Write("<input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property
End Class
