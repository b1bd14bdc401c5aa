Partial Class FrmF
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    'Do not modify the following code with the Code Editor.
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents lblpass As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents Dir As System.Windows.Forms.ColumnHeader
    Friend WithEvents lst As System.Windows.Forms.ListView
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmF))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.lst = New System.Windows.Forms.ListView()
        Me.Dir = New System.Windows.Forms.ColumnHeader()
        Me.imgList = New System.Windows.Forms.ImageList()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.lblpass = New System.Windows.Forms.Label()
        Me.PictureUp = New System.Windows.Forms.PictureBox()
        Me.lblFolder = New System.Windows.Forms.Label()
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
        Me.MenuItem2.Text = "Select"
        '
        'lst
        '
        Me.lst.Columns.Add(Me.Dir)
        Me.lst.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lst.Location = New System.Drawing.Point(9, 56)
        Me.lst.Size = New System.Drawing.Size(226, 187)
        Me.lst.SmallImageList = Me.imgList
        Me.lst.View = System.Windows.Forms.View.Details
        '
        'Dir
        '
        Me.Dir.Text = "Directory name"
        Me.Dir.Width = 60
        '
        'imgList
        '
        Me.imgList.Images.Clear()
        Me.imgList.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        '
        'txtPath
        '
        Me.txtPath.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtPath.ForeColor = System.Drawing.Color.Navy
        Me.txtPath.Location = New System.Drawing.Point(9, 31)
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(226, 19)
        Me.txtPath.Text = "\"
        '
        'lblpass
        '
        Me.lblpass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblpass.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblpass.Location = New System.Drawing.Point(4, 4)
        Me.lblpass.Size = New System.Drawing.Size(236, 13)
        Me.lblpass.Text = "Browse for folder"
        '
        'PictureUp
        '
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblFolder
        '
        Me.lblFolder.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblFolder.ForeColor = System.Drawing.Color.Navy
        Me.lblFolder.Location = New System.Drawing.Point(12, 248)
        Me.lblFolder.Size = New System.Drawing.Size(223, 15)
        Me.lblFolder.Text = "Select a folder ."
        '
        'FrmF
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lst)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.lblpass)
        Me.Controls.Add(Me.PictureUp)
        Me.Controls.Add(Me.lblFolder)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Text = "Browse for folder"

    End Sub

#End Region

End Class
