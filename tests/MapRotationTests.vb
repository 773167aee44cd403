''' <summary>
''' Checks that Form5's two lists stay in step with the maps found in a folder and with
''' maprot_list.ltx. Adding mp_pool and removing mp_bath leaves the single line for mp_pool at
''' version 1.2, and reopening through Button29 reads that line back into ListBox2.
''' </summary>
Public Class MapRotationTests

    <Fact>
    Public Sub Form5EditsRotationAndLoadmapsReadsItBack()
        Dim f = Main
        Dim mp = Path.Combine(NewFolder(), "mp")
        Directory.CreateDirectory(mp)
        WriteMap(mp, "mp_pool", "1.2")
        WriteMap(mp, "mp_bath", "1.0")
        Run(Sub()
                f.TextBox22.Text = ""
                f.TextBox9.Text = mp
                f.MpRefresh()
                ' MpRefresh runs twice, yet ListBox1 of Form5 must still list each of the two maps
                ' once.
                f.MpRefresh()
                f.ComboBox1.SelectedItem = "mp_bath"
            End Sub)
        Dim rot = Path.Combine(DataFolder(), "maprot_list.ltx")
        File.WriteAllText(rot, "sv_addmap mp_bath/ver=1.0" + vbCrLf)
        Dim r As Form5 = Nothing
        Run(Sub()
                r = My.MyProject.Forms.Form5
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
