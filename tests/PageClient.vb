''' <summary>
''' The page as a browser sees it on full postbacks: keeps the session cookie and posts the form back
''' with its fields, changed where a test says so.
''' </summary>
Public Class PageClient
    Public Const Site As String = "http://127.0.0.1:8080"
    Public Const PagePath As String = "/PharmacyStore/ItemwiseReorderLevelUpdation.aspx"
    Private ReadOnly _client As HttpClient
    Public Property Response As HttpResponseMessage
    Public Property Html As String

    Public Sub New(Optional ByVal followRedirects As Boolean = True)
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = followRedirects})
    End Sub

    Public Shared Function SignedIn(ByVal storeCounter As String) As PageClient
        Dim client As New PageClient
        client.Open("/SignIn.axd?StoreCounter=" & Uri.EscapeDataString(storeCounter))
        Return client
    End Function

    Public Sub Open(ByVal path As String)
        Keep(_client.GetAsync(Site & path).Result)
    End Sub

    ''' <summary>Clicks the named button: posts every hidden and text field, the checked boxes and the button.</summary>
    Public Sub Click(ByVal button As String, Optional ByVal changes As IDictionary(Of String, String) = Nothing)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim type As String = Attribute(input.Value, "type")
            If type = "hidden" OrElse type = "text" OrElse (type = "checkbox" AndAlso input.Value.Contains("checked")) Then
                form(Attribute(input.Value, "name")) = If(type = "checkbox", "on", If(Attribute(input.Value, "value"), ""))
            End If
        Next
        form(button) = button
        If changes IsNot Nothing Then
            For Each change In changes
                form(change.Key) = change.Value
            Next
        End If
        Keep(_client.PostAsync(Site & PagePath, New FormUrlEncodedContent(form)).Result)
    End Sub

    ''' <summary>The name of a row's field, found by the value of another field of that row.</summary>
    Public Function RowField(ByVal key As String, ByVal value As String, ByVal field As String) As String
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*name=""([^""]*)\$" & key & """[^>]*>")
            If Attribute(input.Value, "value") = value Then Return input.Groups(1).Value & "$" & field
        Next
        Throw New InvalidOperationException("No row with " & key & " = " & value)
    End Function

    Public Function Field(ByVal name As String) As String
        Dim input As Match = Regex.Match(Html, "<input\b[^>]*name=""" & Regex.Escape(name) & """[^>]*>")
        Return If(input.Success, Attribute(input.Value, "value"), Nothing)
    End Function

    ''' <summary>The ShowError calls that the response runs in the browser, as "Type: message".</summary>
    Public Function Messages() As String()
        Return Regex.Matches(Html, "ShowError\('(\w+)',\s*'([^']*)'\)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value & ": " & m.Groups(2).Value.Trim()).ToArray()
    End Function

    Private Sub Keep(ByVal message As HttpResponseMessage)
        Response = message
        Html = message.Content.ReadAsStringAsync().Result
    End Sub

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function
End Class
