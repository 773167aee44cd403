' Stand-in for two members of this machine's Visual Basic runtime that fail here:
' My.Computer.FileSystem.DeleteFile with UIOption and RecycleOption, which on Mono deletes a
' directory of the file's name instead of the file, and FileExists, which does not find a file by a
' relative path with backslashes (Mono maps backslashes in full paths only). My.Computer.FileSystem
' gives this class, which is the runtime's own Microsoft.VisualBasic.FileIO.FileSystem: its shared
' DeleteFile does the work, FileExists hands it the full path, and every other member the program
' calls comes from there too, SpecialDirectories from the runtime's class.
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New FileSystemStandIn
    End Class

    Friend Class FileSystemStandIn
        Inherits Microsoft.VisualBasic.FileIO.FileSystem

        Public ReadOnly Property SpecialDirectories As New Microsoft.VisualBasic.FileIO.SpecialDirectories

        Public Shared Shadows Function FileExists(ByVal file As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(IO.Path.Combine(CurrentDirectory, If(file, "")))
        End Function
    End Class
End Namespace
