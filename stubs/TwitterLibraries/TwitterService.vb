' Part of the stand-ins for the Twitteroo and Yedda libraries: the address of the Twitter service
' that both call, and the signed-in request they share. The address comes from the environment
' variable TWITTER_API_URL; the replacement server in stubs/TwitterServer compiles this file too
' and listens there.
Friend Module TwitterService
    Friend Function BaseUrl() As String
        Dim url As String = Environment.GetEnvironmentVariable("TWITTER_API_URL")
        If String.IsNullOrEmpty(url) Then url = "http://localhost:8765/"
        If Not url.EndsWith("/") Then url &= "/"
        Return url
    End Function

    ' A WebClient that sends HTTP basic authentication with every request.
    Friend Function SignedInClient(ByVal username As String, ByVal password As String) As Net.WebClient
        Dim client As New Net.WebClient
        client.Encoding = Text.Encoding.UTF8
        client.Headers(Net.HttpRequestHeader.Authorization) = "Basic " & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(username & ":" & password))
        Return client
    End Function
End Module
