''' <summary>
''' Stand-in for the larger program's sign-in page (/Login.aspx), which this project does not hold.
''' It checks no password: it puts the UserCode and HoCode it is given into the session and sends
''' the browser back to ReturnUrl, the page that GenFunction.CheckSession came from. Without a
''' UserCode it shows a form that asks for the two codes.
''' </summary>
Public Class LoginStandIn
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        If String.IsNullOrEmpty(request("UserCode")) Then
            context.Response.Write("<!DOCTYPE html><html><body><form method=""get""><input type=""hidden"" name=""ReturnUrl"" value=""" &
                HttpUtility.HtmlAttributeEncode(request("ReturnUrl")) & """ /><label>User code <input name=""UserCode"" /></label> " &
                "<label>Hospital code <input name=""HoCode"" /></label> <input type=""submit"" value=""Sign in"" /></form></body></html>")
            Return
        End If
        context.Session("UserCode") = request("UserCode")
        context.Session("HoCode") = request("HoCode")
        context.Response.Redirect(request("ReturnUrl"))
    End Sub
End Class
