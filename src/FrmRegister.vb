' Shows a device identifier when the form loads and checks the typed code against Pass.GetIcon. On
' a match, it stores the code under the current user's registry hive, asks for a restart and exits
' the application. A mismatch only shows a warning and leaves the form open.
Imports Microsoft.Win32

Public Class FrmRegister

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

#Region "Purchase"
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        FrmAbout.ShowDialog()
    End Sub

#End Region

#Region "Register"
    Private Sub FrmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtID.Text = Pass.GetDeviceIDX()
    End Sub

    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click
        If txtReg.Text = Pass.GetIcon() Then
            Dim key As RegistryKey
            ' CreateSubKey opens the key if it already exists, so registering again overwrites the
            ' stored value instead of failing.
            key = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Ready Tools\")
            key.SetValue("Hide", txtReg.Text)
            key.Close()
            MessageBox.Show("Registered ." + Chr(13) + Chr(10) + "Thank you for purchase ." + Chr(13) + Chr(10) + "Restart the program ..", "Register", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' The message box is modal, so the application exits only after the user closes it.
            Application.Exit()
        Else
            MessageBox.Show("Wrong registration code .", "Register", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End If
    End Sub

#End Region

    Private Sub FrmRegister_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Any error while resizing the controls is skipped, so resizing never stops the form.
        On Error Resume Next
        Me.PictureUp.Width = Me.Width
        Me.lblPass.Width = Me.Width - Me.lblPass.Left
    End Sub
End Class
