''' <summary>The online statistics dump, the day's games log in Form7, and Form8.</summary>
Public Class StatisticsTests

    ''' <summary>
    ''' Every player gets the same numbers, so rows differ only by name. rival_kills 7, deaths 4 and
    ''' ping 45 fill each row.
    ''' </summary>
    Private Shared Function Player(ByVal n As Integer, ByVal name As String, ByVal team As Integer) As String
        Return String.Join(vbCrLf, {"[player_" & n & "]", "artefacts = 2", "skipped = 0", "deaths = 4", "eye_kills = 1", "headshots = 3", "kills_in_row = 2", "rival_kills = 7", "self_kills = 0", "knife_kills = 1", "money = 5000", "online_time = 600", "ping = 45", "ip = 127.0.0.1", "name = " + name, "team = " & team, "hash = abc123", "rank = 2", "team_kills = 0"})
    End Function

    ''' <summary>
    ''' The global section gives 3725 s online and 125 s of round time. It claims three players,
    ''' though callers add two full sections.
    ''' </summary>
    Private Shared Sub WriteDump(ByVal stats As String, ByVal ParamArray players() As String)
        File.WriteAllText(Path.Combine(stats, "online_dump.ltx"), String.Join(vbCrLf, {"[global]", "online_time_sec = 3725", "round_time_sec = 125", "players_total_cnt = 3"}.Concat(players)) + vbCrLf)
    End Sub

    ''' <summary>
    ''' TextBox2 names the server folder under logs\mp_stats, which is "srv" here. The games
    ''' subfolder is made empty for Form7.
    ''' </summary>
    Private Shared Function StatsFolder() As String
        Dim stats = Path.Combine(DataFolder(), "logs", "mp_stats", "srv")
        Directory.CreateDirectory(Path.Combine(stats, "games"))
        Run(Sub() Main.TextBox2.Text = "srv")
        WriteDump(stats, Player(0, "Bob", 1), Player(1, "Ann", 2))
        Return stats
    End Function

    <Fact>
    Public Sub ReadLogsListsPlayersAndTheChosenOnesDetails()
        Dim f = Main
        Dim stats = StatsFolder()
        Run(Sub()
                f.CheckBox48.Checked = True
                Click(f.Button34)
                f.ListBox4.SelectedIndex = 0
            End Sub)
        ' Names are padded to a fixed width before the frags, deaths and ping.
        Assert.Equal({"Bob                7   4   45", "Ann                7   4   45"}, f.ListBox4.Items.Cast(Of String)())
        ' The count comes from the player sections read, 2, not from players_total_cnt, 3.
        Assert.Equal("Игроков на сервере 2", f.GroupBox53.Text)
        ' 3725 s becomes 1:2:5 (one hour, two minutes, five seconds) and 125 s becomes 0:2:5,
        ' followed by 2.
        Assert.Equal("1:2:5    0:2:5    2", f.TextBox19.Text)
        ' Team 1 and rank 2 appear as names, and online_time 600 s shows as 0:10:0.
        Assert.Equal({"Ник 'Bob'", "Команда Свобода", "Ранг 'Профессионал'", "Умер 4", "Убил скрытно 1", "Убил в голову 3", "Комбо убийств 2", "Убил союзников 0", "Количество фрагов 7", "Убил ножом 1", "Принес артефактов 2", "Количество денег 5000", "Играет 0:10:0", "Пинг 45", "Ip-адрес 127.0.0.1", "хэш abc123"}, f.ListBox5.Items.Cast(Of String)())
        ' A dump still being written ends inside a player section; a long name widens its row.
        WriteDump(stats, Player(0, "Bob", 1), Player(1, "Alexander_of_the_Zone", 2), "[player_2]", "artefacts = 1")
        Run(Sub()
                Click(f.Button34)
                f.CheckBox48.Checked = False
            End Sub)
        Assert.Equal({"Bob                7   4   45", "Alexander_of_the_Zone7   4   45"}, f.ListBox4.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Form7ListsThePlayersOfTheDaysLogAndTheChosenOnesStats()
        Dim f = Main
        Dim stats = StatsFolder()
        ' With no log of the day the viewer closes at once.
        Dim viewer As Form7 = Nothing
        ' BeginInvoke with a ten-second wait lets a viewer that never returns fail the test
        ' instead of hanging it.
        Dim closed = Main.BeginInvoke(Sub()
                                          Click(f.Button35)
                                          viewer = My.MyProject.Forms.Form7
                                          Raise(viewer, "OnActivated")
                                      End Sub)
        Assert.True(closed.AsyncWaitHandle.WaitOne(10000))
        ' With the games folder empty, activation closes the viewer.
        Assert.False(viewer.Visible)
        Dim lines = {"[wpn_usage_player_3]", "player_unique_digest = abc", "rank = 1", "money = 300", "deaths = 2", "eye_kills = 0", "headshots_kills = 1", "player_ip = 127.0.0.1", "ping = 50", "rival = 5", "totalshots = 40", "numweapons = 2", "a1 = 0", "a2 = 0", "a3 = 0", "a4 = 0", "name = Bob", "team = 1"}
        ' The section wpn_usage_player_3 is listed as "3:Bob", its number followed by the name.
        File.WriteAllText(Path.Combine(stats, "games", "game_1.ltx"), String.Join(vbCrLf, lines) + vbCrLf)
        ' The viewer reads the log when it is activated, as a user's click on it does; the window
        ' manager may not activate it on its own.
        Run(Sub()
                Click(f.Button35)
                viewer = My.MyProject.Forms.Form7
                Raise(viewer, "OnActivated")
            End Sub)
        Assert.Equal({"3:Bob"}, viewer.ListBox2.Items.Cast(Of String)())
        Dim shown = Run(Function()
                            viewer.ListBox2.SelectedIndex = 0
                            Return viewer.ListBox1.Items.Cast(Of String)().ToList()
                        End Function)
        Run(Sub() viewer.Close())
        Assert.Contains("Ник 'Bob'", shown)
        ' rival 5 shows as the frag count, and rank 1 gives a different rank name than Bob's rank
        ' 2 in the dump.
        Assert.Contains("Количество фрагов 5", shown)
        Assert.Contains("Ранг 'Опытный'", shown)
    End Sub

    <Fact>
    Public Sub Button46OpensForm8AndGetsItBackWhenItCloses()
        Dim f = Main
        Run(Sub()
                f.Button46.Enabled = True
                Click(f.Button46)
            End Sub)
        ' Button46 stays disabled while Form8 is open, and closing Form8 enables it again.
        Assert.False(f.Button46.Enabled)
        Assert.True(Run(Function() My.MyProject.Forms.Form8.Visible))
        Run(Sub() My.MyProject.Forms.Form8.Close())
        Assert.True(f.Button46.Enabled)
    End Sub
End Class
