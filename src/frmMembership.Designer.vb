Partial Public Class FrmMembership
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents pnl As System.Windows.Forms.Panel
    Friend WithEvents V As System.Windows.Forms.VScrollBar
    Friend WithEvents F As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblMem As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
	Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMembership))
	Me.lblPass = New System.Windows.Forms.Label
	Me.PictureUp = New System.Windows.Forms.PictureBox
	Me.mainMenu1 = New System.Windows.Forms.MainMenu
	Me.MenuItem1 = New System.Windows.Forms.MenuItem
	Me.MenuItem2 = New System.Windows.Forms.MenuItem
	Me.pnl = New System.Windows.Forms.Panel
	Me.V = New System.Windows.Forms.VScrollBar
	Me.F = New System.Windows.Forms.Panel
	Me.Label3 = New System.Windows.Forms.Label
	Me.Label2 = New System.Windows.Forms.Label
	Me.txtUser = New System.Windows.Forms.TextBox
	Me.Label1 = New System.Windows.Forms.Label
	Me.txtNotes = New System.Windows.Forms.TextBox
	Me.Label4 = New System.Windows.Forms.Label
	Me.lblMem = New System.Windows.Forms.Label
	Me.txtType = New System.Windows.Forms.TextBox
	Me.txtPass = New System.Windows.Forms.TextBox
	'
	'lblPass
	'
	Me.lblPass.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Bold)
	Me.lblPass.ForeColor = System.Drawing.Color.RoyalBlue
	Me.lblPass.Location = New System.Drawing.Point(4, 4)
	Me.lblPass.Size = New System.Drawing.Size(236, 13)
	Me.lblPass.Text = "Membership information"
	'
	'PictureUp
	'
	Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
	Me.PictureUp.Location = New System.Drawing.Point(0, 0)
	Me.PictureUp.Size = New System.Drawing.Size(240, 25)
	Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
	'
	'mainMenu1
	'
	Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
	Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
	'
	'MenuItem1
	'
	Me.MenuItem1.Text = "Cancel"
	'
	'MenuItem2
	'
	Me.MenuItem2.Text = "Save"
	'
	'pnl
	'
	Me.pnl.Controls.Add(Me.V)
	Me.pnl.Controls.Add(Me.F)
	Me.pnl.Location = New System.Drawing.Point(0, 26)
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
	Me.F.Controls.Add(Me.Label3)
	Me.F.Controls.Add(Me.Label2)
	Me.F.Controls.Add(Me.txtUser)
	Me.F.Controls.Add(Me.Label1)
	Me.F.Controls.Add(Me.txtNotes)
	Me.F.Controls.Add(Me.Label4)
	Me.F.Controls.Add(Me.lblMem)
	Me.F.Controls.Add(Me.txtType)
	Me.F.Controls.Add(Me.txtPass)
	Me.F.Location = New System.Drawing.Point(0, 0)
	Me.F.Size = New System.Drawing.Size(224, 239)
	'
	'Label3
	'
	Me.Label3.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
	Me.Label3.ForeColor = System.Drawing.Color.Navy
	Me.Label3.Location = New System.Drawing.Point(4, 148)
	Me.Label3.Size = New System.Drawing.Size(214, 16)
	Me.Label3.Text = "Notes :"
	'
	'Label2
	'
	Me.Label2.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
	Me.Label2.ForeColor = System.Drawing.Color.Navy
	Me.Label2.Location = New System.Drawing.Point(4, 103)
	Me.Label2.Size = New System.Drawing.Size(214, 16)
	Me.Label2.Text = "Password :"
	'
	'txtUser
	'
	Me.txtUser.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
	Me.txtUser.ForeColor = System.Drawing.Color.Navy
	Me.txtUser.Location = New System.Drawing.Point(9, 79)
	Me.txtUser.Size = New System.Drawing.Size(215, 19)
	'
	'Label1
	'
	Me.Label1.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
	Me.Label1.ForeColor = System.Drawing.Color.Navy
	Me.Label1.Location = New System.Drawing.Point(4, 60)
	Me.Label1.Size = New System.Drawing.Size(214, 16)
	Me.Label1.Text = "User name :"
	'
	'txtNotes
	'
	Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
	Me.txtNotes.ForeColor = System.Drawing.Color.Navy
	Me.txtNotes.Location = New System.Drawing.Point(9, 167)
	Me.txtNotes.Multiline = True
	Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
	Me.txtNotes.Size = New System.Drawing.Size(215, 68)
	'
	'Label4
	'
	Me.Label4.Font = New System.Drawing.Font("Tahoma", 7, System.Drawing.FontStyle.Regular)
	Me.Label4.ForeColor = System.Drawing.Color.Maroon
	Me.Label4.Location = New System.Drawing.Point(9, 47)
	Me.Label4.Size = New System.Drawing.Size(214, 13)
	Me.Label4.Text = "e.g. Business e-mail , Microsoft forum"
	Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
	'
	'lblMem
	'
	Me.lblMem.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
	Me.lblMem.ForeColor = System.Drawing.Color.Maroon
	Me.lblMem.Location = New System.Drawing.Point(4, 6)
	Me.lblMem.Size = New System.Drawing.Size(226, 17)
	Me.lblMem.Text = "Membership's Type and name :"
	'
	'txtType
	'
	Me.txtType.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
	Me.txtType.ForeColor = System.Drawing.Color.Navy
	Me.txtType.Location = New System.Drawing.Point(9, 25)
	Me.txtType.Size = New System.Drawing.Size(215, 19)
	'
	'txtPass
	'
	Me.txtPass.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
	Me.txtPass.ForeColor = System.Drawing.Color.Navy
	Me.txtPass.Location = New System.Drawing.Point(9, 122)
	Me.txtPass.Size = New System.Drawing.Size(215, 19)
	'
	'FrmMembership
	'
	Me.ClientSize = New System.Drawing.Size(240, 268)
	Me.Controls.Add(Me.pnl)
	Me.Controls.Add(Me.lblPass)
	Me.Controls.Add(Me.PictureUp)
	Me.Menu = Me.mainMenu1
	Me.MinimizeBox = False
	Me.Text = "Membership"

    End Sub

End Class
