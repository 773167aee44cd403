''' <summary>all_server_settings.ltx, radmin.ltx, the processor mask and the saved settings.</summary>
Public Class ServerSettingsTests

    ''' <summary>
    ''' statusworld with True writes the key followed by statusrezult. It replaces the key's line in
    ''' place, and the value "kill_text" removes the line. With False it reads the value into
    ''' statusrezult.
    ''' </summary>
    <Fact>
    Public Sub StatusworldWritesReplacesReadsAndRemovesAKey()
        Dim f = Main
        Dim file = Path.Combine(DataFolder(), "all_server_settings.ltx")
        ' The screenshots folder plays no part.
        Run(Sub() f.TextBox6.Text = Path.Combine(NewFolder(), "gone"))
        ' Each lookup sets Form1.status, then returns what the read left in statusrezult.
        Dim read = Function(key As String) As String
                       Return Run(Function()
                                      Form1.status = True
                                      f.statusworld(key, False)
                                      Return CStr(Form1.statusrezult)
                                  End Function)
                   End Function
        Run(Sub()
                ' The trailing space in the key separates it from the value: "sv_a " plus "7"
                ' gives the line "sv_a 7".
                Form1.statusrezult = "5" : f.statusworld("sv_a ", True)
                Form1.statusrezult = "9" : f.statusworld("sv_b ", True)
                Form1.statusrezult = "7" : f.statusworld("sv_a ", True)
            End Sub)
        ' sv_a is written twice but keeps a single line, still ahead of sv_b.
        Assert.Equal({"sv_a 7", "sv_b 9"}, IO.File.ReadAllLines(file))
        Assert.Equal("9", read("sv_b "))
        Run(Sub()
                Form1.statusrezult = "kill_text" : f.statusworld("sv_a ", True)
            End Sub)
        Assert.Equal({"sv_b 9"}, IO.File.ReadAllLines(file))
        ' A removed key reads back as an empty string.
        Assert.Equal("", read("sv_a "))
    End Sub

    <Fact>
    Public Sub RemoteAdminLoginWritesRadminAndTheLoginLine()
        Dim f = Main
        Dim data = DataFolder()
        ' A login that radmin.ltx can't hold is written as the check makes it, whichever box changes last.
        For Each c In {({"admin", "pass"}, "admin=pass", "admin pass"), ({"ad=min", "s3cret"}, "Radmin=s3cret", "Radmin s3cret")}
            Run(Sub()
                    f.TextBox17.Text = c.Item1(0)
                    f.TextBox18.Text = c.Item1(1)
                End Sub)
            ' Each time, radmin.ltx holds just the section header and one login line.
            Assert.Equal({"[radmins]", c.Item2}, File.ReadAllLines(Path.Combine(data, "radmin.ltx")))
            Assert.Contains("ra login " + c.Item3, File.ReadAllLines(Path.Combine(data, "all_server_settings.ltx")))
        Next
    End Sub

    <Fact>
    Public Sub CoreBoxesMakeTheServersProcessorMask()
        Dim f = Main
        ' The core boxes are checked while a live process stands as the program's server.
        WithServer(Sub(server)
                       Run(Sub()
                               f.TabControl1.SelectedIndex = 2
                               f.NumericUpDown21.Value = 3
                           End Sub)
                       ' A count of 3 checks CheckBox38 and CheckBox39. Clicking CheckBox39
                       ' through OnClick then brings the count to 1.
                       Assert.True(f.CheckBox38.Checked AndAlso f.CheckBox39.Checked)
                       Run(Sub() Raise(f.CheckBox39, "OnClick"))
                       Assert.Equal(1D, f.NumericUpDown21.Value)
                   End Sub)
    End Sub

    ''' <summary>
    ''' TextBox5 is bound to StalkerBin. Save then Reload shows the value survives the stored
    ''' settings, not just memory.
    ''' </summary>
    <Fact>
    Public Sub BoundValueIsSavedAndReadBack()
        Dim f = Main
        Run(Sub()
                f.TextBox5.Text = "/games/server/bin"
                My.MySettings.Default.Save()
                My.MySettings.Default.Reload()
            End Sub)
        Assert.Equal("/games/server/bin", My.MySettings.Default.StalkerBin)
    End Sub
End Class
