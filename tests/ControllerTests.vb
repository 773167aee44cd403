
''' <summary>The controller's .ini, its rules colour, ban durations and kick reasons.</summary>
Public Class ControllerTests

    <Fact>
    Public Sub LoadKontrolerIniFillsControlsAndSaveWritesChangesBack()
        Dim f = Main
        Dim g = GameFolder()
        Dim ini = Path.Combine(g.Game, "bin", "stalker_ccs.ini")
        ' A map item may name its map alone.
        File.AppendAllText(ini, "MapItem3=mp_firestation 1.0" + vbCrLf)
        OpenGame(g.Game)
        Assert.Equal(5000D, f.NumericUpDown5.Value)
        Assert.True(f.CheckBox26.Checked AndAlso f.CheckBox27.Checked AndAlso f.CheckBox29.Checked AndAlso Not f.CheckBox28.Checked)
        Assert.Equal(5, f.TrackBar11.Value)
        ' The group title follows TrackBar11, so the value 5 gives "каждые 5 мин.".
        Assert.Equal("Правила каждые 5 мин.", f.GroupBox30.Text)
        Assert.Equal(4, f.TrackBar12.Value)
        Assert.Equal({3, 11}, f.CheckedListBox1.CheckedIndices.Cast(Of Integer)())
        Assert.Equal({"Читы", "Мат"}, f.ListBox3.Items.Cast(Of String)())
        Assert.Equal("Без читов и мата", f.TextBox11.Text)
        Assert.Equal(3, f.ComboBox4.Items.Count)
        Run(Sub()
                f.NumericUpDown5.Value = 7000
                f.CheckBox28.Checked = True
                f.TextBox11.Text = "Новые правила"
                f.CheckBox58.Checked = True
                f.ListBox3.Items.RemoveAt(0)
                ' SaveIniKontroler is called in the same Run as the edits, so it writes the
                ' changed controls.
                f.SaveIniKontroler()
            End Sub)
        Dim lines = File.ReadAllLines(ini)
        ' The rules keep the %c[red] tag they were loaded with, in front of the new text. Ban
        ' durations are saved as minutes, one per ComboBox4 item. Kick reasons are numbered again
        ' from 1 after Читы is removed.
        For Each l In {"ServerRules=%c[red]Новые правила", "InitialMoney=7000", "HighlightClients=1", "DenyObject=3/11", "SetTimeBan=60/120/1440", "MapItem1=pool/mp_pool 1.0", "MapItem2=bath/mp_bath 1.0", "KickReason1=Мат"}
            Assert.Contains(l, lines)
        Next
        Assert.DoesNotContain("KickReason2=Мат", lines)
        ' The count of MapItem lines must equal the count of ComboBox1 items, including the map
        ' that was loaded without a folder.
        Assert.Equal(f.ComboBox1.Items.Count, lines.Count(Function(l) l.StartsWith("MapItem")))
    End Sub

    <Fact>
    Public Sub RulesColourTagIsSplitFromTheText()
        Dim f = Main
        Run(Sub() f.PravileEdit("%c[1,10,20,30]Правила"))
        Assert.Equal("Правила", f.TextBox11.Text)
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), f.TextBox11.ForeColor.ToArgb())
        Run(Sub() f.PravileEdit("%c[red]Правила"))
        Assert.Equal(Color.Red.ToArgb(), f.TextBox11.ForeColor.ToArgb())
        Assert.Equal(253, f.TextBox11.MaxLength)
        ' The tag is split off, so the text is only "Правила", which has 7 characters. 253 − 7 =
        ' 246 characters are left.
        Assert.Equal("Правила сервера: 246 символов осталось", f.GroupBox26.Text)
    End Sub

    <Fact>
    Public Sub BanDurationsAreSplitAddedRemovedAndSaved()
        Dim f = Main
        Dim g = GameFolder()
        OpenGame(g.Game)
        Run(Sub()
                ' The empty fields before the first slash and after the last one are dropped. That
                ' leaves 10 and 1440 minutes, shown as 10 minutes and as 1 day.
                Form1.SetTimeBan = "/10/1440/"
                f.SetTimeBanLoad()
            End Sub)
        Assert.Equal({"0лет. 0мес. 0дн. 0час. 10мин.", "0лет. 0мес. 1дн. 0час. 0мин."}, f.ComboBox4.Items.Cast(Of String)())
        Run(Sub()
                ' No item is selected while the new numbers are set, so Button32 adds a new 2-hour
                ' item instead of editing one. Button33 then removes the 10-minute item at index
                ' 0. Setting the minutes to 1 with the 1-day item selected edits that item.
                f.ComboBox4.SelectedIndex = -1
                f.NumericUpDown18.Value = 0
                f.NumericUpDown15.Value = 2
                Click(f.Button32)
                f.ComboBox4.SelectedIndex = 0
                Click(f.Button33)
                f.ComboBox4.SelectedIndex = 0
                f.NumericUpDown18.Value = 1
                f.SaveIniKontroler()
            End Sub)
        Assert.Equal({"0лет. 0мес. 1дн. 0час. 1мин.", "0лет. 0мес. 0дн. 2час. 0мин."}, f.ComboBox4.Items.Cast(Of String)())
        ' The two items are saved in minutes: 1440 + 1 = 1441 and 2 × 60 = 120.
        Assert.Contains("SetTimeBan=1441/120", File.ReadAllLines(Path.Combine(g.Game, "bin", "stalker_ccs.ini")))
    End Sub

    <Fact>
    Public Sub KickReasonsAreAddedEditedAndRemoved()
        Dim f = Main
        Run(Sub() f.ListBox3.Items.Clear())
        ' Button8 adds the reason entered in its prompt. Button30 replaces the selected reason,
        ' and Button31 removes it. The list goes from Читы, Флуд to Читы, Спам and then to Спам.
        Answer(Sub() Click(f.Button8), "Читы|OK")
        Answer(Sub() Click(f.Button8), "Флуд|OK")
        Run(Sub() f.ListBox3.SelectedIndex = 1)
        Answer(Sub() Click(f.Button30), "Спам|OK")
        Run(Sub()
                f.ListBox3.SelectedIndex = 0
                Click(f.Button31)
            End Sub)
        Assert.Equal({"Спам"}, f.ListBox3.Items.Cast(Of String)())
        ' After a removal nothing is selected, so the edit and remove buttons turn off. Selecting
        ' an item turns them on again.
        Assert.False(f.Button30.Enabled OrElse f.Button31.Enabled)
        Run(Sub() f.ListBox3.SelectedIndex = 0)
        Assert.True(f.Button30.Enabled AndAlso f.Button31.Enabled)
    End Sub
End Class
