''' <summary>Starting, watching and stopping the server, the controller and the game client stand-ins.</summary>
Public Class RunTests

    Private Shared Function CommandLine(ByVal folder As String) As String
        Dim file = Path.Combine(folder, "command_line.txt")
        ' The started program writes this file after it starts, so the wait lasts until the file
        ' exists and is not empty. The path is reported if the wait fails.
        Assert.True(WaitFor(Function() IO.File.Exists(file) AndAlso IO.File.ReadAllText(file) <> ""), file)
        Return IO.File.ReadAllText(file)
    End Function

    ' Mono's Process.Start parses the argument string as a shell does, so the backslashes of the
    ' launch line's paths do not reach the started program; the rest from -start on does.
    Private Shared Function Launched(ByVal f As Form1) As String
        ' InStr is 1-based like Mid, so the result starts exactly at "-start".
        Return Mid(f.TextBox1.Text, InStr(f.TextBox1.Text, "-start"))
    End Function

    <Fact>
    Public Sub Button1StartsServerButton42KillsItAndTimer2Unlocks()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        ' Button1 is looked up by name in the form's controls and clicked as found there.
        Run(Sub() Click(f.Controls.Find("Button1", True)(0)))
        Try
            ' The server's recorded command line must end with the launch line from "-start" on.
            Assert.EndsWith(Launched(f), CommandLine(Path.Combine(g.Game, "bin", "dedicated")))
            Assert.False(f.Button4.Enabled)
            Assert.True(f.Timer2.Enabled)
            Run(Sub() Raise(f.Timer2, "OnTick"))
            ' A tick while the server runs is expected to put a figure ending in "Mb" into the
            ' title.
            Assert.EndsWith("Mb", f.Text)
            Run(Sub() Click(f.Button42))
            ' Ticks are raised until Button4 comes back on after Button42 has killed the server,
            ' and then ProcessUser must be 0.
            Assert.True(WaitFor(Function()
                                    Raise(f.Timer2, "OnTick")
                                    Return f.Button4.Enabled
                                End Function))
            Assert.Equal(0, CInt(Form1.ProcessUser))
        Finally
            ' KillUnder runs in Finally, so the started processes are handled even when an
            ' assertion fails.
            KillUnder(g.Game)
        End Try
    End Sub

    <Fact>
    Public Sub Timer2RestartsACrashedServerWhileTheGameRuns()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        Dim dedicated = Path.Combine(g.Game, "bin", "dedicated")
        Try
            Run(Sub() Click(f.Controls.Find("Button1", True)(0)))
            CommandLine(dedicated)
            ' The first launch's file is deleted, so the next CommandLine call can only see the
            ' restarted server.
            File.Delete(Path.Combine(dedicated, "command_line.txt"))
            Run(Sub()
                    Click(f.Button2)
                    f.CheckBox62.Checked = True
                    ' With the game running, CheckBox62 on and "stack trace:" on the clipboard, a
                    ' tick after the server is killed is expected to start the server again with
                    ' the same line.
                    Clipboard.SetText("stack trace:")
                    Dim crashed = Process.GetProcessById(Form1.ProcessUser)
                    crashed.Kill()
                    crashed.WaitForExit()
                    Raise(f.Timer2, "OnTick")
                End Sub)
            Assert.EndsWith(Launched(f), CommandLine(dedicated))
        Finally
            Run(Sub()
                    f.CheckBox62.Checked = False
                    ' CheckBox62 is turned off and BlockOffGame is called, even when the test
                    ' fails.
                    f.BlockOffGame()
                End Sub)
            KillUnder(g.Game)
        End Try
    End Sub

    <Fact>
    Public Sub Button2AndButton21StartTheClient()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        Dim bin = Path.Combine(g.Game, "bin")
        Try
            Run(Sub() Click(f.Button2))
            Assert.NotEqual(0, CInt(Form1.ProcessGame))
            ' Button2 is expected to store the client's id in ProcessGame and start Timer3.
            Assert.True(f.Timer3.Enabled)
            Assert.True(WaitFor(Function() File.Exists(Path.Combine(bin, "command_line.txt"))))
            Run(Sub() Process.GetProcessById(Form1.ProcessGame).Kill())
            ' After the client is killed, Timer3 ticks are raised until ProcessGame goes back to
            ' 0.
            Assert.True(WaitFor(Function()
                                    Raise(f.Timer3, "OnTick")
                                    Return Form1.ProcessGame = 0
                                End Function))
            ' With no second exe nothing is started or watched.
            Run(Sub()
                    f.TextBox8.Text = Path.Combine(bin, "none.exe")
                    Click(f.Button21)
                End Sub)
            ' Button21 with an exe that does not exist is expected to leave Timer3 off.
            Assert.False(f.Timer3.Enabled)
            Run(Sub()
                    File.Delete(Path.Combine(bin, "command_line.txt"))
                    f.TextBox8.Text = Path.Combine(bin, "xrEngine.exe")
                    Click(f.Button21)
                End Sub)
            Assert.EndsWith("-start client(127.0.0.1/port=5447/Name=Player)", CommandLine(bin))
        Finally
            Run(Sub() f.BlockOffGame())
            KillUnder(g.Game)
        End Try
    End Sub

    <Fact>
    Public Sub TestServAndGamePassesOverProcessesThatEnd()
        Dim f = Main
        Dim until = Date.Now.AddSeconds(3)
        ' Another task keeps starting and ending short processes, while TestServAndGame is called
        ' over and over for the same three seconds. The test passes if no call throws while
        ' processes come and go under it.
        Dim churn = Threading.Tasks.Task.Run(Sub()
                                                 Do While Date.Now < until
                                                     Process.Start("true").WaitForExit()
                                                 Loop
                                             End Sub)
        Do While Date.Now < until
            Run(Sub() f.TestServAndGame())
        Loop
        churn.Wait()
    End Sub

    <Fact>
    Public Sub Button9StartsTheControllerWhichStartsTheServer()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        Try
            Run(Sub() Click(f.Button9))
            ' Button9 starts the program in bin that in turn starts the server. The server's
            ' command line must still end with the same launch-line tail.
            Assert.EndsWith(Launched(f), CommandLine(Path.Combine(g.Game, "bin", "dedicated")))
        Finally
            KillUnder(g.Game)
        End Try
    End Sub
End Class
