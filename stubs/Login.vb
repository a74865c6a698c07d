' Stand-in for the hospital's sign-in, which is not part of this code: /Login.aspx?HoCode=H1 puts the
' hospital code into the session, as the real sign-in does, and opens the call schedule page.
Public Class Login
    Implements System.Web.IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
        context.Session("HoCode") = context.Request.QueryString("HoCode")
        context.Response.Redirect("~/NS/EmergencyCallShedule.aspx")
    End Sub

    Public ReadOnly Property IsReusable As Boolean Implements System.Web.IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

End Class
