''' <summary>Maps, the server's launch line and Сервак.bat, ports.</summary>
Public Class LaunchLineTests

    <Fact>
    Public Sub MapsAreListedAndChoosingOneRewritesTheFirstRotationLine()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        Assert.Equal({"mp_bath", "mp_firestation", "mp_lost_village", "mp_pool"}, f.ComboBox1.Items.Cast(Of String)().OrderBy(Function(m) m))
        Dim rot = Path.Combine(g.Data, "maprot_list.ltx")
        File.WriteAllText(rot, "sv_addmap mp_bath/ver=1.0" + vbCrLf + "sv_addmap mp_firestation/ver=1.0" + vbCrLf)
        Run(Sub() f.ComboBox1.SelectedItem = "mp_pool")
        ' Choosing mp_pool rewrites only the first rotation line, using the map's own version 1.2.
        ' The second line is kept.
        Assert.Equal({"sv_addmap mp_pool/ver=1.2", "sv_addmap mp_firestation/ver=1.0"}, File.ReadAllLines(rot))
    End Sub

    <Fact>
    Public Sub ChosenOptionsMakeTheLineWhichSaveBatKeepsAndLoadNastroikiReads()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        Run(Sub()
                f.RadioButton2.Checked = True
                f.ComboBox1.SelectedItem = "mp_pool"
                f.TrackBar1.Value = 8
                ' TrackBar1 is expected to give maxplayers=8, TextBox3 psw, and TextBox2 hname in
                ' the line asserted below.
                Raise(f.TrackBar1, "OnScroll")
                f.TextBox3.Text = "secret"
                f.TextBox2.Text = "MyServer"
            End Sub)
        Dim line = f.TextBox1.Text
        Assert.Equal("dedicated\xrEngine.exe -i -nosound -silent_error_mode -fsltx ..\fsgame.ltx -ltx ..\user.ltx -$sv_status -start server(mp_pool/dm/ver=1.2/battleye=1/estime=12:00/etimef=0.0/public=1/hname=MyServer/timelimit=0/vote=1/maxplayers=8/warmup=0/fraglimit=0/psw=secret/spectrmds=15/frcrspwn=0/portgs=5446/portsv=5445) client(localhost/portcl=5447/Name=Admin)", line)
        ' SaveBat writes the line into Сервак.bat in the bin folder.
        Run(Sub() f.SaveBat())
        Dim bat = Path.Combine(g.Game, "bin", "Сервак.bat")
        Assert.Contains(line, File.ReadAllLines(bat))
        ' An hour written with a leading zero is read as well.
        File.WriteAllText(bat, File.ReadAllText(bat).Replace("estime=12:00", "estime=09:05"))
        Run(Sub()
                f.RadioButton1.Checked = True
                f.TextBox2.Text = "a/b"
                f.CheckBox15.Checked = False
            End Sub)
        ' A name containing a slash, the separator of the line's fields, is expected to appear as
        ' hname=1.
        Assert.Contains("/hname=1/", f.TextBox1.Text)
        Run(Sub() f.LoadNastroiki())
        Assert.True(f.RadioButton2.Checked)
        Assert.Equal("mp_pool", f.ComboBox1.SelectedItem)
        Assert.Equal(8, f.TrackBar1.Value)
        Assert.Equal("secret", f.TextBox3.Text)
        Assert.Equal("MyServer", f.TextBox2.Text)
        Assert.True(f.CheckBox15.Checked)
        ' LoadNastroiki puts every control back from the .bat file. The hour 09 comes back without
        ' its leading zero, so the rebuilt line holds estime=9:05.
        Assert.Equal(line.Replace("estime=12:00", "estime=9:05"), f.TextBox1.Text)
        ' Voting turned off stays off in the lines made after.
        Run(Sub()
                f.CheckBox12.Checked = False
                f.TextBox2.Text = "Other"
            End Sub)
        Assert.Contains("/vote=0/", f.TextBox1.Text)
        ' Voting is turned back on after the check.
        Run(Sub() f.CheckBox12.Checked = True)
    End Sub

    <Fact>
    Public Sub PortsStepPastEachOtherAndGamePortZeroTurnsThemOff()
        Dim f = Main
        Run(Sub()
                ' Both port fields are enabled first, since a game port of -1 leaves
                ' NumericUpDown23 disabled.
                f.NumericUpDown23.Enabled = True
                f.NumericUpDown27.Enabled = True
                f.NumericUpDown27.Value = 5447
                f.NumericUpDown24.Value = 5446
                f.NumericUpDown23.Value = 5445
                f.NumericUpDown24.DownButton()
            End Sub)
        ' The server port holds 5445, so stepping the game port down from 5446 skips to 5444.
        Assert.Equal(5444D, f.NumericUpDown24.Value)
        Run(Sub()
                f.NumericUpDown24.Value = 5446
                f.NumericUpDown23.UpButton()
            End Sub)
        ' Stepping up from 5445 finds 5446 and 5447 taken by the other two ports, so the server
        ' port lands on 5448.
        Assert.Equal(5448D, f.NumericUpDown23.Value)
        Run(Sub()
                f.NumericUpDown24.Value = 1
                f.NumericUpDown24.DownButton()
            End Sub)
        Assert.Equal(-1D, f.NumericUpDown24.Value)
        Assert.False(f.NumericUpDown23.Enabled)
        ' Stepping down from 1 skips 0 and gives -1. This disables the server port and drops
        ' portsv and portcl from the line.
        Assert.Contains("portgs=-1) client(localhost/Name=", f.TextBox1.Text)
    End Sub
End Class
