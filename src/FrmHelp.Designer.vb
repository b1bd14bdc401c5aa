Partial Class FrmH
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents V As System.Windows.Forms.VScrollBar

    Friend WithEvents lbl2 As System.Windows.Forms.Button

    Friend WithEvents Label3 As System.Windows.Forms.Label

    Friend WithEvents Label2 As System.Windows.Forms.Label

    Friend WithEvents Label1 As System.Windows.Forms.Label

    Friend WithEvents lblLang As System.Windows.Forms.Label

    Friend WithEvents lbl1 As System.Windows.Forms.Button

    Friend WithEvents Label4 As System.Windows.Forms.Label

    Friend WithEvents lbl3 As System.Windows.Forms.Button

    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    Friend WithEvents lblHelp As System.Windows.Forms.Label

    Friend WithEvents lbl4 As System.Windows.Forms.Button

    Friend WithEvents lblTitle As System.Windows.Forms.Label

    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents Pnl As System.Windows.Forms.Panel

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmH))
        Me.V = New System.Windows.Forms.VScrollBar
        Me.lbl2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLang = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl3 = New System.Windows.Forms.Button
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.lblHelp = New System.Windows.Forms.Label
        Me.lbl4 = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PictureUp = New System.Windows.Forms.PictureBox
        Me.Pnl = New System.Windows.Forms.Panel
        '
        'V
        '
        Me.V.LargeChange = 50
        Me.V.Location = New System.Drawing.Point(225, 0)
        Me.V.Size = New System.Drawing.Size(13, 240)
        Me.V.SmallChange = 10
        Me.V.Visible = False
        '
        'lbl2
        '
        Me.lbl2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbl2.ForeColor = System.Drawing.Color.Navy
        Me.lbl2.Location = New System.Drawing.Point(27, 81)
        Me.lbl2.Size = New System.Drawing.Size(201, 20)
        Me.lbl2.Text = "What is ""Check for owner name"" tool ?"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 109)
        Me.Label3.Size = New System.Drawing.Size(13, 16)
        Me.Label3.Text = "•"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 81)
        Me.Label2.Size = New System.Drawing.Size(13, 16)
        Me.Label2.Text = "•"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 55)
        Me.Label1.Size = New System.Drawing.Size(13, 16)
        Me.Label1.Text = "•"
        '
        'lblLang
        '
        Me.lblLang.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblLang.ForeColor = System.Drawing.Color.Navy
        Me.lblLang.Location = New System.Drawing.Point(6, 32)
        Me.lblLang.Size = New System.Drawing.Size(232, 14)
        Me.lblLang.Text = "محتويات التعليمات متوفرة باللغة الإنجليزية فقط"
        Me.lblLang.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbl1.ForeColor = System.Drawing.Color.Navy
        Me.lbl1.Location = New System.Drawing.Point(27, 55)
        Me.lbl1.Size = New System.Drawing.Size(201, 20)
        Me.lbl1.Text = "I can't add and hide files ."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 136)
        Me.Label4.Size = New System.Drawing.Size(13, 16)
        Me.Label4.Text = "•"
        '
        'lbl3
        '
        Me.lbl3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbl3.ForeColor = System.Drawing.Color.Navy
        Me.lbl3.Location = New System.Drawing.Point(27, 109)
        Me.lbl3.Size = New System.Drawing.Size(201, 20)
        Me.lbl3.Text = "Adding files takes alot of time ."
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
        'MenuItem2
        '
        Me.MenuItem2.Enabled = False
        Me.MenuItem2.Text = ""
        '
        'lblHelp
        '
        Me.lblHelp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblHelp.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblHelp.Location = New System.Drawing.Point(3, 6)
        Me.lblHelp.Size = New System.Drawing.Size(222, 10)
        '
        'lbl4
        '
        Me.lbl4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbl4.ForeColor = System.Drawing.Color.Navy
        Me.lbl4.Location = New System.Drawing.Point(27, 136)
        Me.lbl4.Size = New System.Drawing.Size(201, 20)
        Me.lbl4.Text = "Should I encrypt my files to hide it ?"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblTitle.Location = New System.Drawing.Point(4, 4)
        Me.lblTitle.Size = New System.Drawing.Size(236, 13)
        Me.lblTitle.Text = "Help contents"
        '
        'PictureUp
        '
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Pnl
        '
        Me.Pnl.Controls.Add(Me.V)
        Me.Pnl.Controls.Add(Me.lblHelp)
        Me.Pnl.Location = New System.Drawing.Point(0, 25)
        Me.Pnl.Size = New System.Drawing.Size(240, 240)
        '
        'FrmH
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLang)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.PictureUp)
        Me.Controls.Add(Me.Pnl)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Text = "Help"
    End Sub
End Class
