''' <summary>
''' Helpers that the laundry pages share: the session check, dd/MM/yyyy dates, client scripts and the log file.
''' </summary>
Public Class GenFunction

    Private Shared ReadOnly LogLock As New Object

    ''' <summary>
    ''' Sends a user whose session holds no head office code to the sign-in page, with the way back here.
    ''' </summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If String.IsNullOrEmpty(CStr(context.Session("HoCode"))) Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' False when the text is not a date in exactly that format.
    ''' </summary>
    Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
        Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
    End Function

    ''' <summary>
    ''' Runs the statements in the browser once the page, or a partial update of it, has loaded. With once
    ''' True the same script runs once however often it is asked for in a request; with False every call runs.
    ''' </summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal once As Boolean)
        Dim key As String = If(once, script, Guid.NewGuid().ToString())
        ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, True)
    End Sub

    ''' <summary>
    ''' Appends an entry to the log file that the LogFile setting names under the site.
    ''' </summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal detail1 As String, ByVal detail2 As String)
        Dim entry As New StringBuilder
        entry.AppendLine(Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message)
        If ex IsNot Nothing Then entry.AppendLine(ex.ToString())
        If detail1 <> "" Then entry.AppendLine(detail1)
        If detail2 <> "" Then entry.AppendLine(detail2)
        Dim path As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
        SyncLock LogLock
            Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
            File.AppendAllText(path, entry.ToString())
        End SyncLock
    End Sub

End Class
