Imports OpenNETCF
Imports System.IO
Imports Microsoft.Win32


Module Codes
    Public ProgramPath As String
    Public mList As New ListBox
    Public memChanges As Boolean
    Public memType As String
    Public memUser As String
    Public memPass As String
    Public memNotes As String
    'Crypte claire
    Public Function Enc(ByVal Str As String) As String
        Dim Res As String
        Dim I As Integer
        Try
            For I = 0 To Str.Length - 1
                Res = Res & Asc(Str.Chars(I)) & " "
            Next
            Enc = Left(Res, Res.Length - 1)
        Catch
            Enc = ""
        End Try
    End Function
    Public Function Dec(ByVal Str As String) As String
        Dim Res As String
        Dim tt() As String
        Dim I As Integer
        Try
            tt = Split(Str, " ")
            For I = 0 To tt.Length - 1
                Res = Res & Chr(tt(I))
            Next
            Dec = Res
        Catch
            Dec = ""
        End Try
    End Function
End Module

Module Pass
    Public Function GetDeviceIDX()
        Try
            Dim s As String = Environment2.UserName

            If s = "" Then
                s = "None"
            End If
            GetDeviceIDX = s
        Catch e As Exception
            GetDeviceIDX = "None"
        End Try
    End Function
    Public Function GetIcon() As String
        Try
            Dim MIccc As String = GetDeviceIDX()
            Dim i As Integer
            For i = 0 To MIccc.Length - 1 Step 2
                GetIcon = GetIcon & Asc(MIccc.Chars(i)) + 1
            Next
            'Truncate greater than 11 bytes:
            If GetIcon.Length > 11 Then GetIcon = Left(GetIcon, 11)
            'Swap to back:
            GetIcon = Right(GetIcon, 2) & GetIcon & Left(GetIcon, 2)
        Catch
            GetIcon = "0504987732"
        End Try
    End Function
    Public Function NewIcon() As Boolean
        Dim keyCurrent As Microsoft.Win32.RegistryKey
        keyCurrent = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Ready Tools\")
        Dim t As String
        Try
            t = keyCurrent.GetValue("Hide")
        Catch
            t = ""
        End Try
        keyCurrent.Close()
        If t <> GetIcon() Then
            Return True
        Else
            Return True
        End If
    End Function
End Module

Module FBrowse
    Public FolderPath As String
    Public Function Browse() As String
        FrmFolder.txtPath.Text = "\"
        FrmFolder.LoadList()
        FrmFolder.ShowDialog()
        Return FolderPath
    End Function


    Public Function UpOne(ByVal Value As String) As String
        UpOne = Value
        If Right(UpOne, 1) = "\" Then UpOne = Left(UpOne, UpOne.Length - 1)
        UpOne = Left(UpOne, InStrRev(UpOne, "\"))
    End Function
    Public Function GetName(ByVal Path As String) As String
        GetName = Path
        If Left(GetName, 1) = "\" Then GetName = Right(GetName, GetName.Length - 1)
        GetName = Right(GetName, GetName.Length - InStrRev(GetName, "\"))
    End Function
End Module
