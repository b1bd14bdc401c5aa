' A file picker that lists the folders and then the files of the path in txtPath, marking folders
' with image index 1 and files with index 0. Activating a folder appends its name and a backslash
' to txtPath and reloads the list, while selecting the "..." entry moves up through FBrowse.UpOne.
' Selecting a file puts its name in lblProg.Text and its folder in lblProg.Tag. MenuItem2 joins
' those two into Codes.ProgramPath and closes the form. txtPath must end with a backslash, because
' names are appended to it directly.
Imports System
Imports System.IO
Imports System.Runtime.InteropServices

Public Class FrmBrowse

    Sub LoadList()
        lstItems.BeginUpdate()

        ' The caption is parked in Tag so the Finally block can restore it after the loading
        ' message, even when the directory read throws.
        lbl.Tag = lbl.Text
        lbl.Text = "Loading items .."
        Application.DoEvents()

        lstItems.Items.Clear()
        lblProg.Text = ""
        Application.DoEvents()

        ' Every path except the root "\" gets a "..." entry, which the selection handler
        ' recognises by its text, not its image.
        If txtPath.Text <> "\" Then
            lstItems.Items.Add(New ListViewItem("..."))
        End If
        ' There is no Catch, so a failed GetDirectories or GetFiles reaches the caller after
        ' Finally has run; callers wrap LoadList in Try.
        Try
            Dim all() As String = Directory.GetDirectories(txtPath.Text)
            Dim i As Integer
            Dim lsv As ListViewItem
            For i = 0 To all.Length - 1
                lsv = New ListViewItem
                lsv.Text = FBrowse.GetName(all(i))
                ' Index 1 means folder and 0 means file; the "..." item keeps its default index
                ' and matches neither.
                lsv.ImageIndex = 1
                lstItems.Items.Add(lsv)
            Next
            all = Directory.GetFiles(txtPath.Text)
            For i = 0 To all.Length - 1
                lsv = New ListViewItem
                lsv.Text = FBrowse.GetName(all(i))
                lsv.ImageIndex = 0
                lstItems.Items.Add(lsv)
            Next
        Finally
            lstItems.EndUpdate()

            lbl.Text = lbl.Tag
        End Try
    End Sub

    Private Sub lstItems_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.ItemActivate
        ' Nothing is selected 
        If lstItems.SelectedIndices.Count = 0 Or lstItems.Items.Count = 0 Then Exit Sub

        If lstItems.Items.Item(lstItems.SelectedIndices(0)).ImageIndex = 1 Then
            ' For example, "\Windows\" plus "Fonts" gives "\Windows\Fonts\".
            txtPath.Text = txtPath.Text & lstItems.Items.Item(lstItems.SelectedIndices(0)).Text & "\"
            lblProg.Text = ""
            Try
                LoadList()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Browser", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' If the folder cannot be listed, the path goes back up one level and is reloaded,
                ' this time without a guard.
                txtPath.Text = FBrowse.UpOne(txtPath.Text)
                LoadList()
            End Try
        ElseIf lstItems.Items.Item(lstItems.SelectedIndices(0)).ImageIndex = 0 Then
            lblProg.Text = lstItems.Items.Item(lstItems.SelectedIndices(0)).Text
            lblProg.Tag = txtPath.Text
            ' Activating a file selects it at once, through the same empty check as the menu
            ' command.
            MenuItem2_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        ' The empty Catch swallows any error, including indexing SelectedIndices after a reload
        ' has cleared the selection.
        Try
            ' Nothing is selected 
            If lstItems.SelectedIndices.Count = 0 Or lstItems.Items.Count = 0 Then Exit Sub

            If lstItems.Items.Item(lstItems.SelectedIndices(0)).Text = "..." Then
                txtPath.Text = FBrowse.UpOne(txtPath.Text)
                lblProg.Text = ""
                Try
                    LoadList()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Browser", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try
            End If
            If lstItems.Items.Item(lstItems.SelectedIndices(0)).ImageIndex = 0 Then
                lblProg.Text = lstItems.Items.Item(lstItems.SelectedIndices(0)).Text
                ' Tag keeps the folder the file was picked in, so browsing elsewhere later does
                ' not change the stored path.
                lblProg.Tag = txtPath.Text
            End If
        Catch
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Cancel
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Select a file
        If lblProg.Text = "" Then
            MessageBox.Show("Select a file first .", "Browser", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' For example, Tag "\Program Files\" and Text "app.exe" give "\Program Files\app.exe".
        Codes.ProgramPath = lblProg.Tag & lblProg.Text
        Me.Close()
    End Sub

    Private Sub FrmBrowse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstItems.Columns(0).Width = lstItems.Width - 50
    End Sub

    Private Sub lblSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSearch.Click
        Dim s As String = InputBox("Write the first letters of the file to find it .", "Search", "")
        If s = "" Then Exit Sub
        Dim i As Integer
        For i = 0 To lstItems.Items.Count - 1
            ' This is a case-insensitive prefix match in list order, and Left returns the whole
            ' name when it is shorter than s.
            If LCase(Microsoft.VisualBasic.Left(lstItems.Items.Item(i).Text, s.Length)) = LCase(s) Then
                ' Matching folders are skipped, so the first matching file wins.
                If lstItems.Items.Item(i).ImageIndex = 0 Then
                    MessageBox.Show("File Found :" & vbCrLf & lstItems.Items.Item(i).Text, "Search", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    ' Selecting the item raises SelectedIndexChanged, which fills lblProg.
                    lstItems.Items.Item(i).Selected = True
                    Exit Sub
                End If
            End If
        Next
        MessageBox.Show("File not found in this path .", "Search", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub FrmBrowse_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Errors such as a negative size while shrinking the form do not stop the remaining layout
        ' lines.
        On Error Resume Next
        lstItems.Height = Me.Height - lstItems.Top - lblProg.Height - 6
        lstItems.Width = Me.Width - lstItems.Left - 4
        lblProg.Width = lstItems.Width - 3
        ' lblProg sits one pixel under the list, which fills the height left above it.
        lblProg.Top = lstItems.Top + lstItems.Height + 1
        txtPath.Width = lstItems.Width
    End Sub
End Class
