Imports System.IO

Partial Public Class FrmFolder

<System.Diagnostics.DebuggerNonUserCode()> _
Public Sub New()
MyBase.New()

'This call is required by the Windows Form Designer.
InitializeComponent()

End Sub

    ''' <summary>
    ''' Relies on txtPath always ending in "\", as "\" at the root does, so names can be
    ''' appended directly.
    ''' </summary>
    Public Sub LoadList()
        Dim strFolders() As String, lstFolders As ListViewItem, _
          lngIndex As Integer

        ' show the directories in txtPath in the list box
        lblpass.Text = "Loading items .."
        ' Lets the "Loading items .." text paint before the directory read, which can be slow.
        Application.DoEvents()
        strFolders = Directory.GetDirectories(txtPath.Text)
        lst.Items.Clear()

        ' if we are not in the root, put the ... 
        If txtPath.Text <> "\" Then _
          lst.Items.Add(New ListViewItem("..."))

        For lngIndex = 0 To strFolders.Length - 1
            lstFolders = New ListViewItem()

            ' add the directory to the listbox
            lstFolders.Text = FBrowse.GetName(strFolders(lngIndex))
            ' Folder rows use the only image in imgList. The "..." row has none.
            lstFolders.ImageIndex = 0

            lst.Items.Add(lstFolders)
        Next
        ' Resets to the marker text that MenuItem2_Click treats as nothing picked and
        ' lblFolder_TextChanged shows in red. All three strings must match exactly.
        lblFolder.Text = "Select a folder ."
        lblpass.Text = "Browse for folder"
    End Sub

    Private Sub lst_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst.ItemActivate
        If lst.SelectedIndices.Count = 0 Then Return
        If lst.Items(lst.SelectedIndices(0)).Text = "..." Then Return

        ' if the user selects an item, then add it to the path 
        ' and reload the list
        txtPath.Text = txtPath.Text & lst.Items(lst.SelectedIndices(0)).Text & "\"
        ' Example: "\" with "Temp" activated becomes "\Temp\", which keeps the trailing
        ' backslash.
        Try
            LoadList()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Browse", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtPath.Text = FBrowse.UpOne(txtPath.Text)
            LoadList()
        End Try
    End Sub

    Private Sub lst_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst.SelectedIndexChanged
        If lst.SelectedIndices.Count = 0 Then Return

        ' if the user selects ... then use prev path
        ' otherwise, show the new folder
        If lst.Items(lst.SelectedIndices(0)).Text = "..." Then
            ' Choosing "..." goes up as soon as it is selected, without waiting for
            ' activation.
            txtPath.Text = FBrowse.UpOne(txtPath.Text)
            LoadList()
        Else
            lblFolder.Text = lst.Items(lst.SelectedIndices(0)).Text
        End If
    End Sub

    ''' <summary>
    ''' An empty FolderPath tells the caller the dialog was cancelled.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' user clicked cancel, so return appropriately
        FBrowse.FolderPath = ""
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' return the user's selected folder
        If lblFolder.Text = "Select a folder ." Then
            MessageBox.Show("Select a folder first", "Browse", System.Windows.Forms.MessageBoxButtons.OK, _
             MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Example: path "\Temp\" and folder "Docs" give "\Temp\Docs\".
        FBrowse.FolderPath = txtPath.Text & lblFolder.Text & "\"
        Me.Close()
    End Sub

    Private Sub FrmFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' resize the column of dirs to be width of ctrl -50
        lst.Columns(0).Width = lst.Width - 50
    End Sub

    Private Sub lblFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFolder.TextChanged
        ' if they haven't selected a folder yet,
        ' display it in red, otherwise blue
        If lblFolder.Text = "Select a folder ." Then
            lblFolder.ForeColor = Color.Red
        Else
            lblFolder.ForeColor = Color.Navy
        End If
    End Sub

    Private Sub FrmFolder_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Errors while sizing are ignored, so each remaining control is still set.
        On Error Resume Next
        With lst
            ' resize the height, width of list
            .Height = Me.Height - .Top - lblFolder.Height - 6
            .Width = Me.Width - .Left - 4
        End With

        ' the lblFolder has to move to the top, width of list
        lblFolder.Width = lst.Width - 3
        lblFolder.Top = lst.Top + lst.Height + 1

        ' width of the text box is width of list
        txtPath.Width = lst.Width
        PictureUp.Width = Me.Width
        lblpass.Width = Me.Width - lblpass.Left

    End Sub
End Class
