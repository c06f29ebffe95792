Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

' The browser's part, over HTTP against the running site: signs in through the stand-in, keeps the
' session cookie, and posts back the page's own fields the way its UpdatePanel does.
Public Class PageClient
    Private Const Site As String = "http://127.0.0.1:8080"
    Private Const PagePath As String = "/BloodBank/REorPendingScreening.aspx"
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    ' The page as last opened.
    Public Property Html As String

    Public Sub New(ByVal userCode As String, ByVal hoCode As String)
        Html = client.GetStringAsync(Site & "/stubs/SignIn.axd?UserCode=" & userCode & "&HoCode=" & hoCode).Result
    End Sub

    Public Function Open(ByVal query As String) As String
        Html = client.GetStringAsync(Site & PagePath & query).Result
        Return Html
    End Function

    Private Shared Function Input(ByVal html As String, ByVal id As String) As String
        Return Regex.Match(html, "<input[^>]*\bid=""" & id & """[^>]*>").Value
    End Function

    Public Function Value(ByVal id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Input(Html, id), "\bvalue=""([^""]*)""").Groups(1).Value)
    End Function

    Public Function IsChecked(ByVal id As String) As Boolean
        Return Input(Html, id).Contains("checked=""checked""")
    End Function

    Public Function Labels(ByVal listId As String) As List(Of String)
        Return Regex.Matches(Html, "<label for=""" & listId & "_\d+"">([^<]*)</label>").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    ' Posts the opened page's fields as a browser would (disabled ones left out), with the changes the
    ' user and the page's script made (Nothing takes a field away), as an asynchronous postback of target.
    Public Function PostBack(ByVal target As String, ByVal changes As Dictionary(Of String, String)) As String
        Dim fields As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(Html, "<input[^>]*>")
            Dim name As String = Regex.Match(tag.Value, "\bname=""([^""]*)""").Groups(1).Value
            Dim type As String = Regex.Match(tag.Value, "\btype=""([^""]*)""").Groups(1).Value
            If name = "" OrElse type = "button" OrElse tag.Value.Contains("disabled=") Then Continue For
            If type = "checkbox" Then
                If tag.Value.Contains("checked=") Then fields(name) = "on"
            Else
                fields(name) = WebUtility.HtmlDecode(Regex.Match(tag.Value, "\bvalue=""([^""]*)""").Groups(1).Value)
            End If
        Next
        Dim category As Match = Regex.Match(Html, "<option selected=""selected"" value=""([^""]*)""")
        fields("DRPcategory") = If(category.Success, category.Groups(1).Value, "0")
        fields("__EVENTTARGET") = target
        fields("__ASYNCPOST") = "true"
        fields("ScriptManager1") = "UPDpanel|" & target
        For Each change As KeyValuePair(Of String, String) In changes
            If change.Value Is Nothing Then fields.Remove(change.Key) Else fields(change.Key) = change.Value
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, Site & PagePath) With {.Content = New FormUrlEncodedContent(fields)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Return client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function
End Class
