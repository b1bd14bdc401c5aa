Partial Class FrmR
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents pnl As System.Windows.Forms.Panel
    Friend WithEvents V As System.Windows.Forms.VScrollBar
    Friend WithEvents F As System.Windows.Forms.Panel
    Friend WithEvents btnReg As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblDevice As System.Windows.Forms.Label
    Friend WithEvents txtReg As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmR))
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.lblPass = New System.Windows.Forms.Label
        Me.PictureUp = New System.Windows.Forms.PictureBox
        Me.pnl = New System.Windows.Forms.Panel
        Me.V = New System.Windows.Forms.VScrollBar
        Me.F = New System.Windows.Forms.Panel
        Me.btnReg = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblDevice = New System.Windows.Forms.Label
        Me.txtReg = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Purchase"
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Close"
        '
        'lblPass
        '
        Me.lblPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPass.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblPass.Location = New System.Drawing.Point(4, 4)
        Me.lblPass.Size = New System.Drawing.Size(79, 13)
        Me.lblPass.Text = "Registration"
        '
        'PictureUp
        '
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pnl
        '
        Me.pnl.Controls.Add(Me.V)
        Me.pnl.Controls.Add(Me.F)
        Me.pnl.Location = New System.Drawing.Point(0, 25)
        Me.pnl.Size = New System.Drawing.Size(240, 240)
        '
        'V
        '
        Me.V.LargeChange = 50
        Me.V.Location = New System.Drawing.Point(225, 0)
        Me.V.Size = New System.Drawing.Size(13, 236)
        Me.V.SmallChange = 10
        Me.V.Visible = False
        '
        'F
        '
        Me.F.Controls.Add(Me.btnReg)
        Me.F.Controls.Add(Me.Label4)
        Me.F.Controls.Add(Me.txtID)
        Me.F.Controls.Add(Me.lblDevice)
        Me.F.Controls.Add(Me.txtReg)
        Me.F.Controls.Add(Me.Label5)
        Me.F.Controls.Add(Me.Label3)
        Me.F.Controls.Add(Me.Label1)
        Me.F.Location = New System.Drawing.Point(0, 0)
        Me.F.Size = New System.Drawing.Size(224, 239)
        '
        'btnReg
        '
        Me.btnReg.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnReg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnReg.Location = New System.Drawing.Point(79, 148)
        Me.btnReg.Size = New System.Drawing.Size(123, 24)
        Me.btnReg.Text = "Register"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 103)
        Me.Label4.Size = New System.Drawing.Size(190, 15)
        Me.Label4.Text = "Registration Key :"
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.Color.White
        Me.txtID.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtID.Location = New System.Drawing.Point(12, 79)
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(190, 21)
        '
        'lblDevice
        '
        Me.lblDevice.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDevice.ForeColor = System.Drawing.Color.Navy
        Me.lblDevice.Location = New System.Drawing.Point(12, 61)
        Me.lblDevice.Size = New System.Drawing.Size(190, 15)
        Me.lblDevice.Text = "Owner Name :"
        '
        'txtReg
        '
        Me.txtReg.BackColor = System.Drawing.Color.White
        Me.txtReg.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtReg.Location = New System.Drawing.Point(12, 121)
        Me.txtReg.Size = New System.Drawing.Size(190, 21)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(1, 191)
        Me.Label5.Size = New System.Drawing.Size(231, 39)
        Me.Label5.Text = "Sample Software" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "support" & _
        "@vendor.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Copyrights © Protected" & _
        " by Sample Software"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.SlateGray
        Me.Label3.Location = New System.Drawing.Point(180, 17)
        Me.Label3.Size = New System.Drawing.Size(32, 17)
        Me.Label3.Text = "3.6"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(63, 17)
        Me.Label1.Size = New System.Drawing.Size(131, 23)
        Me.Label1.Text = "Hide my stuff !"
        '
        'FrmR
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.pnl)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.PictureUp)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Text = "Registration"

    End Sub
End Class
