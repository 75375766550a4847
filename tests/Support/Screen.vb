Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>
''' One user's browser on the credit-note screen: its own session cookie, the page as last
''' received, and the form fields the browser would post. Clicks are the UpdatePanel async
''' postbacks the page's script manager makes; the delta answer is merged into the page the way
''' the browser's PageRequestManager merges it.
''' </summary>
Public Class Screen

    Public Const PagePath As String = "/IP/IPCreditNote.aspx"

    Private ReadOnly cookies As New CookieContainer()
    Private pageUrl As String
    Private page As String = ""
    Private formFields As New List(Of FormField)

    ''' <summary>The page as the browser holds it now.</summary>
    Public ReadOnly Property Html As String
        Get
            Return page
        End Get
    End Property

    ''' <summary>The form's fields (name, value, disabled), as the user sees and edits them.</summary>
    Public ReadOnly Property Fields As List(Of FormField)
        Get
            Return formFields
        End Get
    End Property

    ''' <summary>The startup scripts of the last answer, in order.</summary>
    Public ReadOnly Property Scripts As New List(Of String)

    ''' <summary>Signs in through the stand-in and opens the screen it sends the browser to.</summary>
    Public Shared Function SignIn(Optional user As String = "U1") As Screen
        Dim browser As New Screen()
        Using answer As HttpWebResponse = browser.Send("GET", "/SignIn.ashx?UserCode=" & user & "&HoCode=H1&IpCounter=C1", Nothing, Nothing)
            Assert.Equal(HttpStatusCode.Found, answer.StatusCode)
        End Using
        Return browser.Open()
    End Function

    ''' <summary>GETs the screen (with an optional query string, e.g. "?rislno=1").</summary>
    Public Function Open(Optional query As String = "") As Screen
        pageUrl = Site.BaseUrl & PagePath & query
        Using answer As HttpWebResponse = Send("GET", PagePath & query, Nothing, Nothing)
            Assert.Equal(HttpStatusCode.OK, answer.StatusCode)
            page = ReadBody(answer)
        End Using
        Scripts.Clear()
        Scripts.AddRange(StartupScripts(page))
        formFields = FormField.Parse(page)
        Return Me
    End Function

    ''' <summary>A GET of the screen that is not followed: the status and the Location header.</summary>
    Public Function Peek() As HttpWebResponse
        Return Send("GET", PagePath, Nothing, Nothing)
    End Function

    ''' <summary>Sets a field the way typing (or the page script) would.</summary>
    Public Sub SetValue(name As String, value As String)
        Field(name).Value = value
    End Sub

    Public Function Value(name As String) As String
        Return Field(name).Value
    End Function

    Public Function Field(name As String) As FormField
        Dim found As FormField = Fields.FirstOrDefault(Function(f) f.Name = name)
        If found Is Nothing Then Throw New Xunit.Sdk.XunitException("The page has no field " & name & ".")
        Return found
    End Function

    Public Function HasField(name As String) As Boolean
        Return Fields.Any(Function(f) f.Name = name)
    End Function

    ''' <summary>
    ''' Clicks a server button (asp:Button) or a __doPostBack target (HtmlInputButton) as an async
    ''' postback of UpdatePanel1, then merges the answer into the page.
    ''' </summary>
    Public Sub Click(button As String)
        Dim isSubmit As Boolean = Regex.IsMatch(Html, "<input type=""submit"" name=""" & Regex.Escape(button) & """")
        Dim body As New StringBuilder()
        AddPair(body, "ScriptManager1", "UpdatePanel1|" & button)
        For Each f As FormField In Fields
            If f.Disabled Then Continue For
            If f.Name = "__EVENTTARGET" Then
                AddPair(body, f.Name, If(isSubmit, "", button))
            Else
                AddPair(body, f.Name, f.Value)
            End If
        Next
        AddPair(body, "__ASYNCPOST", "true")
        If isSubmit Then
            Dim m As Match = Regex.Match(Html, "<input type=""submit"" name=""" & Regex.Escape(button) & """ value=""([^""]*)""")
            AddPair(body, button, HttpUtility.HtmlDecode(m.Groups(1).Value))
        End If
        Dim headers As New Dictionary(Of String, String) From {{"X-MicrosoftAjax", "Delta=true"}}
        Using answer As HttpWebResponse = Send("POST", New Uri(New Uri(pageUrl), FormAction()).PathAndQuery, body.ToString(), headers)
            Assert.Equal(HttpStatusCode.OK, answer.StatusCode)
            Merge(ReadBody(answer))
        End Using
    End Sub

    ''' <summary>The message of the last ShowError call the answer asks for ("" when none).</summary>
    Public Function Message() As String
        For i As Integer = Scripts.Count - 1 To 0 Step -1
            Dim m As Match = Regex.Match(Scripts(i), "ShowError\(\s*'(\w+)'\s*,\s*'([^']*)'\s*\)")
            If m.Success Then Return m.Groups(2).Value
        Next
        Return ""
    End Function

    ''' <summary>The data item indexes (0, 1, ...) a repeater rendered.</summary>
    Public Function Items(repeater As String) As List(Of Integer)
        Dim found As New SortedSet(Of Integer)()
        For Each f As FormField In Fields
            Dim m As Match = Regex.Match(f.Name, "^" & repeater & "\$ctl(\d+)\$")
            If m.Success Then found.Add(Integer.Parse(m.Groups(1).Value) - 1)
        Next
        Return found.ToList()
    End Function

    ''' <summary>The posted name of a control in data item i of a repeater.</summary>
    Public Shared Function Cell(repeater As String, item As Integer, id As String) As String
        Return repeater & "$ctl" & (item + 1).ToString("00") & "$" & id
    End Function

    ''' <summary>The value of one control in every item of a repeater, in order.</summary>
    Public Function Column(repeater As String, id As String) As List(Of String)
        Return Items(repeater).Select(Function(i) Value(Cell(repeater, i, id))).ToList()
    End Function

    ''' <summary>Attribute text of the element with that id (e.g. the style of a label).</summary>
    Public Function Attribute(id As String, name As String) As String
        Dim tag As Match = Regex.Match(Html, "<[a-z]+\b[^>]*\bid=""" & Regex.Escape(id) & """[^>]*>", RegexOptions.IgnoreCase)
        If Not tag.Success Then Return Nothing
        Dim m As Match = Regex.Match(tag.Value, "\b" & name & "\s*=\s*(?:""([^""]*)""|'([^']*)')", RegexOptions.IgnoreCase)
        Return If(m.Success, HttpUtility.HtmlDecode(m.Groups(1).Value & m.Groups(2).Value), Nothing)
    End Function

    ''' <summary>The trimmed text of every label with that id, in page order.</summary>
    Public Function Labels(id As String) As List(Of String)
        Return Regex.Matches(Html, "<label id=""" & Regex.Escape(id) & """[^>]*>([^<]*)</label>").
            Cast(Of Match)().Select(Function(m) HttpUtility.HtmlDecode(m.Groups(1).Value).Trim()).ToList()
    End Function

    ' ------------------------------------------------------------------ plumbing

    Private Function FormAction() As String
        Return HttpUtility.HtmlDecode(Regex.Match(Html, "<form [^>]*action=""([^""]*)""").Groups(1).Value)
    End Function

    ''' <summary>Applies a delta answer: panel contents, hidden fields, startup scripts.</summary>
    Private Sub Merge(delta As String)
        Scripts.Clear()
        Dim pos As Integer = 0
        While pos < delta.Length
            Dim bar1 As Integer = delta.IndexOf("|"c, pos)
            Dim length As Integer = Integer.Parse(delta.Substring(pos, bar1 - pos))
            Dim bar2 As Integer = delta.IndexOf("|"c, bar1 + 1)
            Dim type As String = delta.Substring(bar1 + 1, bar2 - bar1 - 1)
            Dim bar3 As Integer = delta.IndexOf("|"c, bar2 + 1)
            Dim id As String = delta.Substring(bar2 + 1, bar3 - bar2 - 1)
            Dim content As String = delta.Substring(bar3 + 1, length)
            pos = bar3 + 1 + length + 1
            Select Case type
                Case "updatePanel" : ReplacePanel(id, content)
                Case "hiddenField" : SetHidden(id, content)
                Case "scriptStartupBlock" : Scripts.Add(content)
                Case "error", "pageRedirect" : Throw New Xunit.Sdk.XunitException("The async postback answered " & type & ": " & content)
            End Select
        End While
        formFields = FormField.Parse(page)
    End Sub

    Private Sub ReplacePanel(id As String, content As String)
        Dim open As String = "<div id=""" & id & """>"
        Dim start As Integer = page.IndexOf(open, StringComparison.Ordinal) + open.Length
        Dim depth As Integer = 1
        For Each m As Match In Regex.Matches(page.Substring(start), "<div\b|</div>")
            depth += If(m.Value = "</div>", -1, 1)
            If depth = 0 Then
                page = page.Substring(0, start) & content & page.Substring(start + m.Index)
                Return
            End If
        Next
        Throw New Xunit.Sdk.XunitException("Panel " & id & " is not closed in the page.")
    End Sub

    Private Sub SetHidden(id As String, content As String)
        page = Regex.Replace(page, "(<input type=""hidden"" name=""" & Regex.Escape(id) & """ id=""" & Regex.Escape(id) & """ value="")[^""]*("")",
                             Function(m) m.Groups(1).Value & HttpUtility.HtmlAttributeEncode(content) & m.Groups(2).Value)
    End Sub

    Private Shared Function StartupScripts(page As String) As IEnumerable(Of String)
        Return Regex.Matches(page, "<script type=""text/javascript"">//<!\[CDATA\[\s*(.*?)//\]\]></script>", RegexOptions.Singleline).
            Cast(Of Match)().SelectMany(Function(m) m.Groups(1).Value.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    Private Shared Sub AddPair(body As StringBuilder, name As String, value As String)
        If body.Length > 0 Then body.Append("&"c)
        body.Append(HttpUtility.UrlEncode(name)).Append("="c).Append(HttpUtility.UrlEncode(If(value, "")))
    End Sub

    Friend Shared Function ReadBody(answer As HttpWebResponse) As String
        Using reader As New StreamReader(answer.GetResponseStream(), Encoding.UTF8)
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>The exception and message of an error page, else the start of the answer.</summary>
    Private Shared Function Summary(body As String) As String
        Dim m As Match = Regex.Match(body, "<h1>([^<]*)</h1>\s*<h2 class=""exceptionMessage"">([^<]*)</h2>")
        Return If(m.Success, m.Groups(1).Value & ": " & HttpUtility.HtmlDecode(m.Groups(2).Value), Left(body, 500))
    End Function

    ''' <summary>One request with this browser's cookies; redirects are not followed.</summary>
    Public Function Send(method As String, path As String, body As String, headers As Dictionary(Of String, String),
                         Optional contentType As String = "application/x-www-form-urlencoded; charset=utf-8") As HttpWebResponse
        Dim request As HttpWebRequest = CType(WebRequest.Create(Site.BaseUrl & path), HttpWebRequest)
        request.Method = method
        request.CookieContainer = cookies
        request.AllowAutoRedirect = False
        ' No time limits here: under Mono each one is a timer (per request, per read, per idle
        ' connection) that stays in the timer thread's list after the run, and sorting that list as
        ' the process exits can crash the runner after every test passed. scripts/test.sh limits the run.
        request.Timeout = Threading.Timeout.Infinite
        request.ReadWriteTimeout = Threading.Timeout.Infinite
        request.ServicePoint.MaxIdleTime = Threading.Timeout.Infinite
        If headers IsNot Nothing Then
            For Each pair As KeyValuePair(Of String, String) In headers
                request.Headers(pair.Key) = pair.Value
            Next
        End If
        If body IsNot Nothing Then
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(body)
            request.ContentType = contentType
            request.ContentLength = bytes.Length
            Using stream As Stream = request.GetRequestStream()
                stream.Write(bytes, 0, bytes.Length)
            End Using
        End If
        Try
            Return CType(request.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            Dim failed As HttpWebResponse = CType(ex.Response, HttpWebResponse)
            Throw New Xunit.Sdk.XunitException(method & " " & path & " answered " & CInt(failed.StatusCode) & ": " & Summary(ReadBody(failed)))
        End Try
    End Function

End Class

''' <summary>A field of the page's form, as a browser would post it.</summary>
Public Class FormField
    Public Property Name As String
    Public Property Value As String
    ''' <summary>Disabled fields are shown but not posted.</summary>
    Public Property Disabled As Boolean

    Private Shared ReadOnly ControlTag As New Regex("<(input|select|textarea)\b([^>]*)>", RegexOptions.IgnoreCase)
    Private Shared ReadOnly AttributePair As New Regex("([\w:$-]+)\s*=\s*(?:""([^""]*)""|'([^']*)')")

    ''' <summary>The named inputs, selects and text areas inside the page's form, in page order
    ''' (buttons are posted only when clicked).</summary>
    Public Shared Function Parse(page As String) As List(Of FormField)
        Dim start As Integer = page.IndexOf("<form ", StringComparison.Ordinal)
        Dim finish As Integer = page.LastIndexOf("</form>", StringComparison.Ordinal)
        Dim form As String = page.Substring(start, finish - start)
        Dim result As New List(Of FormField)()
        For Each tag As Match In ControlTag.Matches(form)
            Dim attrs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each pair As Match In AttributePair.Matches(tag.Groups(2).Value)
                attrs(pair.Groups(1).Value) = HttpUtility.HtmlDecode(pair.Groups(2).Value & pair.Groups(3).Value)
            Next
            If Not attrs.ContainsKey("name") Then Continue For
            Dim kind As String = tag.Groups(1).Value.ToLowerInvariant()
            Dim field As New FormField With {.Name = attrs("name"), .Disabled = attrs.ContainsKey("disabled")}
            Select Case kind
                Case "input"
                    Dim type As String = If(attrs.ContainsKey("type"), attrs("type").ToLowerInvariant(), "text")
                    If type = "submit" OrElse type = "button" OrElse type = "image" OrElse type = "reset" Then Continue For
                    If (type = "checkbox" OrElse type = "radio") AndAlso Not attrs.ContainsKey("checked") Then Continue For
                    field.Value = If(attrs.ContainsKey("value"), attrs("value"), "")
                Case "select"
                    Dim body As String = form.Substring(tag.Index + tag.Length, form.IndexOf("</select>", tag.Index, StringComparison.OrdinalIgnoreCase) - tag.Index - tag.Length)
                    Dim options As List(Of Match) = Regex.Matches(body, "<option([^>]*)>").Cast(Of Match)().ToList()
                    Dim chosen As Match = If(options.FirstOrDefault(Function(o) o.Groups(1).Value.Contains("selected")), options.FirstOrDefault())
                    field.Value = If(chosen Is Nothing, "", HttpUtility.HtmlDecode(Regex.Match(chosen.Groups(1).Value, "value=""([^""]*)""").Groups(1).Value))
                Case Else
                    Dim close As Integer = form.IndexOf("</textarea>", tag.Index, StringComparison.OrdinalIgnoreCase)
                    field.Value = HttpUtility.HtmlDecode(form.Substring(tag.Index + tag.Length, close - tag.Index - tag.Length))
            End Select
            result.Add(field)
        Next
        Return result
    End Function

    ''' <summary>The options (value, text) of a select of the page.</summary>
    Public Shared Function Options(page As String, name As String) As List(Of KeyValuePair(Of String, String))
        Dim selectElement As Match = Regex.Match(page, "<select name=""" & Regex.Escape(name) & """[^>]*>(.*?)</select>", RegexOptions.Singleline)
        Return Regex.Matches(selectElement.Groups(1).Value, "<option[^>]*value=""([^""]*)""[^>]*>([^<]*)</option>").Cast(Of Match)().
            Select(Function(m) New KeyValuePair(Of String, String)(HttpUtility.HtmlDecode(m.Groups(1).Value), HttpUtility.HtmlDecode(m.Groups(2).Value))).ToList()
    End Function

End Class
