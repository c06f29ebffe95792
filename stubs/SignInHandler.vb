' Stand-in for the larger program's sign-in, which is not part of this page: it keeps the user and
' the hospital in the session under the names the page reads, then opens the page.
Public Class SignInHandler
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("UserCode") = context.Request("UserCode")
        context.Session("HoCode") = context.Request("HoCode")
        context.Response.Redirect("/BloodBank/REorPendingScreening.aspx")
    End Sub
End Class
