Namespace Cylaza.Mediware.CAS.Core

    Public Class GenFunction

        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return New ClassDbFunctions().ConvertToDate(text, result, format)
        End Function

        ''' <summary>Appends the message and the exception to the day's log file in the LogFolder setting.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal formName As String, ByVal userCode As String)
            Dim folder As String = IO.Path.Combine(HttpRuntime.AppDomainAppPath, ConfigurationManager.AppSettings("LogFolder"))
            IO.Directory.CreateDirectory(folder)
            IO.File.AppendAllText(IO.Path.Combine(folder, "Error_" & Date.Today.ToString("yyyyMMdd") & ".log"),
                                  Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & vbCrLf & ex.ToString() & vbCrLf)
        End Sub

        ''' <summary>Sends a request with no signed-in user to the sign-in page, with the way back.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing Then
                context.Response.Redirect("~/SignIn.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

    End Class

End Namespace
