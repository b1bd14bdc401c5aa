Partial Class FrmP
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picKey As System.Windows.Forms.PictureBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents lblp As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents txtP As System.Windows.Forms.TextBox
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnE As System.Windows.Forms.Button
    Friend WithEvents lblV As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents lblHold As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlP As System.Windows.Forms.Panel
    Friend WithEvents colFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstView As System.Windows.Forms.ListView
    Private WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEnglish As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArabic As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mnuETools As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRename As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBeam As System.Windows.Forms.MenuItem
    Friend WithEvents mnuE As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDe As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEn As System.Windows.Forms.MenuItem
    Friend WithEvents PictureUp As PictureBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmP))
        Me.mnuETools = New System.Windows.Forms.MenuItem()
        Me.mnuEn = New System.Windows.Forms.MenuItem()
        Me.mnuDe = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.PictureUp = New System.Windows.Forms.PictureBox()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuTools = New System.Windows.Forms.MenuItem()
        Me.mnuUn = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.mnuMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.mnuArabic = New System.Windows.Forms.MenuItem()
        Me.mnuEnglish = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MainMenu = New System.Windows.Forms.MainMenu()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lstView = New System.Windows.Forms.ListView()
        Me.colFile = New System.Windows.Forms.ColumnHeader()
        Me.mnuItem = New System.Windows.Forms.ContextMenu()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuE = New System.Windows.Forms.MenuItem()
        Me.mnuBeam = New System.Windows.Forms.MenuItem()
        Me.mnuRename = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.imgList = New System.Windows.Forms.ImageList()
        Me.pnlP = New System.Windows.Forms.Panel()
        Me.lblHold = New System.Windows.Forms.Label()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.lblV = New System.Windows.Forms.Label()
        Me.btnE = New System.Windows.Forms.Button()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.txtP = New System.Windows.Forms.TextBox()
        Me.lblp = New System.Windows.Forms.Label()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.picKey = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mnuETools.MenuItems.Add(Me.mnuEn)
        Me.mnuETools.MenuItems.Add(Me.mnuDe)
        Me.mnuETools.Text = "Encryption tools"
        Me.mnuEn.Text = "Encrypt all files"
        Me.mnuDe.Text = "Decrypt all encypted files"
        Me.MenuItem13.Text = "-"
        Me.MenuItem4.Text = "Add membership"
        Me.MenuItem21.Text = "-"
        Me.MenuItem11.Text = "Add all directory files"
        Me.MenuItem1.Text = "About"
        Me.MenuItem15.Text = "-"
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = PictureBoxSizeMode.StretchImage
        Me.MenuItem3.Text = "Add file or document"
        Me.mnuTools.Enabled = False
        Me.mnuTools.MenuItems.Add(Me.MenuItem3)
        Me.mnuTools.MenuItems.Add(Me.MenuItem11)
        Me.mnuTools.MenuItems.Add(Me.MenuItem4)
        Me.mnuTools.MenuItems.Add(Me.MenuItem13)
        Me.mnuTools.MenuItems.Add(Me.mnuETools)
        Me.mnuTools.MenuItems.Add(Me.MenuItem21)
        Me.mnuTools.MenuItems.Add(Me.mnuUn)
        Me.mnuTools.MenuItems.Add(Me.MenuItem12)
        Me.mnuTools.MenuItems.Add(Me.MenuItem6)
        Me.mnuTools.MenuItems.Add(Me.MenuItem14)
        Me.mnuTools.Text = "Tools"
        Me.mnuUn.Text = "UnHide all files"
        Me.MenuItem12.Text = "Delete all"
        Me.MenuItem6.Text = "-"
        Me.MenuItem14.Text = "Security settings"
        Me.MenuItem22.Text = "-"
        Me.MenuItem20.Text = "-"
        Me.mnuMenu.MenuItems.Add(Me.MenuItem5)
        Me.mnuMenu.MenuItems.Add(Me.MenuItem20)
        Me.mnuMenu.MenuItems.Add(Me.MenuItem23)
        Me.mnuMenu.MenuItems.Add(Me.MenuItem22)
        Me.mnuMenu.MenuItems.Add(Me.MenuItem1)
        Me.mnuMenu.MenuItems.Add(Me.MenuItem15)
        Me.mnuMenu.MenuItems.Add(Me.MenuItem7)
        Me.mnuMenu.MenuItems.Add(Me.MenuItem2)
        Me.mnuMenu.Text = "Menu"
        Me.MenuItem5.Text = "Registration"
        Me.MenuItem23.Enabled = False
        Me.MenuItem23.MenuItems.Add(Me.mnuArabic)
        Me.MenuItem23.MenuItems.Add(Me.mnuEnglish)
        Me.MenuItem23.Text = "Language"
        Me.mnuArabic.Text = "Arabic"
        Me.mnuEnglish.Checked = True
        Me.mnuEnglish.Text = "English"
        Me.MenuItem7.Text = "Help"
        Me.MenuItem2.Text = "Exit"
        Me.MainMenu.MenuItems.Add(Me.mnuMenu)
        Me.MainMenu.MenuItems.Add(Me.mnuTools)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 4)
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Me.lstView.Columns.Add(Me.colFile)
        Me.lstView.ContextMenu = Me.mnuItem
        Me.lstView.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lstView.HeaderStyle = ColumnHeaderStyle.Nonclickable
        Me.lstView.MultiSelect = False
        Me.lstView.Location = New System.Drawing.Point(0, 31)
        Me.lstView.Size = New System.Drawing.Size(231, 208)
        Me.lstView.SmallImageList = Me.imgList
        Me.lstView.View = System.Windows.Forms.View.Details
        Me.colFile.Text = "File name"
        Me.colFile.Width = 222
        Me.mnuItem.MenuItems.Add(Me.MenuItem8)
        Me.mnuItem.MenuItems.Add(Me.mnuE)
        Me.mnuItem.MenuItems.Add(Me.mnuBeam)
        Me.mnuItem.MenuItems.Add(Me.mnuRename)
        Me.mnuItem.MenuItems.Add(Me.MenuItem10)
        Me.mnuItem.MenuItems.Add(Me.MenuItem9)
        Me.mnuItem.MenuItems.Add(Me.MenuItem19)
        Me.MenuItem8.Text = "Open"
        Me.mnuE.Text = "Encrypt"
        Me.mnuBeam.Text = "Beam"
        Me.mnuRename.Text = "Rename"
        Me.MenuItem10.Text = "Delete"
        Me.MenuItem9.Text = "UnHide"
        Me.MenuItem19.Text = "Properties"
        Me.imgList.Images.Clear()
        Me.imgList.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.imgList.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.imgList.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.imgList.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.imgList.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.imgList.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.imgList.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.pnlP.Controls.Add(Me.lblHold)
        Me.pnlP.Controls.Add(Me.PictureBox1)
        Me.pnlP.Controls.Add(Me.lstView)
        Me.pnlP.Controls.Add(Me.cmbType)
        Me.pnlP.Location = New System.Drawing.Point(6, 28)
        Me.pnlP.Size = New System.Drawing.Size(233, 254)
        Me.pnlP.Visible = False
        Me.lblHold.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblHold.Location = New System.Drawing.Point(1, 242)
        Me.lblHold.Size = New System.Drawing.Size(231, 12)
        Me.lblHold.Text = "Tap and Hold an item for more tools ."
        Me.lblHold.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmbType.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.cmbType.ForeColor = System.Drawing.Color.Maroon
        Me.cmbType.Items.Add("Files")
        Me.cmbType.Items.Add("Documents")
        Me.cmbType.Items.Add("Memberships")
        Me.cmbType.Location = New System.Drawing.Point(31, 6)
        Me.cmbType.Size = New System.Drawing.Size(200, 22)
        Me.lblV.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblV.ForeColor = System.Drawing.Color.SlateGray
        Me.lblV.Location = New System.Drawing.Point(203, 3)
        Me.lblV.Size = New System.Drawing.Size(34, 13)
        Me.lblV.Text = "v3.6"
        Me.btnE.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnE.ForeColor = System.Drawing.Color.Maroon
        Me.btnE.Location = New System.Drawing.Point(17, 127)
        Me.btnE.Size = New System.Drawing.Size(93, 22)
        Me.btnE.Text = "Exit"
        Me.btnLogin.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnLogin.ForeColor = System.Drawing.Color.Green
        Me.btnLogin.Location = New System.Drawing.Point(128, 127)
        Me.btnLogin.Size = New System.Drawing.Size(93, 22)
        Me.btnLogin.Text = "Login"
        Me.txtP.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtP.Location = New System.Drawing.Point(17, 100)
        Me.txtP.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtP.Size = New System.Drawing.Size(207, 19)
        Me.lblp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblp.ForeColor = System.Drawing.Color.Olive
        Me.lblp.Location = New System.Drawing.Point(8, 79)
        Me.lblp.Size = New System.Drawing.Size(221, 16)
        Me.lblp.Text = "Please enter your password :"
        Me.lblPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPass.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblPass.Location = New System.Drawing.Point(4, 4)
        Me.lblPass.Size = New System.Drawing.Size(236, 13)
        Me.lblPass.Text = "Hide My Stuff"
        Me.picKey.Image = CType(resources.GetObject("picKey.Image"), System.Drawing.Image)
        Me.picKey.Location = New System.Drawing.Point(173, 35)
        Me.picKey.Size = New System.Drawing.Size(51, 27)
        Me.picKey.SizeMode = PictureBoxSizeMode.StretchImage
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label2.Location = New System.Drawing.Point(10, 35)
        Me.Label2.Size = New System.Drawing.Size(63, 20)
        Me.Label2.Text = "Login"
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lblV)
        Me.Controls.Add(Me.pnlP)
        Me.Controls.Add(Me.btnE)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.txtP)
        Me.Controls.Add(Me.lblp)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.picKey)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureUp)
        Me.Menu = Me.MainMenu
        Me.MinimizeBox = False
        Me.Text = "Hide my stuff"
    End Sub
End Class
