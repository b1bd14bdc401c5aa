<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEncrypt
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents prg As System.Windows.Forms.ProgressBar
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents picEn As System.Windows.Forms.PictureBox
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lblFile As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEncrypt))
        Me.lblFile = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lblPass = New System.Windows.Forms.Label
        Me.PictureUp = New System.Windows.Forms.PictureBox
        Me.lbl2 = New System.Windows.Forms.Label
        Me.picEn = New System.Windows.Forms.PictureBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.prg = New System.Windows.Forms.ProgressBar
        '
        'lblFile
        '
        Me.lblFile.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblFile.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblFile.Location = New System.Drawing.Point(24, 53)
        Me.lblFile.Size = New System.Drawing.Size(205, 13)
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl1.ForeColor = System.Drawing.Color.Navy
        Me.lbl1.Location = New System.Drawing.Point(12, 36)
        Me.lbl1.Size = New System.Drawing.Size(218, 15)
        Me.lbl1.Text = "File Name :"
        '
        'lblPass
        '
        Me.lblPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPass.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblPass.Location = New System.Drawing.Point(4, 4)
        Me.lblPass.Size = New System.Drawing.Size(236, 13)
        Me.lblPass.Text = "Encrypt Files"
        '
        'PictureUp
        '
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lbl2
        '
        Me.lbl2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl2.ForeColor = System.Drawing.Color.Navy
        Me.lbl2.Location = New System.Drawing.Point(12, 98)
        Me.lbl2.Size = New System.Drawing.Size(218, 15)
        Me.lbl2.Text = "Progress :"
        '
        'picEn
        '
        Me.picEn.Image = CType(resources.GetObject("picEn.Image"), System.Drawing.Image)
        Me.picEn.Location = New System.Drawing.Point(204, 36)
        Me.picEn.Size = New System.Drawing.Size(25, 36)
        Me.picEn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.btnCancel.Location = New System.Drawing.Point(122, 148)
        Me.btnCancel.Size = New System.Drawing.Size(108, 20)
        Me.btnCancel.Text = "Cancel"
        '
        'prg
        '
        Me.prg.Location = New System.Drawing.Point(24, 121)
        Me.prg.Size = New System.Drawing.Size(206, 14)
        '
        'FrmEncrypt
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.picEn)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.prg)
        Me.Controls.Add(Me.PictureUp)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Encrypt Files"

    End Sub

End Class
