' Stand-in for the OpenNETCF library of the .NET Compact Framework: only the members that the
' program calls, each handing on to the full framework.
Namespace Global.OpenNETCF

    Public Class EnvironmentEx
        ' The device owner name; here the name of the user who runs the program.
        Public Shared ReadOnly Property UserName() As String
            Get
                Return Environment.UserName
            End Get
        End Property
    End Class

    Namespace Win32

        Public Class Registry
            Public Shared ReadOnly CurrentUser As New RegistryKey(Microsoft.Win32.Registry.CurrentUser)
            Public Shared ReadOnly LocalMachine As New RegistryKey(Microsoft.Win32.Registry.LocalMachine)
        End Class

        Public Class RegistryKey
            Private ReadOnly Key As Microsoft.Win32.RegistryKey

            Friend Sub New(ByVal Key As Microsoft.Win32.RegistryKey)
                Me.Key = Key
            End Sub

            Public Function CreateSubKey(ByVal SubKey As String) As RegistryKey
                Return New RegistryKey(Key.CreateSubKey(SubKey))
            End Function

            Public Function GetValue(ByVal Name As String, Optional ByVal DefaultValue As Object = Nothing) As Object
                Return Key.GetValue(Name, DefaultValue)
            End Function

            Public Sub SetValue(ByVal Name As String, ByVal Value As Object)
                Key.SetValue(Name, Value)
            End Sub

            Public Sub Close()
                Key.Close()
            End Sub
        End Class

    End Namespace

    Namespace Diagnostics

        Public Class ProcessStartInfo
            Public FileName As String
            Public Arguments As String
            Public UseShellExecute As Boolean
        End Class

        Public Class Process
            ''' <summary>
            ''' A document (UseShellExecute) goes to this host's opener, xdg-open, as the device's
            ''' shell opens it with its program. Paths reach the other program in this host's
            ''' separators, quoted so that a name with a space arrives whole.
            ''' </summary>
            Public Shared Function Start(ByVal StartInfo As ProcessStartInfo) As Process
                Dim Info As New System.Diagnostics.ProcessStartInfo(StartInfo.FileName, HostPath(StartInfo.Arguments))
                If StartInfo.UseShellExecute Then Info = New System.Diagnostics.ProcessStartInfo("xdg-open", HostPath(StartInfo.FileName))
                Info.UseShellExecute = False
                System.Diagnostics.Process.Start(Info)
                Return New Process
            End Function

            Private Shared Function HostPath(ByVal Value As String) As String
                If Value = "" Then Return ""
                Return """" & Value.Replace("\"c, System.IO.Path.DirectorySeparatorChar) & """"
            End Function
        End Class

    End Namespace

    Namespace IO

        Public Class FileHelper
            Public Shared Sub SetAttributes(ByVal FileName As String, ByVal Attributes As System.IO.FileAttributes)
                System.IO.File.SetAttributes(FileName, Attributes)
            End Sub
        End Class

    End Namespace

End Namespace
