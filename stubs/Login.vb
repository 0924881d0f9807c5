' Stand-in for the sign-in of the larger program, which this site does not hold: it puts the
' hospital code that it is given into Session("HoCode") and sends the browser to Lead Search.
Public Class Login
    Implements System.Web.IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements System.Web.IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
        Dim hoCode = context.Request("HoCode")
        If Not String.IsNullOrEmpty(hoCode) Then
            context.Session("HoCode") = hoCode
            context.Response.Redirect("~/SM/LeadSearch.aspx")
        Else
            context.Response.Write("<html><body><form method=""post"">Hospital code <input name=""HoCode"" /> <button type=""submit"">Sign in</button></form></body></html>")
        End If
    End Sub
End Class
