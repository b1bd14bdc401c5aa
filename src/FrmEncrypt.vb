''' <summary>
''' Progress window that turns a file in the application's folder into numbers written as text, and
''' turns such a file back, working on one 256-byte block at a time. Start reads each byte as a code
''' page 1252 character, writes EncLetter's value as decimal text followed by a "•" separator, then
''' deletes the source. DeCrypt splits that text on the separator, maps each number through
''' DecLetter and writes the recovered bytes. Both check CancelE after every block, calling
''' Application.DoEvents so btnCancel_Click can run during the loop. The form can be closed only
''' after Finish sets Finished.
''' </summary>
Public Class FrmEncrypt
    ''' <summary>
    ''' Set by btnCancel_Click and checked after each block in Start and DeCrypt; both reset it to
    ''' False when they begin.
    ''' </summary>
    Private CancelE As Boolean
    ''' <summary>
    ''' Only Finish sets this True; FrmEncrypt_Closing cancels any close while it is False.
    ''' </summary>
    Private Finished As Boolean
    ''' <summary>
    ''' Called from the Load handler; fills the labels and the cancel caption from the Lang table by
    ''' index.
    ''' </summary>
    Public Sub LoadLanguage()

        lbl1.Text = Lang(27)
        lbl2.Text = Lang(28)
        btnCancel.Text = Lang(24)


    End Sub

    ''' <summary>
    ''' Returns True on success; every Exit Function, cancel or caught error leaves the Boolean
    ''' result False. The source is expected at Enc(File) in the application folder or as File in
    ''' its Temp subfolder, and the output goes to Enc(File &amp; Ext).
    ''' </summary>
    Public Function Start(ByVal File As String, ByVal Ext As String, Optional ByVal Hidemsgs As Boolean = False) As Boolean
        lblFile.Text = File
        prg.Value = 0
        CancelE = False
        Finished = False
        lblPass.Text = Lang(26)
        Me.Text = lblPass.Text
        Me.Show()
        Application.DoEvents()
        ' The application folder comes from the first module's path. If the source is not already
        ' in place, a copy in Temp is moved there; if neither exists the user is warned and
        ' nothing is written.
        If Not System.IO.File.Exists(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(File)) Then
            If System.IO.File.Exists(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\Temp\" & File) Then
                Try
                    System.IO.File.Move(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\Temp\" & File, System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(File))
                Catch exc As Exception
                    MessageBox.Show(File & vbCrLf & Lang(61) & vbCrLf & Lang(62), "Enctypt File", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Function
                End Try
            Else
                MessageBox.Show(File & vbCrLf & Lang(61) & vbCrLf & Lang(63), "Enctypt File", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Function

            End If

        End If
        Dim Add As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(File)
        Dim d1, d2 As System.IO.FileStream
        Try


            d1 = New System.IO.FileStream(Add, IO.FileMode.Open)
            d2 = New System.IO.FileStream(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(File & Ext), IO.FileMode.Create)

            Dim s, sd As String
            Dim i As Integer
            Dim b(), bd() As Byte

            prg.Maximum = 50
            ' Integer division counts the full 256-byte blocks: a 1000-byte file runs 3 blocks
            ' (768 bytes) and leaves 232 bytes for the tail below.
            For i = 0 To (d1.Length \ 256) - 1
                ReDim b(255)
                sd = ""
                d1.Read(b, 0, 256)
                ' Code page 1252 maps each byte to exactly one character, so s holds one character
                ' per input byte.
                s = System.Text.Encoding.GetEncoding(1252).GetString(b, 0, b.Length)
                ' Progress reaches 50 over the full blocks; with 3 blocks it shows 16, 33, then
                ' 50.
                prg.Value = ((i + 1) * 50 \ (d1.Length \ 256))
                Dim z As Integer
                For z = 0 To s.Length - 1
                    ' Each character becomes its Unicode code point minus 8, written as decimal
                    ' text plus the separator, so "A" (65) becomes "57•". For 1252 characters
                    ' above 127 the code point can exceed 255: the euro sign (8364) gives "8356•".
                    ' Bytes below 8 give negative numbers such as "-8•".
                    sd = sd & EncLetter(s.Chars(z)) & "•"
                Next
                bd = System.Text.Encoding.GetEncoding(1252).GetBytes(sd)
                d2.Write(bd, 0, bd.Length)
                ' Processing messages here is what lets a Cancel click set CancelE while the loop
                ' runs.
                Application.DoEvents()
                If CancelE Then
                    d1.Close()
                    d2.Close()
                    ' A cancelled run deletes the partial output but keeps the source file.
                    System.IO.File.Delete(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(File & Ext))
                    btnCancel.Enabled = True
                    Return False
                End If
            Next i


            ' Converts the bytes left after the last full block, so a file shorter than 256 bytes
            ' is handled entirely here.
            If d1.Position < d1.Length Then
                Dim tempr() As Byte
                ReDim tempr(d1.Length - d1.Position - 1)
                d1.Read(tempr, 0, d1.Length - d1.Position)
                Dim tr As String
                tr = System.Text.Encoding.GetEncoding(1252).GetString(tempr, 0, tempr.Length)
                Dim str As String
                Dim zz As Integer
                For zz = 0 To tr.Length - 1
                    str = str & EncLetter(tr.Chars(zz)) & "•"
                Next
                Dim btr() As Byte
                btr = System.Text.Encoding.GetEncoding(1252).GetBytes(str)
                d2.Write(btr, 0, btr.Length)
                prg.Value = prg.Maximum

            End If

            d1.Close()
            d2.Close()
            SetAttr(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(File & Ext))
            ' The source is removed only after the output is closed and SetAttr has run on it.
            System.IO.File.Delete(Add)
            If Not Hidemsgs Then
                MessageBox.Show(Lang(64) & File & " " & Lang(52), "Encrypt File", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            End If
            Return True
        Catch
            ' Any error deletes the partial output; d1 and d2 are checked because the failure may
            ' come before either stream is open.
            If Not d1 Is Nothing Then d1.Close()
            If Not d2 Is Nothing Then
                d2.Close()
                System.IO.File.Delete(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(File & Ext))
            End If
            MessageBox.Show(Lang(62), Lang(11), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Me.Close()
        End Try
    End Function
    ''' <summary>
    ''' Allows the form to close, calls FrmPass's cmbType_SelectedIndexChanged handler with no
    ''' sender or arguments, then closes.
    ''' </summary>
    Public Sub Finish()
        Finished = True
        Codes.FrmPass.cmbType_SelectedIndexChanged(Nothing, Nothing)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reverses Start: reads Enc(File) and writes to Enc of File with its extension removed.
    ''' Returns False on cancel or error.
    ''' </summary>
    Public Function DeCrypt(ByVal File As String, Optional ByVal Hidemsgs As Boolean = False) As Boolean


        lblFile.Text = System.IO.Path.GetFileNameWithoutExtension(File)
        prg.Value = 0
        Finished = False
        CancelE = False
        lblPass.Text = Lang(65)
        Me.Text = lblPass.Text
        Me.Show()
        Application.DoEvents()

        Dim Add As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(File)
        Dim Add2 As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName) & "\" & Enc(System.IO.Path.GetFileNameWithoutExtension(File))

        Dim d1, d2 As System.IO.FileStream
        Try
            d1 = New System.IO.FileStream(Add, IO.FileMode.Open)
            d2 = New System.IO.FileStream(Add2, IO.FileMode.Create)
            Dim x As String
            Dim s As Integer
            Dim b(), bd() As Byte
            Dim block As String
            Dim str As String

            prg.Maximum = 50
            For s = 0 To (d1.Length \ 256) - 1
                Dim K() As String
                ReDim b(255)
                x = ""
                d1.Read(b, 0, 256)
                block = System.Text.Encoding.GetEncoding(1252).GetString(b, 0, b.Length)
                ' The numbers vary in length, so a 256-byte read can end in the middle of one. The
                ' block is cut after its last separator and the stream is moved back over the cut
                ' bytes so they begin the next read: if the last "•" is at position 250, 6 bytes
                ' are read again.
                If block.EndsWith("•") = False Then
                    Dim k1 As Integer
                    k1 = InStrRev(block, "•")
                    d1.Position -= (256 - k1)
                    block = block.Substring(0, k1)
                End If
                prg.Value = ((s + 1) * 50 \ (d1.Length \ 256))
                ' The block ends with "•", so Split leaves an empty last element, which the loop
                ' skips by stopping at Length - 2.
                K = Split(block, "•")
                Dim zz As Integer
                For zz = 0 To K.Length - 2
                    ' Each token is converted from text to Integer, and DecLetter adds the 8 back.
                    x &= DecLetter(K(zz))
                Next
                bd = System.Text.Encoding.GetEncoding(1252).GetBytes(x)
                d2.Write(bd, 0, bd.Length)
                Application.DoEvents()
                If CancelE Then
                    d1.Close()
                    d2.Close()
                    System.IO.File.Delete(Add2)
                    btnCancel.Enabled = True
                    Return False

                End If
            Next s

            ' The block loop runs a count fixed from the file length, but moving back means each
            ' pass uses less than 256 bytes. This tail therefore reads everything that remains,
            ' which can be more than one block.
            If d1.Position < d1.Length Then
                Dim tempr() As Byte
                ReDim tempr(d1.Length - d1.Position - 1)
                d1.Read(tempr, 0, d1.Length - d1.Position)
                Dim tr As String
                tr = System.Text.Encoding.GetEncoding(1252).GetString(tempr, 0, tempr.Length)
                Dim y() As String
                y = Split(tr, "•")
                Dim zz As Integer
                For zz = 0 To y.Length - 2
                    str &= DecLetter(y(zz))
                Next
                Dim btr() As Byte
                btr = System.Text.Encoding.GetEncoding(1252).GetBytes(str)
                d2.Write(btr, 0, btr.Length)
                prg.Value = prg.Maximum
            End If
            d1.Close()
            d2.Close()
            SetAttr(Add2)
            If Not Hidemsgs Then
                MessageBox.Show(Lang(66) & System.IO.Path.GetFileNameWithoutExtension(File) & " " & Lang(52) & ".", "Decrypt File", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
            ' The encrypted source is deleted only after the output is written and the message is
            ' dismissed.
            System.IO.File.Delete(Add)
            Return True
        Catch
            If Not d1 Is Nothing Then d1.Close()
            If Not d2 Is Nothing Then
                d2.Close()
                System.IO.File.Delete(Add2)
            End If
            MessageBox.Show(Lang(62), Lang(11), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Function
    ''' <summary>
    ''' EncLetter subtracts 8 from the code point and DecLetter adds it back, so any character
    ''' survives the round trip.
    ''' </summary>
    Public Function EncLetter(ByVal Letter As Char) As Integer
        Return AscW(Letter) - 8
    End Function
    Public Function DecLetter(ByVal Letter As Integer) As Char
        Return ChrW(Letter + 8)
    End Function

    ''' <summary>
    ''' Disables the button so the click counts only once; the loops enable it again when they stop.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CancelE = True
        btnCancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Blocks closing, whether by the user or by code, until Finish has set Finished.
    ''' </summary>
    Private Sub FrmEncrypt_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not Finished Then
            e.Cancel = True
        End If
    End Sub

    Private Sub FrmEncrypt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()
    End Sub
    ''' <summary>
    ''' Stretches the header, labels and progress bar with the window and keeps the cancel button
    ''' and picture at the right edge, using 10- or 20-pixel margins.
    ''' </summary>
    Private Sub FrmEncrypt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        PictureUp.Width = Me.Width
        lblPass.Width = Me.Width - lblPass.Left
        btnCancel.Left = Me.Width - (btnCancel.Width + 20)
        picEn.Left = Me.Width - (picEn.Width + 20)
        prg.Width = Me.Width - prg.Left - 20
        lblFile.Width = Me.Width - lblFile.Left - 10
    End Sub
End Class
