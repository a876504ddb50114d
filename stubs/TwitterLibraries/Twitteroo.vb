' Stand-in for the RareEdge.Twitteroo client library: the members that jata calls, reading a
' timeline over HTTP from the Twitter service at TwitterService.BaseUrl.
Namespace RareEdge.Twitteroo
    Public Enum Timeline
        Friends_Timeline
    End Enum

    Public Class Status
        Public Property Text As String
    End Class

    Public Class User
        Public Property ScreenName As String
        Public Property ProfileImageUrl As String
        Public Property Status As Status
    End Class

    ' The timeline's statuses as they come, newest first, each under the user who posted it.
    Public Class Users
        Inherits List(Of User)
    End Class

    Public Class TwitterooCore
        Private ReadOnly username As String
        Private ReadOnly password As String

        Public Sub New(ByVal username As String, ByVal password As String)
            Me.username = username
            Me.password = password
        End Sub

        ' Throws a WebException when the service refuses the account or cannot be reached.
        Public Function GetTimeline(ByVal timeline As Timeline) As Users
            Dim url As String = BaseUrl() & "statuses/" & timeline.ToString().ToLowerInvariant() & ".xml"
            Dim doc As XDocument = XDocument.Parse(SignedInClient(username, password).DownloadString(url))
            Dim users As New Users
            For Each status As XElement In doc.<statuses>.<status>
                users.Add(New User With {
                    .ScreenName = status.<user>.<screen_name>.Value,
                    .ProfileImageUrl = status.<user>.<profile_image_url>.Value,
                    .Status = New Status With {.Text = status.<text>.Value}})
            Next
            Return users
        End Function
    End Class
End Namespace
