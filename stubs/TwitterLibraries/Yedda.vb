' Stand-in for the Yedda Twitter client library: the members that jata calls, posting a status
' over HTTP to the Twitter service at TwitterService.BaseUrl.
Namespace Yedda
    Public Class Twitter
        Public Enum OutputFormatType
            XML
        End Enum

        ' The name of the posting program, sent with each update.
        Public Property Source As String

        ' Returns the service's answer, the posted status, in the format asked for. Throws a
        ' WebException when the service refuses the post or cannot be reached.
        Public Function Update(ByVal userName As String, ByVal password As String, ByVal status As String, ByVal format As OutputFormatType) As String
            Dim url As String = BaseUrl() & "statuses/update." & format.ToString().ToLowerInvariant()
            Dim fields As New Collections.Specialized.NameValueCollection
            fields("status") = status
            fields("source") = Source
            Return Text.Encoding.UTF8.GetString(SignedInClient(userName, password).UploadValues(url, fields))
        End Function
    End Class
End Namespace
