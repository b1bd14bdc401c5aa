''' <summary>
''' Moves each file from the folder in MeTag into the program's own directory, under a new name
''' produced by Codes.Enc, while showing progress. btnStart_Click drives the loop and calls Addfile
''' for each file; Addfile returns True only after an error, and the user is then asked whether to
''' continue. Cancelled is shared: btnCancel_Click sets it and the loop checks it after each
''' DoEvents. When the run ends, FrmPass is refreshed through cmbType_SelectedIndexChanged and the
''' form closes.
''' </summary>
Public Class FrmAdd
    ''' <summary>
    ''' The folder path is joined to each file name with no separator added, so source paths depend
    ''' on how MeTag ends.
    ''' </summary>
    Public MeTag As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Cancelled As Boolean
    Sub LoadLanguage()
        lblPass.Text = Lang(19)
        Label1.Text = Lang(20)
        btnStart.Text = Lang(21)
        btnCancel.Text = Lang(24)
    End Sub
    
    Private Sub FrmAdd_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' btnStart is disabled only while a run is in progress, so closing is refused until the
        ' loop reaches Finish.
        If btnStart.Enabled = False Then e.Cancel = True
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        btnStart.Enabled = False
        btnCancel.Visible = True
        Dim Files() As String = System.IO.Directory.GetFiles(MeTag)
        prg.Maximum = Files.Length
        For I As Integer = 0 To Files.Length - 1
            ' Pumps messages so a Cancel tap can set Cancelled while the loop runs.
            System.Windows.Forms.Application.DoEvents()
            If Cancelled Then
                ' Reset so that the next run does not stop on its first file.
                Cancelled = False
                GoTo Finish
            End If
            lblFile.Text = FBrowse.GetName(Files(I))
            If Addfile(FBrowse.GetName(Files(I))) Then
                If MessageBox.Show(Lang(51) & "?", Lang(19), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then GoTo Finish
            End If
            prg.Value = I + 1
        Next
        ' Reached only when every file was processed; cancelling or answering No jumps past it to
        ' Finish.
        MessageBox.Show(Lang(52) & ".", "Add", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
Finish:
        Codes.FrmPass.cmbType_SelectedIndexChanged(Nothing, Nothing)
        btnStart.Enabled = True
        btnCancel.Visible = False
        Me.Close()
    End Sub

    Function Addfile(ByVal F As String) As Boolean
        ' Destination is the executable's folder plus the encoded name; GetFileName drops any
        ' folder part of MeTag & F.
        Dim MeFile As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName) & "\" & Codes.Enc(System.IO.Path.GetFileName(MeTag & F))
        Try
            If System.IO.File.Exists(MeFile) Then
                ' Answering No exits with the default False, so the file is skipped and the loop
                ' carries on without asking.
                If MessageBox.Show(Lang(53) & "?" & F, "File exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Function
                System.IO.File.Delete(MeFile)
            End If
            ' A same-named file in the Temp subfolder counts as a conflict too and is deleted
            ' after confirmation.
            If System.IO.File.Exists(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName) & "\Temp\" & F) Then
                If MessageBox.Show(Lang(53) & "?" & F, "File exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Function
                System.IO.File.Delete(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName) & "\Temp\" & F)
            End If
            System.IO.File.Move(MeTag & F, MeFile)
            Codes.SetAttr(MeFile)
        Catch ex As Exception
            MessageBox.Show(Lang(54) & " " & F & vbCrLf & vbCrLf & Lang(55), "Add file", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return True
        End Try
    End Function

    Private Sub lblFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFile.TextChanged
        ' Label1 switches to a different caption while a file name is displayed.
        If lblFile.Text = "" Then Label1.Text = Lang(20) Else Label1.Text = Lang(131)
    End Sub

    Private Sub FrmAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
    End Sub

    Private Sub FrmAdd_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        PictureUp.Width = Me.Width
        lblPass.Width = Me.Width - lblPass.Left
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancelled = True
    End Sub
End Class
