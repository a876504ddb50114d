' The login window's own jobs: remember me, start automatically, and its window controls.
Public Class LoginWindowTests
    ''' <summary>
    ''' The per-user list of programs Windows starts at sign-in, under HKEY_CURRENT_USER; the
    ''' start-automatically test reads the value named jata here.
    ''' </summary>
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    <Fact>
    Public Sub RememberMeFillsTheBoxesAfterExitAndRestartUntilUnticked()
        OnUiThread(Sub()
                       ' Each call runs a whole program session: Main runs the message loop, the
                       ' timer fires inside it after 200 ms, signs in with remember me set as
                       ' asked, and Exit ends the loop so Main returns.
                       Dim signInExitAndRestart = Sub(remember As Boolean)
                                                      Using signIn As New Timer With {.Interval = 200}
                                                          AddHandler signIn.Tick, Sub()
                                                                                      signIn.Stop()
                                                                                      Forms.frmLogin.chkRememberMe.Checked = remember
                                                                                      TestSupport.SignIn("alice", "wonderland")
                                                                                      Forms.frmLogin.ExitToolStripMenuItem.PerformClick()
                                                                                  End Sub
                                                          signIn.Start()
                                                          frmLogin.Main()
                                                      End Using
                                                      ' Reloads the saved settings from disk, so the next
                                                      ' window sees only what the session stored, as after
                                                      ' a restart.
                                                      jata.My.MySettings.Default.Reload()
                                                      Forms.frmLogin.Show()
                                                  End Sub
                       Try
                           signInExitAndRestart(True)
                           Assert.Equal("alice", Forms.frmLogin.txtUsername.Text)
                           Assert.Equal("wonderland", Forms.frmLogin.txtPassword.Text)
                           ' The account is remembered, but the stored setting must not be the
                           ' password as typed.
                           Assert.NotEqual("wonderland", jata.My.MySettings.Default.password)
                           Assert.True(Forms.frmLogin.chkRememberMe.Checked)
                           signInExitAndRestart(False)
                           ' Joining both boxes checks at once that neither kept any text once
                           ' remember me was unticked.
                           Assert.Equal("", Forms.frmLogin.txtUsername.Text & Forms.frmLogin.txtPassword.Text)
                           Assert.False(Forms.frmLogin.chkRememberMe.Checked)
                       Finally
                           ' Puts the settings back to their defaults so the remembered account
                           ' cannot fill the boxes in later tests.
                           jata.My.MySettings.Default.Reset()
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub StartAutomaticallyWritesAndDeletesTheRunValue()
        OnUiThread(Sub()
                       ' Makes sure the Run key exists, since OpenSubKey returns Nothing for a
                       ' missing key and the reads below would then fail.
                       Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RunKey).Close()
                       Forms.frmLogin.Show()
                       Forms.frmLogin.chkStartAutomatic.Checked = True
                       Using run = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RunKey)
                           Assert.Equal(Application.ExecutablePath, run.GetValue("jata"))
                       End Using
                       Assert.True(jata.My.MySettings.Default.StartAutomatically)
                       Forms.frmLogin.chkStartAutomatic.Checked = False
                       Using run = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RunKey)
                           ' GetValue returns Nothing for a missing value, so this passes only
                           ' once unticking has deleted the value.
                           Assert.Null(run.GetValue("jata"))
                       End Using
                       Assert.False(jata.My.MySettings.Default.StartAutomatically)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MinimizeButtonLeavesOnlyTheTray()
        ' With no window manager under Xvfb, X reports no minimized state; the taskbar entry is what goes.
        OnUiThread(Sub()
                       Forms.frmLogin.Show()
                       Raise(Forms.frmLogin.PictureBox1, "Click", EventArgs.Empty)
                       Assert.False(Forms.frmLogin.ShowInTaskbar)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CloseButtonEndsTheProgram()
        OnUiThread(Sub()
                       Dim login As frmLogin = Nothing
                       Using close As New Timer With {.Interval = 200}
                           AddHandler close.Tick, Sub()
                                                      close.Stop()
                                                      ' Takes the reference before clicking, because the
                                                      ' close disposes the form and Forms.frmLogin would
                                                      ' then hand back a new instance for the asserts.
                                                      login = Forms.frmLogin
                                                      Raise(login.PictureBox2, "Click", EventArgs.Empty)
                                                  End Sub
                           close.Start()
                           ' Returns only when the close has ended the message loop.
                           frmLogin.Main()
                       End Using
                       ' Ending the program must also hide the tray icon and dispose the window.
                       Assert.False(login.NotifyIcon1.Visible)
                       Assert.True(login.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DraggingTheHeaderMovesTheWindow()
        OnUiThread(Sub()
                       ' With the cursor at (500, 300) and the header grabbed at (40, 10), the
                       ' window's corner goes to (500 - 40, 300 - 10) = (460, 290).
                       Assert.Equal(New Point(460, 290), DraggedTo(Forms.frmLogin, Forms.frmLogin.PictureBox3))
                   End Sub)
    End Sub
End Class
