' Shows a properties dialog for one file, filling labels with its name, size, type and icon. On
' load it first applies localized captions, then passes the shared Codes.PropertiesFile,
' PropertiesImageIndex and PropertiesEncrypted values to ShowFile, so these must be set before the
' form is shown. If the file can't be found or read, a message appears and the form closes.
Imports System.IO
Public Class FrmFProperties
    Public Sub LoadLanguage()
        Me.lblPass.Text = Languages.Lang(33)
        ' The window title reuses the header caption.
        Me.Text = Me.lblPass.Text
        Me.MenuItem1.Text = Languages.Lang(18)
        Me.Label1.Text = Languages.Lang(27)
        Me.Label4.Text = Languages.Lang(31)
        Me.Label6.Text = Languages.Lang(32)
    End Sub
    Public Sub ShowFile(ByVal FileName As String, ByVal ImageIndex As Integer, Optional ByVal Encrypted As Boolean = False)
        Dim fs As FileStream
        Dim Name As String
        ' Looks first for the Codes.Enc form of the name in the executable's folder, then for the
        ' plain name in its Temp subfolder.
        If System.IO.File.Exists(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName) + "\" + Codes.Enc(FileName)) Then
            Name = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName) + "\" + Codes.Enc(FileName)
        ElseIf System.IO.File.Exists(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName) + "\Temp\" + FileName) Then
            Name = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName) + "\Temp\" + FileName
        Else
            MessageBox.Show(Languages.Lang(63), Languages.Lang(33), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Me.Close()
            Exit Sub
        End If
        Try
            fs = New FileStream(Name, FileMode.Open)
            If Encrypted = False Then
                Me.lblFile.Text = FileName
            Else
                ' Encrypted names carry an extra outer extension, so "report.pdf.enc" displays as
                ' "report.pdf".
                Me.lblFile.Text = System.IO.Path.GetFileNameWithoutExtension(FileName)
            End If
            ' CInt throws for lengths above Integer.MaxValue, which is handled by the Catch below.
            Me.lblSize.Text = Codes.GetSize(CInt(fs.Length))
            Me.pic.Image = Codes.FrmPass.imgList.Images.Item(ImageIndex)
            If Encrypted = False Then
                Dim ft As String = System.IO.Path.GetExtension(FileName).ToUpper
                ft = ft.Substring(1, ft.Length - 1)
                Me.lblType.Text = ft + " " + Languages.Lang(71)
            ElseIf Encrypted = True Then
                ' Strips the outer extension first: "report.pdf.enc" gives ".PDF", and the
                ' Substring below gives "PDF".
                Dim ft As String = System.IO.Path.GetExtension(System.IO.Path.GetFileNameWithoutExtension(FileName)).ToUpper
                ft = ft.Substring(1, ft.Length - 1)
                Me.lblType.Text = Languages.Lang(70) + " " + ft + " " + Languages.Lang(71)
            End If
            fs.Close()
        Catch
            If Not fs Is Nothing Then fs.Close()
            MessageBox.Show(Languages.Lang(62), Languages.Lang(69), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Me.Close()
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub
    Private Sub FrmFProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        ShowFile(Codes.PropertiesFile, Codes.PropertiesImageIndex, Codes.PropertiesEncrypted)
    End Sub

    Private Sub FrmFProperties_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Errors while resizing are ignored.
        On Error Resume Next
        Me.PictureUp.Width = Me.Width
        ' Stretches the title label to the form's right edge.
        Me.lblPass.Width = Me.Width - Me.lblPass.Left
    End Sub
End Class
