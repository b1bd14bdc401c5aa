' Registration form: on load it fills its captions from Languages.Lang and shows the result of
' Pass.GetDeviceIDX in txtID. On btnReg it compares the typed code with Pass.GetIcon() and, on a
' match, stores it in the registry and closes with Abort. Resizing stretches the controls to the
' form, and V's value moves F vertically inside pnl.
Imports OpenNETCF.Win32

Public Class FrmR

#Region " Windows Form Designer generált kód "

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Index 3 also titles both message boxes in btnReg_Click, so changing it renames those too.
    ''' </summary>
    Public Sub LoadLanguage()

        lblPass.Text = Languages.Lang(3)

        lblDevice.Text = Languages.Lang(34)
        Label4.Text = Languages.Lang(35)
        btnReg.Text = Languages.Lang(36)
        MenuItem2.Text = Languages.Lang(37)
        MenuItem1.Text = Languages.Lang(18)

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Dim FA As New FrmAbout
        FA.ShowDialog()
    End Sub
    Private Sub FrmR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadLanguage()
        txtID.Text = CStr(Pass.GetDeviceIDX())
    End Sub

    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click
        ' Only an exact match is stored; on a mismatch the form stays open and shows a warning.
        If (txtReg.Text = Pass.GetIcon()) Then
            ' CreateSubKey opens the key if it already exists, otherwise creates it.
            Dim registry As OpenNETCF.Win32.RegistryKey = OpenNETCF.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Ready Tools\")
            registry.SetValue("Hide", txtReg.Text)
            registry.Close()

            MessageBox.Show(Languages.Lang(115), Languages.Lang(3), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Abort tells FrmP to end the whole application, not just this form.
            Me.DialogResult = DialogResult.Abort
        Else
            MessageBox.Show(Languages.Lang(116), Languages.Lang(3), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub FrmR_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Any failing step is skipped and the rest still run.
        On Error Resume Next
        Me.PictureUp.Width = Me.Width
        Me.lblPass.Width = Me.Width - Me.lblPass.Left
        Me.pnl.Height = Me.Height - Me.pnl.Top
        Me.pnl.Width = Me.Width

        V.Left = pnl.Width - V.Width
        V.Height = pnl.Height

        ' Example: F.Height 400 and pnl.Height 300 give Maximum 159. Value resets to 0, so F
        ' returns to the top. Equal heights still show V, with Maximum 59.
        If F.Height - pnl.Height >= 0 Then
            V.Maximum = F.Height - pnl.Height + 59
            V.Value = 0
            V.Visible = True
        Else
            V.Visible = False
            F.Top = 0
        End If

    End Sub

    Private Sub V_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles V.ValueChanged
        ' Value 50 puts F.Top at -50, shifting F up by that amount.
        F.Top = 0 - V.Value

    End Sub

End Class
