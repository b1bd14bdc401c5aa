<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBrowse
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBrowse))
        Me.lblProg = New System.Windows.Forms.Label
        Me.lblSearch = New System.Windows.Forms.LinkLabel
        Me.lstItems = New System.Windows.Forms.ListView
        Me.nName = New System.Windows.Forms.ColumnHeader
        Me.imgList = New System.Windows.Forms.ImageList
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.lbl = New System.Windows.Forms.Label
        Me.PictureUp = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'lblProg
        '
        Me.lblProg.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblProg.ForeColor = System.Drawing.Color.Navy
        Me.lblProg.Location = New System.Drawing.Point(12, 242)
        Me.lblProg.Name = "lblProg"
        Me.lblProg.Size = New System.Drawing.Size(221, 18)
        '
        'lblSearch
        '
        Me.lblSearch.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Underline)
        Me.lblSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSearch.Location = New System.Drawing.Point(146, 3)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(94, 15)
        Me.lblSearch.TabIndex = 20
        Me.lblSearch.Text = "Search in this folder"
        '
        'lstItems
        '
        Me.lstItems.Columns.Add(Me.nName)
        Me.lstItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstItems.Location = New System.Drawing.Point(9, 56)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(228, 184)
        Me.lstItems.SmallImageList = Me.imgList
        Me.lstItems.TabIndex = 19
        Me.lstItems.View = System.Windows.Forms.View.Details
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
        'txtPath
        '
        Me.txtPath.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtPath.ForeColor = System.Drawing.Color.Navy
        Me.txtPath.Location = New System.Drawing.Point(9, 31)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(228, 19)
        Me.txtPath.TabIndex = 18
        Me.txtPath.Text = "\"
        '
        'lbl
        '
        Me.lbl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl.Location = New System.Drawing.Point(4, 4)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(233, 13)
        Me.lbl.Tag = "Browse"
        Me.lbl.Text = "Browse"
        '
        'PictureUp
        '
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Name = "PictureUp"
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'FrmBrowse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lblProg)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.PictureUp)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "FrmBrowse"
        Me.Text = "Browse"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblProg As System.Windows.Forms.Label
    Friend WithEvents lblSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents lstItems As System.Windows.Forms.ListView
    Friend WithEvents nName As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Private WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
End Class
