''' <summary>Console commands queued for the running server, and the command reference.</summary>
Public Class ConsoleTests

    <Fact>
    Public Sub VervUprQueuesCommandsAndARepeatOnlyReplacesItsValue()
        Dim f = Main
        WhileServerRuns(Sub()
                            Run(Sub()
                                    f.VervUpr("sv_a", "1")
                                    f.VervUpr("sv_b", "2")
                                    f.VervUpr("sv_b", "3")
                                End Sub)
                            Assert.True(WaitFor(Function() Clipboard.GetText() = "sv_a 1"))
                            Assert.True(WaitFor(Function() Clipboard.GetText() = "sv_b 3"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub RangeListAndTextCommandsBuildCommandAndValue()
        Dim f = Main
        Run(Sub()
                f.ListBox2.SelectedItem = "Опция 'Макс. игроков'"
                f.NumericUpDown6.Value = 10
            End Sub)
        Assert.Equal("mm_net_srv_maxplayers 10", f.TextBox15.Text)
        Run(Sub()
                f.ListBox2.SelectedItem = "Опция 'Выделенный сервер'"
                f.ComboBox2.SelectedItem = "Нет"
            End Sub)
        Assert.Equal("mm_mm_net_srv_dedicated off", f.TextBox15.Text)
        Run(Sub()
                f.ListBox2.SelectedItem = "Отправляет сообщение в игровой чат"
                f.TextBox14.Text = "привет"
            End Sub)
        Assert.Equal("chat привет", f.TextBox15.Text)
    End Sub
End Class
