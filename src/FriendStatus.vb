' The preview that follows the mouse over frmPostMessage's grid, showing one post's name and text.
Public Class FriendStatus

End Class
