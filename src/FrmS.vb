' Settings form that shows localized captions, switches an owner mode on or off, and checks a
' password before resetting the password form. Owner mode lives in a file named enc.dll beside the
' executable, which holds the encoded device ID. Load reads only whether that file exists and sets
' the btnOwner caption to match. From then on the caption is the mode state: btnOwner_Click picks
' its branch by it, and btnOwner_TextChanged colors it. Resize lays out a panel in which the V
' scroll bar moves the inner control F.
Imports System.IO

Public Class FrmS
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Sets every caption from the Lang table. Load calls it before the enc.dll check, so an active
    ''' mode's caption overwrites the default one set here.
    ''' </summary>
    Public Sub LoadLanguage()
        Me.lblPass.Text = Lang(14)
        Me.Label1.Text = Lang(38)
        Me.Label4.Text = Lang(39)
        Me.Button2.Text = Lang(40)
        Me.Button1.Text = Lang(135)
        Me.Label2.Text = Lang(41)
        Me.Label3.Text = Lang(42)
        Me.btnOwner.Text = Lang(43)
        Me.MenuItem1.Text = Lang(18)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the password panel with an empty box so a fresh entry can be typed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.txtPass.Text = ""
        Me.pnlPass.Visible = True
        Me.txtPass.Focus()
    End Sub

    ''' <summary>
    ''' The caption decides the branch: Lang(43) turns the mode on and Lang(136) turns it off. Any
    ''' other caption does nothing.
    ''' </summary>
    Private Sub btnOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOwner.Click
        Dim fs As FileStream
        Dim encText As String
        Dim tmp As String = Me.btnOwner.Text
        If tmp = Lang(43) Then
            'activate mode
            If File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\enc.dll") Then File.Delete(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\enc.dll")
            encText = Enc(GetDeviceIDX)
            fs = File.OpenWrite(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\enc.dll")
            ' The string length works as the byte count because ASCII encoding gives one byte per
            ' character.
            fs.Write(System.Text.Encoding.ASCII.GetBytes(encText), 0, encText.Length)
            fs.Close()
            SetAttr(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\enc.dll")
            System.Windows.Forms.MessageBox.Show(CType(Lang(117) & GetDeviceIDX, String), Lang(43), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            ' Changing the caption raises btnOwner_TextChanged, which turns the button red.
            Me.btnOwner.Text = Lang(136)
        ElseIf tmp = Lang(136) Then
            'deactivate mode
            If File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\enc.dll") Then
                ' The confirmation only appears if the file existed. The caption is reset in both
                ' cases.
                File.Delete(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\enc.dll")
                System.Windows.Forms.MessageBox.Show(Lang(118), Lang(136), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            End If
            Me.btnOwner.Text = Lang(43)
        End If
    End Sub

    Private Sub FrmS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadLanguage()
        ' Only the file's presence marks the mode as active. Its contents are not read or checked
        ' here.
        If File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\enc.dll") Then Me.btnOwner.Text = Lang(136)
        Me.Button1.Focus()
    End Sub

    Private Sub btnOwner_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOwner.TextChanged
        ' Red marks the active caption and green any other. This also runs when LoadLanguage first
        ' sets the text.
        If Me.btnOwner.Text = Lang(136) Then
            'activate mode
            Me.btnOwner.ForeColor = System.Drawing.Color.Red
        Else
            Me.btnOwner.ForeColor = System.Drawing.Color.Green
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Button2.Enabled = False
        ' A match hides the panel, returns FrmPass to its login captions with an empty hidden
        ' entry panel, and closes this form. A mismatch warns and sets DialogResult to Abort.
        If Me.txtPass.Text = Codes.FrmPass.GetPass Then
            Me.pnlPass.Visible = False
            Me.txtPass.Text = ""
            Codes.FrmPass.lblp.Text = Lang(73)
            Codes.FrmPass.btnLogin.Text = Lang(49)
            Codes.FrmPass.btnE.Text = Lang(24)
            Codes.FrmPass.txtP.Text = ""
            Codes.FrmPass.pnlP.Visible = False
            Codes.FrmPass.txtP.Focus()
            Me.Close()
        Else
            MessageBox.Show(Lang(119), Lang(40), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Me.DialogResult = DialogResult.Abort
        End If
        Me.Button2.Enabled = True
    End Sub

    Private Sub txtPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress
        ' Enter submits like the button. Sender and e are Nothing here, so the handler must
        ' not use them.
        If Asc(e.KeyChar) = Keys.Enter Then Button2_Click(Nothing, Nothing)
    End Sub

    Private Sub FrmS_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' If one assignment throws, such as a size that is out of range, the remaining layout
        ' steps still run.
        On Error Resume Next
        Me.PictureUp.Width = Me.Width
        Me.lblPass.Width = Me.Width - Me.lblPass.Left
        Me.pnl.Height = Me.Height - Me.pnl.Top
        Me.pnl.Width = Me.Width
        Me.V.Left = Me.pnl.Width - Me.V.Width
        Me.V.Height = Me.pnl.Height
        ' Example: if F is 500 high and pnl is 300, Maximum becomes 259 and the bar shows at the
        ' top. If F is shorter than pnl, the bar hides and F is pinned at 0.
        If (Me.F.Height - Me.pnl.Height) >= 0 Then
            Me.V.Maximum = Me.F.Height - Me.pnl.Height + 59
            Me.V.Value = 0
            Me.V.Visible = True
        Else
            Me.V.Visible = False
            Me.F.Top = 0
        End If
    End Sub

    Private Sub V_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles V.ValueChanged
        ' F moves up by the scroll value. For example, a value of 100 puts F.Top at -100, which
        ' shows the lower part of F.
        Me.F.Top = -Me.V.Value
    End Sub
End Class
