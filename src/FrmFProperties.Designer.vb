Partial Class FrmFProperties
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFProperties))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblFile = New System.Windows.Forms.Label
        Me.pic = New System.Windows.Forms.PictureBox
        Me.lblType = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPass = New System.Windows.Forms.Label
        Me.PictureUp = New System.Windows.Forms.PictureBox
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Close"
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 114)
        Me.Label6.Size = New System.Drawing.Size(66, 14)
        Me.Label6.Text = "File type :"
        Me.lblSize.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblSize.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblSize.Location = New System.Drawing.Point(18, 90)
        Me.lblSize.Size = New System.Drawing.Size(212, 14)
        Me.lblSize.Text = "File size"
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 73)
        Me.Label4.Size = New System.Drawing.Size(66, 14)
        Me.Label4.Text = "File size :"
        Me.lblFile.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblFile.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblFile.Location = New System.Drawing.Point(37, 53)
        Me.lblFile.Size = New System.Drawing.Size(193, 14)
        Me.lblFile.Text = "File name"
        Me.pic.Location = New System.Drawing.Point(18, 50)
        Me.pic.Size = New System.Drawing.Size(16, 16)
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblType.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblType.Location = New System.Drawing.Point(18, 131)
        Me.lblType.Size = New System.Drawing.Size(212, 14)
        Me.lblType.Text = "File type"
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 35)
        Me.Label1.Size = New System.Drawing.Size(66, 14)
        Me.Label1.Text = "File name :"
        Me.lblPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPass.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblPass.Location = New System.Drawing.Point(4, 4)
        Me.lblPass.Size = New System.Drawing.Size(236, 13)
        Me.lblPass.Text = "File Properties"
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.PictureUp)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Text = "File properties"

    End Sub
End Class
