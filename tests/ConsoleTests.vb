''' <summary>Console commands queued for the running server, and the command reference.</summary>
Public Class ConsoleTests

    ''' <summary>
    ''' VervUpr is called three times in a row, and the clipboard is expected to show "sv_a 1" and
    ''' then "sv_b 3": the repeated sv_b call must replace its queued value 2 instead of queuing a
    ''' third command, and the commands must come out one at a time in the order they were first
    ''' queued.
    ''' </summary>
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

    ''' <summary>
    ''' Choosing an item in ListBox2 makes TextBox15 hold the command and its value: range options
    ''' take the value from NumericUpDown6, on/off options turn "Нет" into "off", list commands take
    ''' the ComboBox2 item, and text commands take TextBox14.
    ''' </summary>
    <Fact>
    Public Sub RangeListAndTextCommandsBuildCommandAndValue()
        Dim f = Main
        DataFolder()
        Run(Sub()
                f.ListBox2.SelectedItem = "Опция 'Коэф. изменения погоды'"
                f.NumericUpDown6.Value = 5
            End Sub)
        Assert.Equal("mm_net_weather_rateofchange 5", f.TextBox15.Text)
        Assert.Contains("Фильтр 'Пустой'", f.ListBox2.Items.Cast(Of String)())
        Run(Sub()
                f.ListBox2.SelectedItem = "Опция 'Выделенный сервер'"
                f.ComboBox2.SelectedItem = "Нет"
            End Sub)
        Assert.Equal("mm_mm_net_srv_dedicated off", f.TextBox15.Text)
        ' The first item of a list is a value like the others.
        Run(Sub() f.ListBox2.SelectedItem = "Устанавливает режим уборки тел мертвых игроков")
        ' With no list item chosen, TextBox15 is expected to show the list's first value, -1.
        Assert.Equal("sv_remove_corpse -1", f.TextBox15.Text)
        Run(Sub()
                f.ListBox2.SelectedItem = "Устанавливает погоду"
                f.ComboBox2.SelectedItem = "rain"
            End Sub)
        Assert.Equal("sv_setweather rain", f.TextBox15.Text)
        Run(Sub()
                f.ListBox2.SelectedItem = "Отправляет сообщение в игровой чат"
                f.TextBox14.Text = "привет"
            End Sub)
        Assert.Equal("chat привет", f.TextBox15.Text)
        ' Each of these commands is listed under its own name.
        For Each c In {("Включить\выключить динамические источники света", "r1_dlights"), ("Включает сохранение загруженных скриншотов", "sv_savescreenshots"), ("Включает сохренение загруженных конфиг-дампов", "sv_saveconfigs"), ("Устанавливает фокус для эффекта Depth Of Field", "r2_dof_focus"), ("r2_sun_depth_near_scale", "r2_sun_depth_near_scale"), ("Выводит список всех действий, на которые можно назначить клавиши", "bind_list")}
            ' Only the first word of TextBox15 is compared, so the value that each command starts
            ' with has no effect on the result.
            Run(Sub() f.ListBox2.SelectedItem = c.Item1)
            Assert.Equal(c.Item2, Split(f.TextBox15.Text, " ")(0))
        Next
    End Sub

    <Fact>
    Public Sub Button37LeavesTheProgramRunning()
        Dim f = Main
        ' Nothing is asserted after the click: the test passes as long as clicking Button37 while
        ' a server runs does not end the test process.
        WithServer(Sub(server) Run(Sub() Click(f.Button37)))
    End Sub
End Class
