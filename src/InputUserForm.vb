Public Class InputUserForm

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' A blank ID is not taken: the dialog stays open.
        If Me.TbxUserID.Text.Trim = "" Then
            MsgBox("Please enter User ID.")
            Exit Sub
        End If

        Form1.UserID = Me.TbxUserID.Text.Trim
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
