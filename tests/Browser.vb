Imports System.IO
Imports System.Net
Imports System.Net.Http

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the site over HTTP as a browser would: keeps its cookies and posts the page's form back
' with the fields as they stand (hidden, text, checked, selected; disabled ones left out).
Public Class Browser

    Public Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public Shared ReadOnly DataDir As String = Path.Combine(AppContext.BaseDirectory, "data")

    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Private _url As Uri
    Public Property Html As String = ""
    Public Property Status As HttpStatusCode
    ' The workbook that the next post sends in the file field.
    Public Property Upload As String

    Public Shared Function SignIn(ByVal loginId As String, Optional ByVal query As String = "") As Browser
        Dim browser As New Browser
        browser.Open("/SignIn.ashx?LoginId=" & loginId)
        If query <> "" Then browser.Open("/UploadFile.aspx?" & query)
        Return browser
    End Function

    Public Sub Open(ByVal path As String)
        Take(_client.GetAsync(Site & path).Result)
    End Sub

    Private Sub Take(ByVal response As HttpResponseMessage)
        Status = response.StatusCode
        _url = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ' The form's fields as a browser would post them.
    Private Function Fields() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim type As String = Attr(m.Value, "type")
            If Attr(m.Value, "disabled") IsNot Nothing OrElse Attr(m.Value, "name") Is Nothing Then Continue For
            If type = "hidden" OrElse type = "text" OrElse ((type = "radio" OrElse type = "checkbox") AndAlso Attr(m.Value, "checked") IsNot Nothing) Then
                result(Attr(m.Value, "name")) = If(Attr(m.Value, "value"), "")
            End If
        Next
        For Each m As Match In Regex.Matches(Html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            If Attr(m.Groups(1).Value, "disabled") IsNot Nothing Then Continue For
            Dim options As MatchCollection = Regex.Matches(m.Groups(2).Value, "<option\b[^>]*>")
            Dim chosen As String = If(options.Count > 0, Attr(options(0).Value, "value"), "")
            For Each o As Match In options
                If Attr(o.Value, "selected") IsNot Nothing Then chosen = Attr(o.Value, "value")
            Next
            result(Attr(m.Groups(1).Value, "name")) = chosen
        Next
        For Each m As Match In Regex.Matches(Html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            result(Attr(m.Groups(1).Value, "name")) = WebUtility.HtmlDecode(m.Groups(2).Value).TrimStart(ChrW(13), ChrW(10))
        Next
        Return result
    End Function

    ' The full name of the form element whose name ends with the given one.
    Public Function NameOf_(ByVal shortName As String) As String
        For Each m As Match In Regex.Matches(Html, "\sname=""([^""]*)""")
            If m.Groups(1).Value = shortName OrElse m.Groups(1).Value.EndsWith("$" & shortName) Then Return m.Groups(1).Value
        Next
        Throw New InvalidOperationException("No element " & shortName & " on the page.")
    End Function

    ' Posts the form back through the given control (a button, or a control that posts back, by the end of its
    ' name or by its full name), with changes given as "name=value".
    Public Sub Post(ByVal control As String, ParamArray changes() As String)
        Dim values As Dictionary(Of String, String) = Fields()
        For Each change As String In changes
            Dim pair() As String = change.Split("="c, 2)
            values(NameOf_(pair(0))) = pair(1)
        Next
        Dim target As String = If(control.Contains("$"), control, NameOf_(control))
        Dim button As Match = Regex.Match(Html, "<input\b[^>]*type=""submit""[^>]*name=""" & Regex.Escape(target) & """[^>]*>")
        If button.Success Then values(target) = Attr(button.Value, "value") Else values("__EVENTTARGET") = target
        Dim form As New MultipartFormDataContent
        For Each pair As KeyValuePair(Of String, String) In values
            form.Add(New StringContent(pair.Value), pair.Key)
        Next
        Dim fileField As Match = Regex.Match(Html, "<input\b[^>]*type=""file""[^>]*>")
        If fileField.Success AndAlso Upload IsNot Nothing Then
            form.Add(New ByteArrayContent(File.ReadAllBytes(Path.Combine(DataDir, Upload))), Attr(fileField.Value, "name"), Upload)
        End If
        Dim action As String = Attr(Regex.Match(Html, "<form\b[^>]*>").Value, "action")
        Take(_client.PostAsync(New Uri(_url, action), form).Result)
    End Sub

    ' The mail in the SMTP stand-in's maildir to the address that holds the text, or Nothing.
    Public Shared Function Mail(ByVal address As String, ByVal text As String) As String
        Dim folder As String = Path.Combine(If(Environment.GetEnvironmentVariable("MAIL_DIR"), "/tmp/helpdesk-run/mail"), "new")
        Return Directory.GetFiles(folder).Select(Function(f) File.ReadAllText(f)).FirstOrDefault(Function(m) m.Contains("To: " & address & vbLf) AndAlso m.Contains(text))
    End Function

    ' The page's text without its markup.
    Public ReadOnly Property Text() As String
        Get
            Return WebUtility.HtmlDecode(Regex.Replace(Regex.Replace(Html, "<script.*?</script>", " ", RegexOptions.Singleline), "<[^>]+>", " "))
        End Get
    End Property

    ' The text of the master page's message board, empty when hidden.
    Public ReadOnly Property Message() As String
        Get
            Return WebUtility.HtmlDecode(Regex.Match(Html, "id=""ctl00_uxMessageBoardDiv""[^>]*>(.*?)</div>", RegexOptions.Singleline).Groups(1).Value).Trim()
        End Get
    End Property

    ' The cells' text of each row of the grid whose id ends with the given one, the header row first.
    Public Function Grid(ByVal id As String) As List(Of String())
        Dim rows As New List(Of String())
        Dim table As String = Regex.Match(Html, "<table\b[^>]*id=""[^""]*_" & id & """[^>]*>(.*?)</table>", RegexOptions.Singleline).Groups(1).Value
        For Each row As Match In Regex.Matches(table, "<tr\b[^>]*>(.*?)</tr>", RegexOptions.Singleline)
            Dim cells As New List(Of String)
            For Each cell As Match In Regex.Matches(row.Groups(1).Value, "<t[dh]\b[^>]*>(.*?)</t[dh]>", RegexOptions.Singleline)
                cells.Add(WebUtility.HtmlDecode(Regex.Replace(cell.Groups(1).Value, "<[^>]+>", "")).Trim())
            Next
            rows.Add(cells.ToArray())
        Next
        Return rows
    End Function

    ' The name of the button with the given id in the grid row that holds the given cell text.
    Public Function RowButton(ByVal grid As String, ByVal cellText As String, ByVal button As String) As String
        Dim table As String = Regex.Match(Html, "<table\b[^>]*id=""[^""]*_" & grid & """[^>]*>(.*?)</table>", RegexOptions.Singleline).Groups(1).Value
        For Each row As Match In Regex.Matches(table, "<tr\b[^>]*>(.*?)</tr>", RegexOptions.Singleline)
            If Regex.IsMatch(row.Value, "<td[^>]*>\s*" & Regex.Escape(cellText) & "\s*</td>") Then
                Dim m As Match = Regex.Match(row.Value, "name=""([^""]*\$" & button & ")""")
                If m.Success Then Return m.Groups(1).Value
            End If
        Next
        Return Nothing
    End Function

End Class
