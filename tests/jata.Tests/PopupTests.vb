' The popup after sign-in, and the new-post check that it turns on.
Public Class PopupTests
    <Fact>
    Public Sub PopupShowsEachPostInTurnThenFadesAndStartsTheCheck()
        OnUiThread(Sub()
                       Dim shown As New List(Of String)
                       SignIn("alice", "wonderland")
                       ' This handler is attached after sign-in, so it runs after the handlers the
                       ' window already had on this timer. A tick on which the timer has been
                       ' switched off is not recorded.
                       AddHandler Forms.frmMain.tmrStatus.Tick, Sub()
                                                                    If Forms.frmMain.tmrStatus.Enabled Then shown.Add(Forms.frmMain.lblName.Text & ": " & Forms.frmMain.lblMessages.Text & " " & Forms.frmMain.profilePic.ImageLocation)
                                                                End Sub
                       ' Shortens each post's turn to 50 ms so the whole round ends well within
                       ' PumpUntil's 10 seconds.
                       Forms.frmMain.tmrStatus.Interval = 50
                       Assert.True(PumpUntil(Function() Not Forms.frmMain.Visible))
                       ' Columns 1, 2 and 3 of GlobalVariables.friends hold name, text and
                       ' picture, and counter is how many rows are filled; each shown entry must
                       ' match the row with the same index.
                       Dim expected = Enumerable.Range(0, GlobalVariables.counter).Select(Function(i) GlobalVariables.friends(i, 1) & ": " & GlobalVariables.friends(i, 2) & " " & GlobalVariables.friends(i, 3))
                       Assert.Equal(expected, shown)
                       Assert.True(Forms.frmLogin.tmrCheckNewMessages.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CloseButtonStopsTheRoundAndFades()
        OnUiThread(Sub()
                       SignIn("alice", "wonderland")
                       Raise(Forms.frmMain.PictureBox1, "Click", EventArgs.Empty)
                       ' After the close button the window must hide within 5 seconds, with the
                       ' round's index back at 0.
                       Assert.True(PumpUntil(Function() Not Forms.frmMain.Visible, 5))
                       Assert.Equal(0, GlobalVariables.CurrentIndex)
                       Assert.True(Forms.frmLogin.tmrCheckNewMessages.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CheckCountsNewPostsAndTheUpdateWindowTellsOnce()
        OnUiThread(Sub()
                       SignIn("alice", "wonderland")
                       Raise(Forms.frmMain.PictureBox1, "Click", EventArgs.Empty)
                       Post("bob", "builder", "First new")
                       Post("carol", "singer", "Second new")
                       Forms.frmLogin.tmrCheckNewMessages.Interval = 300
                       ' Two posts made after sign-in must be counted as exactly 2 new ones once
                       ' the 300 ms check has run.
                       Assert.True(PumpUntil(Function() GlobalVariables.newMessagesCount = 2))
                       ' Stopped so that no later check changes the list while it is compared with
                       ' the server's timeline.
                       Forms.frmLogin.tmrCheckNewMessages.Enabled = False
                       Dim now As RareEdge.Twitteroo.Users = Timeline("alice", "wonderland")
                       Assert.Equal(now.Count, GlobalVariables.counter)
                       Assert.Equal(now.Select(Function(u) u.Status.Text), Enumerable.Range(0, now.Count).Select(Function(i) GlobalVariables.friends(i, 2)))
                       Forms.frmLogin.UpdateStatusToolStripMenuItem.PerformClick()
                       ' Opening the window reports the count once; on the second opening below,
                       ' the label is empty.
                       Assert.Equal("You have 2 new Tweets!", Forms.frmPostMessage.lblProcesUpdate.Text)
                       Forms.frmPostMessage.Close()
                       Forms.frmLogin.UpdateStatusToolStripMenuItem.PerformClick()
                       Assert.Equal("", Forms.frmPostMessage.lblProcesUpdate.Text)
                   End Sub)
    End Sub
End Class
