''' <summary>
''' Button38 ends the program with End, so it is clicked in the program started as its users start
''' it, in a process of its own with settings of its own, through xdotool.
''' </summary>
Public Class ResetTests

    Private Shared Function Sh(ByVal command As String, Optional ByVal env As String = "") As Process
        Dim p As New ProcessStartInfo("sh", "-c '" + command + "'") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        If env <> "" Then p.EnvironmentVariables("XDG_DATA_HOME") = env
        Return Process.Start(p)
    End Function

    Private Shared Function Windows() As String()
        Dim search = Sh("xdotool search --onlyvisible --name ""^STALKER ADMIN""")
        Return search.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' The program's window is the one that was not there before it started; the test's own main
    ' window bears the same title.
    Private Shared Function StartProgram(ByVal xdg As String) As (Program As Process, Window As String)
        Dim before = Windows()
        Dim program = Sh("exec mono " + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication6.exe"), xdg)
        Dim window As String = Nothing
        Dim until = Date.Now.AddSeconds(30)
        Do While window Is Nothing AndAlso Date.Now < until
            Threading.Thread.Sleep(500)
            window = Windows().Except(before).FirstOrDefault()
        Loop
        Assert.NotNull(window)
        Threading.Thread.Sleep(3000)
        Return (program, window)
    End Function

    <Fact>
    Public Sub Button38RemovesTheSettingsFiles()
        Dim g = GameFolder()
        Dim files = {Path.Combine(g.Data, "all_server_settings.ltx"), Path.Combine(g.Data, "maprot_list.ltx"), Path.Combine(g.Data, "radmin.ltx"), Path.Combine(g.Game, "bin", "Сервак.bat")}
        For Each f In files
            File.WriteAllText(f, "x")
        Next
        Dim xdg = NewFolder()
        ' A first start and close shows where the program keeps its settings.
        Dim first = StartProgram(xdg)
        Try
            Sh("xdotool windowactivate --sync " + first.Window + " key alt+F4").WaitForExit()
            Assert.True(first.Program.WaitForExit(20000))
        Finally
            If Not first.Program.HasExited Then first.Program.Kill()
        End Try
        Dim config = Directory.GetFiles(xdg, "user.config", SearchOption.AllDirectories).Single()
        File.WriteAllText(config, "<?xml version=""1.0"" encoding=""utf-8""?><configuration><configSections><sectionGroup name=""userSettings"" type=""System.Configuration.UserSettingsGroup, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089""><section name=""WindowsApplication6.My.MySettings"" type=""System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"" requirePermission=""false"" /></sectionGroup></configSections><userSettings><WindowsApplication6.My.MySettings>" +
            "<setting name=""StalkerBin"" serializeAs=""String""><value>" + g.Game + "\bin</value></setting>" +
            "<setting name=""SkreenShot"" serializeAs=""String""><value>" + g.Data + "\Screenshots</value></setting>" +
            "<setting name=""Polojenie"" serializeAs=""String""><value>0, 0</value></setting>" +
            "</WindowsApplication6.My.MySettings></userSettings></configuration>")
        Dim second = StartProgram(xdg)
        Try
            ' The paths tab, then Button38, then Yes in its question.
            Sh("xdotool mousemove --window " + second.Window + " 364 15 click 1 sleep 1 mousemove --window " + second.Window + " 662 187 click 1 sleep 2 key Return").WaitForExit()
            Assert.True(second.Program.WaitForExit(20000))
        Finally
            If Not second.Program.HasExited Then second.Program.Kill()
        End Try
        For Each f In files
            Assert.False(File.Exists(f), f)
        Next
    End Sub
End Class
