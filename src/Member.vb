' The older version's membership form. Its own namespace keeps its name from hiding Codes.Member.
Namespace OldVersion
Public Class Member
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' An empty type stops the save, leaves the stored values unchanged and keeps the form
        ' open.
        If txtType.Text = "" Then
            MessageBox.Show("Please enter the member type first.", "Members", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' The flag is set before the four values are stored, and the form closes last.
        memChanges = True
        memType = Enc(txtType.Text)
        memUser = Enc(txtUser.Text)
        memPass = Enc(txtPass.Text)
        memNotes = Enc(txtNotes.Text)
        Me.Close()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Cancel only clears the flag and leaves the stored values as they were.
        memChanges = False
        Me.Close()
    End Sub
    Private Sub Member_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Any error in either assignment is skipped, and the next line still runs.
        On Error Resume Next
        PictureUp.Width = Me.Width
        ' Stretches the label from its left edge to the form's width.
        lblPass.Width = Me.Width - lblPass.Left
    End Sub
End Class
End Namespace
