''' <summary>
''' Switches the help form between a contents view and a topic view: each topic label's click loads
''' text from FrmH into lblHelp, sizes it with GSize, brings Pnl forward and enables MenuItem2 as
''' the way back. MenuItem2_Click then empties and hides the panel and disables itself, while Resize
''' keeps the panel and header fitted to the form.
''' </summary>
Public Class FrmHelp

    Private Sub lbl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl1.Click
        lblHelp.Height = GSize(644)
        Pnl.BringToFront()
        lblHelp.Text = FrmH.How1
        lblTitle.Text = lbl1.Text
        MenuItem2.Text = "Contents"
        MenuItem2.Enabled = True
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        lblHelp.Height = 1
        lblHelp.Text = ""
        Pnl.SendToBack()
        lblTitle.Text = "Help Contents"
        ' Blank text and disabling leave no back action while contents show; each topic click
        ' restores both.
        MenuItem2.Text = ""
        MenuItem2.Enabled = False
    End Sub

    Private Sub lbl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl2.Click
        lblHelp.Height = GSize(460)
        Pnl.BringToFront()
        lblHelp.Text = FrmH.How2
        lblTitle.Text = lbl2.Text
        MenuItem2.Text = "Contents"
        MenuItem2.Enabled = True
    End Sub

    Private Sub lbl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl3.Click
        lblHelp.Height = GSize(288)
        Pnl.BringToFront()
        lblHelp.Text = FrmH.How3
        lblTitle.Text = lbl3.Text
        MenuItem2.Text = "Contents"
        MenuItem2.Enabled = True
    End Sub

    ''' <summary>
    ''' Scales a height designed for 640 pixels by the screen's longer side, using integer division;
    ''' square screens count as 320 when 240 high, else 640. Example: a 240x320 screen gives
    ''' 320*460\640 = 230.
    ''' </summary>
    Private Function GSize(ByVal Size As Integer) As Integer
        Dim TmpBS As Integer
        TmpBS = Screen.PrimaryScreen.Bounds.Height
        If Screen.PrimaryScreen.Bounds.Height < Screen.PrimaryScreen.Bounds.Width Then TmpBS = Screen.PrimaryScreen.Bounds.Width
        If Screen.PrimaryScreen.Bounds.Height = Screen.PrimaryScreen.Bounds.Width Then
            If Screen.PrimaryScreen.Bounds.Height = 240 Then
                TmpBS = 320
            Else
                TmpBS = 640
            End If
        End If
        Return (TmpBS * Size) \ 640
    End Function

    Private Sub FrmHelp_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Any failing assignment below is skipped and the rest still run, so resizing never raises
        ' an error.
        On Error Resume Next
        Pnl.Width = Me.Width
        Pnl.Height = Me.Height - Pnl.Top
        PictureUp.Width = Me.Width
        lblTitle.Width = Me.Width - lblTitle.Left
    End Sub
End Class
