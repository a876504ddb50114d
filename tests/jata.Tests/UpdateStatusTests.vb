' The Update status window: the posts grid, its preview, posting, and the window's controls.
Public Class UpdateStatusTests
    <Fact>
    Public Sub GridListsPostsAndRepliesPreviewsAndCounts()
        OnUiThread(Sub()
                       Post("bob", "builder", "Row for the grid")
                       Post("carol", "singer", "Another row")
                       SignIn("alice", "wonderland")
                       Forms.frmLogin.UpdateStatusToolStripMenuItem.PerformClick()
                       Dim grid As DataGridView = Forms.frmPostMessage.dgvDetails
                       ' There is one grid row for each timeline entry that sign-in stored.
                       Assert.Equal(GlobalVariables.counter, grid.Rows.Count)
                       Assert.Equal(GlobalVariables.friends(1, 1), grid.Rows(1).Cells(1).Value)
                       Assert.Equal(GlobalVariables.friends(1, 2), grid.Rows(1).Cells(2).Value)
                       ' Clicking the name cell of row 1 (bob's post, since carol posted after
                       ' him) starts a reply to that name.
                       Raise(grid, "CellContentClick", New DataGridViewCellEventArgs(1, 1))
                       Assert.Equal("@" & GlobalVariables.friends(1, 1) & " ", Forms.frmPostMessage.txtStatus.Text)
                       ' The label shows the text's length, so "@bob " gives "5".
                       Assert.Equal(CStr(Forms.frmPostMessage.txtStatus.Text.Length), Forms.frmPostMessage.lblProcesUpdate.Text)
                       Cursor.Position = New Point(300, 400)
                       ' This hovers over column 2 of row 0. With the cursor at (300, 400), the
                       ' preview must open 10 pixels to its right, at (310, 400), and show row 0's
                       ' name and text.
                       Raise(grid, "CellMouseMove", New DataGridViewCellMouseEventArgs(2, 0, 5, 5, LeftButton(5, 5)))
                       Assert.True(Forms.FriendStatus.Visible)
                       Assert.Equal(New Point(310, 400), Forms.FriendStatus.Location)
                       Assert.Equal(GlobalVariables.friends(0, 1), Forms.FriendStatus.lblName.Text)
                       Assert.Equal(GlobalVariables.friends(0, 2), Forms.FriendStatus.lblMessages.Text)
                       ' Leaving the cell hides the preview again.
                       Raise(grid, "CellMouseLeave", New DataGridViewCellEventArgs(2, 0))
                       Assert.False(Forms.FriendStatus.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub PostGoesToTheTimelineAndTheLabelClears()
        OnUiThread(Sub()
                       SignIn("alice", "wonderland")
                       ' Double-clicking the tray icon opens the post window, as the menu item
                       ' does.
                       Raise(Forms.frmLogin.NotifyIcon1, "MouseDoubleClick", LeftButton(0, 0))
                       Forms.frmPostMessage.txtStatus.Text = "Posted from jata"
                       Forms.frmPostMessage.btnPost.PerformClick()
                       Assert.Equal("Done!!", Forms.frmPostMessage.lblProcesUpdate.Text)
                       ' After a post the box goes back to its placeholder text.
                       Assert.Equal("What are you doing?", Forms.frmPostMessage.txtStatus.Text)
                       ' The timeline is read with another account, because the server's timeline
                       ' holds every account's posts, newest first.
                       Dim newest As RareEdge.Twitteroo.User = Timeline("bob", "builder")(0)
                       Assert.Equal("alice: Posted from jata", newest.ScreenName & ": " & newest.Status.Text)
                       ' The Done!! note clears by itself within 5 seconds.
                       Assert.True(PumpUntil(Function() Forms.frmPostMessage.lblProcesUpdate.Text = "", 5))
                   End Sub)
    End Sub

    <Fact>
    Public Sub PlaceholderPostsNothing()
        OnUiThread(Sub()
                       SignIn("alice", "wonderland")
                       Forms.frmLogin.UpdateStatusToolStripMenuItem.PerformClick()
                       Dim before As Integer = Timeline("alice", "wonderland").Count
                       ' The box still holds the placeholder, which must not be posted and must
                       ' not change the label.
                       Forms.frmPostMessage.btnPost.PerformClick()
                       Assert.Equal(before, Timeline("alice", "wonderland").Count)
                       Assert.Equal("", Forms.frmPostMessage.lblProcesUpdate.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RefusedPostShowsTheErrorAndTheMessage()
        OnUiThread(Sub()
                       SignIn("alice", "wonderland")
                       Forms.frmLogin.UpdateStatusToolStripMenuItem.PerformClick()
                       ' Posting takes its credentials from the login boxes, so the changed
                       ' password makes the server answer 401.
                       Forms.frmLogin.txtPassword.Text = "changed"
                       Forms.frmPostMessage.txtStatus.Text = "Not allowed"
                       Dim messages = MessagesFrom(Sub() Forms.frmPostMessage.btnPost.PerformClick())
                       ' There must be exactly one message box, and it names the 401 refusal.
                       Assert.Contains("401", Assert.Single(messages))
                       Assert.Equal("Oops! an error occured. Please try again.", Forms.frmPostMessage.lblProcesUpdate.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HeaderDragsAndItsButtonsClose()
        OnUiThread(Sub()
                       Dim window As frmPostMessage = Forms.frmPostMessage
                       ' This is the same drag as on the login header: (500 - 40, 300 - 10) =
                       ' (460, 290).
                       Assert.Equal(New Point(460, 290), DraggedTo(window, window.PictureBox4))
                       Raise(window.PictureBox1, "Click", EventArgs.Empty)
                       Assert.True(window.IsDisposed)
                       ' My.Forms hands out a new instance once the old one is disposed, so the
                       ' second button gets a fresh window.
                       window = Forms.frmPostMessage
                       window.Show()
                       Raise(window.PictureBox2, "Click", EventArgs.Empty)
                       Assert.True(window.IsDisposed)
                   End Sub)
    End Sub
End Class
