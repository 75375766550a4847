Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Page helpers: client scripts, dates, the error log, the sign-in guard and the
    ''' client address.</summary>
    Public Class GenFunction

        Private Shared scriptCounter As Long
        Private Shared ReadOnly logLock As New Object()

        ''' <summary>
        ''' Registers a script to run when the page (or the UpdatePanel of an async postback)
        ''' arrives in the browser. Every call gets its own key, so scripts repeated in one request
        ''' all run, in the order registered; each ends with a line break, since a full page writes
        ''' them one after another into one script block. addScriptTags wraps the script in script
        ''' tags; a bare script (one without script tags) is always wrapped, since the browser would
        ''' not run it otherwise.
        ''' </summary>
        Public Sub RunScript(page As Page, script As String, addScriptTags As Boolean)
            Dim key As String = "GenFunction.RunScript." & Interlocked.Increment(scriptCounter).ToString(CultureInfo.InvariantCulture)
            Dim wrap As Boolean = addScriptTags OrElse script.IndexOf("<script", StringComparison.OrdinalIgnoreCase) < 0
            ScriptManager.RegisterStartupScript(page, page.GetType(), key, script & Environment.NewLine, wrap)
        End Sub

        ''' <summary>The date written with the given format (invariant culture).</summary>
        Public Function GetDateString(value As Date, format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Reads text written with the given format (for example "dd/MM/yyyy") into result and
        ''' returns True; returns False and sets result to Date.MinValue when the text does not fit.
        ''' Text that carries a time of day is what Date.ToString() writes, so when it does not fit
        ''' the format it is read in the current culture.
        ''' </summary>
        Public Function ConvertToDate(text As String, ByRef result As Date, format As String) As Boolean
            Dim value As String = If(text, "").Trim()
            If Date.TryParseExact(value, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result) Then Return True
            If value.Contains(":") AndAlso Date.TryParse(value, CultureInfo.CurrentCulture, DateTimeStyles.None, result) Then Return True
            result = Date.MinValue
            Return False
        End Function

        ''' <summary>Appends the message and the exception to App_Data/logs/error.log of the site.</summary>
        Public Sub AddToLogFile(message As String, ex As Exception, detail1 As String, detail2 As String)
            Dim root As String = HttpRuntime.AppDomainAppPath
            If String.IsNullOrEmpty(root) Then root = AppDomain.CurrentDomain.BaseDirectory
            Dim folder As String = Path.Combine(Path.Combine(root, "App_Data"), "logs")
            Dim line As New System.Text.StringBuilder()
            line.Append(Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
            line.Append(" | ").Append(message)
            If Not String.IsNullOrEmpty(detail1) Then line.Append(" | ").Append(detail1)
            If Not String.IsNullOrEmpty(detail2) Then line.Append(" | ").Append(detail2)
            If ex IsNot Nothing Then line.Append(Environment.NewLine).Append(ex.ToString())
            line.Append(Environment.NewLine)
            Try
                SyncLock logLock
                    Directory.CreateDirectory(folder)
                    File.AppendAllText(Path.Combine(folder, "error.log"), line.ToString())
                End SyncLock
            Catch ioError As IOException
                ' The log is written from error handlers: a log that cannot be written must not
                ' turn a handled error into an unhandled one. The trace keeps the message.
                Trace.TraceError("Cannot write the error log: " & ioError.Message & " | " & line.ToString())
            Catch accessError As UnauthorizedAccessException
                Trace.TraceError("Cannot write the error log: " & accessError.Message & " | " & line.ToString())
            End Try
        End Sub

        ''' <summary>Sends a request without a signed-in user (no UserCode in the session) to the
        ''' sign-in page.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context Is Nothing Then Return
            Dim user As Object = If(context.Session Is Nothing, Nothing, context.Session("UserCode"))
            If user Is Nothing OrElse Convert.ToString(user) = "" Then
                context.Response.Redirect("~/SignIn.ashx")
            End If
        End Sub

        ''' <summary>The client's address: the first X-Forwarded-For entry, else the remote address.</summary>
        Public Function GetClientIPAddress() As String
            Dim context As HttpContext = HttpContext.Current
            If context Is Nothing Then Return ""
            Dim forwarded As String = context.Request.Headers("X-Forwarded-For")
            If Not String.IsNullOrEmpty(forwarded) Then
                Dim first As String = forwarded.Split(","c)(0).Trim()
                If first <> "" Then Return first
            End If
            Return context.Request.UserHostAddress
        End Function

    End Class

End Namespace
