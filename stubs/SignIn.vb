' Stand-in for the hospital system's sign-in, which is not part of this code. It stores the
' hospital (HoCode) and the user (UserCode) given in the query string in the session, where the
' real sign-in puts them, and sends the browser on to ReturnUrl. It checks no password.
Imports System.Web
Imports System.Web.SessionState

Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("HoCode") = context.Request("HoCode")
        context.Session("UserCode") = context.Request("UserCode")
        context.Response.Redirect(context.Request("ReturnUrl"))
    End Sub

End Class
