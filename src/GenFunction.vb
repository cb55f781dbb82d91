''' <summary>Helpers that the web pages share: the session check, dates, scripts and the log file.</summary>
Public Class GenFunction
    ''' <summary>Sends a request whose session has no UserCode to the sign-in page, which sends it back here.</summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("UserCode") Is Nothing Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ''' <summary>Reads <paramref name="text"/> in <paramref name="format"/> (such as dd/MM/yyyy) into
    ''' <paramref name="value"/>; False when it is no such date.</summary>
    Public Function ConvertToDate(text As String, ByRef value As Date, format As String) As Boolean
        Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
    End Function

    ''' <summary>Runs <paramref name="script"/> in the browser once the page, or the partial postback, has loaded.</summary>
    ''' <param name="flag">Every caller passes False; it changes nothing here.</param>
    Public Sub RunScript(page As Page, script As String, flag As Boolean)
        ScriptManager.RegisterStartupScript(page, page.GetType(), script, script, True)
    End Sub

    ''' <summary>Appends the time, the message and the exception to the file that the LogFile setting names.</summary>
    ''' <remarks>Every caller passes the last two empty; they add nothing here.</remarks>
    Public Sub AddToLogFile(message As String, ex As Exception, text1 As String, text2 As String)
        Dim path As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFile"))
        File.AppendAllText(path, Date.Now.ToString("yyyy-MM-dd HH:mm:ss ") & message & Environment.NewLine & ex.ToString() & Environment.NewLine)
    End Sub
End Class
