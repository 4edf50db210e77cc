Public Class SelectServerForm

    Private Sub SelectServerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TbxServer.Text = Form1.DBServer
        Me.TbxServerIP.Text = Form1.DBServerIP
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' PullData builds the agent's address and the connection string from these two fields.
        Form1.DBServer = Me.TbxServer.Text.Trim
        Form1.DBServerIP = Me.TbxServerIP.Text.Trim

        ' The wait dialog stays up while Form1_Load pulls the list, until WaitDialog.Close.
        WaitDialog.Show()
        Application.DoEvents()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
