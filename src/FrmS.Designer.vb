Partial Public Class FrmS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureUp As System.Windows.Forms.PictureBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents pnl As System.Windows.Forms.Panel
    Friend WithEvents V As System.Windows.Forms.VScrollBar
    Friend WithEvents F As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOwner As System.Windows.Forms.Button
    Friend WithEvents pnlPass As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmS))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.lblPass = New System.Windows.Forms.Label
        Me.PictureUp = New System.Windows.Forms.PictureBox
        Me.pnl = New System.Windows.Forms.Panel
        Me.V = New System.Windows.Forms.VScrollBar
        Me.F = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnOwner = New System.Windows.Forms.Button
        Me.pnlPass = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Close"
        '
        'lblPass
        '
        Me.lblPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPass.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblPass.Location = New System.Drawing.Point(4, 4)
        Me.lblPass.Size = New System.Drawing.Size(236, 13)
        Me.lblPass.Text = "Security settings"
        '
        'PictureUp
        '
        Me.PictureUp.Image = CType(resources.GetObject("PictureUp.Image"), System.Drawing.Image)
        Me.PictureUp.Location = New System.Drawing.Point(0, 0)
        Me.PictureUp.Size = New System.Drawing.Size(240, 25)
        Me.PictureUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pnl
        '
        Me.pnl.Controls.Add(Me.V)
        Me.pnl.Controls.Add(Me.F)
        Me.pnl.Location = New System.Drawing.Point(0, 25)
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
        Me.F.Controls.Add(Me.Label1)
        Me.F.Controls.Add(Me.Label2)
        Me.F.Controls.Add(Me.Label3)
        Me.F.Controls.Add(Me.btnOwner)
        Me.F.Controls.Add(Me.pnlPass)
        Me.F.Controls.Add(Me.Button1)
        Me.F.Location = New System.Drawing.Point(0, 0)
        Me.F.Size = New System.Drawing.Size(228, 239)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(6, 8)
        Me.Label1.Size = New System.Drawing.Size(157, 19)
        Me.Label1.Text = "• Personal password"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(6, 114)
        Me.Label2.Size = New System.Drawing.Size(157, 19)
        Me.Label2.Text = "• Owner name check"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(15, 133)
        Me.Label3.Size = New System.Drawing.Size(216, 56)
        Me.Label3.Text = "If the program installed in the storage card" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you  can " & _
            " avoid  starting  the program from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "another  device  by " & _
            " let the  program check" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for your owner name before starting ."
        '
        'btnOwner
        '
        Me.btnOwner.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnOwner.ForeColor = System.Drawing.Color.Navy
        Me.btnOwner.Location = New System.Drawing.Point(15, 192)
        Me.btnOwner.Size = New System.Drawing.Size(158, 22)
        Me.btnOwner.Text = "Activate"
        '
        'pnlPass
        '
        Me.pnlPass.Controls.Add(Me.Button2)
        Me.pnlPass.Controls.Add(Me.txtPass)
        Me.pnlPass.Controls.Add(Me.Label4)
        Me.pnlPass.Location = New System.Drawing.Point(5, 29)
        Me.pnlPass.Size = New System.Drawing.Size(226, 79)
        Me.pnlPass.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(8, 49)
        Me.Button2.Size = New System.Drawing.Size(100, 20)
        Me.Button2.Text = "Change password"
        '
        'txtPass
        '
        Me.txtPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtPass.Location = New System.Drawing.Point(8, 24)
        Me.txtPass.Size = New System.Drawing.Size(206, 19)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(4, 5)
        Me.Label4.Size = New System.Drawing.Size(163, 16)
        Me.Label4.Text = "Please enter your old password :"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(15, 33)
        Me.Button1.Size = New System.Drawing.Size(158, 22)
        Me.Button1.Text = "Change login password"
        '
        'FrmS
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.pnl)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.PictureUp)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Text = "Security Options"

    End Sub
End Class
