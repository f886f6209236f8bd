Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

' Drives the page as the host serves it (stubs/start), as a browser does: signs in to a hospital
' through the sign-in stand-in, then reads the page and posts it back.
Public Class PageClient

    Public Const Site As String = "http://127.0.0.1:8080"
    Private ReadOnly _http As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Private ReadOnly _url As String
    Public ReadOnly Property Html As String

    Public Shared ReadOnly Property RepoRoot As String
        Get
            Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            Do Until Directory.Exists(Path.Combine(dir.FullName, "stubs"))
                dir = dir.Parent
            Loop
            Return dir.FullName
        End Get
    End Property

    Public Sub New(ByVal query As String, Optional ByVal hoCode As String = "H001")
        _url = Site & "/Insurance/SentBatchDetails.aspx?" & query
        Html = Fetch(Site & "/SignIn.ashx?HoCode=" & hoCode & "&UserCode=U001&ReturnUrl=" & Uri.EscapeDataString(_url))
    End Sub

    Public Function Fetch(ByVal url As String) As String
        Return _http.GetStringAsync(url).Result
    End Function

    ''' <summary>An attribute of a tag, decoded; Nothing when the tag has none.</summary>
    Public Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ''' <summary>The whole opening tag of the element with that id.</summary>
    Public Function Tag(ByVal id As String) As String
        Return Regex.Match(Html, "<\w+[^>]*\sid=""" & id & """[^>]*>").Value
    End Function

    ''' <summary>An input's value, or the text of a text area, div, span or link.</summary>
    Public Function Value(ByVal id As String) As String
        Dim t As String = Tag(id)
        If t.StartsWith("<input") Then Return Attr(t, "value")
        Dim m As Match = Regex.Match(Html, Regex.Escape(t) & "(.*?)</", RegexOptions.Singleline)
        Return WebUtility.HtmlDecode(m.Groups(1).Value).Trim()
    End Function

    Public Function IsDisabled(ByVal id As String) As Boolean
        Return Attr(Tag(id), "disabled") IsNot Nothing
    End Function

    ''' <summary>The cells of the bill grid's data rows.</summary>
    Public Function GridRows() As List(Of String())
        Dim grid As String = Regex.Match(Html, "id=""grdBatch"".*?</table>", RegexOptions.Singleline).Value
        Return Regex.Matches(grid, "<tr[^>]*>(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match)().
            Select(Function(r) Regex.Matches(r.Value, "<td[^>]*>(.*?)</td>").Cast(Of Match)().
                Select(Function(c) WebUtility.HtmlDecode(c.Groups(1).Value)).ToArray()).
            Where(Function(cells) cells.Length > 0).ToList()
    End Function

    ''' <summary>
    ''' Posts the form back with its fields, changed as given, raising target's event; partial as
    ''' the UpdatePanel posts it, else a full postback. Returns the response.
    ''' </summary>
    Public Function PostBack(ByVal target As String, ByVal changes As Dictionary(Of String, String), Optional ByVal isPartial As Boolean = True) As String
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input[^>]*>")
            Dim type As String = Attr(input.Value, "type")
            If Attr(input.Value, "name") IsNot Nothing AndAlso type <> "button" AndAlso type <> "submit" Then
                fields(Attr(input.Value, "name")) = If(Attr(input.Value, "value"), "")
            End If
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            fields(Attr(area.Value, "name")) = WebUtility.HtmlDecode(area.Groups(1).Value).TrimStart(ChrW(13), ChrW(10))
        Next
        For Each change In changes
            fields(change.Key) = change.Value
        Next
        fields("__EVENTTARGET") = target
        fields("__EVENTARGUMENT") = ""
        Dim request As New HttpRequestMessage(HttpMethod.Post, _url)
        If isPartial Then
            fields("ScriptManager1") = "UpdatePanel1|" & target
            fields("__ASYNCPOST") = "true"
            request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        End If
        request.Content = New FormUrlEncodedContent(fields)
        Dim response As HttpResponseMessage = _http.SendAsync(request).Result
        Return response.Content.ReadAsStringAsync().Result
    End Function

End Class
