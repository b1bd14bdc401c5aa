Partial Class FrmB
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmB))
        Me.nName = New System.Windows.Forms.ColumnHeader
        Me.imgList = New System.Windows.Forms.ImageList
        Me.lblSearch = New System.Windows.Forms.Button
        Me.PictureUp = New System.Windows.Forms.PictureBox
        Me.lstItems = New System.Windows.Forms.ListView
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.lbl = New System.Windows.Forms.Label
        Me.lblProg = New System.Windows.Forms.Label
        '
        'nName
        '
        Me.nName.Text = "Name"
        Me.nName.Width = 60
        '
        'imgList
        '
        Me.imgList.Images.Clear()
        Me.imgList.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.imgList.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        '
        'lblSearch
        '
        Me.lblSearch.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Underline)
        Me.lblSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSearch.Location = New System.Drawing.Point(133, 3)
        Me.lblSearch.Size = New System.Drawing.Size(104, 16)
        Me.lblSearch.Text = "Search in this folder"
        '
        'PictureUp
        '
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lstItems
        '
        Me.lstItems.Columns.Add(Me.nName)
        Me.lstItems.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lstItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstItems.MultiSelect = False
        Me.lstItems.Location = New System.Drawing.Point(9, 56)
        Me.lstItems.Size = New System.Drawing.Size(228, 184)
        Me.lstItems.SmallImageList = Me.imgList
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'txtPath
        '
        Me.txtPath.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtPath.ForeColor = System.Drawing.Color.Navy
        Me.txtPath.Location = New System.Drawing.Point(9, 31)
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(228, 19)
        Me.txtPath.Text = "\"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Cancel"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Select"
        '
        'lbl
        '
        Me.lbl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl.Location = New System.Drawing.Point(4, 4)
        Me.lbl.Size = New System.Drawing.Size(233, 13)
        Me.lbl.Text = "Browse"
        '
        'lblProg
        '
        Me.lblProg.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblProg.ForeColor = System.Drawing.Color.Navy
        Me.lblProg.Location = New System.Drawing.Point(12, 242)
        Me.lblProg.Size = New System.Drawing.Size(221, 18)
        '
        'FrmB
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.lblProg)
        Me.Controls.Add(Me.PictureUp)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Browse"

    End Sub

    Friend WithEvents lblProg As System.Windows.Forms.Label
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents lstItems As System.Windows.Forms.ListView
    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents lblSearch As System.Windows.Forms.Button
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents nName As System.Windows.Forms.ColumnHeader

End Class
