
''' <summary>Handlers that had no Handles clause, raised as a user raises them.</summary>
Public Class JoinedHandlerTests

    <Fact>
    Public Sub Button24OpensForm3()
        Dim f = Main
        Run(Sub() Click(f.Button24))
        Assert.True(Run(Function() My.MyProject.Forms.Form3.Visible))
        ' Form3 is closed again, so its default instance is not left open.
        Run(Sub() My.MyProject.Forms.Form3.Close())
    End Sub

    <Fact>
    Public Sub CommandButtonsPasteTheirCommands()
        Dim f = Main
        WhileServerRuns(Sub()
                            For Each b In {f.Button13, f.Button14, f.Button15, f.Button16, f.Button17, f.Button18, f.Button19, f.Button20}
                                ' The command is picked by the number after "Button": Button13
                                ' gives index 0, sv_votestop, and Button20 gives index 7,
                                ' g_swapteams.
                                Dim command = {"sv_votestop", "g_restart", "g_restart_fast", "sv_listplayers", "sv_listmaps", "sv_prevmap", "sv_nextmap", "g_swapteams"}(CInt(Mid(b.Name, 7)) - 13)
                                ' Each click waits for Timer5 to be off. It then waits for the
                                ' clipboard to hold that button's command, and the command is
                                ' reported if the wait fails.
                                Assert.True(WaitFor(Function() Not f.Timer5.Enabled))
                                Run(Sub() Click(b))
                                Assert.True(WaitFor(Function() Clipboard.GetText() = command), command)
                            Next
                        End Sub)
    End Sub

    <Fact>
    Public Sub ChosenConsoleCommandShowsItsDescription()
        Dim f = Main
        Run(Sub() f.ListBox2.SelectedItem = "Быстрый рестарт")
        ' An item with no separate description shows its own text in TextBox4, and the command
        ' takes no value.
        Assert.Equal("Быстрый рестарт", f.TextBox4.Text)
        Assert.Equal("g_restart_fast", f.TextBox15.Text)
    End Sub

    <Fact>
    Public Sub ColourButtonsMakeChatAndRulesCodes()
        Dim f = Main
        Run(Sub() f.ColorDialog1.Color = Color.FromArgb(10, 20, 30))
        Answer(Sub() Click(f.Button22), "OK")
        Assert.Equal("%c[1,10,20,30]", f.TextBox16.Text)
        Run(Sub() f.ColorDialog1.Color = Color.FromArgb(255, 0, 0))
        Answer(Sub() Click(f.Button23), "OK")
        ' Button23 applies the colour to the rules. Pure red compares equal to Color.Red by ARGB,
        ' and the tag length again leaves a MaxLength of 253.
        Assert.Equal(253, f.TextBox11.MaxLength)
        Assert.Equal(Color.Red.ToArgb(), f.TextBox11.ForeColor.ToArgb())
    End Sub

    <Fact>
    Public Sub Timer2UnlocksTheControlsOnceTheServerIsGone()
        Dim f = Main
        ' The process has already ended before its id is stored, so the first tick must find no
        ' server.
        Dim gone = Process.Start("true")
        gone.WaitForExit()
        Run(Sub()
                f.TextBox22.Text = NewFolder()
                Form1.ProcessUser = gone.Id
                f.Button4.Enabled = False
                f.Timer2.Enabled = True
                Raise(f.Timer2, "OnTick")
            End Sub)
        ' One tick is expected to clear ProcessUser, turn Button4 back on and stop Timer2.
        Assert.Equal(0, CInt(Form1.ProcessUser))
        Assert.True(f.Button4.Enabled)
        Assert.False(f.Timer2.Enabled)
    End Sub

    <Fact>
    Public Sub PriorityBarSetsTheServersPriority()
        Dim f = Main
        WithServer(Sub(server)
                       Run(Sub()
                               f.TrackBar13.Value = 3
                               Raise(f.TrackBar13, "OnScroll")
                           End Sub)
                       ' The value 3 of TrackBar13 is expected to give both the title "Приоритет
                       ' выше нормы" and the AboveNormal class of the running server.
                       Assert.Equal("Приоритет выше нормы", f.GroupBox37.Text)
                       server.Refresh()
                       Assert.Equal(ProcessPriorityClass.AboveNormal, server.PriorityClass)
                   End Sub)
    End Sub

    <Fact>
    Public Sub VoteMoneyRemovalAndHailControlsWriteServerSettings()
        Dim f = Main
        Dim data = DataFolder()
        Run(Sub()
                ' The checkbox is toggled and then set to True, so it changes at least once
                ' whatever its state was before.
                f.CheckBox35.Checked = Not f.CheckBox35.Checked
                f.CheckBox35.Checked = True
                f.TrackBar14.Value = 75
                ' OnScroll is raised by hand, because setting Value does not raise it. The value
                ' 75 is expected as sv_vote_quota .75, that is 75 / 100 written without a leading
                ' zero.
                Raise(f.TrackBar14, "OnScroll")
                f.NumericUpDown7.Value = 2
                f.NumericUpDown8.Value = 500
                f.NumericUpDown9.Value = 700
                f.DomainUpDown1.SelectedIndex = 1
                f.DomainUpDown2.SelectedIndex = 2
                f.TrackBar15.Value = 9
                Raise(f.TrackBar15, "OnScroll")
            End Sub)
        Run(Sub()
                ' Unchecking CheckBox35 is expected to write sv_vote_participants 0.
                f.CheckBox35.Checked = False
                f.RadioButton3.Checked = True
                f.RadioButton1.Checked = True
            End Sub)
        Dim lines = File.ReadAllLines(Path.Combine(data, "all_server_settings.ltx"))
        ' Each line is looked for anywhere in all_server_settings.ltx under the data folder.
        For Each l In {"sv_vote_participants 0", "sv_vote_quota .75", "sv_vote_time 2", "sv_startteammoney 1 500", "sv_startteammoney 2 700", "sv_remove_corpse -1", "sv_remove_weapon 1", "sv_hail_to_winner_time 9"}
            Assert.Contains(l, lines)
        Next
    End Sub
End Class
