' Part of the stand-ins for the game's programs: the folder a stand-in lies in.

Module OwnFolderOfStandIn
    ' The program starts a stand-in with a backslash path, which Mono maps to the file but keeps in
    ' the assembly's location.
    Function OwnFolder() As String
        Return Path.GetDirectoryName(Path.GetFullPath(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c)))
    End Function
End Module
