' Keeps ListBox1 in step with the .jpg files in the folder named in TextBox6, and shows the chosen
' screenshot through Form2.picLoad. Buttons and a friendly-fire track bar send fixed server
' commands through VervUpr. listFileStart and the SelectedIndexChanged handler both set the shared
' ListImage path and ScreenIndex before each picLoad call. Friendly-fire values are also written
' to ffire and passed to bat when ProcessUser is 0.
Imports System.IO
Imports Microsoft.Win32
Imports System.Net.Sockets

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub listFileStart()
        ' If the folder does not exist, the list is left as it is.
        If Not My.Computer.FileSystem.DirectoryExists(TextBox6.Text) Then
            Exit Sub
        End If
        Dim i As Object = My.Computer.FileSystem.GetFiles(TextBox6.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg").Count
        ' Only the counts are compared, so a renamed file keeps the count equal and the list is
        ' not refreshed; for example, 3 files and 3 entries mean no change.
        If i = ListBox1.Items.Count Then
            ' ListFilled is set only here, so the first fill adds names without loading a picture
            ' and later additions load one.
            ListFilled = 1
            Exit Sub
        End If
        ' For each file index j, the whole list is scanned and k becomes 1 on any name match, so k
        ' = 0 means the name is not listed yet.
        For j As Object = 0 To i - 1
            Dim k As Object = 0
            For jju As Object = 0 To ListBox1.Items.Count - 1
                Dim FilePath As Object = My.Computer.FileSystem.GetFiles(TextBox6.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")(j)
                Dim File01 As Object = My.Computer.FileSystem.GetName(FilePath)
                If ListBox1.Items(jju) = File01 Then
                    k = 1

                End If
            Next
            ' Only unlisted names are appended, so repeated calls never add duplicates.
            If k = 0 Then
                Dim FilePath As Object = My.Computer.FileSystem.GetFiles(TextBox6.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")(j)
                Dim File01 As Object = My.Computer.FileSystem.GetName(FilePath)
                ListBox1.Items.Add(File01)
                If ListFilled = 1 Then
                    If CheckBox31.Checked Then
                        ' With CheckBox31 checked the newest added file is shown; otherwise
                        ' ScreenIndex keeps the earlier selection.
                        ScreenIndex = ListBox1.Items.Count - 1
                    End If
                    ' The path is the folder plus "\" plus the entry at ScreenIndex, which is
                    ' either the new item or an earlier selection.
                    ListImage = TextBox6.Text & "\" + ListBox1.Items(ScreenIndex)
                    ' Changing SelectedIndex raises SelectedIndexChanged, which with CheckBox34
                    ' checked sets ScreenIndex and calls picLoad as well.
                    ListBox1.SelectedIndex = ScreenIndex
                    Form2.picLoad()
                End If
            End If
        Next
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' With CheckBox34 unchecked, selecting an entry does not change the shown picture.
        If CheckBox34.Checked = False Then
            Exit Sub
        End If
        ScreenIndex = ListBox1.SelectedIndex
        ListImage = TextBox6.Text & "\" + ListBox1.Items(Form1.ScreenIndex)
        Form2.picLoad()
    End Sub
    ''' <summary>
    ''' Each button sends one fixed command with an empty second argument.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        VervUpr("ra screenshot_all", "")
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        VervUpr("sv_votestop", "")
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        VervUpr("g_restart", "")
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        VervUpr("g_restart_fast", "")
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        VervUpr("sv_listplayers", "")
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        VervUpr("sv_listmaps", "")
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        VervUpr("sv_prevmap", "")
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        VervUpr("sv_nextmap", "")
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        VervUpr("g_swapteams", "")
    End Sub
    Private Sub TrackBar7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar7.Scroll
        If TrackBar7.Value > 0 Then
            ' The label shows the value times ten as a percent, so 7 gives 70%.
            GroupBox16.Text = "Повреждение своих " & LTrim(Str(TrackBar7.Value * 10)) & "%"
        End If
        ' The value is in tenths: 5 gives Str(0.5) = " 0.5", trimmed to "0.5". The values 0, 10
        ' and 20 are forced to "0.0", "1.0" and "2.0", because Str would give "0", "1" and "2".
        ffire = LTrim(Str(TrackBar7.Value / 10))
        If TrackBar7.Value = 0 Then
            ffire = "0.0"
            GroupBox16.Text = "Без повреждений "
        End If
        If TrackBar7.Value = 10 Then
            ffire = "1.0"
        End If
        If TrackBar7.Value = 20 Then
            ffire = "2.0"
        End If
        ' bat runs only when ProcessUser is 0; otherwise ffire keeps the bare number without the
        ' "ffire=" prefix.
        If ProcessUser <> 0 Then
            Exit Sub
        End If
        ffire = "ffire=" + ffire
        bat()
    End Sub
    Private Sub TrackBar7_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar7.MouseCaptureChanged
        ' This fires when mouse capture changes, such as on release after a drag, and sends the
        ' plain Str form, so 10 sends "1" rather than "1.0".
        VervUpr("sv_friendlyfire", LTrim(Str(TrackBar7.Value / 10)))
    End Sub
End Class
