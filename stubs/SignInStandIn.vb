' Stand-in for the hospital system's sign-in, which is not part of this project. It signs in whoever
' asks: GET /SignIn.aspx?HoCode=..&UserCode=..&OutletCode=..&ReturnUrl=.. sets the three session values
' that the pages read and redirects to ReturnUrl.
Public Class SignInStandIn
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("HoCode") = context.Request("HoCode")
        context.Session("UserCode") = context.Request("UserCode")
        context.Session("OutletCode") = context.Request("OutletCode")
        context.Response.Redirect(context.Request("ReturnUrl"))
    End Sub

End Class
