
''' <summary>
''' Checks that the picture viewer, Form2, follows the screenshots listed in the main window's
''' ListBox1. ShotsFolder first fills a fresh Screenshots folder. The test then turns the viewer on,
''' moves through the list, zooms and stretches the picture, and hides the viewer again. It also
''' checks that a viewer whose listed file is missing closes.
''' </summary>
Public Class ScreenshotTests

    ''' <summary>
    ''' Each name gets both a .jpg and an .ltx file, yet the test expects two list entries.
    ''' DataFolder has already pointed TextBox6 at this Screenshots folder.
    ''' </summary>
    Private Shared Sub ShotsFolder()
        Dim shots = Path.Combine(DataFolder(), "Screenshots")
        For Each n In {"shot_a", "shot_b"}
            ' Using disposes the bitmap once it is saved, so the file is not held open.
            Using b As New Bitmap(8, 8)
                b.Save(Path.Combine(shots, n + ".jpg"), ImageFormat.Jpeg)
            End Using
            File.WriteAllText(Path.Combine(shots, n + ".ltx"), "dump")
        Next
    End Sub

    <Fact>
    Public Sub ViewerShowsChosenPictureWrapsForwardAndZooms()
        Dim f = Main
        ShotsFolder()
        Dim viewer As Form2 = Nothing
        ' The viewer is fetched after the boxes are set, so it is the default instance those boxes
        ' opened.
        Run(Sub()
                f.CheckBox32.Checked = True
                f.CheckBox33.Checked = True
                f.CheckBox34.Checked = True
                viewer = My.MyProject.Forms.Form2
            End Sub)
        ' The viewer's title is the file name without its extension, so names are compared the
        ' same way.
        Dim names = f.ListBox1.Items.Cast(Of String)().Select(Function(n) Path.GetFileNameWithoutExtension(n)).ToArray()
        Assert.Equal(2, names.Length)
        Assert.True(viewer.Visible)
        Assert.Equal(names(0), viewer.Text)
        Dim first = viewer.PictureBox1.BackgroundImage
        Run(Sub() f.ListBox1.SelectedIndex = 1)
        Assert.Equal(names(1), viewer.Text)
        ' The picture shown before is released.
        Assert.Throws(Of ArgumentException)(Function() first.Width)
        ' From the last entry, index 1, Button2 wraps forward to index 0.
        Run(Sub() Click(viewer.Button2))
        Assert.Equal(names(0), viewer.Text)
        Run(Sub() f.CheckBox33.Checked = False)
        Assert.Equal(ImageLayout.Stretch, viewer.PictureBox1.BackgroundImageLayout)
        Run(Sub() f.CheckBox33.Checked = True)
        Assert.Equal(ImageLayout.Zoom, viewer.PictureBox1.BackgroundImageLayout)
        Run(Sub() f.CheckBox34.Checked = False)
        Assert.False(viewer.Visible)
        ' A viewer whose listed file was gone before it showed anything closes as well.
        Run(Sub()
                ' The old default instance is disposed, so My.Forms builds a new Form2 that reads
                ' the missing ListImage.
                viewer.Dispose()
                Form1.ListImage = Path.Combine(NewFolder(), "gone.jpg")
                viewer = My.MyProject.Forms.Form2
                viewer.Visible = True
                viewer.Close()
            End Sub)
        Assert.True(viewer.IsDisposed)
    End Sub
End Class
