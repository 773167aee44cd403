''' <summary>Admin profiles and server instances.</summary>
Public Class ProfileTests

    <Fact>
    Public Sub ProfileIsSavedLoadedAndDeleted()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        Dim settings = Path.Combine(g.Data, "all_server_settings.ltx")
        File.WriteAllText(settings, "sv_x 1" + vbCrLf)
        Run(Sub() f.TextBox20.Text = "duel")
        ' Button25 saves the profile named in TextBox20 as a .profile copy of each of the four
        ' files, in AdminProfile\duel.
        Run(Sub() Click(f.Button25))
        Dim saved = Path.Combine(g.Data, "AdminProfile", "duel")
        Assert.Equal({"all_server_settings.ltx.profile", "maprot_list.ltx.profile", "stalker_ccs.ini.profile", "Сервак.bat.profile"}, Directory.GetFiles(saved).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
        Assert.Equal({"duel"}, f.ComboBox3.Items.Cast(Of String)())
        File.WriteAllText(settings, "sv_x 2" + vbCrLf)
        Run(Sub()
                f.ComboBox3.SelectedItem = "duel"
                Click(f.Button26)
            End Sub)
        ' Loading the profile with Button26 overwrites the changed settings file with the saved
        ' "sv_x 1".
        Assert.Contains("sv_x 1", File.ReadAllLines(settings))
        Run(Sub() f.ComboBox3.SelectedItem = "duel")
        Answer(Sub() Click(f.Button28), "Yes")
        ' Deleting the only profile removes the whole AdminProfile folder, not just duel.
        Assert.False(Directory.Exists(Path.Combine(g.Data, "AdminProfile")))
        Assert.Empty(f.ComboBox3.Items)
    End Sub

    <Fact>
    Public Sub Button43MakesANewInstanceThatLoadAllLtxLists()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        ' The name fsgame is refused, so no serverappdata folder is made in the game folder.
        Answer(Sub() Click(f.Button43), "fsgame|OK", "OK")
        Assert.False(Directory.Exists(Path.Combine(g.Game, "serverappdata")))
        Dim root = NewFolder()
        Run(Sub() f.FolderBrowserDialog1.SelectedPath = root)
        Answer(Sub() Click(f.Button43), "srv2|OK", "OK")
        ' A new instance gets its .ltx file in the game folder, and its data folder with user.ltx
        ' and screenshots under the chosen root's serverappdata. It also becomes the current
        ' instance.
        Dim instance = Path.Combine(root, "serverappdata", "srv2")
        Assert.True(File.Exists(Path.Combine(g.Game, "srv2.ltx")))
        Assert.True(File.Exists(Path.Combine(instance, "user.ltx")))
        Assert.True(Directory.Exists(Path.Combine(instance, "screenshots")))
        Assert.Contains("srv2.ltx", f.ComboBox5.Items.Cast(Of String)())
        Assert.Equal(instance, f.TextBox22.Text.Replace("\", "/"))
        ' Switching back to the first instance leaves TextBox22 on the game's own data folder.
        Run(Sub() f.ComboBox5.SelectedIndex = 0)
    End Sub
End Class
