Public Class MapRotationTests

    <Fact>
    Public Sub Form5EditsRotationAndLoadmapsReadsItBack()
        Dim f = Main
        Dim game = NewFolder(), data = NewFolder()
        Dim mp = Path.Combine(game, "mp")
        Directory.CreateDirectory(mp)
        WriteMap(mp, "mp_pool", "1.2")
        WriteMap(mp, "mp_bath", "1.0")
        Directory.CreateDirectory(Path.Combine(data, "Screenshots"))
        Dim rot = Path.Combine(data, "maprot_list.ltx")
        Run(Sub()
                f.TextBox22.Text = ""
                f.TextBox9.Text = mp
                f.MpRefresh()
                f.MpRefresh()
                f.ComboBox1.SelectedItem = "mp_bath"
            End Sub)
        File.WriteAllText(rot, "sv_addmap mp_bath/ver=1.0" + vbCrLf)
        Dim r As Form5 = Nothing
        Run(Sub()
                r = My.MyProject.Forms.Form5
                f.TextBox22.Text = data
                f.TextBox6.Text = Path.Combine(data, "Screenshots")
                Click(f.Button29)
                r.ListBox1.SelectedItem = "mp_pool"
                Click(r.Button1)
                r.ListBox2.SelectedIndex = 0
                Click(r.Button2)
            End Sub)
        Assert.Equal({"mp_bath", "mp_pool"}, r.ListBox1.Items.Cast(Of String)().OrderBy(Function(m) m))
        Assert.Equal("sv_addmap mp_pool/ver=1.2" + vbCrLf, File.ReadAllText(rot))
        Run(Sub()
                r.Close()
                Click(f.Button29)
            End Sub)
        Assert.Equal({"mp_pool"}, r.ListBox2.Items.Cast(Of String)())
        Run(Sub() r.Close())
    End Sub
End Class
