' A browser for the tests: it keeps cookies, follows redirects, and posts the page's form back with
' the fields a browser posts, as __doPostBack does.
Public Class Browser

    Public Shared ReadOnly SiteUrl As String = Environment.GetEnvironmentVariable("SITE_URL")

    Private ReadOnly _cookies As New CookieContainer

    Public ReadOnly Property Visited As New List(Of String)
    Public Property Html As String = ""

    Public Shared Function OpenWizard() As Browser
        Dim browser As New Browser
        browser.Open("")
        Return browser
    End Function

    Public Sub Open(ByVal query As String)
        Send(SiteUrl & "/passwords/shared/addplwizardprivate.aspx" & query, Nothing)
    End Sub

    ' Posts the form back with these name/value pairs changed (Nothing leaves a field out, as an unticked box).
    Public Sub PostBack(ByVal target As String, ByVal argument As String, ByVal ParamArray changes() As String)
        Dim fields As Dictionary(Of String, String) = FormFields()
        fields("__EVENTTARGET") = target
        fields("__EVENTARGUMENT") = argument
        For index As Integer = 0 To changes.Length - 1 Step 2
            fields.Remove(changes(index))
            If changes(index + 1) IsNot Nothing Then fields(changes(index)) = changes(index + 1)
        Next
        Dim action As String = WebUtility.HtmlDecode(Regex.Match(Html, "<form [^>]*action=""([^""]*)""").Groups(1).Value)
        Send(New Uri(New Uri(Visited.Last()), action).ToString(), String.Join("&", fields.Select(Function(field) Uri.EscapeDataString(field.Key) & "=" & Uri.EscapeDataString(field.Value))))
    End Sub

    Private Sub Send(ByVal address As String, ByVal body As String)
        Do
            Visited.Add(address)
            Dim request As HttpWebRequest = CType(WebRequest.Create(address), HttpWebRequest)
            request.CookieContainer = _cookies
            request.AllowAutoRedirect = False
            If body IsNot Nothing Then
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                Using writer As New IO.StreamWriter(request.GetRequestStream())
                    writer.Write(body)
                End Using
            End If
            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse), reader As New IO.StreamReader(response.GetResponseStream())
                Html = reader.ReadToEnd()
                If response.StatusCode <> HttpStatusCode.Found Then Exit Do
                address = New Uri(New Uri(address), response.Headers("Location")).ToString()
                body = Nothing
            End Using
        Loop
    End Sub

    ' The fields the form posts: each input's value (a checkbox's only when ticked, none when disabled) and each list's selected option.
    Public Function FormFields() As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim attributes As Dictionary(Of String, String) = TagAttributes(input.Value)
            If Not attributes.ContainsKey("name") OrElse attributes.ContainsKey("disabled") OrElse attributes("type") = "image" Then Continue For
            If attributes("type") <> "checkbox" Then
                fields(attributes("name")) = If(attributes.ContainsKey("value"), attributes("value"), "")
            ElseIf attributes.ContainsKey("checked") Then
                fields(attributes("name")) = "on"
            End If
        Next
        For Each list As Match In Regex.Matches(Html, "<select name=""([^""]*)""")
            fields(list.Groups(1).Value) = SelectedOption(list.Groups(1).Value)
        Next
        Return fields
    End Function

    ' The texts of a list's options.
    Public Function Options(ByVal name As String) As String()
        Return OptionTags(name).Select(Function(tag) WebUtility.HtmlDecode(tag.Groups(1).Value)).ToArray()
    End Function

    ' The value of a list's selected option, else of its first, as a browser shows it.
    Public Function SelectedOption(ByVal name As String) As String
        Dim tags As List(Of Match) = OptionTags(name)
        Return TagAttributes(If(tags.FirstOrDefault(Function(tag) tag.Value.Contains("selected=")), tags(0)).Value)("value")
    End Function

    Private Function OptionTags(ByVal name As String) As List(Of Match)
        Dim list As String = Regex.Match(Html, "<select name=""" & name & """.*?</select>", RegexOptions.Singleline).Value
        Return Regex.Matches(list, "<option [^>]*>\s*(.*?)\s*</option>", RegexOptions.Singleline).Cast(Of Match)().ToList()
    End Function

    ' The text of the element with this id.
    Public Function Text(ByVal id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Html, "<(\w+) id=""" & id & """[^>]*>(.*?)</\1>", RegexOptions.Singleline).Groups(2).Value)
    End Function

    ' An attribute of the element with this id; Nothing when the element or the attribute isn't there.
    Public Function Attribute(ByVal id As String, ByVal name As String) As String
        Dim tag As Match = Regex.Match(Html, "<\w+ [^>]*\bid=""" & id & """[^>]*>")
        Dim attributes As Dictionary(Of String, String) = TagAttributes(tag.Value)
        Return If(tag.Success AndAlso attributes.ContainsKey(name), attributes(name), Nothing)
    End Function

    Private Shared Function TagAttributes(ByVal tag As String) As Dictionary(Of String, String)
        Dim attributes As New Dictionary(Of String, String) From {{"type", "text"}}
        For Each attribute As Match In Regex.Matches(tag, "([\w-]+)=""([^""]*)""")
            attributes(attribute.Groups(1).Value) = WebUtility.HtmlDecode(attribute.Groups(2).Value)
        Next
        Return attributes
    End Function

End Class
