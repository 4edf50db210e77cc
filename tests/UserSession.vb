' Runs the program's Form1 (its default instance, as the compiler's Sub Main does) on one UI thread,
' and answers its dialogs and message boxes from a WinForms timer as a user would.
Public Class UserSession
    Public Shared ReadOnly Port As Integer = StartServer()
    Public Logins As New Queue(Of String)({"tester"})
    Public LoginButton As String = "OK"
    Public ServerIP As String = "127.0.0.1:" & Port
    Public ServerButton As String = "OK"
    Public Answer As String = "Yes"
    Public ReadOnly Messages As New List(Of String)

    ' A loopback port that nothing listens on.
    Public Shared Function FreePort() As Integer
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        FreePort = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
    End Function

    ' The server stand-in over the tests' data folder. The local database file goes to a folder
    ' of the tests' own.
    Private Shared Function StartServer() As Integer
        Dim found As Integer = FreePort()
        SqlCeServer.Start("127.0.0.1:" & found, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
        Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, "PersonStuffTests")).FullName
        Return found
    End Function

    ' One UI thread for every test, as in the program: reads from the scanner come back to the
    ' thread that switched it on.
    Private Shared ReadOnly Host As Control = StartHost()

    Private Shared Function StartHost() As Control
        Dim ready As New Threading.ManualResetEvent(False)
        Dim created As Control = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
                created = New Control
                created.CreateControl()
                ready.Set()
                Application.Run()
            End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ready.WaitOne()
        Return created
    End Function

    ' Starts the program, then runs the test's steps on the UI thread with the window open.
    Public Sub Run(ByVal steps As Action(Of Form1))
        Dim failure As Exception = Nothing
        Dim done As IAsyncResult = Host.BeginInvoke(New Action(
            Sub()
                Dim window As Form1 = Person_Stuff_Checking_on_Mobile.My.MyProject.Forms.Form1
                Using timer As New Timer With {.Interval = 100}
                    AddHandler timer.Tick, AddressOf Answer_Dialogs
                    timer.Start()
                    Try
                        window.Show()
                        steps(window)
                    Catch ex As Exception
                        failure = ex
                    Finally
                        If Not window.IsDisposed Then window.Close()
                    End Try
                End Using
            End Sub))
        If Not done.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("The program did not finish.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' One dialog a tick: a message box is recorded and answered, a dialog filled in and sent.
    Private Sub Answer_Dialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
            If Not open.Visible OrElse Not open.Enabled Then Continue For
            If TypeOf open Is InputUserForm Then
                CType(open, InputUserForm).TbxUserID.Text = If(Logins.Count > 1, Logins.Dequeue, Logins.Peek)
                Press(open, LoginButton)
            ElseIf TypeOf open Is SelectServerForm Then
                CType(open, SelectServerForm).TbxServerIP.Text = ServerIP
                Press(open, ServerButton)
            ElseIf open.GetType.Name = "MessageBoxForm" Then
                Messages.Add(CStr(open.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open)))
                Press(open, "OK", Answer)
            ElseIf Not TypeOf open Is Form1 AndAlso Not TypeOf open Is WaitDialog Then
                Press(open, "Save")
            Else
                Continue For
            End If
            Exit For
        Next
    End Sub

    ' The press comes after the tick, so that the timer goes on answering a dialog that it opens.
    Private Shared Sub Press(ByVal parent As Control, ByVal ParamArray texts As String())
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso texts.Contains(child.Text) Then child.BeginInvoke(New Action(AddressOf CType(child, Button).PerformClick)) : Exit Sub
            Press(child, texts)
        Next
    End Sub

    ' Lets the window handle what is waiting, such as reads from the scanner, until done.
    Public Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until As Date = Date.Now.AddSeconds(10)
        Do Until done() OrElse Date.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
End Class
