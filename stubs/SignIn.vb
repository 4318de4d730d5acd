' Stand-in for the larger program's sign-in service, which is not in this code. It checks no password:
' it puts the head office code, user code and user name of the request into the session and sends
' the browser on to the page.
Imports System.Web
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        For Each name As String In {"HoCode", "UserCode", "UserName"}
            context.Session(name) = context.Request.QueryString(name)
        Next
        context.Response.Redirect("~/src/displaysystemhome.aspx")
    End Sub

End Class
