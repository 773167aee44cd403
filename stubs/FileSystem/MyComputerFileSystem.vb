' Stand-in for one member of this machine's Visual Basic runtime: My.Computer.FileSystem.DeleteFile
' with UIOption and RecycleOption, which on Mono deletes a directory of the file's name instead of
' the file. My.Computer.FileSystem gives this class, which is the runtime's own
' Microsoft.VisualBasic.FileIO.FileSystem, whose shared DeleteFile does the work; every other
' member the program calls comes from there too, and SpecialDirectories from the runtime's class.
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New FileSystemStandIn
    End Class

    Friend Class FileSystemStandIn
        Inherits Microsoft.VisualBasic.FileIO.FileSystem

        Public ReadOnly Property SpecialDirectories As New Microsoft.VisualBasic.FileIO.SpecialDirectories
    End Class
End Namespace
