' Builds a code from the device user name and reports whether it matches the "Hide" value stored
' under the current user's registry key.
Imports OpenNETCF.Win32

Module Pass

    Function GetDeviceIDX()
        Try
            Dim ID As String = OpenNETCF.EnvironmentEx.UserName
            If ID = "" Then ID = "None"
            Return ID
        Catch ex As Exception
            Return "None"
        End Try
    End Function

    Function GetIcon() As String
        Try
            Dim Ic As String = CStr(GetDeviceIDX()), I As String
            ' For the user name "None", positions 0 and 2 give 79 and 111, so "79111" is wrapped
            ' into "11" + "79111" + "79" = "117911179".
            For d As Integer = 0 To Ic.Length - 1 Step 2
                I = I & Asc(Ic(d)) + 1
            Next
            If I.Length > 11 Then I = Left(I, 11)
            I = Right(I, 2) & I & Left(I, 2)
            Return I
        Catch : Return "0500000000"
        End Try
    End Function

    Function NewIcon() As Boolean
        Dim RK As RegistryKey
        RK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Ready Tools\")
        Dim I As String
        Try : I = RK.GetValue("Hide") : Catch : I = "" : End Try
        RK.Close()
        If I = GetIcon() Then Return True Else Return False
    End Function

End Module
