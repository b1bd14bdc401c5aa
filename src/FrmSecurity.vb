' Lets the user switch an owner check on or off and start a password change. The owner-check state
' is held only by whether enc.dll exists in the folder of the program's first module. Activating
' writes Codes.Enc of Pass.GetDeviceIDX into that file, deactivating deletes it, and the form's
' Load handler reads the file's existence back into btnOwner's caption. That caption then decides
' both what the next click does and the button's color. A password change first shows pnlPass; a
' correct old password sets FrmPass up to take a new one, and a wrong one ends the application.
Imports OpenNETCF.IO

Public Class FrmSecurity
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The box is cleared so each attempt starts empty, even after an earlier try.
        Me.txtPass.Text = ""
        Me.pnlPass.Visible = True
        Me.txtPass.Focus()
    End Sub

    Private Sub btnOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOwner.Click
        ' Each branch matches an exact caption, "Activate" or "Deactiavte". FrmSecurity_Load and
        ' btnOwner_TextChanged test the same literal, so a caption change must be made in all
        ' three places.
        Select Case btnOwner.Text
            Case "Activate"
                ' The old enc.dll is deleted first because File.OpenWrite does not truncate.
                ' Without this, a shorter new code would leave the old file's trailing bytes in
                ' place.
                If System.IO.File.Exists(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\enc.dll") = True Then
                    System.IO.File.Delete(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\enc.dll")
                End If

                Dim cod As String = Codes.Enc(Pass.GetDeviceIDX)
                Dim ss As System.IO.FileStream = System.IO.File.OpenWrite(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\enc.dll")
                ss.Write(System.Text.Encoding.ASCII.GetBytes(cod), 0, cod.Length)
                ss.Close()

                Try
                    ' Errors here are swallowed, so a failure to reset the attributes still leaves
                    ' the check active and the message shown.
                    OpenNETCF.IO.FileHelper.SetAttributes(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\enc.dll", 0)
                Catch
                End Try

                MessageBox.Show("Owner check activated for " & Pass.GetDeviceIDX, "Owner Check", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                btnOwner.Text = "Deactiavte"

            Case "Deactiavte"
                ' The caption returns to "Activate" even if the file is already gone. The message
                ' appears only when a file was actually deleted.
                If System.IO.File.Exists(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\enc.dll") = True Then
                    System.IO.File.Delete(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\enc.dll")
                    MessageBox.Show("Owner check is not active", "Owner Check", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                End If
                btnOwner.Text = "Activate"
        End Select
    End Sub

    Private Sub FrmSecurity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If System.IO.File.Exists(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\enc.dll") = True Then
            btnOwner.Text = "Deactiavte"
        End If
    End Sub

    Private Sub btnOwner_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOwner.TextChanged
        ' Red marks an active check and green an inactive one. The color follows every caption
        ' change, including the one made at load.
        If btnOwner.Text = "Deactiavte" Then
            btnOwner.ForeColor = Color.Red

        Else
            btnOwner.ForeColor = Color.Green

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Enabled = False
        ' On a match, FrmPass is switched to save mode with an empty field before this form
        ' closes.
        If Me.txtPass.Text = FrmPass.GetPass() Then
            Me.pnlPass.Visible = False

            Me.txtPass.Text = ""
            Hide_my_stuff.FrmPass.lblp.Text = "Please enter your new password :"
            Hide_my_stuff.FrmPass.btnLogin.Text = "Save"
            Hide_my_stuff.FrmPass.btnE.Text = "Cancel"
            Hide_my_stuff.FrmPass.txtP.Text = ""
            Hide_my_stuff.FrmPass.pnlP.Visible = False
            Hide_my_stuff.FrmPass.txtP.Focus()
            Me.Close()
        Else
            MessageBox.Show("Invaild old password" + vbCrLf + "Program exits", "Change password", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Application.Exit()
        End If
        Button2.Enabled = True
    End Sub

    Private Sub txtPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress
        ' Enter submits the same way Button2 does. It passes Nothing for both arguments, which
        ' Button2_Click never reads.
        If Asc(e.KeyChar) = Keys.Enter Then
            Me.Button2_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub FrmSecurity_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Errors are ignored so one failed resize does not stop the other.
        On Error Resume Next
        Me.PictureUp.Width = Me.Width()
        Me.lblPass.Width = Me.Width - Me.lblPass.Left
    End Sub
End Class
