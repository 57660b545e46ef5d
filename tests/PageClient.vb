Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Script.Serialization

' Uses the served page as a browser does: the start page signs in, then GETs, form postbacks and page methods.
Public Class PageClient

    ''' <summary>
    ''' Base address of the running site, which the SITE_URL environment variable can override.
    ''' </summary>
    Public Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    ''' <summary>
    ''' The cookie container carries the session cookie set by the start page into every later
    ''' request from this client.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Private pageUrl As String
    Public Html As String

    ' Opens the start page as the given user, then the page with the same query.
    Public Sub New(userCode As String, cmodule As String, ipno As String, ptno As String)
        ' The same query goes to both pages, with DoCode fixed. The values are not URL-encoded, so
        ' they must be plain text.
        Dim query As String = "Cmodule=" & cmodule & "&IpNo=" & ipno & "&Pt_No=" & ptno & "&DoCode=DR1"
        Fetch(client.GetAsync(SiteUrl & "/Default.aspx?UserCode=" & userCode & "&" & query))
        pageUrl = SiteUrl & "/NS/NSparticulateReporting.aspx?" & query
        Html = Fetch(client.GetAsync(pageUrl))
    End Sub

    Private Shared Function Fetch(request As Threading.Tasks.Task(Of HttpResponseMessage)) As String
        ' Blocks on the task, then fails the test with the response body as its message when the
        ' status is not a success code.
        Dim response As HttpResponseMessage = request.Result
        Dim body As String = response.Content.ReadAsStringAsync().Result
        Assert.True(response.IsSuccessStatusCode, body)
        Return body
    End Function

    ' The form's fields as the browser would send them; a field given Nothing is left out (an unticked box).
    Public Function Post(changes As Dictionary(Of String, String), Optional eventTarget As String = "") As String
        Dim fields As New Dictionary(Of String, String)
        ' Rebuilds the postback from the current HTML. Named inputs other than buttons are sent, a
        ' checkbox or radio only when its tag carries checked=, and a checked box with no value
        ' sends "on".
        For Each tag As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim type As String = Attr(tag.Value, "type")
            If Attr(tag.Value, "name") Is Nothing OrElse type = "submit" OrElse type = "button" Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not tag.Value.Contains("checked=") Then Continue For
            fields(Attr(tag.Value, "name")) = If(Attr(tag.Value, "value"), If(type = "checkbox", "on", ""))
        Next
        ' Matches only textareas whose name attribute comes first in the tag.
        For Each area As Match In Regex.Matches(Html, "<textarea name=""(\w+)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            fields(area.Groups(1).Value) = HttpUtility.HtmlDecode(area.Groups(2).Value)
        Next
        ' A non-empty target such as btnload makes ASP.NET raise that control's postback event.
        ' Save leaves the target empty and posts the button's name and caption instead.
        fields("__EVENTTARGET") = eventTarget
        For Each change In changes
            fields.Remove(change.Key)
            If change.Value IsNot Nothing Then fields(change.Key) = change.Value
        Next
        ' The reply replaces Html, so later reads and posts work on the page the server returned.
        Html = Fetch(client.PostAsync(pageUrl, New FormUrlEncodedContent(fields)))
        Return Html
    End Function

    Public Function Save(changes As Dictionary(Of String, String)) As String
        ' Posting the button's name with its caption is what makes the server raise the btSave
        ' click.
        changes("btSave") = "Save[Alt + S]"
        Return Post(changes)
    End Function

    ' Opens a previous report as the list's OK does: hdnselectedrow set, btnload clicked.
    Public Function OpenReport(slno As String) As String
        Return Post(New Dictionary(Of String, String) From {{"hdnselectedrow", slno}}, "btnload")
    End Function

    Public Function PageMethod(name As String, paramData As Dictionary(Of String, String)) As String
        Dim json As New JavaScriptSerializer()
        Dim body As New StringContent(json.Serialize(New Dictionary(Of String, Object) From {{"paramData", paramData}}), Encoding.UTF8, "application/json")
        ' ASP.NET page methods wrap their return value in a "d" property, which is unwrapped here
        ' and returned as a string.
        Return json.Deserialize(Of Dictionary(Of String, String))(Fetch(client.PostAsync(SiteUrl & "/NS/NSparticulateReporting.aspx/" & name, body)))("d")
    End Function

    Public Function Value(id As String) As String
        ' Prefers an input with that id and reads its value, or an empty string if it has none.
        ' Otherwise it falls back to a textarea whose name equals the id, yielding an empty string
        ' when neither exists.
        Dim tag As Match = Regex.Match(Html, "<input\b[^>]*\bid=""" & id & """[^>]*>")
        If tag.Success Then Return If(Attr(tag.Value, "value"), "")
        Return HttpUtility.HtmlDecode(Regex.Match(Html, "<textarea name=""" & id & """[^>]*>(.*?)</textarea>", RegexOptions.Singleline).Groups(1).Value)
    End Function

    Public Function Checked(id As String) As Boolean
        Return Regex.Match(Html, "<input\b[^>]*\bid=""" & id & """[^>]*>").Value.Contains("checked=")
    End Function

    Public Function Text(id As String) As String
        Return Regex.Match(Html, "<div id=""" & id & """[^>]*>(.*?)</div>", RegexOptions.Singleline).Groups(1).Value.Trim()
    End Function

    Private Shared Function Attr(tag As String, name As String) As String
        ' Needs whitespace before the attribute and a double-quoted value. It returns Nothing when
        ' the attribute is absent, so callers can tell that case apart from an empty value.
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, HttpUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

End Class
