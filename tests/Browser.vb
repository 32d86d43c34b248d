' Talks to the running page as a browser does: one session cookie, form posts of what the last
' page holds.
Public Class Browser
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("LAUNDRY_URL"), "http://localhost:8080")
    Public Const PageUrl As String = "/Laundry/YrlyUnifromReqGenerator.aspx"
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}) With {.BaseAddress = New Uri(BaseUrl)}
    Public Property Html As String = ""

    Public Function [Get](ByVal url As String) As HttpResponseMessage
        Dim response As HttpResponseMessage = _client.GetAsync(url).Result
        Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function

    ' Signs in through the sign-in stand-in and opens the form.
    Public Sub SignIn(ByVal userCode As String)
        Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"UserCode", userCode}})
        _client.PostAsync("/Login.aspx?ReturnUrl=" & Uri.EscapeDataString(PageUrl), form).Wait()
        [Get](PageUrl)
    End Sub

    ' Posts the page's own hidden state with the given fields.
    Public Function Post(ByVal fields As Dictionary(Of String, String)) As String
        Dim all As New Dictionary(Of String, String)
        For Each field As Match In Regex.Matches(Html, "name=""(__\w+)""[^>]*value=""([^""]*)""")
            all(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        For Each field In fields
            all(field.Key) = field.Value
        Next
        Html = _client.PostAsync(PageUrl, New FormUrlEncodedContent(all)).Result.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    Public Shared Function Scalar(ByVal sql As String, ByVal value As Object) As Object
        Using connection As New MySqlConnection("Server=localhost;Database=laundry;User ID=laundry;Password=laundry")
            connection.Open()
            Dim command As New MySqlCommand(sql, connection)
            command.Parameters.AddWithValue("@value", value)
            Return command.ExecuteScalar()
        End Using
    End Function
End Class
