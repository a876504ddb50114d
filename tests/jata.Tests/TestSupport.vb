Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives jata's forms against the Twitter stand-in server (stubs/TwitterServer), started once
' in this process with the example accounts (stubs/accounts.txt).
Module TestSupport
    Public Const ServerUrl As String = "http://localhost:18765/"
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private uiThread As Threading.Thread
    Private ReadOnly errors As New List(Of Exception)
    Private ReadOnly messages As New List(Of String)

    ' jata's My.Forms: the default instances of its forms on the calling thread.
    Public ReadOnly Property Forms As jata.My.MyProject.MyForms
        Get
            Return jata.My.MyProject.Forms
        End Get
    End Property

    ' Runs a test's body on the one thread that holds jata's forms (My.Forms keeps its default
    ' instances per thread, and under Mono only that thread's loop ends on Application.Exit),
    ' then hides and disposes the forms (hidden first, or Mono keeps sending a disposed form paint
    ' messages) and resets the new-post count. Rethrows what the body threw.
    Public Sub OnUiThread(ByVal body As Action)
        If uiThread Is Nothing Then Start()
        Dim failure As Exception = Nothing
        Dim done As New Threading.ManualResetEventSlim
        work.Add(Sub()
                     Try
                         errors.Clear()
                         messages.Clear()
                         body()
                         If errors.Count > 0 Then Throw errors(0)
                         If messages.Count > 0 Then Throw New Exception("Unexpected message box: " & messages(0))
                     Catch ex As Exception
                         failure = ex
                     Finally
                         For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                             f.Hide()
                         Next
                         Application.DoEvents()
                         Forms.FriendStatus = Nothing
                         Forms.frmPostMessage = Nothing
                         Forms.frmMain = Nothing
                         Forms.frmLogin = Nothing
                         GlobalVariables.newMessagesCount = 0
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(60000) Then Throw New TimeoutException("The forms' thread is stuck.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Start()
        Environment.SetEnvironmentVariable("TWITTER_API_URL", ServerUrl)
        Dim server As New Threading.Thread(Sub() TwitterServer.Server.Main({"accounts.txt"})) With {.IsBackground = True}
        server.Start()
        uiThread = New Threading.Thread(Sub()
                                            ' What an event handler throws fails the test. A form disposed after a test
                                            ' may still get a paint message from Mono, which is left out.
                                            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
                                            AddHandler Application.ThreadException, Sub(sender, e)
                                                                                        If Not TypeOf e.Exception Is ObjectDisposedException Then errors.Add(e.Exception)
                                                                                    End Sub
                                            ' Closes every message box (MsgBox is modal), keeping its text.
                                            Dim closer As New Timer With {.Interval = 100, .Enabled = True}
                                            AddHandler closer.Tick, Sub()
                                                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                                                            messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
                                                                            box.Close()
                                                                        Next
                                                                    End Sub
                                            For Each job As Action In work.GetConsumingEnumerable()
                                                job()
                                            Next
                                        End Sub) With {.IsBackground = True}
        uiThread.SetApartmentState(Threading.ApartmentState.STA)
        uiThread.Start()
        For i As Integer = 1 To 100
            Try
                Timeline("alice", "wonderland")
                Exit For
            Catch ex As Net.WebException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Function Timeline(ByVal username As String, ByVal password As String) As RareEdge.Twitteroo.Users
        Return New RareEdge.Twitteroo.TwitterooCore(username, password).GetTimeline(RareEdge.Twitteroo.Timeline.Friends_Timeline)
    End Function

    Public Sub Post(ByVal username As String, ByVal password As String, ByVal status As String)
        Call New Yedda.Twitter().Update(username, password, status, Yedda.Twitter.OutputFormatType.XML)
    End Sub

    ' Handles the forms' messages until the condition holds; False after the given seconds.
    Public Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ' Raises a control's or component's event through its protected On<event> method, as a
    ' user's click or key would.
    Public Sub Raise(ByVal target As Object, ByVal eventName As String, ByVal args As EventArgs)
        Dim method As MethodInfo = target.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing)
        method.Invoke(target, {args})
    End Sub

    Public Function LeftButton(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ' Runs the body and returns the texts of the message boxes that it opened.
    Public Function MessagesFrom(ByVal body As Action) As List(Of String)
        body()
        Dim texts As New List(Of String)(messages)
        messages.Clear()
        Return texts
    End Function

    ' Shows the window and drags its header from (40, 10) with the cursor at screen point
    ' (500, 300); returns where the window went.
    Public Function DraggedTo(ByVal window As Form, ByVal header As Control) As Point
        window.Show()
        Cursor.Position = New Point(500, 300)
        Raise(header, "MouseDown", LeftButton(40, 10))
        Raise(header, "MouseMove", LeftButton(40, 10))
        Return window.Location
    End Function

    ' Shows the login window and signs in with the Sign In button.
    Public Sub SignIn(ByVal username As String, ByVal password As String)
        Forms.frmLogin.Show()
        Forms.frmLogin.txtUsername.Text = username
        Forms.frmLogin.txtPassword.Text = password
        Forms.frmLogin.Button1.PerformClick()
    End Sub
End Module
