''' <summary>
''' Shows localized text and keeps the layout fitted to the form on resize. Controls stretch to the
''' form width, and pnl fills the space below its top, with V pinned to its right edge. When F is
''' taller than pnl, V is shown with a maximum of the overflow plus 59 and is reset to 0; otherwise
''' V is hidden and F goes back to the top. Moving V sets F.Top to minus V's value.
''' </summary>
Public Class FrmAbout

    Sub LoadLanguage()
        lblPass.Text = Lang(4)
        MenuItem1.Text = Lang(18)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    Private Sub FrmAbout_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        PictureUp.Width = Me.Width : lblPass.Width = Me.Width - lblPass.Left
        pnl.Height = Me.Height - pnl.Top
        pnl.Width = Me.Width
        V.Left = pnl.Width - V.Width : V.Height = pnl.Height
        If F.Height - pnl.Height >= 0 Then
            V.Maximum = F.Height - pnl.Height + 59
            V.Value = 0 : V.Visible = True
        Else
            V.Visible = False : F.Top = 0
        End If
    End Sub

    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
    End Sub

    Private Sub pnl_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnl.Resize

    End Sub

    Private Sub V_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles V.ValueChanged
        F.Top = -(V.Value)

    End Sub
End Class
