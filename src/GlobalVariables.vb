''' <summary>
''' Shared state: friend rows, their count, a message count, display position.
''' </summary>
Module GlobalVariables
    Public friends(0 To 1, 0 To 1) As String
    Public counter As Integer
    Public newMessagesCount As Integer
    Public CurrentIndex As Integer

End Module
