''' <summary>
''' Runs a handheld stock check against a list of objects pulled from a central SQL Server.
''' Form1_Load first shows the user and server dialogs, then rebuilds a local SQL Server CE file,
''' pulls the object list into it through remote data access, and loads that list into a lookup
''' table keyed by OBJECT_NO. After that it switches the scanner on. Each scanned or typed code adds
''' one row to DT_ScanStuff, which is bound to the grid, and a repeated code is refused. Save copies
''' those rows, stamped with user and date, into DT_Save and writes them as XML, while Clear and
''' Delete edit the scan list and LblCount shows its size.
''' </summary>
Public Class Form1

#Region " My  Variable"
    ''' <summary>
    ''' Created by GetData and used only by its adapter, which opens and closes the connection
    ''' itself during Fill.
    ''' </summary>
    Dim sqlconn As System.Data.SqlServerCe.SqlCeConnection
    ''' <summary>
    ''' Object number and name lookup filled by GetData. It is keyed on OBJECT_NO so the scan
    ''' handlers can call Rows.Find on it.
    ''' </summary>
    Dim DT_StuffDetail As New DataTable
    ''' <summary>
    ''' One row per distinct code scanned in this session, keyed on OBJECT_NO so Rows.Find detects
    ''' repeats.
    ''' </summary>
    Dim DT_ScanStuff As New DataTable
    ''' <summary>
    ''' Staging table that BtnSave_Click fills from DT_ScanStuff and empties again after every
    ''' attempt.
    ''' </summary>
    Dim DT_Save As New DataTable

    ''' <summary>
    ''' The same file name is used by CreatDBMobile, GetData and the remote pull, so all three work
    ''' on one database.
    ''' </summary>
    Public DBfile As String = "CS_STUFF_CHECK.sdf"
    Public DBServer As String = "dbserver.example"
    Public DBName As String = "CHAI_PURCHASE"
    Public DBServerIP As String = "192.168.100.99"
    Public Gcode As String = "1200"
    Public UserID As String = "Admin"
    Dim editCell As DataGridCell
    Dim inEditMode As Boolean = False
    Dim inUpdateMode As Boolean = False
    Dim EditingPcode As String = ""
#End Region

#Region " My Function"
    ''' <summary>
    ''' An existing file is deleted first because CreateDatabase throws when the file already
    ''' exists. Each start therefore begins with an empty database, which the pull needs because it
    ''' creates its table itself.
    ''' </summary>
    Private Sub CreatDBMobile()
        If System.IO.File.Exists(DBfile) = True Then
            System.IO.File.Delete(DBfile)

        End If
        Dim eng As New System.Data.SqlServerCe.SqlCeEngine("Data Source = " & DBfile)
        eng.CreateDatabase()

    End Sub

    ''' <summary>
    ''' Pulls the object list through the server agent into the local table CS_STUFF_DETAIL, using
    ''' an OLE DB connection string built from the server settings. On a SqlCeException it shows
    ''' each error, closes the form and rethrows, so Form1_Load goes no further.
    ''' </summary>
    Private Sub PullData()
        ' The server account is a setting (App.config), not part of the program.
        Dim ConnStr As String = "Provider=SQLOLEDB; Data Source=" & _
            DBServer & ";Initial Catalog=" & _
            DBName & ";User Id=" & Configuration.ConfigurationManager.AppSettings("DBUserID") & _
            ";Password=" & Configuration.ConfigurationManager.AppSettings("DBPassword")
        Dim SQLCom As String
        Dim scsd As System.Data.SqlServerCe.SqlCeRemoteDataAccess = Nothing

        Try
            scsd = New System.Data.SqlServerCe.SqlCeRemoteDataAccess
            scsd.InternetUrl = "http://" & _
                DBServerIP & "/sqlmobile/sqlcesa30.dll"
            scsd.LocalConnectionString = "Data Source=\" & DBfile

            ' Only the number and name are pulled. GetData uses OBJECT_NO as the key, and the scan
            ' handlers copy OBJECT_NAME.
            SQLCom = " select OBJECT_NO, [OBJECT_NAME]  " & _
                      "from PS_CHECK_PERSON_STUFF_FREEZE "
            scsd.Pull("CS_STUFF_DETAIL", SQLCom, ConnStr)

        Catch sqlex As System.Data.SqlServerCe.SqlCeException
            For Each err As System.Data.SqlServerCe.SqlCeError In sqlex.Errors
                MsgBox(err.Message)
            Next
            Me.Close()
            ' The list is not loaded: Form1_Load stops here and does not go on with a closed form.
            Throw

        Finally
            scsd.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Reads the pulled table into a new DT_StuffDetail and sets its primary key. Without the key,
    ''' Rows.Find in the scan handlers would throw instead of returning Nothing.
    ''' </summary>
    Private Sub GetData()
        Try
            sqlconn = New System.Data.SqlServerCe.SqlCeConnection("Data Source = " & DBfile)
            Dim sqladp As New System.Data.SqlServerCe.SqlCeDataAdapter
            ' Create Master Table Structure
            sqladp.SelectCommand = sqlconn.CreateCommand
            sqladp.SelectCommand.CommandText = "Select * from CS_STUFF_DETAIL"

            'select all structure
            DT_StuffDetail = New DataTable
            sqladp.Fill(DT_StuffDetail)
            ' Make Colum Primary Key
            Dim cols(0) As DataColumn
            cols(0) = DT_StuffDetail.Columns("OBJECT_NO")
            DT_StuffDetail.PrimaryKey = cols
        Catch ex As Exception
            MsgBox(ex.Message)
            ' With no lookup table, Form1_Load stops here and does not switch the scanner on.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Defines the columns of both in-memory tables. It must run only once, because adding a column
    ''' name that already exists throws. TableName sets the element name of each row in the saved
    ''' XML.
    ''' </summary>
    Private Sub InitDataTable()
        'Main 
        With DT_ScanStuff
            .TableName = "CS_STUFF_CHECK"
            .Columns.Add("OBJECT_NO", System.Type.GetType("System.String"))
            .Columns.Add("OBJECT_NAME", System.Type.GetType("System.String"))
            .Columns.Add("TIME_STAMP", System.Type.GetType("System.DateTime"))

            ' Make Column OBJECT_NO is Primary key column
            Dim cols(0) As DataColumn
            cols(0) = .Columns("OBJECT_NO")
            .PrimaryKey = cols
        End With

        With DT_Save
            .TableName = "CS_STUFF_CHECK"
            .Columns.Add("OBJECT_NO", System.Type.GetType("System.String"))
            .Columns.Add("OBJECT_NAME", System.Type.GetType("System.String"))
            .Columns.Add("SCAN_USER", System.Type.GetType("System.String"))
            ' Holds the save date as text, while TIME_STAMP keeps the scan time as a DateTime.
            .Columns.Add("SCAN_DATE", System.Type.GetType("System.String"))
            .Columns.Add("TIME_STAMP", System.Type.GetType("System.DateTime"))

            ' Make Column OBJECT_NO is Primary key column
            Dim cols(0) As DataColumn
            cols(0) = .Columns("OBJECT_NO")
            .PrimaryKey = cols
        End With

    End Sub

    ''' <summary>
    ''' Called after every add, clear and delete, so the label always shows the current number of
    ''' scan rows.
    ''' </summary>
    Private Sub CountItem()
        LblCount.Text = DT_ScanStuff.Rows.Count.ToString
    End Sub
