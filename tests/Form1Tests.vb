Public Class Form1Tests
    ''' <summary>
    ''' Each test gets a fresh session, because xUnit makes a new instance of the class for every
    ''' test, so inputs set by one test do not carry over.
    ''' </summary>
    Private ReadOnly User As New UserSession

    Private Shared Function Rows(ByVal window As Form1) As DataTable
        Return CType(window.DataGrid1.DataSource, DataTable)
    End Function

    Private Shared Sub Type(ByVal window As Form1, ByVal text As String)
        window.TbxScanData.Text = text
        ' OnKeyDown is protected on Control, so it is invoked by reflection to raise KeyDown with
        ' Enter, as a key press on the device would.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window.TbxScanData, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub SignIn_RefusesBlankThenTakesTrimmedID()
        ' The timer dequeues while more than one login remains and then keeps peeking. So "   "
        ' comes first and is refused with the message, and " clerk7 " comes next and is taken
        ' trimmed.
        User.Logins = New Queue(Of String)({"   ", " clerk7 "})
        User.Run(Sub(window)
                     Assert.Equal({"Please enter User ID."}, User.Messages)
                     Assert.Equal("clerk7", window.LblUserID.Text)
                 End Sub)
    End Sub

    <Theory>
    <InlineData("Cancel", "OK")>
    <InlineData("OK", "Cancel")>
    Public Sub Cancel_OnEitherDialog_EndsProgram(ByVal login As String, ByVal server As String)
        ' Either combination ends with the window already disposed by the time the steps run.
        User.LoginButton = login
        User.ServerButton = server
        User.Run(Sub(window) Assert.True(window.IsDisposed))
    End Sub

    <Fact>
    Public Sub Load_PullsListFromTypedServer()
        User.Run(Sub(window)
                     ' SelectServerForm's OK handler copies the typed address into
                     ' Form1.DBServerIP, and the pull that fills the list uses it.
                     Assert.Equal("127.0.0.1:" & UserSession.Port, window.DBServerIP)
                     Type(window, "A-2")
                     Assert.Equal("Chair", Rows(window).Rows(0)("OBJECT_NAME"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Load_ServerNotThere_ShowsErrorAndCloses()
        ' FreePort gives a loopback port that nothing listens on, so the pull fails, exactly one
        ' message box appears, and the window closes.
        User.ServerIP = "127.0.0.1:" & UserSession.FreePort()
        User.Run(Sub(window) Assert.True(window.IsDisposed))
        Assert.Single(User.Messages)
    End Sub

    <Fact>
    Public Sub Scan_AddsReadsRefusesRepeat()
        ' Three reads reach the scanner stub. The repeat of A-1 gives the duplicate message, so
        ' only two rows remain.
        Console.SetIn(New IO.StringReader("A-1" & vbLf & "A-1" & vbLf & "Z-9" & vbLf))
        User.Run(Sub(window)
                     ' Reads arrive as messages posted to the UI thread, so WaitFor pumps them
                     ' until the count shows 2 or ten seconds pass.
                     UserSession.WaitFor(Function() window.LblCount.Text = "2")
                     ' Rows are flattened to number and name pairs. Z-9 is not in the server's
                     ' list, so its name stays empty.
                     Assert.Equal({"A-1", "Laptop", "Z-9", ""}, Rows(window).Rows.Cast(Of DataRow).SelectMany(Function(row) {row(0), row(1)}))
                     Assert.Equal({"Duplicate Object."}, User.Messages)
                     Assert.Equal("2", window.LblCount.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Type_AddsTrimmedNumberIgnoresBlank()
        User.Run(Sub(window)
                     Type(window, "  A-1 ")
                     Type(window, "   ")
                     Assert.Equal("A-1", Rows(window).Rows.Cast(Of DataRow).Single()("OBJECT_NO"))
                     Assert.Equal("1", window.LblCount.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Delete_RemovesCurrentRowOnYesOnly()
        User.Run(Sub(window)
                     ' Pressing Delete on the empty grid must not throw; the rows are added only
                     ' afterwards.
                     window.BtnDel.PerformClick()
                     Type(window, "A-1")
                     Type(window, "A-2")
                     ' The first row, A-1, is made current, so it is the row removed on Yes.
                     window.DataGrid1.CurrentRowIndex = 0
                     User.Answer = "No"
                     window.BtnDel.PerformClick()
                     Assert.Equal(2, Rows(window).Rows.Count)
                     User.Answer = "Yes"
                     window.BtnDel.PerformClick()
                     Assert.Equal("A-2", Rows(window).Rows.Cast(Of DataRow).Single()("OBJECT_NO"))
                     Assert.Equal("1", window.LblCount.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Clear_EmptiesEverythingOnYesOnly()
        User.Run(Sub(window)
                     Type(window, "A-1")
                     User.Answer = "No"
                     window.BtnClear.PerformClick()
                     Assert.Equal("1", window.LblCount.Text)
                     User.Answer = "Yes"
                     window.BtnClear.PerformClick()
                     Assert.Empty(Rows(window).Rows)
                     Assert.Equal("0", window.LblCount.Text)
                     ' Clear also empties the scan text box, not only the rows and the count.
                     Assert.Equal("", window.TbxScanData.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Save_WritesEveryRowTwice()
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        User.Run(Sub(window)
                     Type(window, "A-1")
                     Type(window, "Z-9")
                     window.SaveFileDialog1.InitialDirectory = folder
                     window.BtnSave.PerformClick()
                     ' File names carry the time to the second, as the pattern below shows, so the
                     ' wait keeps the two saves in separate files.
                     Threading.Thread.Sleep(1100)
                     window.BtnSave.PerformClick()
                 End Sub)
        Assert.Equal({"Save File Completed", "Save File Completed"}, User.Messages)
        Dim files As String() = IO.Directory.GetFiles(folder)
        Assert.Equal(2, files.Length)
        For Each file As String In files
            Assert.Matches("PersonStuffCheck-\d{8}-\d{6}\.xml$", file)
            Dim saved As New DataSet
            saved.ReadXml(file)
            ' Each file holds both rows with the default login "tester" and today's date as
            ' dd/MM/yyyy. The name stays empty for Z-9.
            Assert.Equal({"A-1|Laptop|tester|" & Date.Now.ToString("dd/MM/yyyy"), "Z-9||tester|" & Date.Now.ToString("dd/MM/yyyy")},
                         saved.Tables("CS_STUFF_CHECK").Rows.Cast(Of DataRow).Select(Function(row) String.Join("|", row("OBJECT_NO"), row("OBJECT_NAME"), row("SCAN_USER"), row("SCAN_DATE"))))
        Next
    End Sub

    <Fact>
    Public Sub Close_SwitchesScannerOffAndEndsForm()
        User.Run(Sub(window)
                     window.Close()
                     Assert.True(window.IsDisposed)
                     ' Closing the form switches the scanner off, so EnableScanner reads False
                     ' afterwards.
                     Assert.False(window.Barcode1.EnableScanner)
                 End Sub)
    End Sub
End Class
