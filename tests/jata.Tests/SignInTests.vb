' Starting the program and signing in.
Public Class SignInTests
    <Fact>
    Public Sub StartOpensTheLoginWindow()
        OnUiThread(Sub()
                       Dim shown As Boolean
                       Using check As New Timer With {.Interval = 200}
                           AddHandler check.Tick, Sub()
                                                      shown = Forms.frmLogin.Visible
                                                      Application.Exit()
                                                  End Sub
                           check.Start()
                           ' Main runs the message loop; the timer fires inside it after 200 ms,
                           ' notes whether the login window is up, and exits the loop so Main
                           ' returns.
                           frmLogin.Main()
                       End Using
                       Assert.True(shown)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SignInFetchesTheTimelineAndOpensThePopup()
        OnUiThread(Sub()
                       Post("bob", "builder", "Can we fix it?")
                       Post("carol", "singer", "La la la")
                       SignIn("alice", "wonderland")
                       ' The server keeps posts from earlier tests and sends at most 20, newest
                       ' first, so the count comes from a fresh read rather than a fixed number.
                       Dim expected As RareEdge.Twitteroo.Users = Timeline("alice", "wonderland")
                       Assert.Equal(expected.Count, GlobalVariables.counter)
                       ' carol posted last, so her post is row 0 and bob's is row 1.
                       Assert.Equal("carol", GlobalVariables.friends(0, 1))
                       Assert.Equal("La la la", GlobalVariables.friends(0, 2))
                       Assert.Equal("bob", GlobalVariables.friends(1, 1))
                       Assert.Equal("stubs/avatar.png", GlobalVariables.friends(1, 3))
                       Assert.True(Forms.frmMain.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordShowsTheErrorAndEnablesTheBoxes()
        OnUiThread(Sub()
                       Forms.frmLogin.Show()
                       Forms.frmLogin.txtUsername.Text = "alice"
                       Forms.frmLogin.txtPassword.Text = "guess"
                       ' Enter in the password box signs in as the button does; MessagesFrom takes
                       ' the box's text so the box doesn't fail the test as unexpected.
                       Dim messages = MessagesFrom(Sub() Raise(Forms.frmLogin.txtPassword, "KeyDown", New KeyEventArgs(Keys.Enter)))
                       Assert.Equal({"There was an error connecting to Twitter. Please check your username and password."}, messages)
                       ' After the refusal both boxes must be usable again, and no popup may be
                       ' open.
                       Assert.True(Forms.frmLogin.txtUsername.Enabled And Forms.frmLogin.txtPassword.Enabled)
                       Assert.False(Forms.frmMain.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub EmptyBoxAsksForBoth()
        OnUiThread(Sub()
                       ' A password made only of spaces counts as empty.
                       Dim messages = MessagesFrom(Sub() SignIn("alice", "   "))
                       Assert.Equal({"Please enter your Twitter username and password."}, messages)
                       ' The password box is left usable for another try.
                       Assert.True(Forms.frmLogin.txtPassword.Enabled)
                   End Sub)
    End Sub
End Class
