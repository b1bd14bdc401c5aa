Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs the program's forms for the tests: each test gets its own UI thread, a fresh store and a
''' fresh registry, and every modal box or dialog that the program opens is handed in turn to the
''' next of the queued answers.
''' </summary>
Module Ui
    Public ReadOnly Store As String = Path.GetDirectoryName(GetType(FrmP).Assembly.Location)
    Public ReadOnly Answers As New Queue(Of Action(Of Form))
    ' The text of every box or dialog answered, in order (a message box gives its message).
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Handled As New HashSet(Of Form)
    Private Trouble As ExceptionDispatchInfo
    Private Deadline As Date
    ' The program's key, named as the program names it: Mono shares one open key by that name.
    Private Const Settings As String = "Software\Microsoft\Ready Tools\"

    Sub Run(ByVal Body As Action)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(Settings, False)
        For Each F In Directory.GetFiles(Store)
            Dim Name = Path.GetFileName(F)
            If Char.IsDigit(Name(0)) OrElse Name.StartsWith("•") OrElse Name = "enc.dll" Then File.Delete(F)
        Next
        If Directory.Exists(Path.Combine(Store, "Temp")) Then Directory.Delete(Path.Combine(Store, "Temp"), True)
        Answers.Clear() : Seen.Clear() : Handled.Clear() : Trouble = Nothing : Deadline = Date.Now.AddSeconds(30)
        Dim Failure As ExceptionDispatchInfo = Nothing
        Dim T As New Thread(
            Sub()
                Dim Clock As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler Clock.Tick, AddressOf Answer
                Clock.Start()
                Try
                    Body()
                Catch ex As Exception
                    Failure = ExceptionDispatchInfo.Capture(ex)
                End Try
                Clock.Stop()
                For Each F In Handled.Concat(Application.OpenForms.Cast(Of Form)).ToList() : F.Dispose() : Next
            End Sub)
        T.SetApartmentState(ApartmentState.STA)
        T.IsBackground = True
        T.Start()
        If Not T.Join(60000) Then Throw New TimeoutException("The program did not end")
        If Failure IsNot Nothing Then Failure.Throw()
        If Trouble IsNot Nothing Then Trouble.Throw()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        If Date.Now > Deadline Then
            ' A dialog that the answers left open would wait forever: the test fails instead.
            If Trouble Is Nothing Then Trouble = ExceptionDispatchInfo.Capture(New TimeoutException("A dialog was left open"))
            For Each F In Application.OpenForms.Cast(Of Form)().Where(Function(O) O.Modal).ToList() : F.DialogResult = DialogResult.Cancel : Next
            Return
        End If
        For Each F In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If F.Modal AndAlso F.Visible AndAlso Handled.Add(F) Then
                ' Mono's message box keeps its message in this field.
                Dim Msg = F.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Seen.Add(If(Msg Is Nothing, F.Text, CStr(Msg.GetValue(F))))
                Dim Reply = If(Answers.Count > 0, Answers.Dequeue(), Nothing)
                ' Answered from the box's own message loop: the timer does not tick again while
                ' this handler runs, and an answer may open the next box.
                F.BeginInvoke(New MethodInvoker(
                    Sub()
                        Try
                            Reply(F)
                        Catch ex As Exception
                            ' No answer was queued for it, or the answer failed: the test fails
                            ' once the program has gone on as after Cancel.
                            If Trouble Is Nothing Then Trouble = ExceptionDispatchInfo.Capture(ex)
                            F.DialogResult = DialogResult.Cancel
                        End Try
                    End Sub))
                Return
            End If
        Next
    End Sub

    ''' <summary>Queues answers for the boxes and dialogs to come.</summary>
    Sub Expect(ByVal ParamArray Actions() As Action(Of Form))
        For Each A In Actions : Answers.Enqueue(A) : Next
    End Sub

    ''' <summary>Answers a box as its button with this caption would ("OK", "Yes", "No").</summary>
    Function Press(ByVal Caption As String) As Action(Of Form)
        Return Sub(F) F.DialogResult = CType([Enum].Parse(GetType(DialogResult), Caption), DialogResult)
    End Function

    ''' <summary>
    ''' Presses a key on Target as Mono's message loop delivers it: the control pre-processes the
    ''' key first, then, unless that used it up, the key goes on to the control's window procedure.
    ''' </summary>
    Sub PressKey(ByVal Target As Control, ByVal Code As Keys)
        Dim Down = Message.Create(Target.Handle, &H100, New IntPtr(Code), IntPtr.Zero)
        If Target.PreProcessControlMessage(Down) = PreProcessControlState.MessageProcessed Then Return
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, {Down})
    End Sub

    ''' <summary>Answers an InputBox with this text.</summary>
    Function Type(ByVal Text As String) As Action(Of Form)
        Return Sub(F)
                   Controls(F).OfType(Of TextBox)().First().Text = Text
                   F.DialogResult = DialogResult.OK
               End Sub
    End Function

    Function Controls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control)().SelectMany(Function(C) {C}.Concat(Controls(C)))
    End Function

    ''' <summary>Starts the program as Languages.Main does, modeless so that a test can press its controls.</summary>
    Function Start() As FrmP
        Languages.ImportLanguage()
        Codes.FrmPass = New FrmP
        Expect(Press("OK"))
        Codes.FrmPass.Show()
        Return Codes.FrmPass
    End Function

    ''' <summary>Starts the program and logs in with Password, saving it first on a fresh registry.</summary>
    Function LogIn(Optional ByVal Password As String = "secret") As FrmP
        Dim P = Start()
        P.txtP.Text = Password
        If P.btnLogin.Text = Lang(49) Then Expect(Press("OK"))
        P.btnLogin.PerformClick()
        Return P
    End Function

    ''' <summary>Picks Folder in the folder browser (FrmF) as a user does: open its parent, select it, Select.</summary>
    Function Choose(ByVal Folder As String) As Action(Of Form)
        Return Sub(F)
                   Dim B = DirectCast(F, FrmF)
                   B.txtPath.Text = Device(Path.GetDirectoryName(Folder))
                   B.LoadList()
                   SelectItem(B.lst, Path.GetFileName(Folder))
                   B.MenuItem2.PerformClick()
               End Sub
    End Function

    ''' <summary>A folder as the browsers write it: "\tmp\x\".</summary>
    Function Device(ByVal Folder As String) As String
        Return Folder.Replace("/", "\") & "\"
    End Function

    ''' <summary>A new empty folder outside the store.</summary>
    Function Outside() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "hms-" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>
    ''' Puts a stand-in for the host's opener (xdg-open) first on PATH. It writes the path that it
    ''' is given, when that file exists, to the file whose name it returns.
    ''' </summary>
    Function Opener() As String
        Dim Bin = Outside(), Log = Path.Combine(Bin, "opened")
        File.WriteAllText(Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "[ -f ""$1"" ] && echo ""$1"" > " & Log & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(Bin, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return Log
    End Function

    Function Stored(ByVal Name As String) As String
        Return Path.Combine(Store, Codes.Enc(Name))
    End Function

    Sub SelectItem(ByVal P As FrmP, ByVal Text As String)
        SelectItem(P.lstView, Text)
    End Sub

    Sub SelectItem(ByVal List As ListView, ByVal Text As String)
        List.Items.Cast(Of ListViewItem)().First(Function(I) I.Text = Text).Selected = True
    End Sub

    ''' <summary>Hides a file in the store as the program does: under its encoded name.</summary>
    Sub Hide(ByVal Name As String, Optional ByVal Content As String = "data")
        File.WriteAllText(Stored(Name), Content)
    End Sub

    Function Key() As Microsoft.Win32.RegistryKey
        Return Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Settings)
    End Function
End Module
