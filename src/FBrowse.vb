Module FBrowse

    Public FolderPath As String

    Function Browse() As String
        Dim _F As New FrmF
        _F.txtPath.Text = "\" : _F.LoadList() : _F.ShowDialog()
        ' Under Mono a form left to the finalizer can crash the process.
        _F.Dispose()
        Return FolderPath
    End Function

    ''' <summary>
    ''' "\a\b\" gives "\a\". The parent keeps its trailing backslash.
    ''' </summary>
    Public Function UpOne(ByVal Value As String) As String
        Dim S As String = Value
        If Right(S, 1) = "\" Then S = Left(S, S.Length - 1)
        S = Left(S, InStrRev(S, "\"))
        Return S
    End Function

    ''' <summary>
    ''' Returns the last segment, so "\a\b" gives "b", whichever separator the host joined it with.
    ''' </summary>
    Public Function GetName(ByVal Path As String) As String
        Dim S As String = Path.Replace("/", "\")
        If Left(S, 1) = "\" Then S = Right(S, S.Length - 1)
        S = Right(S, S.Length - InStrRev(S, "\"))
        Return S
    End Function

End Module
