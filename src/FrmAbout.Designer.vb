Partial Class FrmAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents lblPass As System.Windows.Forms.Label

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents pnl As System.Windows.Forms.Panel
    Friend WithEvents F As System.Windows.Forms.Panel
    Friend WithEvents V As System.Windows.Forms.VScrollBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAbout))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.lblPass = New System.Windows.Forms.Label
        Me.PictureUp = New System.Windows.Forms.PictureBox
        Me.pnl = New System.Windows.Forms.Panel
        Me.V = New System.Windows.Forms.VScrollBar
        Me.F = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Close"
        Me.lblPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPass.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblPass.Location = New System.Drawing.Point(4, 4)
        Me.lblPass.Size = New System.Drawing.Size(236, 13)
        Me.lblPass.Text = "About program"
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pnl.Controls.Add(Me.V)
        Me.pnl.Controls.Add(Me.F)
        Me.pnl.Location = New System.Drawing.Point(0, 25)
        Me.pnl.Size = New System.Drawing.Size(240, 240)
        Me.V.LargeChange = 50
        Me.V.Location = New System.Drawing.Point(225, 0)
        Me.V.Size = New System.Drawing.Size(13, 236)
        Me.V.SmallChange = 10
        Me.V.Visible = False
        Me.F.Controls.Add(Me.Label5)
        Me.F.Controls.Add(Me.Label4)
        Me.F.Controls.Add(Me.PictureBox1)
        Me.F.Controls.Add(Me.Label3)
        Me.F.Controls.Add(Me.Label2)
        Me.F.Controls.Add(Me.Label1)
        Me.F.Location = New System.Drawing.Point(0, 0)
        Me.F.Size = New System.Drawing.Size(224, 239)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.ForeColor = System.Drawing.Color.Purple
        Me.Label5.Location = New System.Drawing.Point(5, 191)
        Me.Label5.Size = New System.Drawing.Size(227, 41)
        Me.Label5.Text = "LorvaNex" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "support@mail.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Copyrights " & Global.Microsoft.VisualBasic.ChrW(169) & " protected by lorvanex"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(117, 95)
        Me.Label4.Size = New System.Drawing.Size(71, 15)
        Me.Label4.Text = "Get it at :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(50, 90)
        Me.PictureBox1.Size = New System.Drawing.Size(142, 61)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.Location = New System.Drawing.Point(157, 26)
        Me.Label3.Size = New System.Drawing.Size(30, 18)
        Me.Label3.Text = "3.6"
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.Location = New System.Drawing.Point(32, 42)
        Me.Label2.Size = New System.Drawing.Size(117, 15)
        Me.Label2.Text = "For ppc 2003 and wm5"
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(23, 19)
        Me.Label1.Size = New System.Drawing.Size(128, 23)
        Me.Label1.Text = "Hide my stuff !"
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.pnl)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.PictureUp)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Text = "About"

    End Sub
End Class
