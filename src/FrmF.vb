' Lets the user pick a folder by walking the directory tree in a list view, and returns the choice
' through FBrowse.FolderPath. LoadList fills the list with the subdirectories of the path in
' txtPath. Activating an entry descends into that folder, while selecting the "..." entry climbs
' one level. txtPath is expected to end in a backslash, because folder names are appended to it
' directly. MenuItem2 stores the chosen path and MenuItem1 stores an empty string, and both then
' close the form.
Option Explicit On
Option Strict On
Imports System.IO
Imports System.Windows.Forms
Imports OpenNETCF


Public Class FrmF

    Public Sub New()
        MyBase.New()
        '
        'This call is required by the Windows Form Designer.
        '
        InitializeComponent()
    End Sub

    Sub LoadLanguage()
        MenuItem1.Text = Languages.Lang(24)
        MenuItem2.Text = Languages.Lang(25)
 
    End Sub
    Sub LoadList()
        lblpass.Text = Languages.Lang(56)
        ' Lets the status label repaint before the directory read runs.
        Application.DoEvents()
        Dim strFolders() As String
        strFolders = Directory.GetDirectories(txtPath.Text)
        lst.Items.Clear()
        ' The root "\" has no parent, so only paths other than the root get the "..." entry for
        ' going up.
        If txtPath.Text <> "\" Then
            lst.Items.Add(New ListViewItem("..."))
        End If
        Dim i As Integer
        For i = 0 To strFolders.Length - 1
            Dim itm As New ListViewItem
            itm.Text = FBrowse.GetName(strFolders(i))
            itm.ImageIndex = 0
            lst.Items.Add(itm)
        Next
        ' Resetting lblFolder to the Lang(30) text clears any earlier selection, and MenuItem2
        ' refuses to finish while this text is shown.
        lblFolder.Text = Languages.Lang(30)
        lblpass.Text = Languages.Lang(29)
    End Sub
    Private Sub lst_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst.ItemActivate
        If lst.SelectedIndices.Count = 0 Then Exit Sub
        ' "..." is ignored here because SelectedIndexChanged has already moved up a level.
        If lst.Items(lst.SelectedIndices(0)).Text = "..." Then Exit Sub
        txtPath.Text += lst.Items(lst.SelectedIndices(0)).Text + "\"
        Try
            LoadList()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Browse", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            ' If the new folder cannot be listed, the path is cut back one level and the parent is
            ' reloaded.
            txtPath.Text = FBrowse.UpOne(txtPath.Text)
            LoadList()
        End Try
    End Sub
    Private Sub lst_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst.SelectedIndexChanged
        If lst.SelectedIndices.Count = 0 Then Exit Sub
        If lst.Items(lst.SelectedIndices(0)).Text = "..." Then
            txtPath.Text = FBrowse.UpOne(txtPath.Text)
            LoadList()
            Exit Sub
        Else
            lblFolder.Text = lst.Items(lst.SelectedIndices(0)).Text
        End If
    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        FBrowse.FolderPath = ""
        Me.Close()
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        If lblFolder.Text = Languages.Lang(30) Then
            MessageBox.Show(Languages.Lang(67), "Browse", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' For example, txtPath "\Temp\" and folder "Logs" give "\Temp\Logs\".
        FBrowse.FolderPath = txtPath.Text + lblFolder.Text + "\"
        Me.Close()
    End Sub
    Private Sub FrmF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        lst.Columns(0).Width = lst.Width - 50
    End Sub
    Private Sub lblFolder_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblFolder.TextChanged
        If lblFolder.Text = Languages.Lang(30) Then
            lblFolder.ForeColor = System.Drawing.Color.Red
        Else
            lblFolder.ForeColor = System.Drawing.Color.Navy
        End If
    End Sub
    Private Sub FrmF_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Any statement that fails during layout is skipped, so a very small form leaves the
        ' remaining controls placed instead of raising an error.
        On Error Resume Next
        lst.Height = Me.Height - lst.Top - lblFolder.Height - 6
        lst.Width = Me.Width - lst.Left - 4
        lblFolder.Width = lst.Width - 3
        ' Keeps lblFolder one pixel below the list's bottom edge.
        lblFolder.Top = lst.Top + lst.Height + 1

        txtPath.Width = lst.Width
        PictureUp.Width = Me.Width
        lblpass.Width = Me.Width - lblpass.Left
    End Sub
End Class
