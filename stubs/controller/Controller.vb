' Stand-in for the server controller that the program finds in the game's bin folder and starts
' with " /wait " and the server's launch line. It starts that server command from its own folder,
' as the controller does, and waits for the server to end. Its settings file stalker_ccs.ini lies
' beside it.

Module Controller
    Sub Main(ByVal args As String())
        Dim skip = If(args.Length > 0 AndAlso args(0).ToLower() = "/wait", 1, 0)
        Directory.SetCurrentDirectory(OwnFolder())
        Dim server = Process.Start(args(skip), String.Join(" ", args, skip + 1, args.Length - skip - 1))
        server.WaitForExit()
    End Sub
End Module
