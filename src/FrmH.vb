''' <summary>
''' Shows a help screen. Clicking topic label lbl1 to lbl4 loads one of the constant How texts into
''' lblHelp, raises panel Pnl and sizes it down to the form's bottom, and shows scrollbar V when the
''' text is taller than the panel. MenuItem2 is the back item: a topic handler enables it with
''' Lang(133), and its own handler collapses the panel and clears it again. Label heights come from
''' GSize, so each text's height scales with the screen's longer side. Resize keeps the panel and
''' scrollbar filling the form.
''' </summary>
Public Class FrmH

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on Load. The title's Lang(132) text is also restored by MenuItem2_Click when a topic is
    ''' closed.
    ''' </summary>
    Public Sub LoadLanguage()
        lblTitle.Text = Lang(132)
        MenuItem1.Text = Lang(18)
        lblLang.Text = Lang(134)
    End Sub

    Private Sub lbl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl1.Click
        ' 644 is the height for a 640-pixel long side; on a 320-pixel side GSize gives 322.
        lblHelp.Height = GSize(644)
        Pnl.BringToFront()
        lblHelp.Text = How1
        lblTitle.Text = lbl1.Text
        MenuItem2.Text = Lang(133)
        ' The panel stretches from its top edge to the bottom of the form.
        Pnl.Height = Me.Height - Pnl.Top

        ' Scrolling is needed only when the label is at least 6 pixels taller than the panel. For
        ' example, a 644 label in a 500 panel overflows by 144, so Maximum becomes 203.
        If (lblHelp.Height - Pnl.Height) - 6 >= 0 Then
            V.Maximum = (lblHelp.Height - Pnl.Height) + 59
            V.Value = 0
            V.Visible = True

        Else
            V.Visible = False
            ' With no scrollbar, the label sits at the same 6-pixel top margin that V_ValueChanged
            ' uses.
            lblHelp.Top = 6
        End If

        MenuItem2.Enabled = True
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Collapses the label and panel to 1 pixel. Clearing and disabling MenuItem2 leaves it
        ' unusable until a topic handler sets it again.
        lblHelp.Height = 1
        lblHelp.Text = ""
        Pnl.SendToBack()

        lblTitle.Text = Lang(132)
        MenuItem2.Text = ""
        MenuItem2.Enabled = False
        Pnl.Height = 1
        V.Visible = False
    End Sub

    Private Sub lbl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl2.Click
        lblHelp.Height = GSize(460)
        Pnl.BringToFront()
        lblHelp.Text = How2

        lblTitle.Text = lbl2.Text
        MenuItem2.Text = Lang(133)
        MenuItem2.Enabled = True
        Pnl.Height = Me.Height - Pnl.Top

        If (lblHelp.Height - Pnl.Height) - 6 >= 0 Then
            V.Maximum = (lblHelp.Height - Pnl.Height) + 59
            V.Value = 0
            V.Visible = True
        Else
            V.Visible = False
            lblHelp.Top = 6
        End If

        ' Raised after Pnl, so it stacks above the controls raised earlier in this handler.
        V.BringToFront()
    End Sub

    Private Sub lbl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl3.Click
        lblHelp.Height = GSize(288)
        Pnl.BringToFront()
        lblHelp.Text = How3

        lblTitle.Text = lbl3.Text
        MenuItem2.Text = Lang(133)
        MenuItem2.Enabled = True
        Pnl.Height = Me.Height - Pnl.Top

        If (lblHelp.Height - Pnl.Height) - 6 >= 0 Then
            V.Maximum = (lblHelp.Height - Pnl.Height) + 59
            V.Value = 0
            V.Visible = True
        Else
            V.Visible = False
            lblHelp.Top = 6
        End If

        V.BringToFront()
    End Sub

    ''' <summary>
    ''' Scales a size designed for a 640-pixel long screen side. LongSide is the larger of width and
    ''' height. A 240x240 screen counts as 320 and any other square screen as 640. On 240x320,
    ''' GSize(460) = 320*460\640 = 230; integer division truncates.
    ''' </summary>
    Private Function GSize(ByVal Size As Integer) As Integer
        Dim LongSide As Integer = Screen.PrimaryScreen.Bounds.Height
        If LongSide < Screen.PrimaryScreen.Bounds.Width Then LongSide = Screen.PrimaryScreen.Bounds.Width
        If Screen.PrimaryScreen.Bounds.Height = Screen.PrimaryScreen.Bounds.Width Then
            If Screen.PrimaryScreen.Bounds.Height = 240 Then
                LongSide = 320
            Else
                LongSide = 640
            End If
        End If
        Return (LongSide * Size) \ 640
    End Function

    ''' <summary>
    ''' Shown by lbl1 at the height from GSize(644), so changing this text may need that number
    ''' changed too.
    ''' </summary>
    Public Const How1 As String = "If you installed the program to the main memory and tried to hide a file from the storage card you may meet problems ." & vbCrLf & vbCrLf & _
        "Because if you tried to  hide a file from  any storage the program will try to move the file to the main memroy because the program is installed on it ." & vbCrLf & vbCrLf & _
        "For  examble if you  have a movie  in  your storage card and it's size is 200MB ,  When you try to hide the file you will see an error message because you don't have 200MB in your main memroy.." & vbCrLf & vbCrLf & _
        "The  simple  solution for  this  problem is  to install the program to the storage card , so all of your files will be hidden in the storage card." & vbCrLf & vbCrLf & _
        "Also some times , files with long names can make problems , if you can't add a file try to rename  it  to  a short  file name  and  add it again ."

    ''' <summary>
    ''' Shown by lbl2 at GSize(460).
    ''' </summary>
    Public Const How2 As String = "This tool helps you to protect your files from unauthorized access ." & vbCrLf & vbCrLf & _
        "If you activated this tool , any time you start the program , the  tool will  check the device owner name ." & vbCrLf & vbCrLf & _
        "If the owner name is not yours the program will not start ." & vbCrLf & vbCrLf & _
        "This  tool  can  be useful  some  times  ,  for examble when you move your storage card to  another   device   and  try  to  start   the program , this tool will block the access to the program .."

    ''' <summary>
    ''' Shown by lbl3 at GSize(288). The empty lines are counted in that height.
    ''' </summary>
    Public Const How3 As String = "Install the program to the storage of your files ( Main memroy OR Storage card ) .." & _
        vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
        "For more information :" & vbCrLf & _
        "Please see also "" I can't add files """

    Private Sub FrmH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
    End Sub

    Private Sub FrmH_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' If an assignment below raises an error, it is skipped and the next one still runs.
        On Error Resume Next
        Pnl.Width = Me.Width
        Pnl.Height = Me.Height - Pnl.Top
        V.Height = Pnl.Height
        ' Pins the scrollbar to the panel's right edge at full panel height.
        V.Left = Pnl.Width - V.Width

        PictureUp.Width = Me.Width
        lblTitle.Width = Me.Width - lblTitle.Left
    End Sub

    ''' <summary>
    ''' Shown by lbl4 at GSize(544).
    ''' </summary>
    Public Const How4 As String = "If you just want to hide a file you don't have to encrypt it." & vbCrLf & vbCrLf & _
        "You can use the encryption tools if you have a very sensitive files or documents and you don't return to it all the time ." & vbCrLf & vbCrLf & _
        "For examble if you have movies and songs , and you play it all the time , don't encrypt it in order to fast returning to the files ." & vbCrLf & _
        "Also adding your media to the program and hide it will be enough ." & vbCrLf & vbCrLf & _
        "But   some   times   you   may   have   some sensitive documents or  reports ,  and  you just want to archive  it , you can  encrypt it for more safety ." & vbCrLf & _
        "But you have to decrypt it when you want to return to it .  "

    Private Sub lbl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl4.Click
        lblHelp.Height = GSize(544)
        Pnl.BringToFront()
        lblHelp.Text = How4
        lblTitle.Text = lbl4.Text
        MenuItem2.Text = Lang(133)
        MenuItem2.Enabled = True
        Pnl.Height = Me.Height - Pnl.Top

        If (lblHelp.Height - Pnl.Height) - 6 >= 0 Then
            V.Maximum = (lblHelp.Height - Pnl.Height) + 59
            V.Value = 0
            V.Visible = True
        Else
            V.Visible = False
            lblHelp.Top = 6
        End If

        ' Sets the top margin in both branches. The text then starts at the top even when V.Value
        ' was already 0 and no ValueChanged fired.
        lblHelp.Top = 6
        V.BringToFront()
    End Sub

    Private Sub V_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles V.ValueChanged
        ' Scrolls by moving the label up from its 6-pixel margin. For example, Value 100 gives Top
        ' -94.
        lblHelp.Top = 6 - V.Value
    End Sub

End Class
