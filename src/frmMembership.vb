''' <summary>
''' Edits one membership entry: loading translates the labels and focuses the type box, and the save
''' item refuses an empty type, then stores all four fields through Enc in variables outside this
''' form and sets memChanges True, while the close item sets it False. Resizing stretches the panel
''' and shows a scrollbar only when the inner frame is at least as tall as the panel.
''' </summary>
Public Class FrmMembership

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub LoadLanguage()
        'Translates the form titles and messages

        lblPass.Text = Languages.Lang(50)
        lblMem.Text = Languages.Lang(44)
        Label4.Text = Languages.Lang(45)
        Label1.Text = Languages.Lang(46)
        Label2.Text = Languages.Lang(47)
        Label3.Text = Languages.Lang(48)

        MenuItem1.Text = Languages.Lang(24)
        MenuItem2.Text = Languages.Lang(49)

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        'Save changes and close
        If txtType.Text = "" Then
            MessageBox.Show(Languages.Lang(120), Languages.Lang(50), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        memChanges = True
        ' User, password and notes may be empty; only the type is checked.
        memType = Enc(txtType.Text)
        memUser = Enc(txtUser.Text)
        memPass = Enc(txtPass.Text)
        memNotes = Enc(txtNotes.Text)

        Me.Close()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'Close
        memChanges = False
        Me.Close()
    End Sub


    Private Sub FrmMembership_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        txtType.Focus()
    End Sub

    Private Sub FrmMembership_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'resize objects to be responsive
        On Error Resume Next

        PictureUp.Width = Me.Width
        lblPass.Width = Me.Width - lblPass.Left

        pnl.Height = Me.Height - pnl.Top
        pnl.Width = Me.Width
        V.Left = pnl.Width - V.Width
        V.Height = pnl.Height
        ' Example: frame 500, panel 300 gives Maximum 259 and a reset to the top.
        If F.Height - pnl.Height >= 0 Then
            V.Maximum = (F.Height - pnl.Height) + 59
            V.Value = 0
            V.Visible = True
        Else
            V.Visible = False
            F.Top = 0
        End If

    End Sub

    Private Sub V_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles V.ValueChanged
        ' A value of 100 shows the frame from 100 pixels down.
        F.Top = -V.Value
    End Sub

End Class
