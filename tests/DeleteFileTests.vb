''' <summary>The jobs that delete files through My.Computer.FileSystem.DeleteFile with its options.</summary>
Public Class DeleteFileTests

    ''' <summary>
    ''' Writes two .jpg and two .ltx files, so each clearing starts from four files of both kinds.
    ''' </summary>
    Private Shared Sub FillShots(ByVal shots As String)
        For Each n In {"a.jpg", "b.jpg", "a.ltx", "b.ltx"}
            File.WriteAllText(Path.Combine(shots, n), n)
        Next
    End Sub

    <Fact>
    Public Sub Button10EmptiesScreenshotsOrMovesPicturesToDatedFolder()
        Dim f = Main
        Dim data = DataFolder()
        Dim shots = Path.Combine(data, "Screenshots")
        FillShots(shots)
        Run(Sub() f.CheckBox49.Checked = False)
        ' With CheckBox49 off, answering Yes is expected to delete every file in Screenshots.
        Answer(Sub() Click(f.Button10), "Yes")
        Assert.Empty(Directory.GetFiles(shots))
        FillShots(shots)
        Run(Sub() f.CheckBox49.Checked = True)
        Answer(Sub() Click(f.Button10), "Yes")
        Assert.Empty(Directory.GetFiles(shots))
        ' With CheckBox49 on, the folder is still emptied, but the pictures are moved into
        ' screenshotsAll under a folder named by CStr(Today).
        Assert.True(File.Exists(Path.Combine(data, "screenshotsAll", CStr(Today), "b.jpg")))
    End Sub

    <Fact>
    Public Sub Timer2DeletesCrashDumpsPastTheLimit()
        Dim f = Main
        Dim logs = Path.Combine(DataFolder(), "logs")
        Directory.CreateDirectory(logs)
        For i = 1 To 3
            File.WriteAllText(Path.Combine(logs, "crash" & i & ".mdmp"), "dump")
        Next
        Run(Sub()
                f.CheckBox46.Checked = True
                ' The limit is 2 and there are three dumps, yet a single tick is expected to
                ' remove all three.
                f.NumericUpDown17.Value = 2
                Raise(f.Timer2, "OnTick")
                ' CheckBox46 is turned off again in the same Run, before any later tick can act on
                ' it.
                f.CheckBox46.Checked = False
            End Sub)
        Assert.Empty(Directory.GetFiles(logs))
    End Sub

    <Fact>
    Public Sub SwitchingInstancesKeepsOneBackupAndButton44DeletesAnInstance()
        Dim f = Main
        Dim g = GameFolder()
        Dim other = Path.Combine(Path.GetDirectoryName(g.Data), "second")
        Directory.CreateDirectory(other)
        File.WriteAllText(Path.Combine(other, "user.ltx"), "name Second" + vbCrLf)
        ' The second .ltx sets $app_data_root$ to the other folder. This makes it a second
        ' instance, listed in ComboBox5 next to fsgame.ltx.
        File.WriteAllText(Path.Combine(g.Game, "second.ltx"), "$app_data_root$ = true| false|" + other + "\" + vbCrLf)
        OpenGame(g.Game)
        Assert.Equal({"fsgame.ltx", "second.ltx"}, f.ComboBox5.Items.Cast(Of String)())
        Run(Sub() f.ComboBox5.SelectedIndex = 1)
        Assert.Equal(other, f.TextBox22.Text.TrimEnd("\"c))
        Run(Sub() f.ComboBox5.SelectedIndex = 0)
        Run(Sub() f.ComboBox5.SelectedIndex = 1)
        ' Switching away from the second instance and back to it leaves exactly one
        ' stalker_ccs.ini and one Сервак.bat in AdminProfile.
        Assert.Equal({"stalker_ccs.ini", "Сервак.bat"}, Directory.GetFiles(Path.Combine(g.Data, "AdminProfile")).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
        Answer(Sub() Click(f.Button44), "Yes")
        Assert.False(File.Exists(Path.Combine(g.Game, "second.ltx")))
        Assert.False(File.Exists(Path.Combine(other, "user.ltx")))
        Assert.False(Directory.Exists(other))
        ' Answering Yes to Button44 deletes the instance's .ltx file and its whole data folder,
        ' and TextBox22 goes back to the first instance's data folder.
        Assert.Equal(g.Data, f.TextBox22.Text.TrimEnd("\"c))
    End Sub
End Class
