<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmFolder
    Inherits System.Windows.Forms.Form

'Form overrides dispose to clean up the component list.
<System.Diagnostics.DebuggerNonUserCode()> _
Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
If disposing Then
If Not (components Is Nothing) Then
	components.Dispose()
End If
End If
MyBase.Dispose(disposing)
End Sub

'Required by the Windows Form Designer
Private components As System.ComponentModel.IContainer

'NOTE: The following procedure is required by the Windows Form Designer
'It can be modified using the Windows Form Designer.  
'Do not modify it using the code editor.
Private mainMenu1 As System.Windows.Forms.MainMenu
<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFolder))
Me.mainMenu1 = New System.Windows.Forms.MainMenu()
Me.MenuItem1 = New System.Windows.Forms.MenuItem()
Me.MenuItem2 = New System.Windows.Forms.MenuItem()
Me.txtPath = New System.Windows.Forms.TextBox()
Me.lst = New System.Windows.Forms.ListView()
Me.Dir = New System.Windows.Forms.ColumnHeader()
Me.imgList = New System.Windows.Forms.ImageList()
Me.lblFolder = New System.Windows.Forms.Label()
Me.lblpass = New System.Windows.Forms.Label()
Me.PictureUp = New System.Windows.Forms.PictureBox()
Me.SuspendLayout()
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
'txtPath
'
Me.txtPath.Font = New System.Drawing.Font("Tahoma", 8!, System.Drawing.FontStyle.Regular)
Me.txtPath.ForeColor = System.Drawing.Color.Navy
Me.txtPath.Location = New System.Drawing.Point(9, 31)
Me.txtPath.Name = "txtPath"
Me.txtPath.ReadOnly = True
Me.txtPath.Size = New System.Drawing.Size(226, 19)
Me.txtPath.TabIndex = 4
Me.txtPath.Text = "\"
'
'lst
'
Me.lst.Columns.Add(Me.Dir)
Me.lst.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
Me.lst.Location = New System.Drawing.Point(9, 56)
Me.lst.Name = "lst"
Me.lst.Size = New System.Drawing.Size(226, 187)
Me.lst.SmallImageList = Me.imgList
Me.lst.TabIndex = 5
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
'lblFolder
'
Me.lblFolder.Font = New System.Drawing.Font("Tahoma", 8!, System.Drawing.FontStyle.Bold)
Me.lblFolder.ForeColor = System.Drawing.Color.Navy
Me.lblFolder.Location = New System.Drawing.Point(12, 248)
Me.lblFolder.Name = "lblFolder"
Me.lblFolder.Size = New System.Drawing.Size(223, 15)
Me.lblFolder.Text = "Select a folder ."
'
'lblpass
'
Me.lblpass.Font = New System.Drawing.Font("Tahoma", 8!, System.Drawing.FontStyle.Bold)
Me.lblpass.ForeColor = System.Drawing.Color.RoyalBlue
Me.lblpass.Location = New System.Drawing.Point(4, 4)
Me.lblpass.Name = "lblpass"
Me.lblpass.Size = New System.Drawing.Size(236, 13)
Me.lblpass.Tag = ""
Me.lblpass.Text = "Browse for folder"
'
'PictureUp
'
Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
Me.PictureUp.Location = New System.Drawing.Point(0, 0)
Me.PictureUp.Name = "PictureUp"
Me.PictureUp.Size = New System.Drawing.Size(240, 25)
Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
'
'FrmFolder
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
Me.AutoScroll = True
Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
Me.ClientSize = New System.Drawing.Size(240, 268)
Me.Controls.Add(Me.lblpass)
Me.Controls.Add(Me.PictureUp)
Me.Controls.Add(Me.lblFolder)
Me.Controls.Add(Me.lst)
Me.Controls.Add(Me.txtPath)
Me.KeyPreview = True
Me.Menu = Me.mainMenu1
Me.MinimizeBox = False
Me.Name = "FrmFolder"
Me.Text = "Browse for folder"
Me.ResumeLayout(False)

End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents lst As System.Windows.Forms.ListView
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents Dir As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblpass As System.Windows.Forms.Label
    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
End Class
