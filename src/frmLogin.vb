' Handles sign-in to Twitter: it checks the typed credentials, saves or clears them (the password
' encrypted for the current Windows user), fetches the friends timeline and copies each user's
' screen name, status text and image URL into the shared friends array before opening the main
' form. Main holds a named mutex, so a second running copy shows nothing. A timer later re-fetches
' the timeline on a worker thread, counts statuses newer than the previously newest one, and
' rebuilds friends. Tray menu items and picture boxes handle posting, minimizing, exiting and
' dragging the window.
Imports RareEdge.Twitteroo
Imports System.Security.Cryptography

Public Class frmLogin
    Dim thrd As System.Threading.Thread
    Shared Sub Main()
        Application.EnableVisualStyles()
        ' WaitOne(0) returns at once; if another process already owns a mutex of this name,
        ' nothing is shown and the handle is just closed.
        Dim singleMutex As New System.Threading.Mutex(False, "jata")
        If singleMutex.WaitOne(0, False) Then
            frmLogin.Show()
            ' Run with no form keeps the message loop going until Application.Exit, so settings
            ' are saved only after the loop ends.
            Application.Run()
            My.Settings.Save()
        End If
        singleMutex.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Login()
    End Sub
    Public Sub Login()

        ' Or evaluates both sides; either field being blank after trimming stops the login and
        ' returns focus to the username box.
        If txtUsername.Text.Trim = "" Or txtPassword.Text.Trim = "" Then
            MsgBox("Please enter your Twitter username and password.")
            txtUsername.Focus()
            Exit Sub
        End If
        ' Unticking the box blanks the saved credentials, so earlier remembered values are erased
        ' at the next save.
        If chkRememberMe.Checked = True Then
            My.Settings.username = txtUsername.Text.Trim
            My.Settings.password = ProtectPassword(txtPassword.Text.Trim)
            My.Settings.rememberUser = True
        Else
            My.Settings.username = ""
            My.Settings.password = ""
            My.Settings.rememberUser = False
        End If
        ' The network call below runs on the UI thread and blocks, so DoEvents and Refresh let the
        ' disabled boxes and the tray icon paint first.
        txtPassword.Enabled = False
        txtUsername.Enabled = False
        NotifyIcon1.Visible = True
        Application.DoEvents()
        Me.Refresh()
        Login(txtUsername.Text.Trim, txtPassword.Text.Trim)
    End Sub
    Public Sub Login(ByVal strUsername As String, ByVal strPassword As String)
        Try
            'connect to twitter
            Dim tw As New TwitterooCore(strUsername, strPassword)
            'Store tweets in users collection
            Dim users As Users
            ' A failure here or in the copy loops, such as wrong credentials, goes to the catch,
            ' which re-enables the boxes for another try.
            users = tw.GetTimeline(Timeline.Friends_Timeline)
            'This thing above also should've given u a collection of user
            Dim user As User
            'Setting counter
            counter = 0
            'Getting the COUNT of tweets
            For Each user In users
                counter = counter + 1
            Next
            'Storing the count in an ARRAY variable
            ReDim friends(counter, 3)
            counter = 0
            For Each user In users
                'storing IMP stuff in the array
                friends(counter, 1) = user.ScreenName
                friends(counter, 2) = user.Status.Text
                friends(counter, 3) = user.ProfileImageUrl
                counter = counter + 1
            Next
            frmMain.Show()
        Catch exp As Exception
            MsgBox("There was an error connecting to Twitter. Please check your username and password.")
            txtPassword.Enabled = True
            txtUsername.Enabled = True
            txtPassword.Focus()
        End Try
    End Sub
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With Expect100Continue off, requests send their body without first waiting for a 100
        ' Continue reply.
        Net.ServicePointManager.Expect100Continue = False
        If My.Settings.rememberUser = True Then
            txtUsername.Text = My.Settings.username
            txtPassword.Text = UnprotectPassword(My.Settings.password)
            chkRememberMe.Checked = True
        End If
        If My.Settings.StartAutomatically = True Then
            chkStartAutomatic.Checked = True
        End If
        With NotifyIcon1
            .Text = "Logging in.."
            .Icon = Me.Icon
            .Visible = False
        End With
    End Sub
    Private Shared Function ProtectPassword(ByVal plain As String) As String
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(plain)
        ' CurrentUser scope ties the ciphertext to this Windows account; Base64 turns the bytes
        ' into a string that fits in a setting.
        Dim encrypted As Byte() = ProtectedData.Protect(data, Nothing, DataProtectionScope.CurrentUser)
        Return Convert.ToBase64String(encrypted)
    End Function
    Private Shared Function UnprotectPassword(ByVal stored As String) As String
        ' Null or empty comes back unchanged, and a value that is not Base64 or cannot be
        ' decrypted under this account is returned as stored instead of throwing.
        If String.IsNullOrEmpty(stored) Then Return stored
        Try
            Dim data As Byte() = ProtectedData.Unprotect(Convert.FromBase64String(stored), Nothing, DataProtectionScope.CurrentUser)
            Return System.Text.Encoding.UTF8.GetString(data)
        Catch ex As FormatException
            Return stored
        Catch ex As CryptographicException
            Return stored
        End Try
    End Function
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.WindowState = FormWindowState.Minimized
        Me.ShowInTaskbar = False
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub
    Private Sub lblLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked
        System.Diagnostics.Process.Start("http://www.twitter.com")
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub
    Private Sub UpdateStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateStatusToolStripMenuItem.Click
        frmPostMessage.Show()
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        frmPostMessage.Show()
    End Sub
    Private Sub tmrCheckNewMessages_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCheckNewMessages.Tick
        ' Each tick starts a new thread so the fetch does not freeze the form; the field only
        ' keeps a reference to the latest thread.
        thrd = New System.Threading.Thread(AddressOf CheckNewMessages)
        thrd.Start()
        thrd.IsBackground = False
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("mailto://author@mail.example")
    End Sub
    Public mouse_offset As Point
    Private Sub PictureBox3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim mouse_pos As Point
            mouse_pos = MousePosition
            mouse_pos.Offset(mouse_offset.X, mouse_offset.Y)
            Location = mouse_pos
        End If
    End Sub
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        If e.Button = MouseButtons.Left Then
            ' Saves the negated press point inside the picture box; MouseMove adds it to the
            ' screen cursor, so a press at (30,10) with the cursor at (500,300) places the form at
            ' (470,290).
            mouse_offset = New Point(-e.X, -e.Y)
        End If
    End Sub
    Private Sub txtUsername_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUsername.KeyDown
        ' Enter in either box runs the same path as the login button.
        If e.KeyCode = Keys.Enter Then
            Login()
        End If
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            Login()
        End If
    End Sub

    Private Sub CheckForUpdatesNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesNowToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.codeplex.com/jata")
    End Sub
    Private Sub CheckNewMessages()
        Dim strFriends(1, 1) As String
        Dim users As Users
        ' This runs on the check's own thread, so the boxes are read on the form's thread.
        Dim tw As TwitterooCore = Invoke(New Func(Of TwitterooCore)(Function() New TwitterooCore(txtUsername.Text.Trim, txtPassword.Text.Trim)))
        Dim row As Integer
        Dim user As User
        Try
            users = tw.GetTimeline(Timeline.Friends_Timeline)
            ' The first pass only counts users so the array can be sized, matching the layout
            ' built in Login.
            counter = 0
            For Each user In users
                counter = counter + 1
            Next
            ReDim strFriends(counter, 3)
            counter = 0
            For Each user In users
                strFriends(counter, 1) = user.ScreenName
                strFriends(counter, 2) = user.Status.Text
                counter = counter + 1
            Next
            ' Scans from the top until a status text equals the previously first stored one,
            ' friends(0,2); each row before the match adds one, so an old newest status now in row
            ' 3 adds 3, and no match counts every row.
            For row = 0 To counter - 1
                If strFriends(row, 2) = friends(0, 2) Then
                    Exit For
                Else
                    newMessagesCount = newMessagesCount + 1
                End If
            Next
            ' The rebuild stores screen names and status texts only, so column 3 (the image URL)
            ' is empty after a check.
            ReDim friends(counter, 3)
            counter = 0
            For Each user In users
                friends(counter, 1) = user.ScreenName
                friends(counter, 2) = user.Status.Text
                counter = counter + 1
            Next
        Catch exp As Exception
            ' Any error ends the check silently, and the timer's next tick starts a fresh attempt.
            Exit Sub
        End Try
    End Sub

    Private Sub chkStartAutomatic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartAutomatic.CheckedChanged
        If chkStartAutomatic.Checked = True Then
            My.Settings.StartAutomatically = True

            ' Values under this current-user Run key are launched at logon; naming the value after
            ' the product lets the else branch delete that same entry.
            Dim writer As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            writer.SetValue(Application.ProductName, Application.ExecutablePath)
            writer.Close()
        Else
            My.Settings.StartAutomatically = False
            Dim deleter As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            deleter.DeleteValue(Application.ProductName)
            deleter.Close()
        End If
    End Sub
End Class
