''' <summary>
''' Resets actives to 0 and clears the folder boxes, so OnActivated takes the first-start path. That
''' path opens tab 4, lists commands in ListBox2, sets actives to 1 and leaves TextBox22 empty.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartWithoutGameFolderOpensPathsTabAndListsCommands()
        Dim f = Main
        Run(Sub()
                Form1.actives = 0
                f.TextBox5.Text = "" : f.TextBox9.Text = "" : f.TextBox22.Text = ""
                ' A screenshots folder of another name gives no app-data folder.
                f.TextBox6.Text = NewFolder()
                f.TabControl1.SelectedIndex = 0
                Raise(f, "OnActivated")
            End Sub)
        Assert.Equal(4, f.TabControl1.SelectedIndex)
        Assert.Contains("Рестарт", f.ListBox2.Items.Cast(Of String)())
        Assert.Equal(1, Form1.actives)
        Assert.Equal("", f.TextBox22.Text)
    End Sub
End Class
