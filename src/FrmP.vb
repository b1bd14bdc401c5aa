Imports System.IO
Imports OpenNETCF.Win32
Imports OpenNETCF
Imports System.Reflection
Imports OpenNETCF.Diagnostics
Imports System.Text

''' <summary>
''' Password-protected main window that keeps user files and membership records in the executable's
''' own folder under names produced by Enc, and lists them again through Dec. Load checks the device
''' lock in enc.dll, whether a password is stored, and a trial counter before the login controls can
''' be used. A correct login shows pnlP, whose combo box picks one of three listings (files,
''' documents, members) rebuilt by cmbType_SelectedIndexChanged. Opening, beaming or renaming a
''' hidden file first moves it into the Temp subfolder under its plain name. ExitApp moves Temp
''' files back under their Enc names when the listing switches to files or documents and when the
''' form closes. Many handlers that change the folder call cmbType_SelectedIndexChanged afterwards
''' so the list matches the disk again.
''' </summary>
Public Class FrmP

    ''' <summary>
    ''' Set only while MenuItem12_Click runs its delete-all loop. MenuItem10_Click then skips its
    ''' confirmation, its success messages and its list refresh, so the list items the loop walks by
    ''' index are not rebuilt under it.
    ''' </summary>
    Private Del As Boolean

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Load Language"
    ''' <summary>
    ''' Applies the Lang strings to menus, context menu and controls, then marks the current
    ''' Language in the language menu. The checked entry is also disabled, so choosing it again
    ''' cannot rerun its handler. Load calls this first, and later steps of Load overwrite lblp and
    ''' btnLogin when no password is stored yet.
    ''' </summary>
    Public Sub LoadLanguage()
        'Menu Items
        MenuItem5.Text = Lang(3)
        MenuItem23.Text = Lang(125)
        MenuItem1.Text = Lang(4)
        MenuItem7.Text = Lang(5)
        MenuItem2.Text = Lang(2)
        MenuItem3.Text = Lang(8)
        MenuItem11.Text = Lang(9)
        MenuItem4.Text = Lang(10)
        mnuETools.Text = Lang(11)
        MenuItem14.Text = Lang(14)
        lblHold.Text = Lang(17)
        mnuMenu.Text = Lang(6)
        mnuTools.Text = Lang(7)


        'context menu
        mnuBeam.Text = Lang(121)
        mnuRename.Text = Lang(122)
        MenuItem10.Text = Lang(98)
        MenuItem9.Text = Lang(123)
        MenuItem19.Text = Lang(124)

        'Controls
        btnLogin.Text = Lang(0)
        btnE.Text = Lang(2)
        lblp.Text = Lang(1) + " :"
        Label2.Text = btnLogin.Text
        mnuE.Text = Lang(109)

        'Language Menus
        Select Case Language
            Case "Arabic"
                mnuArabic.Checked = True
                mnuArabic.Enabled = False
                mnuEnglish.Checked = False
            Case "English"
                mnuArabic.Checked = False
                mnuEnglish.Checked = True
                mnuEnglish.Enabled = False
            ' Any other Language value falls back to showing English as the checked, disabled
            ' choice.
            Case Else
                mnuArabic.Checked = False
                mnuEnglish.Checked = True
                mnuEnglish.Enabled = False

        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Ends the application without asking, unlike MenuItem2_Click, which first moves Temp files
    ''' back and asks for confirmation.
    ''' </summary>
    Private Sub mnuMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMenu.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Cancels the close whenever ExitApp reports a Temp file it could not move back, so the window
    ''' stays open while a file is still lying in Temp under its plain name.
    ''' </summary>
    Private Sub FrmPass_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If ExitApp() = True Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the start-up checks in a fixed order: language texts, the device lock, whether a
    ''' password exists, the Temp folder, then either the NewIcon state or the trial counter. A
    ''' failed device check closes the form and returns before any later step runs. The combo box
    ''' must already hold three items from the designer, because indices 0, 1 and 2 are the files,
    ''' documents and members listings used throughout the form.
    ''' </summary>
    Private Sub FrmPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load



        'Load language
        LoadLanguage()

        'combo box
        cmbType.Items.Item(0) = Lang(128)
        cmbType.Items.Item(1) = Lang(129)
        cmbType.Items.Item(2) = Lang(130)

        'Check device security tool
        If (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName()) & "\enc.dll")) Then
            ' The lock check runs only when enc.dll sits beside the executable. Its content is
            ' read as ASCII, passed through Dec and compared with GetDeviceIDX, so without the
            ' file no device check is made at all.
            Dim fs As FileStream
            fs = New FileStream(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName()) & "\enc.dll", FileMode.Open)
            Dim fBs(fs.Length) As Byte
            fs.Read(fBs, 0, fs.Length)
            Dim Stx As String
            Stx = Dec(System.Text.Encoding.ASCII.GetString(fBs, 0, fBs.Length))
            fs.Close()
            ' A mismatch shows the warning and closes the form. The Exit Sub then skips every
            ' later step, including creating Temp and the trial counter.
            If Stx <> GetDeviceIDX() Then
                MessageBox.Show(Lang(72) + vbNewLine + vbNewLine + "For more information contact support@mail.example", "Security tool", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' Closing the login form ends Main's ShowDialog and the program; under Mono an
                ' Application.Exit during Load crashed ShowDialog.
                Me.Close()
                Exit Sub
            End If

        End If
        'Check for new password
        If GetPass() = "" Then
            ' An empty GetPass result switches the prompt and button to the new-password texts.
            ' btnLogin_Click recognises this mode by the button text Lang(49), and
            ' lblp_TextChanged shows the typed text unmasked for Lang(73).
            lblp.Text = Lang(73)
            btnLogin.Text = Lang(49)
        End If

        'Create directory
        Try
            ' Temp holds files while they are open under their plain names. CreateDirectory does
            ' nothing when the folder already exists, and any failure here is ignored, although
            ' ExitApp lists this folder every time it runs.
            Directory.CreateDirectory(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName()) & "\Temp")
        Catch
        End Try
        ' When NewIcon returns True, the trial counter is neither read nor decremented. MenuItem5
        ' is then relabelled and disabled, and MenuItem23 is enabled.
        If NewIcon() = True Then
            'Check for new icon
            MenuItem5.Text = Lang(74)
            MenuItem5.Enabled = False
            MenuItem23.Enabled = True
        Else
            'Check for limited trial mode
            Dim rgk As RegistryKey
            Dim hX As Integer

            ' CreateSubKey opens the key and creates it when absent, so the read below also works
            ' on a first run.
            rgk = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Ready Tools\")

            Try
                ' The counter H1 defaults to 15 and is decremented on each start while it is still
                ' 0 or more. Example: a first run reads 15, stores 14 and reports 15; the run that
                ' reads 0 stores -1 and still reports 0; later runs read -1 and take the locked
                ' branch.
                hX = CInt(rgk.GetValue("H1", 15))
                If hX >= 0 Then rgk.SetValue("H1", hX - 1)
            Catch ex As Exception
                ' An unreadable or non-numeric H1 is treated as a first run: 15 is reported and 14
                ' is stored.
                hX = 15
                rgk.SetValue("H1", 14)
            End Try
            If hX >= 0 Then
                ' The count shown is the value read before the decrement, so the first run reports
                ' 15, not 14.
                MessageBox.Show(Lang(75) + CStr(hX) + Lang(76), "Trial Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show(Lang(77), "Trial Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' With the count exhausted, the login controls are disabled and the password box
                ' shows Lang(78) as plain text. Because txtP is disabled as well, Enter cannot
                ' reach btnLogin_Click either.
                btnLogin.Enabled = False
                btnE.Enabled = False
                txtP.Enabled = False
                lblp.Enabled = False
                txtP.Text = Lang(78)
                txtP.PasswordChar = ""
            End If
        End If

        'Set focus
        If txtP.Enabled = True Then txtP.Focus()
    End Sub


#Region " Password "
    ''' <summary>
    ''' Reads value Location from the key under HKEY_CURRENT_USER and returns Dec of it, creating
    ''' the key when absent. Any exception, whether in the read or in Dec, gives an empty string,
    ''' which Load treats as no password set.
    ''' </summary>
    Public Function GetPass() As String
        Dim RgK As RegistryKey
        RgK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Ready Tools\")

        Try
            GetPass = Dec(CStr(RgK.GetValue("Location")))
        Catch
            GetPass = ""
        End Try
        RgK.Close()
    End Function

    ''' <summary>
    ''' Handles both creating the first password and logging in. txtP_KeyPress calls this directly
    ''' on Enter, so the Enabled check at the top is what stops a call while the buttons are
    ''' disabled. Both buttons are re-enabled on every path except the wrong-password exit.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        If btnLogin.Enabled = False Then Exit Sub
        btnLogin.Enabled = False
        btnE.Enabled = False
        ' The button text Lang(49), set by Load when GetPass is empty, selects the new-password
        ' branch.
        If btnLogin.Text = Lang(49) Then

            'Add new password
            If txtP.Text = "" Then
                MessageBox.Show(Lang(73), "New Pass", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                btnLogin.Enabled = True : btnE.Enabled = True
                Exit Sub
            End If

            Dim RgK As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Ready Tools\")
            Try
                ' The password is stored through Enc, and GetPass returns Dec of the stored value,
                ' which later logins compare against. After storing, the list opens at the files
                ' listing, just as after a normal login.
                RgK.SetValue("Location", Enc(txtP.Text))
                cmbType.SelectedIndex = 0
                MessageBox.Show(Lang(79), "Password", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                pnlP.Visible = True
                mnuTools.Enabled = True
            Catch
                MessageBox.Show(Lang(80), "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Try
            RgK.Close()
        ElseIf txtP.Text = GetPass() Then
            ' Setting SelectedIndex to 0 fills the files listing and moves Temp files back through
            ' cmbType_SelectedIndexChanged when the index actually changes; only then does the
            ' panel appear.
            cmbType.SelectedIndex = 0
            pnlP.Visible = True
            mnuTools.Enabled = True
            lstView.Focus()
        Else
            ' A wrong password ends the application after a single attempt, with no retry.
            MessageBox.Show(Lang(81), "Login", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Application.Exit()
        End If
        btnLogin.Enabled = True : btnE.Enabled = True
    End Sub


#End Region
    ''' <summary>
    ''' Shows the panel only when the button carries Lang(24). With any other text, including the
    ''' Lang(2) set by LoadLanguage, it ends the application.
    ''' </summary>
    Private Sub btnE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE.Click
        If btnE.Text = Lang(24) Then
            pnlP.Visible = True
        Else
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Adds a file to the hidden store. ProgramPath is cleared before FrmB is shown, so if it is
    ''' still empty afterwards the handler stops without touching any file.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ProgramPath = ""
        Dim FB As New FrmB
        FB.lbl.Text = Lang(22)
        FB.txtPath.Text = "\"
        FB.LoadList()
        FB.ShowDialog()
        FB.Dispose()
        If ProgramPath = "" Then Exit Sub

        Dim filedir As String
        ' The hidden copy keeps the chosen file's name only in Enc form, directly in the
        ' executable's folder. For example, a picked \x\a.jpg becomes the executable's folder plus
        ' "\" plus Enc of a.jpg.
        filedir = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(Path.GetFileName(ProgramPath))
        Try
            ' An existing hidden file under the same name is deleted only after the user answers
            ' Yes. No leaves both files untouched and adds nothing.
            If (File.Exists(filedir)) = True Then
                If MessageBox.Show(Lang(53), "File exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
                File.Delete(filedir)
            End If
            ' A plain-named copy in Temp, left there by an earlier open, would make ExitApp's move
            ' back fail once the new hidden file exists, so it is offered for deletion too. The
            ' leading dash tells this prompt apart from the one above.
            If (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + Path.GetFileName(ProgramPath))) = True Then
                If MessageBox.Show("-" + Lang(53), "File exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
                File.Delete(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + Path.GetFileName(ProgramPath))
            End If
            ' File.Move takes the file away from where it was chosen, so afterwards it exists only
            ' as the hidden copy.
            File.Move(ProgramPath, filedir)
            Codes.SetAttr(filedir)
            MessageBox.Show(Lang(82), "Add file", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            cmbType_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(Lang(83) + vbNewLine + "Please see the help contents", "Add file", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Up, Down and Enter on the combo box move focus to the list when it does not already have it.
    ''' </summary>
    Private Sub cmbType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbType.KeyDown
        If e.KeyCode = Keys.Up Then
            If lstView.Focused = False Then lstView.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            If lstView.Focused = False Then lstView.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            If lstView.Focused = False Then lstView.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lstView for the selected category from the files beside the executable, then sets
    ''' the menu texts and enabled states that fit it. Each listing filters on the name Dec returns
    ''' and drops entries that Dec turns into an empty string. It assigns the icon index that later
    ''' handlers test: 0 member, 1 document, 2 other file, 3 video, 4 audio, 5 image, 6 encrypted.
    ''' Any other SelectedIndex, such as -1, leaves the list unchanged and only resizes the column.
    ''' </summary>
    Public Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        Dim filedir As String
        Dim filesName() As String
        Dim i As Integer
        ' Hidden files live directly in the executable's folder, found through the first module of
        ' the executing assembly, the same path the other handlers here rebuild.
        filedir = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
        Select Case cmbType.SelectedIndex
            Case 0
                ' Switching to files first moves Temp files back, so files opened earlier appear
                ' again in hidden form. The return value is ignored, so a file that cannot be
                ' moved simply stays in Temp.
                ExitApp()

                'Fill the list
                filesName = Directory.GetFiles(filedir)
                lstView.Items.Clear()
                For i = 0 To filesName.Length - 1
                    Dim lstI As New ListViewItem
                    ' The program's own executable, enc.dll and files starting with opennetcf
                    ' share the folder and are never listed here.
                    If Path.GetFileName(filesName(i)) <> "Hide my stuff.exe" And Path.GetFileName(filesName(i)) <> "enc.dll" Then
                        If Not Path.GetFileName(filesName(i)).ToLower.StartsWith("opennetcf") Then
                            ' Member records (.minf) and the four document extensions are tested
                            ' on the Dec name and left to the members and documents listings.
                            If Path.GetExtension(Dec(Path.GetFileName(filesName(i)))) <> ".minf" Then
                                If Path.GetExtension(Dec(Path.GetFileName(filesName(i)))).ToLower <> ".doc" AndAlso Path.GetExtension(Dec(Path.GetFileName(filesName(i)))).ToLower <> ".txt" AndAlso Path.GetExtension(Dec(Path.GetFileName(filesName(i)))).ToLower <> ".pdf" _
                                    AndAlso Path.GetExtension(Dec(Path.GetFileName(filesName(i)))).ToLower <> ".docenc" Then
                                    lstI.Text = Dec(Path.GetFileName(filesName(i)))
                                    ' Files whose name Dec turns into an empty string are skipped.
                                    If lstI.Text <> "" Then
                                        Select Case Path.GetExtension(lstI.Text).ToLower
                                            Case ".wmv", ".asx", ".avi", ".rm", ".ram", ".3gp", ".mp4", ".mov", ".mp2", ".asf", ".wm", ".mpg", ".mpeg"
                                                lstI.ImageIndex = 3
                                            Case ".wma", ".mp3", ".wav", ".mid", ".midi", ".snd", ".au", ".aif", ".amr"
                                                lstI.ImageIndex = 4
                                            Case ".jpg", ".jpeg", ".bmp", ".psd", ".gif", ".tif", ".png", ".2bp", ".thm"
                                                lstI.ImageIndex = 5
                                            ' Encrypted files keep their .tmnenc suffix on disk
                                            ' but are shown without it; MenuItem10_Click,
                                            ' mnuE_Click and MenuItem19_Click add it back by
                                            ' category. Example: a Dec name photo.jpg.tmnenc is
                                            ' shown as photo.jpg with icon 6.
                                            Case ".tmnenc"
                                                lstI.ImageIndex = 6
                                                lstI.Text = Path.GetFileNameWithoutExtension(lstI.Text)
                                            Case Else
                                                lstI.ImageIndex = 2
                                        End Select
                                        lstView.Items.Add(lstI)
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
                ' The files listing enables the per-item actions and gives the batch menus their
                ' file labels.
                MenuItem9.Enabled = True
                mnuBeam.Enabled = True
                mnuRename.Enabled = True
                mnuUn.Text = Lang(12)
                mnuUn.Enabled = True
                MenuItem12.Text = Lang(13)
                mnuETools.Enabled = True
                mnuE.Enabled = True
                mnuEn.Text = Lang(15)
                mnuDe.Text = Lang(16)
                colFile.Text = Lang(88)
                MenuItem19.Enabled = True
                MenuItem8.Text = Lang(92)
            ' The members listing tests the raw .minf extension of the stored name, not the Dec
            ' name. It does not call ExitApp, so Temp files stay where they are while it is shown.
            Case 2
                'Fill the list
                filesName = Directory.GetFiles(filedir)
                lstView.Items.Clear()
                For i = 0 To filesName.Length - 1
                    Dim lstI As New ListViewItem
                    If Path.GetExtension(Path.GetFileName(filesName(i))) = ".minf" Then
                        ' Only the part before .minf goes through Dec. MenuItem8_Click and
                        ' MenuItem10_Click pass that text back to Enc to find the record.
                        lstI.Text = Dec(Path.GetFileNameWithoutExtension(filesName(i)))
                        If lstI.Text <> "" Then
                            lstI.ImageIndex = 0
                            lstView.Items.Add(lstI)
                        End If
                    End If
                Next
                ' Beam, rename, unhide, properties and the encryption menus do not apply to member
                ' records, so they are disabled, and MenuItem12 gets the member delete-all text.
                MenuItem9.Enabled = False
                mnuBeam.Enabled = False
                mnuRename.Enabled = False
                mnuUn.Text = Lang(12)
                mnuUn.Enabled = False
                MenuItem19.Enabled = False
                MenuItem12.Text = Lang(126)
                mnuETools.Enabled = False
                mnuE.Enabled = False
                mnuEn.Text = Lang(15)
                mnuDe.Text = Lang(16)
                colFile.Text = Lang(89)
                MenuItem8.Text = Lang(90)
            Case 1
                ' Like the files listing, the documents listing first moves Temp files back.
                ExitApp()
                'Fill the list
                filesName = Directory.GetFiles(filedir)
                lstView.Items.Clear()
                For i = 0 To filesName.Length - 1
                    Dim lstI As New ListViewItem
                    If Path.GetFileName(filesName(i)) <> "Hide my stuff.exe" Then
                        ' Documents are files whose lowercased Dec name ends in .doc, .pdf, .txt
                        ' or .docenc; only the executable is excluded by name here.
                        If Path.GetExtension(Dec(Path.GetFileName(filesName(i))).ToLower) = ".doc" _
                            OrElse Path.GetExtension(Dec(Path.GetFileName(filesName(i))).ToLower) = ".pdf" _
                            OrElse Path.GetExtension(Dec(Path.GetFileName(filesName(i))).ToLower) = ".txt" _
                            OrElse Path.GetExtension(Dec(Path.GetFileName(filesName(i))).ToLower) = ".docenc" Then
                            ' The display text is Dec of the stored name with any extension Path
                            ' finds on it removed. An encrypted document also loses .docenc and
                            ' gets icon 6.
                            lstI.Text = Dec(Path.GetFileNameWithoutExtension(filesName(i)))
                            If lstI.Text <> "" Then
                                Dim xtn As String = Path.GetExtension(lstI.Text)
                                If xtn = ".docenc" Then
                                    lstI.ImageIndex = 6
                                    lstI.Text = Path.GetFileNameWithoutExtension(lstI.Text)
                                Else
                                    lstI.ImageIndex = 1
                                End If

                                lstView.Items.Add(lstI)
                            End If
                        End If
                    End If
                Next
                ' Documents use their own labels for the batch unhide, delete-all, encrypt and
                ' decrypt menus.
                MenuItem9.Enabled = True
                mnuBeam.Enabled = True
                mnuRename.Enabled = True
                mnuUn.Text = Lang(84)
                mnuUn.Enabled = True
                MenuItem12.Text = Lang(85)
                mnuETools.Enabled = True
                mnuE.Enabled = True
                MenuItem19.Enabled = True
                mnuEn.Text = Lang(86)
                mnuDe.Text = Lang(87)
                colFile.Text = Lang(91)
                MenuItem8.Text = Lang(92)
        End Select
        ' In every category, the first column fills the list width less 60 pixels.
        lstView.Columns(0).Width = lstView.Width - 60
    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Exits at once when ExitApp moved all Temp files back. When a file could not be moved,
        ' the user is asked whether to exit anyway.
        If ExitApp() = False Then
            Application.Exit()
            Exit Sub
        End If
        'ask for exit
        If MessageBox.Show(Lang(93), "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            ' The file stays in Temp: under Mono, Application.Exit raises Closing, which would refuse again.
            RemoveHandler MyBase.Closing, AddressOf FrmPass_Closing
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Creates a member record. FrmMembership is shown again until the shared memChanges is False,
    ''' meaning nothing is written, or memType names no existing .minf file; only then is the record
    ''' written.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Member = New FrmMembership
        Member.txtType.Text = ""
        Member.txtUser.Text = ""
        Member.txtPass.Text = ""
        Member.txtNotes.Text = ""
        Do
            Member.ShowDialog()
            If memChanges = True Then

                ' memType is used as the file name without Enc, while MenuItem8_Click applies Enc
                ' to the list text to reach the same file. The names therefore match only when
                ' memType is already in the form Enc produces.
                If Not File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + memType + ".minf") Then Exit Do

                'Add new Member failed
                MessageBox.Show(Lang(94), "Add new member", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Else
                Exit Sub
            End If
        Loop
        ' File.CreateText would overwrite an existing file, but the loop above has already made
        ' sure none exists at this path.
        Dim w As StreamWriter = File.CreateText(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + memType + ".minf")
        ' The record is four fields joined by the two-character bullet pair. MenuItem8_Click
        ' splits on the same pair and applies Dec to each field, so a field containing that pair
        ' would shift the later fields.
        w.Write(memType + "••" + memUser + "••" + memPass + "••" + memNotes)
        w.Close()
        ' Refreshes the current listing, which shows the new record only when the members listing
        ' is selected.
        cmbType_SelectedIndexChanged(Nothing, Nothing)
        'Clean up
        Member.Close()
        Member.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the selected item. An encrypted item (icon 6) goes to mnuE_Click, whose label
    ''' lstView_SelectedIndexChanged has set to the decrypt text. A member record is loaded into
    ''' FrmMembership for editing. A file or document is moved to Temp and opened through the shell.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        If lstView.SelectedIndices.Count = 0 Then Exit Sub
        If lstView.Items(lstView.SelectedIndices(0)).ImageIndex = 6 Then
            mnuE_Click(Nothing, Nothing)
            Exit Sub
        End If
        Select Case cmbType.SelectedIndex
            Case 2 'Members selected
                'Open file for reading
                Try
                    Member = New FrmMembership
                    Dim fileMember As StreamReader = File.OpenText(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(lstView.SelectedIndices(0)).Text) + ".minf")
                    Dim Sid As String()
                    Dim CurMem As String
                    ' Fields are split on the bullet pair written by MenuItem4_Click. A record
                    ' with fewer than four fields raises on Sid(3) and ends in the catch message.
                    Sid = Split(fileMember.ReadToEnd, "••")
                    fileMember.Close()
                    ' CurMem keeps the original name, so the loop can tell an unchanged name from
                    ' a rename.
                    CurMem = Dec(Sid(0))
                    Member.txtType.Text = Dec(Sid(0))
                    Member.txtUser.Text = Dec(Sid(1))
                    Member.txtPass.Text = Dec(Sid(2))
                    Member.txtNotes.Text = Dec(Sid(3))
                    Do
                        Member.ShowDialog()
                        If memChanges = True Then
                            'Delete old file if same name
                            If Enc(CurMem) = memType Then
                                ' When the name is unchanged, the old file is deleted first so the
                                ' existence check below does not reject the record's own file. A
                                ' rename keeps the old file until the new name is known to be
                                ' free.
                                File.Delete(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + memType + ".minf")
                            End If

                            If Not File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + memType + ".minf") Then Exit Do

                            'Add new Member failed
                            MessageBox.Show(Lang(94), "Add new member", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Else
                            ' Cancelling jumps past the write to the cleanup, leaving the stored
                            ' record as it was.
                            GoTo CleanUp
                        End If
                    Loop
                    'Delete old 
                    File.Delete(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(lstView.SelectedIndices(0)).Text) + ".minf")
                    'Create new one
                    Dim w As StreamWriter = File.CreateText(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + memType + ".minf")
                    ' By now the old file has been deleted by its listed name and the new one
                    ' created under memType. File.Delete does nothing if the unchanged-name branch
                    ' already removed it, so a rename leaves a single record.
                    w.Write(memType + "••" + memUser + "••" + memPass + "••" + memNotes)
                    w.Close()

                    cmbType_SelectedIndexChanged(Nothing, Nothing)

                    'Clean up
CleanUp:            Member.Close()
                    Member.Dispose()
                Catch
                    MessageBox.Show(Lang(95), "Member", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try
            Case 0, 1 'Files or Documents selected
                Try
                    ' The hidden file is moved into Temp under its display name and opened from
                    ' there. It stays in Temp until ExitApp moves it back.
                    File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(lstView.SelectedIndices(0)).Text), Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text)

                    ' UseShellExecute lets the shell pick the program registered for the file's
                    ' extension.
                    Dim myStartInfoR As New OpenNETCF.Diagnostics.ProcessStartInfo()
                    myStartInfoR.UseShellExecute = True
                    myStartInfoR.FileName = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text

                    ' Start the process with the info we specified.
                    OpenNETCF.Diagnostics.Process.Start(myStartInfoR)
                Catch
                    ' When the move fails, for example because an earlier open already put the
                    ' file in Temp, the Temp copy is opened instead if it exists; otherwise
                    ' nothing happens and no message appears.
                    Try
                        If (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text)) Then

                            Dim myStartInfoR As New OpenNETCF.Diagnostics.ProcessStartInfo()
                            myStartInfoR.UseShellExecute = True
                            myStartInfoR.FileName = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text

                            ' Start the process with the info we specified.
                            OpenNETCF.Diagnostics.Process.Start(myStartInfoR)
                        End If
                    Catch ex As Exception
                        MessageBox.Show(lstView.Items(lstView.SelectedIndices(0)).Text + vbNewLine + ex.Message, "Open", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    End Try
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Moves each file found in Temp back to the executable's folder under Enc of its name,
    ''' reversing the open, beam and rename handlers. It stops at the first file that cannot be
    ''' moved, shows its name and returns True, leaving the rest in Temp. When all files are moved
    ''' or Temp is empty, it returns False, the function's default value.
    ''' </summary>
    Public Function ExitApp() As Boolean
        'Move opened files back and hide them again
        Dim fList As String()
        fList = Directory.GetFiles(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\")
        For i As Integer = 0 To fList.Length - 1
            Try
                ' Temp holds plain names, so Enc is applied on the way back. A file whose Enc name
                ' already exists in the folder makes File.Move raise, which stops the loop.
                File.Move(fList(i), Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(Path.GetFileName(fList(i))))
            Catch
                MessageBox.Show(Lang(96) + Path.GetFileName(fList(i)) + Lang(97), "Exit", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                Return True
            End Try
        Next

    End Function

    ''' <summary>
    ''' Deletes the selected item, asking first unless Del is set. For encrypted items, the category
    ''' suffix is added back to the display name: for example, photo.jpg in the files listing is
    ''' looked up as photo.jpg.tmnenc.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        If lstView.SelectedIndices.Count = 0 Then Exit Sub 'No item selected
        Dim fileName As String = lstView.Items(lstView.SelectedIndices(0)).Text
        If lstView.Items(lstView.SelectedIndices(0)).ImageIndex = 6 Then
            If cmbType.SelectedIndex = 0 Then fileName = fileName + ".tmnenc"
            If cmbType.SelectedIndex = 1 Then fileName = fileName + ".docenc"
        End If
        If Not Del Then
            If MessageBox.Show(Lang(98) + lstView.Items(lstView.SelectedIndices(0)).Text + "?", "Delete file", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        End If

        Select Case cmbType.SelectedIndex
            Case 0, 1
                Try
                    ' The hidden copy is tried first, then a plain-named copy in Temp from an
                    ' earlier open. If neither exists, only the not-found warning is shown, and
                    ' under Del even that is suppressed.
                    If (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(fileName)) = True) Then
                        File.Delete(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(fileName))
                        If Not Del Then MessageBox.Show(Lang(99), "Delete file", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        If Not Del Then cmbType_SelectedIndexChanged(Nothing, Nothing)
                    ElseIf (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + fileName)) Then
                        File.Delete(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + fileName)
                        If Not Del Then MessageBox.Show("-" + Lang(99), "Delete file", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        If Not Del Then cmbType_SelectedIndexChanged(Nothing, Nothing)
                    Else
                        If Not Del Then MessageBox.Show(Lang(63) + lstView.Items(lstView.SelectedIndices(0)).Text + " .", "Delete file", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    End If
                Catch
                    MessageBox.Show(Lang(100) + lstView.Items(lstView.SelectedIndices(0)).Text + " ." + vbNewLine + Lang(101), "Delete file", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try
            Case 2 'Membership deletion
                Try
                    ' Member records are found by Enc of the listed name plus .minf, the same form
                    ' the members listing decodes.
                    File.Delete(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(lstView.SelectedIndices(0)).Text) + ".minf")
                    If Not Del Then MessageBox.Show(Lang(137), "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    If Not Del Then cmbType_SelectedIndexChanged(Nothing, Nothing)
                Catch
                    MessageBox.Show(Lang(100) + lstView.Items(lstView.SelectedIndices(0)).Text + " .", "Delete member", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Unhides the selected item into a folder picked with FBrowse; the destination is FolderPath
    ''' followed directly by the display name, with no separator added. A failed move from the
    ''' hidden location falls back to the Temp copy, and only a failure of that second move is
    ''' reported.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        If lstView.SelectedIndices.Count = 0 Then Exit Sub 'No item selected
        FBrowse.Browse()
        If FBrowse.FolderPath = "" Then Exit Sub

        Try
            File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(lstView.SelectedIndices(0)).Text), FBrowse.FolderPath + lstView.Items(lstView.SelectedIndices(0)).Text)
            MessageBox.Show(Lang(102), "Unhide file", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            cmbType_SelectedIndexChanged(Nothing, Nothing)
        Catch
            Try
                If (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text)) Then
                    File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text, FBrowse.FolderPath + lstView.Items(lstView.SelectedIndices(0)).Text)
                    MessageBox.Show(Lang(102), "Unhide file", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    cmbType_SelectedIndexChanged(Nothing, Nothing)
                End If
            Catch ex As Exception
                MessageBox.Show(Lang(103) + lstView.Items(lstView.SelectedIndices(0)).Text + " .", "UnHide file", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Activating a list item opens it through MenuItem8_Click.
    ''' </summary>
    Private Sub lstView_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.ItemActivate
        MenuItem8_Click(Nothing, Nothing)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim FA As New FrmAbout
        FA.ShowDialog()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        Dim FR As New FrmR
        ' FrmR answers Abort after a registration to end the program, as FrmS does.
        If FR.ShowDialog() = DialogResult.Abort Then Application.Exit()

    End Sub


    ''' <summary>
    ''' Picks a folder with FBrowse and hands its path to FrmAdd through MeTag before showing the
    ''' dialog. An empty result from Browse cancels.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click

        'Browse for the folder they want to add
        Dim F As String = FBrowse.Browse()

        If F = "" Then Exit Sub

        Dim FA As New FrmAdd
        FA.MeTag = F
        FA.lblFile.Text = ""
        FA.Label1.Text = Lang(20)
        FA.btnStart.Enabled = True
        FA.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the listed items by selecting each in turn and calling MenuItem10_Click with Del
    ''' set, so no per-item prompt appears. Error messages from MenuItem10_Click still show.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        If lstView.Items.Count = 0 Then
            MessageBox.Show(Lang(104), "Delete All", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If MessageBox.Show(MenuItem12.Text + " ?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            Del = True
            For i As Integer = 0 To lstView.Items.Count - 1
                lstView.Items(i).Selected = True
                ' Progress is an integer percentage of items done: with 3 items, the label shows
                ' 33%, 66% and 100%.
                lblPass.Text = CStr(((i + 1) * 100) \ lstView.Items.Count) + "%"
                ' DoEvents lets the label repaint between deletions, which all run on the UI
                ' thread.
                Application.DoEvents()
                MenuItem10_Click(Nothing, Nothing)
                Application.DoEvents()
            Next
            ' Del is cleared before the summary so later single deletes ask again, and the list is
            ' rebuilt once at the end.
            Del = False
            MessageBox.Show(Lang(52) + ".", "Delete All", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            lblPass.Text = "Hide My Stuff"
            cmbType_SelectedIndexChanged(Nothing, Nothing)
        End If


    End Sub

    Private Sub txtP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtP.KeyPress
        ' Enter in the password box logs in. Asc of the key character is compared with Keys.Enter,
        ' whose value 13 equals the carriage-return character.
        If Asc(e.KeyChar) = Keys.Enter Then btnLogin_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Form-level navigation: Up and Down focus the list, Left and Right step the category within
    ''' index 0 to the last combo index, and Enter opens the selected item. Left at index 0 does
    ''' nothing.
    ''' </summary>
    Private Sub FrmPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then
            If lstView.Focused = False Then lstView.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            If lstView.Focused = False Then lstView.Focus()
        End If
        If e.KeyCode = Keys.Left AndAlso Not cmbType.SelectedIndex = 0 Then cmbType.SelectedIndex = cmbType.SelectedIndex - 1
        If e.KeyCode = Keys.Right AndAlso Not cmbType.SelectedIndex = cmbType.Items.Count - 1 Then cmbType.SelectedIndex = cmbType.SelectedIndex + 1
        If e.KeyCode = Keys.Enter Then MenuItem8_Click(Nothing, Nothing)

    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Dim S As New FrmS
        ' FrmS answers Abort to end the program: under Mono, an Application.Exit inside the dialog
        ' would leave this form's message loop running.
        If S.ShowDialog() = DialogResult.Abort Then Application.Exit()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim FH As New FrmH
        FH.ShowDialog()
    End Sub

    ''' <summary>
    ''' The password box shows typed text unmasked only while the prompt is Lang(73), the text Load
    ''' sets when no password is stored. Otherwise characters are masked with a bullet (U+2022).
    ''' </summary>
    Private Sub lblp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblp.TextChanged
        If lblp.Text = Lang(73) Then
            txtP.PasswordChar = ""
        Else
            txtP.PasswordChar = ChrW(&H2022)
        End If
    End Sub

    ''' <summary>
    ''' Sends the selected file with the external Beam.exe. Like opening, it first moves the hidden
    ''' file to Temp under its display name and passes that path as the argument, falling back to an
    ''' existing Temp copy when the move fails. Member records are ignored.
    ''' </summary>
    Private Sub mnuBeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeam.Click
        If lstView.SelectedIndices.Count = 0 Then Exit Sub 'No item selected
        Select Case cmbType.SelectedIndex
            Case 0, 1
                Try
                    File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(lstView.SelectedIndices(0)).Text), Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text)

                    Dim myStartInfoR As New OpenNETCF.Diagnostics.ProcessStartInfo()
                    myStartInfoR.FileName = "Beam.exe"
                    myStartInfoR.Arguments = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text
                    ' Start the process with the info we specified.
                    OpenNETCF.Diagnostics.Process.Start(myStartInfoR)
                Catch
                    Try
                        If (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text)) Then

                            Dim myStartInfoR As New OpenNETCF.Diagnostics.ProcessStartInfo()
                            myStartInfoR.FileName = "Beam.exe"
                            myStartInfoR.Arguments = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text
                            ' Start the process with the info we specified.
                            OpenNETCF.Diagnostics.Process.Start(myStartInfoR)
                        End If
                    Catch ex As Exception
                        MessageBox.Show(lstView.Items(lstView.SelectedIndices(0)).Text + vbNewLine + ex.Message, "Beam", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    End Try
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Renames a hidden file by moving it to Temp, asking for the new name, then moving it back
    ''' under Enc of the new name. An empty or unchanged answer returns with the file still in Temp,
    ''' where ExitApp later moves it back under its old name.
    ''' </summary>
    Private Sub mnuRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRename.Click
        If lstView.SelectedIndices.Count = 0 Then Exit Sub 'No item selected
        Select Case cmbType.SelectedIndex
            Case 0, 1
                Try
                    File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(lstView.SelectedIndices(0)).Text), Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text)
                    Dim st As String = InputBox(Lang(105), "Rename file", lstView.Items(lstView.SelectedIndices(0)).Text)
                    If st = "" Or st = lstView.Items(lstView.SelectedIndices(0)).Text Then Exit Sub
                    Try
                        ' If a hidden file with the new Enc name already exists, the move raises
                        ' and the message shows, leaving the file in Temp.
                        File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text, Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(st))
                        cmbType_SelectedIndexChanged(Nothing, Nothing)
                    Catch ex As Exception
                        MessageBox.Show(Lang(106) + vbNewLine + ex.Message, "Rename", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    End Try

                Catch
                    ' Handles a file already in Temp with the same prompt and move. Any error in
                    ' this branch outside the inner move is ignored silently.
                    Try
                        If (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text)) Then
                            Dim st As String = InputBox(Lang(105), "Rename file", lstView.Items(lstView.SelectedIndices(0)).Text)
                            If st = "" Or st = lstView.Items(lstView.SelectedIndices(0)).Text Then Exit Sub
                            Try
                                File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(lstView.SelectedIndices(0)).Text, Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(st))
                                cmbType_SelectedIndexChanged(Nothing, Nothing)
                            Catch ex As Exception
                                MessageBox.Show(Lang(106) + vbNewLine + ex.Message, "Rename", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                            End Try
                        End If
                    Catch

                    End Try
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Unhides the listed non-encrypted items into one folder picked with FBrowse. Each is taken
    ''' from the hidden location or, failing that, from Temp; a failure is reported for that item
    ''' and the loop carries on.
    ''' </summary>
    Private Sub mnuUn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUn.Click

        If lstView.Items.Count = 0 Then
            MessageBox.Show(Lang(107), "UnHide All", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        'Browse for the target folder
        FBrowse.Browse()
        If FBrowse.FolderPath = "" Then Exit Sub
        For i As Integer = 0 To lstView.Items.Count - 1
            ' Encrypted items (icon 6) are skipped and do not advance the percentage label.
            If lstView.Items(i).ImageIndex <> 6 Then
                lblPass.Text = CStr(((i + 1) * 100) \ lstView.Items.Count) + "%"
                Application.DoEvents()
                Try
                    ' The hidden location is checked before Temp, so a file present in both places
                    ' is taken from the hidden copy and the Temp copy stays behind.
                    If File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(i).Text)) Then
                        File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\" + Enc(lstView.Items(i).Text), FBrowse.FolderPath + lstView.Items(i).Text)
                    ElseIf (File.Exists(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(i).Text)) Then
                        File.Move(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) + "\Temp\" + lstView.Items(i).Text, FBrowse.FolderPath + lstView.Items(i).Text)

                    End If
                Catch
                    MessageBox.Show(Lang(103) + lstView.Items(i).Text + " .", "UnHide all", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try
            End If
        Next
        MessageBox.Show(Lang(52) + ".", "UnHide all", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        lblPass.Text = "Hide My Stuff"
        cmbType_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub FrmPass_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Stretches the panel, header picture and password row to the form width. On Error Resume
        ' Next skips any assignment that raises and carries on with the next line.
        On Error Resume Next
        pnlP.Width = Me.Width - 6 - pnlP.Left
        pnlP.Height = Me.Height - pnlP.Top - 3

        PictureUp.Width = Me.Width - PictureUp.Left

        lblV.Left = Me.Width - lblV.Width

        lblPass.Left = 4
        lblPass.Width = PictureUp.Width - lblPass.Left

        picKey.Left = Me.Width - 6 - picKey.Width
        txtP.Width = Me.Width - 15 - txtP.Left

        ' The login button is right-aligned with the end of the password box, so it has to be
        ' placed after txtP's width is set.
        btnLogin.Left = txtP.Left + txtP.Width - btnLogin.Width




    End Sub

    Private Sub pnlP_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlP.Resize
        ' Fits the list between the combo box and lblHold, which is pinned to the panel's bottom
        ' edge. Errors are skipped as in the form's Resize handler.
        On Error Resume Next
        lstView.Width = pnlP.Width - 1
        lstView.Height = pnlP.Height - lstView.Top - lblHold.Height - 2
        cmbType.Width = pnlP.Width - cmbType.Left - 1
        lblHold.Width = pnlP.Width
        lblHold.Top = pnlP.Height - lblHold.Height
    End Sub

    Private Sub lstView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstView.KeyDown
        ' Left and Right change the category while the list has focus, within the same bounds as
        ' the form-level handler.
        If e.KeyCode = Keys.Left AndAlso Not cmbType.SelectedIndex = 0 Then cmbType.SelectedIndex = cmbType.SelectedIndex - 1
        If e.KeyCode = Keys.Right AndAlso Not cmbType.SelectedIndex = cmbType.Items.Count - 1 Then cmbType.SelectedIndex = cmbType.SelectedIndex + 1
        ' Enter needs no case here: the list raises ItemActivate for it, which opens the item.
    End Sub

    ''' <summary>
    ''' Adapts the item actions to the selected item's icon. Encrypted items (6) get the decrypt
    ''' label on mnuE and lose open, beam, rename and unhide. Member records (0) lose beam, rename
    ''' and unhide and keep the other states as they were. Any other icon restores the encrypt label
    ''' and enables the file actions. With no selection, nothing changes.
    ''' </summary>
    Private Sub lstView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged
        If lstView.SelectedIndices.Count = 0 Then Exit Sub 'No item selected
        Select Case lstView.Items(lstView.SelectedIndices(0)).ImageIndex
            Case 6
                mnuE.Text = Lang(108)
                MenuItem8.Enabled = False
                mnuBeam.Enabled = False
                mnuRename.Enabled = False
                MenuItem9.Enabled = False
            Case 0
                mnuBeam.Enabled = False
                mnuRename.Enabled = False
                MenuItem9.Enabled = False
            Case Else
                mnuE.Text = Lang(109)
                MenuItem8.Enabled = True
                mnuBeam.Enabled = True
                mnuRename.Enabled = True
                MenuItem9.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Encrypts or decrypts the selected item with FrmEncrypt, chosen by mnuE's current label,
    ''' using .tmnenc for files and .docenc for documents. Decrypting passes the display name with
    ''' that suffix restored. Finish runs after each single operation, and with members selected
    ''' nothing happens. Single-item calls pass False as the last argument; the batch handlers pass
    ''' True.
    ''' </summary>
    Private Sub mnuE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuE.Click
        If lstView.SelectedIndices.Count = 0 Then Exit Sub 'No item selected
        If mnuE.Text = Lang(109) Then
            Select Case cmbType.SelectedIndex
                Case 0
                    Dim FC As New FrmEncrypt
                    FC.Start(lstView.Items(lstView.SelectedIndices(0)).Text, ".tmnenc", False)
                    FC.Finish()
                Case 1
                    Dim FC As New FrmEncrypt
                    FC.Start(lstView.Items(lstView.SelectedIndices(0)).Text, ".docenc", False)
                    FC.Finish()
            End Select
        Else
            'Decrypt
            If MessageBox.Show(Lang(110), "Encryption tools", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
            Select Case cmbType.SelectedIndex
                Case 0
                    Dim FC As New FrmEncrypt
                    FC.DeCrypt(lstView.Items(lstView.SelectedIndices(0)).Text + ".tmnenc", False)
                    FC.Finish()
                Case 1
                    Dim FC As New FrmEncrypt
                    FC.DeCrypt(lstView.Items(lstView.SelectedIndices(0)).Text + ".docenc", False)
                    FC.Finish()
            End Select

        End If
    End Sub

    Private Sub mnuEn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEn.Click
        If lstView.Items.Count = 0 Then
            MessageBox.Show(Lang(111), "Encryption tools", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If MessageBox.Show(mnuEn.Text + "?", "Encryption tools", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        ' One FrmEncrypt serves the whole batch, and items already encrypted (icon 6) are skipped.
        ' The first Start that returns False shows a warning and jumps to FC, so Finish still runs
        ' exactly once.
        Dim FC As New FrmEncrypt
        For i As Integer = 0 To lstView.Items.Count - 1
            If lstView.Items(i).ImageIndex <> 6 Then
                Select Case cmbType.SelectedIndex
                    Case 0 'Files
                        If FC.Start(lstView.Items(i).Text, ".tmnenc", True) = False Then
                            MessageBox.Show(Lang(112), "Encryption tools", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                            GoTo FC
                        End If
                    Case 1 'Documents
                        If FC.Start(lstView.Items(i).Text, ".docenc", True) = False Then
                            MessageBox.Show(Lang(112), "Encryption tools", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                            GoTo FC
                        End If
                End Select
            End If
        Next
FC:     FC.Finish()
    End Sub

    ''' <summary>
    ''' Decrypts the encrypted items (icon 6) in the listing, adding the category suffix back to
    ''' each name. As in mnuEn_Click, the first failure stops the batch, and Finish runs once at the
    ''' label FC.
    ''' </summary>
    Private Sub mnuDe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDe.Click
        If lstView.Items.Count = 0 Then
            MessageBox.Show(Lang(113), "Encryption tools", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If MessageBox.Show(mnuDe.Text + "?", "Encryption tools", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        Dim FC As New FrmEncrypt
        For i As Integer = 0 To lstView.Items.Count - 1
            If lstView.Items(i).ImageIndex = 6 Then
                Select Case cmbType.SelectedIndex
                    Case 0
                        If FC.DeCrypt(lstView.Items(i).Text + ".tmnenc", True) = False Then
                            MessageBox.Show(Lang(114), "Encryption tools", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                            GoTo FC
                        End If
                    Case 1
                        If FC.DeCrypt(lstView.Items(i).Text + ".docenc", True) = False Then
                            MessageBox.Show(Lang(114), "Encryption tools", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                            GoTo FC
                        End If
                End Select

            End If
        Next
FC:     FC.Finish()
    End Sub



    ''' <summary>
    ''' Passes the selected item to FrmFProperties through the shared PropertiesFile,
    ''' PropertiesImageIndex and PropertiesEncrypted before showing it. For encrypted items, the
    ''' file name gets .tmnenc when the files listing is selected and .docenc for any other index.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        If lstView.SelectedIndices.Count = 0 Then Exit Sub 'No item selected
        Dim Ex As String
        Select Case lstView.Items(lstView.SelectedIndices(0)).ImageIndex
            Case 6
                If cmbType.SelectedIndex = 0 Then Ex = ".tmnenc" Else Ex = ".docenc"
                PropertiesFile = lstView.Items(lstView.SelectedIndices(0)).Text + Ex
                PropertiesImageIndex = lstView.Items(lstView.SelectedIndices(0)).ImageIndex
                PropertiesEncrypted = True
                Dim Fx As New FrmFProperties
                Fx.ShowDialog()
            Case Else
                PropertiesFile = lstView.Items(lstView.SelectedIndices(0)).Text
                PropertiesImageIndex = lstView.Items(lstView.SelectedIndices(0)).ImageIndex
                PropertiesEncrypted = False
                Dim Fx As New FrmFProperties
                Fx.ShowDialog()
        End Select

    End Sub

    ''' <summary>
    ''' Saves Arabic as the language choice under HKEY_LOCAL_MACHINE, a different root from the
    ''' password key. It then calls Languages.ImportLanguage, shows Lang(127) and exits the
    ''' application.
    ''' </summary>
    Private Sub mnuArabic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArabic.Click
        Dim RgK As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\SyrirelSoftware\Hide My Stuff\")
        RgK.SetValue("Lang", "Arabic")
        RgK.Close()
        Languages.ImportLanguage()
        MessageBox.Show(Lang(127), "Arabic", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Does the same as the Arabic handler, with English as the stored value.
    ''' </summary>
    Private Sub mnuEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnglish.Click
        Dim RgK As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\SyrirelSoftware\Hide My Stuff\")
        RgK.SetValue("Lang", "English")
        RgK.Close()
        Languages.ImportLanguage()
        MessageBox.Show(Lang(127), "English", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Application.Exit()
    End Sub
End Class
