' Lets the user post a status update through the Yedda Twitter wrapper and pick a friend to
' mention from a grid. On load it copies GlobalVariables.friends into a two-column DataTable bound
' to dgvDetails, then reports and resets the new-message count. Clicking a grid cell starts
' txtStatus with an "@" mention, and hovering shows the FriendStatus form beside the cursor.
' Posting reads the credentials from frmLogin's text boxes, and tmrStatusDisplay clears the status
' label after each attempt. The window is dragged by PictureBox4: MouseDown stores an offset that
' MouseMove then applies.
Imports Yedda

Partial Public Class frmPostMessage

    ''' <summary>
    ''' Negated click point inside the picture box; adding it to the screen cursor keeps the grabbed
    ''' point under the cursor, e.g. a click at (30,5) stores (-30,-5), so a cursor at (500,200)
    ''' puts the form at (470,195).
    ''' </summary>
    Public mouse_offset As Point

    Public img As Image

    Public Sub New()
        InitializeComponent()
        ' Wired by hand because PictureBox4_MouseDown has no Handles clause; without it
        ' mouse_offset would stay (0,0) and the form would jump so its corner sits on the cursor.
        AddHandler PictureBox4.MouseDown, AddressOf PictureBox4_MouseDown
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.Close()
    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub frmPostMessage_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        dgvDetails.AutoGenerateColumns = False ' we dont want the grid to generate dc's automatically the way we dnt need it to (we giv our own)

        Dim dtForGrid As New DataTable
        Dim dcForGridIcon As DataColumn
        Dim dcForGridDetails As DataColumn

        Dim drForGrid As DataRow

        Dim i As Integer

        dcForGridIcon = New DataColumn("dcIcon")
        dcForGridDetails = New DataColumn("dcDetails")

        i = 0

        dtForGrid.Columns.Add(dcForGridIcon)
        dtForGrid.Columns.Add(dcForGridDetails)

        ' Copies rows 0 to counter-1, taking columns 1 and 2 of friends, so a counter of 3 gives
        ' rows 0, 1 and 2, and a counter of 0 leaves the grid empty.
        Do While i <= GlobalVariables.counter - 1
            drForGrid = dtForGrid.NewRow
            drForGrid.Item("dcIcon") = GlobalVariables.friends(i, 1)

            drForGrid.Item("dcDetails") = GlobalVariables.friends(i, 2)
            dtForGrid.Rows.Add(drForGrid)
            i = i + 1

        Loop

        If GlobalVariables.newMessagesCount > 0 Then
            lblProcesUpdate.Text = "You have " & GlobalVariables.newMessagesCount & " new Tweets!"
            ' Reset so the notice is shown once per batch of new tweets.
            GlobalVariables.newMessagesCount = 0
        End If

        dgvDetails.DataSource = dtForGrid
    End Sub

    
    Private Sub dgvDetails_CellContentClick(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
    dgvDetails.CellContentClick


        txtStatus.Clear()
        ' Reads the grid's second column and adds a trailing space so the message can be typed
        ' straight after the mention.
        txtStatus.Text = "@" & dgvDetails.Rows(e.RowIndex).Cells(1).Value & " "

        txtStatus.Focus()

    End Sub

    Private Sub dgvDetails_CellMouseLeave(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
    dgvDetails.CellMouseLeave
        FriendStatus.Hide()
    End Sub

    Private Sub dgvDetails_CellMouseMove(ByVal sender As System.Object, _
ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles _
dgvDetails.CellMouseMove

        ' MousePosition is in screen coordinates, so the popup appears 10 pixels right of the
        ' cursor wherever the form sits.
        FriendStatus.Location = New Point(MousePosition.X + 10, MousePosition.Y)

        FriendStatus.lblName.Text = dgvDetails.Rows(e.RowIndex).Cells(1).Value
        FriendStatus.lblMessages.Text = dgvDetails.Rows(e.RowIndex).Cells(2).Value

        FriendStatus.Show()

    End Sub

    Private Sub btnPost_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnPost.Click

        lblProcesUpdate.Text = ""
        ' The placeholder prompt counts as no input, so nothing is posted; the check ignores
        ' surrounding spaces.
        If txtStatus.Text.Trim = "What are you doing?" Then
            txtStatus.Text = "What are you doing?"
        Else
            lblProcesUpdate.Text = "Posting.."
            Dim twitter As New Twitter()
            Try

                twitter.Source = "jata"


                ' Username and password are trimmed, but the status text is sent as typed.
                twitter.Update(frmLogin.txtUsername.Text.Trim, frmLogin.txtPassword.Text.Trim, txtStatus.Text, Yedda.Twitter.OutputFormatType.XML)

                ' The placeholder is restored only on success; after an error the typed text stays
                ' for a retry.
                txtStatus.Text = "What are you doing?"
                lblProcesUpdate.Text = "Done!!"

            Catch x As Exception
                lblProcesUpdate.Text = "Oops! an error occured. Please try again."
                MsgBox(x.Message)
            End Try

            ' Enabled on both success and failure, so the label clears after one tick.
            tmrStatusDisplay.Enabled = True
        End If
    End Sub

    Private Sub tmrStatusDisplay_Tick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles tmrStatusDisplay.Tick
        lblProcesUpdate.Text = ""
        ' Disabling it here makes the timer fire only once per post.
        tmrStatusDisplay.Enabled = False
    End Sub


    Private Sub txtStatus_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtStatus.Click
        ' Removes the placeholder on the first click so the user starts typing into an empty box.
        If txtStatus.Text = "What are you doing?" Then

            txtStatus.Clear()

        End If


    End Sub


    Private Sub txtStatus_KeyUp(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStatus.KeyUp


    End Sub


    Private Sub txtStatus_TextChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtStatus.TextChanged
        If txtStatus.Text = "What are you doing?" Then
            lblProcesUpdate.Text = ""
        Else
            lblProcesUpdate.Text = ""
            ' Shows the running character count; the placeholder shows an empty label instead.
            lblProcesUpdate.Text = txtStatus.Text.Length
        End If
    End Sub

 
    ''' <summary>
    ''' Same drag arithmetic as PictureBox4_MouseMove, using the shared mouse_offset.
    ''' </summary>
    Private Sub PictureBox3_MouseMove(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim mouse_pos As Point = MousePosition
            mouse_pos.Offset(mouse_offset.X, mouse_offset.Y)
            Me.Location = mouse_pos
        End If


    End Sub

    Private Sub PictureBox4_MouseDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouse_offset = New Point(-e.X, -e.Y)
        End If
    End Sub

    Private Sub PictureBox4_MouseMove(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim mouse_pos As Point = MousePosition
            mouse_pos.Offset(mouse_offset.X, mouse_offset.Y)
            Me.Location = mouse_pos
        End If
    End Sub

    Private Sub dgvDetails_CellMouseUp(ByVal sender As System.Object, _
ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles _
dgvDetails.CellMouseUp

    End Sub

    Private Sub dgvDetails_MouseEnter(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles dgvDetails.MouseEnter



    End Sub

    Private Sub dgvDetails_MouseHover(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles dgvDetails.MouseHover


    End Sub

    Private Sub dgvDetails_MouseLeave(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles dgvDetails.MouseLeave



        ' Hides the popup when the cursor leaves the grid itself, not only a cell.
        FriendStatus.Hide()
    End Sub
End Class
