Public Class GameFolderTests

    <Fact>
    Public Sub Button4FindsMapsAppDataAndScreenshots()
        Dim f = Main
        ' Only a folder named bin is taken for the game's bin folder.
        Dim g = GameFolder("cabin")
        OpenGame(g.Game)
        Assert.Equal(Path.Combine(g.Game, "bin"), f.TextBox5.Text.Replace("\", "/"))
        Assert.Equal(g.Data, f.TextBox22.Text)
        Assert.True(Directory.Exists(Path.Combine(g.Data, "Screenshots")))
        Assert.Contains("mp_pool", f.ComboBox1.Items.Cast(Of String)())
        Assert.EndsWith(" & S.T.A.L.K.E.R.: Clear Sky", f.Text)
    End Sub
End Class
