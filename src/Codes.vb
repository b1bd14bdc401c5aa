' Shared helpers and program-wide state. The module-level fields hold the current list, paths,
' open forms and pending membership values for other code to read and set. The functions format
' byte counts, turn text into space-separated character codes and back, and mark files as hidden
' and system.
Imports System.IO

Module Codes
    Public mList As New ListBox
    Public ProgramPath As String
    Public FrmPass As FrmP
    Public Member As FrmMembership
    Public PropertiesFile As String
    Public PropertiesImageIndex As Integer
    Public PropertiesEncrypted As Boolean
    Public memChanges As Boolean
    Public memType As String
    Public memUser As String
    Public memPass As String
    Public memNotes As String

    ''' <summary>
    ''' Uses integer division by 1024 until the value is below 1024, so 3,000,000 becomes 2929 KB
    ''' and then "2 MB"; any value under 1024, negatives included, is reported in bytes.
    ''' </summary>
    Function GetSize(ByVal Size As Integer) As String
        If Size < 1024 Then
            Return Size & " Byte"
        Else
            Size = Size \ 1024
            If Size < 1024 Then
                Return Size & " KB"
            Else
                Size = Size \ 1024
                If Size < 1024 Then
                    Return Size & " MB"
                Else
                    Size = Size \ 1024
                    If Size < 1024 Then
                        Return Size & " GB"
                    Else
                        Size = Size \ 1024
                        If Size < 1024 Then
                            Return Size & " TB"
                        End If
                    End If
                End If
            End If
        End If
    End Function

    Function Enc(ByVal Str As String) As String
        If Str = "" Then Return ""
        Dim S As String
        For d As Integer = 0 To Str.Length - 1
            ' Asc gives 63 both for a question mark and for a character with no ANSI code, so such
            ' characters get a bullet prefix and their Unicode value.
            If Asc(Str(d)) = 63 Then
                S += "•" & AscW(Str(d)) & " "
            Else
                S += Asc(Str(d)) & " "
            End If
        Next
        ' Drops the trailing space so Dec's split yields no empty entry.
        Return S.Substring(0, S.Length - 1)
    End Function

    Function Dec(ByVal Str As String) As String
        Try
            ' Any code that does not parse makes the whole result empty, not partial.
            If Str = "" Then Return ""
            Dim A() As String = Split(Str, " ")
            For n As Integer = 0 To A.Length - 1
                If A(n).StartsWith("•") Then
                    Dec = Dec & ChrW(CInt(A(n).Substring(1, A(n).Length - 1)))
                Else
                    Dec = Dec & Chr(CInt(A(n)))
                End If
            Next
        Catch
            Return ""
        End Try
    End Function

    Sub SetAttr(ByVal Path As String)
        Dim FI As New FileInfo(Path)
        FI.Attributes = FileAttributes.Hidden Or FileAttributes.System
    End Sub

End Module