#End Region

    ''' <summary>
    ''' The scanner is switched off before its object is disposed, and the helper dialogs are
    ''' disposed along with the form.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Barcode1.EnableScanner = False
        Barcode1.Dispose()

        WaitDialog.Dispose()
        SelectServerForm.Dispose()
        InputUserForm.Dispose()

        Me.Dispose()
    End Sub

    ''' <summary>
    ''' If either dialog is cancelled, the form closes. Otherwise the database is created, pulled
    ''' and loaded in that order, because each step needs the one before. Any exception from these
    ''' steps reaches the Catch, which closes the form.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If InputUserForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' ok button click
            ' show select server form
            If SelectServerForm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                ' Cancel button click
                Me.Close()
                Exit Sub
            End If
        Else
            Me.Close()
            Exit Sub

        End If

        Try
            'Create DB For Mobile
            CreatDBMobile()
            PullData()
            GetData()

            WaitDialog.Close()

            Me.LblUserID.Text = UserID

            Barcode1.EnableScanner = True
            Call InitDataTable()
            ' Once bound, rows added by the handlers show up in the grid. BtnDel_Click reads this
            ' DataSource back as a DataTable.
            Me.DataGrid1.DataSource = DT_ScanStuff
            Me.WindowState = FormWindowState.Maximized

        Catch
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Only successful reads are handled. For example, scanning A1 adds a row and the count becomes
    ''' 1. Scanning A1 again shows the duplicate message, and the count stays at 1.
    ''' </summary>
    Private Sub Barcode1_OnRead(ByVal sender As Object, ByVal readerData As Symbol.Barcode.ReaderData) Handles Barcode1.OnRead
        If readerData.Result = Symbol.Results.SUCCESS Then
            Dim strScanNewItemNo As String = readerData.Text
            Dim RowFind As DataRow
            Dim DetailRow As DataRow
            Dim newRow As DataRow

            ' Show in Scan Textbox
            Me.TbxScanData.Text = readerData.Text
            'Search in DT_Scan
            RowFind = DT_ScanStuff.Rows.Find(strScanNewItemNo)

            If RowFind Is Nothing Then
                ' a Valid Barcode
                DetailRow = DT_StuffDetail.Rows.Find(strScanNewItemNo)
                newRow = DT_ScanStuff.NewRow
                newRow("OBJECT_NO") = strScanNewItemNo

                If Not DetailRow Is Nothing Then
                    newRow("OBJECT_NAME") = DetailRow("OBJECT_NAME")

                Else
                    newRow("OBJECT_NAME") = ""

                End If

                newRow("TIME_STAMP") = Date.Now
                DT_ScanStuff.Rows.Add(newRow)

            Else
                MsgBox("Duplicate Object.")

            End If

            Call CountItem()


        End If

    End Sub

    ''' <summary>
    ''' Same logic as the scanner path for codes typed by hand. Here the text is trimmed, and Enter
    ''' on blank text does nothing.
    ''' </summary>
    Private Sub TbxScanData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbxScanData.KeyDown
        If e.KeyCode = Keys.Enter And Not (Me.TbxScanData.Text.Trim = "") Then
            Dim strScanNewItemNo As String = Me.TbxScanData.Text.Trim
            Dim RowFind As DataRow
            Dim DetailRow As DataRow
            Dim newRow As DataRow

            'Search in DT_Scan
            RowFind = DT_ScanStuff.Rows.Find(strScanNewItemNo)

            ' The table's CaseSensitive setting is left at its default of False, so Find treats
            ' abc and ABC as the same object.
            If RowFind Is Nothing Then
                ' a Valid Barcode
                DetailRow = DT_StuffDetail.Rows.Find(strScanNewItemNo)
                newRow = DT_ScanStuff.NewRow
                newRow("OBJECT_NO") = strScanNewItemNo

                If Not DetailRow Is Nothing Then
                    newRow("OBJECT_NAME") = DetailRow("OBJECT_NAME")

                Else
                    newRow("OBJECT_NAME") = ""

                End If

                newRow("TIME_STAMP") = Date.Now
                DT_ScanStuff.Rows.Add(newRow)

            Else
                MsgBox("Duplicate Object.")

            End If

            Call CountItem()

        End If
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Dim ResultDialog As DialogResult
        ' No is the default button, so an accidental Enter does not wipe the list.
        ResultDialog = MessageBox.Show("Clear All Data in Table?", "Action Confirmation.", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, System.Windows.Forms.MessageBoxDefaultButton.Button2)

        If ResultDialog = Windows.Forms.DialogResult.Yes Then
            Me.DT_ScanStuff.Clear()
            Me.DT_Save.Clear()
            Me.TbxScanData.Text = ""
            Call CountItem()

        End If

    End Sub

    ''' <summary>
    ''' The suggested file name is the prefix, a dash, an eight-digit date, a dash and a six-digit
    ''' time. Rows are written as UTF-16 XML with no schema.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Const FilePrefix As String = "PersonStuffCheck"
        Dim FileName As String = FilePrefix & "-" & _
        Date.Now.ToString("yyyyMMdd-HHmmss") & ".xml"

        Me.SaveFileDialog1.FileName = FileName

        If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Using xmlw As New System.Xml.XmlTextWriter _
                (New IO.FileStream(Me.SaveFileDialog1.FileName, IO.FileMode.Create), _
                System.Text.Encoding.Unicode)

                    Dim newRow As DataRow

                    For Each Row As DataRow In DT_ScanStuff.Rows
                        newRow = DT_Save.NewRow
                        newRow("OBJECT_NO") = Row("OBJECT_NO")
                        newRow("OBJECT_NAME") = Row("OBJECT_NAME")
                        newRow("SCAN_USER") = UserID
                        ' This is the date of the save, not of the scan. The scan time is kept in
                        ' TIME_STAMP.
                        newRow("SCAN_DATE") = Date.Now.ToString("dd/MM/yyyy")
                        newRow("TIME_STAMP") = Row("TIME_STAMP")
                        DT_Save.Rows.Add(newRow)

                    Next
                    DT_Save.WriteXml(xmlw, _
                        System.Data.XmlWriteMode.IgnoreSchema)
                    ' Closing the writer also closes the FileStream it was given.
                    xmlw.Close()
                End Using
                MsgBox("Save File Completed")

                ' DT_Save is cleared after each save, failed ones too. Otherwise the next save would
                ' add the same OBJECT_NO again and break its primary key.
                DT_Save.Clear()

            Catch ex As Exception
                DT_Save.Clear()
                MsgBox(ex.Message)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' After any earlier AcceptChanges, rows are Unchanged, so Delete only marks them.
    ''' AcceptChanges then removes the row, so Rows.Count, Find and the save loop stop seeing it.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Dim DRSel As DataRow
        Dim ResultDialog As DialogResult

        ResultDialog = MessageBox.Show("Do you want to Delete this Object?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, System.Windows.Forms.MessageBoxDefaultButton.Button2)

        If ResultDialog = Windows.Forms.DialogResult.Yes Then
            ' The grid reports -1 when it has no current row, or the index of its new-row line, past
            ' the table's rows, when that line is current, for example when the list is empty.
            If Me.DataGrid1.CurrentRowIndex = -1 Or Me.DataGrid1.CurrentRowIndex >= Me.DT_ScanStuff.Rows.Count Then
                Exit Sub
            End If

            ' The grid is bound straight to the table, so the grid row index matches the table row
            ' index.
            DRSel = CType(Me.DataGrid1.DataSource, DataTable).Rows(Me.DataGrid1.CurrentRowIndex)
            DRSel.Delete()
            Me.DT_ScanStuff.AcceptChanges()
            Call CountItem()
        End If
    End Sub

End Class
