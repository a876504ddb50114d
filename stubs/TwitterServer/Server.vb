' Stand-in for the Twitter service that jata's client libraries talk to: an HTTP server bound to
' this machine at TWITTER_API_URL (http://localhost:8765/ by default). It reads its accounts from
' a text file, one per line: screen name, password and picture location, split by spaces. It
' keeps the posted statuses in memory. Every request needs HTTP basic authentication.
'   GET  statuses/friends_timeline.xml  the newest 20 statuses of all accounts, newest first
'   POST statuses/update.xml            form fields status and source; answers with the status
' Usage: TwitterServer.exe accounts-file
Module Server
    Private Class Account
        Public ScreenName, Password, Picture As String
    End Class

    Private Class Status
        Public Account As Account
        Public Text, Source As String
    End Class

    Private ReadOnly accounts As New Dictionary(Of String, Account)
    Private ReadOnly statuses As New List(Of Status)

    Sub Main(ByVal args() As String)
        For Each line As String In IO.File.ReadAllLines(args(0))
            Dim parts() As String = line.Split(New Char() {" "c, ControlChars.Tab}, 3, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length = 3 Then
                accounts(parts(0)) = New Account With {.ScreenName = parts(0), .Password = parts(1), .Picture = parts(2).Trim}
            End If
        Next
        Dim prefix As String = BaseUrl()
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("Twitter stand-in at " & prefix & " with " & accounts.Count & " accounts")
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Sub Answer(ByVal context As Net.HttpListenerContext)
        Dim request As Net.HttpListenerRequest = context.Request
        Dim response As Net.HttpListenerResponse = context.Response
        Dim account As Account = SignedIn(request)
        If account Is Nothing Then
            response.StatusCode = 401
            response.AddHeader("WWW-Authenticate", "Basic realm=""Twitter API""")
            Return
        End If
        Dim xml As XElement
        Select Case request.HttpMethod & " " & request.Url.AbsolutePath.ToLowerInvariant()
            Case "GET /statuses/friends_timeline.xml"
                xml = <statuses type="array">
                          <%= From s In Enumerable.Reverse(statuses).Take(20) Select ToXml(s) %>
                      </statuses>
            Case "POST /statuses/update.xml"
                Dim form As Specialized.NameValueCollection
                Using reader As New IO.StreamReader(request.InputStream, Text.Encoding.UTF8)
                    form = Web.HttpUtility.ParseQueryString(reader.ReadToEnd())
                End Using
                If String.IsNullOrEmpty(form("status")) Then
                    response.StatusCode = 403
                    Return
                End If
                Dim status As New Status With {.Account = account, .Text = form("status"), .Source = form("source")}
                statuses.Add(status)
                xml = ToXml(status)
            Case Else
                response.StatusCode = 404
                Return
        End Select
        Dim body() As Byte = Text.Encoding.UTF8.GetBytes(xml.ToString())
        response.ContentType = "application/xml; charset=utf-8"
        response.OutputStream.Write(body, 0, body.Length)
    End Sub

    ' The account whose name and password the request's basic authentication header carries.
    Private Function SignedIn(ByVal request As Net.HttpListenerRequest) As Account
        Dim header As String = request.Headers("Authorization")
        If header Is Nothing OrElse Not header.StartsWith("Basic ") Then Return Nothing
        Dim pair() As String = Text.Encoding.UTF8.GetString(Convert.FromBase64String(header.Substring(6))).Split(New Char() {":"c}, 2)
        Dim account As Account = Nothing
        If pair.Length = 2 AndAlso accounts.TryGetValue(pair(0), account) AndAlso account.Password = pair(1) Then Return account
        Return Nothing
    End Function

    Private Function ToXml(ByVal status As Status) As XElement
        Return <status>
                   <text><%= status.Text %></text>
                   <source><%= status.Source %></source>
                   <user>
                       <screen_name><%= status.Account.ScreenName %></screen_name>
                       <profile_image_url><%= status.Account.Picture %></profile_image_url>
                   </user>
               </status>
    End Function
End Module
