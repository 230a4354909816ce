Imports System.Web
Imports System.Web.SessionState

''' <summary>
''' Stand-in for the hospital system's sign-in: SignIn.ashx?UserCode=..&amp;HoCode=..&amp;UserName=..&amp;ReturnUrl=..
''' puts the user into the session, as the real login does, and redirects to ReturnUrl.
''' </summary>
Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        For Each key In {"UserCode", "HoCode", "UserName"}
            context.Session(key) = context.Request.QueryString(key)
        Next
        context.Response.Redirect(context.Request.QueryString("ReturnUrl"))
    End Sub
End Class
