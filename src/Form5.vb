''' <summary>
''' Map rotation: every map on the left, the maps of maprot_list.ltx on the right. Each change is
''' written back to the file at once, one "sv_addmap map/ver=version" line a map.
''' </summary>
Public Class Form5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ListBox2.Items.Add(ListBox1.SelectedItem)
        SaveMaps()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
        SaveMaps()
    End Sub

    Sub SaveMaps()
        FileOpen(4, Form1.TextBox22.Text + "\maprot_list.ltx", OpenMode.Output)
        For Each m In ListBox2.Items
            PrintLine(4, "sv_addmap " + m + "/ver=" + Form1.MapInfo(m, "ver"))
        Next
        FileClose(4)
    End Sub

    ' ListBox1 is filled once at start, so the window is only hidden; the rotation is read anew
    ' by the next Button29.
    Private Sub Form5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub Form5_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then ListBox2.Items.Clear()
    End Sub
End Class
