' A Windows CE file picker that lists the folder named in txtPath and lets the user walk the tree
' and choose one file. LoadList fills the list with a "..." row (except at the root "\"), then
' subfolders marked ImageIndex 1, then files marked ImageIndex 0; the event handlers branch on
' those marks. Opening a folder appends it to txtPath, and choosing "..." moves up with UpOne,
' each followed by a reload. Choosing a file fills lblProg and lblProgTag, which MenuItem2 joins
' into ProgramPath before closing.
Imports OpenNETCF.WindowsCE
Imports OpenNETCF.IO
Imports System.Runtime.InteropServices
Imports Hide_My_Stuff.Languages
''' <summary>
''' File browser. Picking a file stores its full path in ProgramPath and closes the form; Cancel
''' closes without setting it.
''' </summary>
Public Class FrmB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lblProgTag keeps the folder that was current when the file was picked, so the final path
    ''' does not depend on later navigation; lblTag holds the header caption while LoadList shows
    ''' its loading text.
    ''' </summary>
    Public lblProgTag, lblTag As String

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub LoadLanguage()
        lbl.Text = Lang(22)
        MenuItem1.Text = Lang(24)
        MenuItem2.Text = Lang(25)
        lblSearch.Text = Lang(23)
    End Sub

    ''' <summary>
    ''' Errors from reading the folder reach the caller; the Finally still ends the update and
    ''' restores the header, but rows added before the failure remain.
    ''' </summary>
    Public Sub LoadList()
        lstItems.BeginUpdate()
        Dim directories As String()

        lblTag = lbl.Text
        lbl.Text = Lang(56)
        ' Lets the loading caption paint before the directory reads, which may be slow.
        Application.DoEvents()
        lstItems.Items.Clear()
        lblProg.Text = ""
        Application.DoEvents()
        If txtPath.Text <> "\" Then
            lstItems.Items.Add(New ListViewItem("..."))
        End If
        Try
            directories = System.IO.Directory.GetDirectories(txtPath.Text)

            For i As Integer = 0 To directories.Length - 1
                Dim newItem As ListViewItem = New ListViewItem()
                newItem.Text = GetName(directories(i))
                newItem.ImageIndex = 1
                lstItems.Items.Add(newItem)
            Next
            directories = System.IO.Directory.GetFiles(txtPath.Text)

            For i As Integer = 0 To directories.Length - 1
                Dim newItem As ListViewItem = New ListViewItem()
                newItem.Text = GetName(directories(i))
                newItem.ImageIndex = 0
                lstItems.Items.Add(newItem)
            Next
        Finally
            lstItems.EndUpdate()
            lbl.Text = lblTag
        End Try
    End Sub

    Private Sub lstItems_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.ItemActivate
        ' Or evaluates both sides, but each side only reads a count, so nothing can fail here.
        If lstItems.SelectedIndices.Count = 0 Or lstItems.Items.Count = 0 Then Return
        If lstItems.Items(lstItems.SelectedIndices(0)).ImageIndex = 1 Then
            ' Appending the name plus "\" keeps txtPath ending in a separator, which the join in
            ' MenuItem2 needs: "\Windows\" and "Fonts" give "\Windows\Fonts\".
            txtPath.Text = txtPath.Text & lstItems.Items(lstItems.SelectedIndices(0)).Text & "\"
            lblProg.Text = ""
            Try
                LoadList()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Browser", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' Returns to the parent and reloads it; this LoadList sits outside the Try, so a
                ' second failure reaches the caller.
                txtPath.Text = UpOne(txtPath.Text)
                LoadList()
            End Try
        ElseIf lstItems.Items(lstItems.SelectedIndices(0)).ImageIndex = 0 Then
            lblProg.Text = lstItems.Items(lstItems.SelectedIndices(0)).Text
            lblProgTag = txtPath.Text
            ' Activating a file confirms the choice at once, as pressing MenuItem2 would.
            Call MenuItem2_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        Try
            If lstItems.SelectedIndices.Count = 0 Or lstItems.Items.Count = 0 Then Return

            ' The "..." row moves up on plain selection, with no activation needed.
            If lstItems.Items(lstItems.SelectedIndices(0)).Text = "..." Then
                txtPath.Text = UpOne(txtPath.Text)
                lblProg.Text = ""
                Try
                    LoadList()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Browser", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try
            End If
            If lstItems.Items(lstItems.SelectedIndices(0)).ImageIndex = 0 Then
                lblProg.Text = lstItems.Items(lstItems.SelectedIndices(0)).Text
                lblProgTag = txtPath.Text
            End If
        Catch

        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Call Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' An empty lblProg means no file was chosen, so the form warns and stays open.
        If lblProg.Text = "" Then
            MessageBox.Show(Lang(57), "Browser", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else
            ' For example, "\My Documents\" and "a.txt" give "\My Documents\a.txt".
            ProgramPath = lblProgTag & lblProg.Text
            Call Me.Close()
        End If
    End Sub

    Private Sub FrmB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
        lstItems.Columns(0).Width = lstItems.Width - 50
    End Sub

    Private Sub lblSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSearch.Click
        Dim st As String = InputBox(Lang(58), "Search")
        If st = "" Then Return
        For i As Integer = 0 To lstItems.Items.Count - 1
            ' Case-insensitive prefix match: "re" matches "Readme.txt". Only files count, and the
            ' first match in list order is selected.
            If LCase(Strings.Left(lstItems.Items(i).Text, st.Length)) = LCase(st) Then
                If lstItems.Items(i).ImageIndex = 0 Then
                    MessageBox.Show(Lang(59) & vbCrLf & lstItems.Items(i).Text, "Search", MessageBoxButtons.OK, _
                    MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    lstItems.Items(i).Selected = True
                    Return
                End If
            End If
        Next i
        MessageBox.Show(Lang(60), "Search", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub FrmB_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each layout step is tried on its own, so one failed assignment does not stop the rest.
        On Error Resume Next

        lstItems.Height = Me.Height - lstItems.Top - lblProg.Height - 6
        lstItems.Width = Me.Width - lstItems.Left - 4
        lblProg.Width = lstItems.Width - 3
        ' Places lblProg one pixel below the list, in the strip that the height formula above left
        ' free.
        lblProg.Top = lstItems.Top + lstItems.Height + 1
        txtPath.Width = lstItems.Width
        PictureUp.Width = Me.Width
        lbl.Width = Me.Width - lbl.Left
        lblSearch.Left = Me.Width - lblSearch.Width - 5

    End Sub

    Private Sub MenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
