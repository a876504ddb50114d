''' <summary>
''' Docks itself at the bottom-right of the working area, then a two-second timer shows one friends
''' row per tick: column 3 as the picture path, 2 as the message, 1 as the name. When CurrentIndex
''' reaches counter, FadeDown starts the fade timer and turns on frmLogin's message-check timer. The
''' fade timer then lowers opacity until the form hides. Clicking the picture skips straight to the
''' fade.
''' </summary>
Public Class frmMain
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmLogin.Hide()
        frmLogin.NotifyIcon1.Text = "Logged in.."
        Me.ShowInTaskbar = False
        Me.Left = SystemInformation.WorkingArea.Size.Width - Me.Size.Width
        Me.Top = SystemInformation.WorkingArea.Size.Height - Me.Size.Height
        profilePic.Visible = False
        lblName.Visible = False
        lblMessages.Text = "Loading! Please wait..."

        ' Resetting here makes every load start from row 0.
        CurrentIndex = 0
        tmrStatus.Enabled = True
        ' Each post stays for two seconds.
        tmrStatus.Interval = 2000

        lblName.Visible = True
        profilePic.Visible = True

    End Sub

    Public Sub FadeDown()
        tmrFadeout.Enabled = True
        frmLogin.tmrCheckNewMessages.Enabled = True
    End Sub

    Private Sub tmrStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStatus.Tick
        ' With counter 3, ticks one to three show rows 0–2 and the fourth tick starts the fade.
        If CurrentIndex < counter Then

            profilePic.ImageLocation = friends(CurrentIndex, 3)
            lblMessages.Text = friends(CurrentIndex, 2)
            lblName.Text = friends(CurrentIndex, 1)
            CurrentIndex = CurrentIndex + 1
        Else
            FadeDown()
                tmrStatus.Enabled = False
        End If
    End Sub

   
    Private Sub tmrFadeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFadeout.Tick
        If Me.Opacity > 0.01 Then
            ' From 1.0, about twenty ticks bring opacity under 0.01, and the next tick hides the
            ' form.
            Me.Opacity = Me.Opacity - 0.05
            Me.Update()
            System.Windows.Forms.Application.DoEvents()
            Exit Sub
        Else
            Me.Hide()
            tmrFadeout.Enabled = False
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Stopping the status timer first keeps it from calling FadeDown a second time.
        tmrStatus.Enabled = False
        FadeDown()
    End Sub
End Class
