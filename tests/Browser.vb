' A browser on the site that run.sh serves on 127.0.0.1: it keeps the session's cookie and posts
' ChangeLoginName.aspx back with its hidden fields.
Public Class Browser
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri("http://127.0.0.1:8085/")}
    Public Page As String

    Public Sub New()
        client.DefaultRequestHeaders.Add("User-Agent", "Mozilla/5.0 (X11; Linux x86_64) Chrome/120.0 Safari/537.36")
    End Sub

    Public Function Open(ByVal path As String) As String
        Page = client.GetStringAsync(path).Result
        Return Page
    End Function

    ' Presses a button of the page, with the fields given as name, value, name, value...
    Public Sub Press(ByVal button As String, ByVal ParamArray fields() As String)
        Dim form As New Dictionary(Of String, String) From {{button, "x"}}
        For Each hidden As Match In Regex.Matches(Page, "name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            form(hidden.Groups(1).Value) = hidden.Groups(2).Value
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Page = client.PostAsync("ChangeLoginName.aspx", New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
    End Sub

    ' The input tag of the control with this id.
    Public Function Control(ByVal id As String) As String
        Return Regex.Match(Page, "<input[^>]* id=""" & id & """[^>]*>").Value
    End Function

    Public ReadOnly Property Message() As String
        Get
            Return Regex.Match(Page, "<span id=""uxMessage""[^>]*>(.*?)</span>").Groups(1).Value
        End Get
    End Property

    ' The five controls that the page turns off, those that are.
    Public Function Disabled() As Integer
        Dim count As Integer = 0
        For Each id As String In {"uxOldLoginName", "uxNewLoginName", "uxConfirmNewLoginName", "uxClear", "uxChangeLoginName"}
            If Control(id).Contains("disabled=""disabled""") Then count += 1
        Next
        Return count
    End Function
End Class
