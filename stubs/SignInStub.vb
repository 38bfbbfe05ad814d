' STAND-IN for the larger application's sign-in page, which this repository does not hold.
' It checks no password: it takes a user code and a doctor code, keeps them in the session as
' Session("UserCode") and Session("DoCode"), and returns to the page that sent the user here.
' Mapped at /SignIn.aspx in src/web.config.
Public Class SignInStub
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userCode As String = context.Request("UserCode")
        Dim returnUrl As String = context.Request("ReturnUrl")
        If String.IsNullOrEmpty(userCode) Then
            context.Response.ContentType = "text/html"
            context.Response.Write("<!DOCTYPE html><html><body><form method=""get""><h3>Sign in (stand-in)</h3>" &
                                   "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """ />" &
                                   "User code <input name=""UserCode"" /> Doctor code <input name=""DoCode"" /> <input type=""submit"" value=""Sign in"" />" &
                                   "</form></body></html>")
            Return
        End If
        context.Session("UserCode") = userCode
        context.Session("DoCode") = context.Request("DoCode")
        context.Response.Redirect(If(String.IsNullOrEmpty(returnUrl), "~/EMR/Vitals.aspx", returnUrl))
    End Sub

End Class
