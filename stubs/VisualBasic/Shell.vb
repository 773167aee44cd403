' Stand-in for Shell of this machine's Visual Basic runtime, which does not find a program by a
' relative path with backslashes (Mono maps backslashes in full paths only). It hands the runtime's
' Shell the command with the program's full path.
Module ShellStandIn
    Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Return Interaction.Shell(IO.Path.Combine(IO.Directory.GetCurrentDirectory(), PathName), Style, Wait, Timeout)
    End Function
End Module
