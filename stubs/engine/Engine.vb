' Stand-in for the game's engine, which the program starts as the dedicated server
' (bin\dedicated\xrEngine.exe) and as the game client (bin\xrEngine.exe). It writes the command
' line it was started with to command_line.txt beside itself, where a user can read what the
' program launched, and then runs until it is killed. Nothing more.

Module Engine
    Sub Main(ByVal args As String())
        File.WriteAllText(Path.Combine(OwnFolder(), "command_line.txt"), String.Join(" ", args))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
