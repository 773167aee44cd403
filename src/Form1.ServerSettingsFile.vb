' Keeps the line-based file all_server_settings.ltx, in the folder typed into TextBox22, in step
' with the form's server controls, and writes radmin.ltx from the login fields. statusworld reads,
' sets or deletes one key in that file, and the field statusrezult carries the value both ways:
' callers put the value there before saving, and a read leaves its result there. While actives is
' 1, each control handler formats its value into statusrezult, calls statusworld with the key plus
' a trailing space, and passes the key and value to VervUpr. Storing "kill_text" in statusrezult
' before a save deletes the key instead.
Imports System
Imports System.Threading.Thread
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the file line by line to a .tmp file, then swaps the copy in. File numbers 6 and 7
    ''' must not be open elsewhere when this runs, because FileOpen raises an error on a number
    ''' already in use.
    ''' </summary>
    Public Sub statusworld(ByVal parametr, ByVal saveporametr)
        ' A read is skipped and clears the result when status is False, but a save still goes
        ' ahead.
        If saveporametr = False And status = False Then
            statusrezult = ""
            Exit Sub
        End If
        If TextBox22.Text = "" Then
            statusrezult = ""
            Exit Sub
        Else
            ' A missing folder exits without clearing statusrezult, so the caller sees whatever it
            ' held before.
            If My.Computer.FileSystem.DirectoryExists(TextBox22.Text) = False Then
                Exit Sub
            End If
        End If



        Dim text
        Dim pathtext = TextBox22.Text + "\all_server_settings.ltx"
        If My.Computer.FileSystem.FileExists(pathtext) = False And saveporametr = False Then
            statusrezult = ""
            Exit Sub
        Else
            ' From here on, a runtime error closes the files and leaves the method; the settings
            ' file is replaced only once its copy is whole.
            On Error GoTo NeChitaetsya
        End If
        'чтение конфига
        Dim titr As Object
        Dim titr1 As Object
        ' Read mode. The last line containing the key, in any letter case, wins. If no line
        ' matches, statusrezult stays "".
        If saveporametr = False And parametr <> "" Then
            statusrezult = ""
            FileOpen(6, pathtext, OpenMode.Input)
            Do While Not EOF(6)
                text = LineInput(6)
                If InStr(UCase(text), UCase(parametr)) Then
                    ' This takes everything after the first Len(parametr) characters. For example,
                    ' the line "sv_vote_time 5" with key "sv_vote_time " gives "5".
                    statusrezult = Mid(text, Len(parametr) + 1, Len(text))
                End If
            Loop
            FileClose(6)
            Exit Sub
        End If
        'изменение или добавление
        If saveporametr = True And parametr <> "" And statusrezult <> "kill_text" Then
            ' Creates an empty file so that the Input open below has something to read.
            If Not My.Computer.FileSystem.FileExists(pathtext) Then
                FileOpen(7, pathtext, OpenMode.Output)
                FileClose(7)
            End If
            titr1 = 0
            FileOpen(7, pathtext + ".tmp", OpenMode.Output)
            FileOpen(6, pathtext, OpenMode.Input)
            Do While Not EOF(6)
                text = LineInput(6)
                If InStr(text, parametr) Then
                    titr1 = 1
                    PrintLine(7, parametr + statusrezult)
                Else
                    PrintLine(7, text)
                End If
            Loop
            ' If no line held the key, the entry is appended at the end.
            If titr1 = 0 Then
                PrintLine(7, parametr + statusrezult)
            End If
            FileClose(6)
            FileClose(7)
            Kill(pathtext)
            Rename(pathtext + ".tmp", pathtext)
        Else
            'удаление
            If saveporametr = True And parametr <> "" And statusrezult = "kill_text" Then
                If Not My.Computer.FileSystem.FileExists(pathtext) Then
                    Exit Sub
                End If
                titr = 0
                FileOpen(7, pathtext + ".tmp", OpenMode.Output)
                FileOpen(6, pathtext, OpenMode.Input)
                Do While Not EOF(6)
                    text = LineInput(6)
                    ' InStr returns 0 when the key is absent, and 0 compares equal to False.
                    If InStr(text, parametr) = False Then
                        PrintLine(7, text)
                    End If
                Loop
                FileClose(6)
                FileClose(7)
                Kill(pathtext)
                Rename(pathtext + ".tmp", pathtext)
            Else
            End If
        End If
        Exit Sub
NeChitaetsya:
        ' On any runtime error, both files are closed and the method leaves without renaming. The
        ' settings file then keeps its previous content.
        FileClose(6, 7)
    End Sub


    Private Sub CheckBox35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox35.CheckedChanged
        If actives = 1 Then
            If CheckBox35.Checked = True Then
                statusrezult = "1"
            Else
                statusrezult = "0"
            End If
            ' The trailing space in the file key keeps the value separated from the key, as in
            ' "sv_vote_participants 1".
            VervUpr("sv_vote_participants", statusrezult)
            statusworld("sv_vote_participants ", True)
        End If
    End Sub

    Private Sub TrackBar5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll
        If actives = 1 Then
            ' The file is updated on every scroll tick. VervUpr is called only when mouse capture
            ' changes.
            statusrezult = LTrim(Str(TrackBar5.Value))
            If TrackBar5.Value > 0 Then
                Label27.Text = LTrim(Str(TrackBar5.Value)) + "м."
            Else
                Label27.Text = "Выкл"
            End If
            statusworld("sv_client_reconnect_time ", True)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Scroll, this handler is not gated by actives.
    ''' </summary>
    Private Sub TrackBar5_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar5.MouseCaptureChanged
        VervUpr("sv_client_reconnect_time", LTrim(Str(TrackBar5.Value)))
    End Sub

    Private Sub TrackBar14_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar14.Scroll
        If actives = 1 Then
            ' The slider gives a percentage and the stored value is a fraction: 75 becomes 0.75.
            ' Str formats with a period whatever the locale.
            statusrezult = LTrim(Str(TrackBar14.Value / 100))
            GroupBox24.Text = "Процент голосов " + LTrim(Str(TrackBar14.Value)) + "%"
            statusworld("sv_vote_quota ", True)
        End If
    End Sub

    Private Sub TrackBar14_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar14.MouseCaptureChanged
        VervUpr("sv_vote_quota", LTrim(Str(TrackBar14.Value / 100)))
    End Sub

    Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged
        If actives = 1 Then
            statusrezult = LTrim(Str(NumericUpDown7.Value))
            statusworld("sv_vote_time ", True)
            VervUpr("sv_vote_time", LTrim(Str(NumericUpDown7.Value)))
        End If
    End Sub

    Private Sub NumericUpDown8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown8.ValueChanged
        If actives = 1 Then
            statusrezult = LTrim(Str(NumericUpDown8.Value))

            ' The team number is part of the key, so each team's money has its own line.
            statusworld("sv_startteammoney 1 ", True)
            VervUpr("sv_startteammoney 1", LTrim(Str(NumericUpDown8.Value)))
        End If
    End Sub

    Private Sub NumericUpDown9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown9.ValueChanged
        If actives = 1 Then
            statusrezult = LTrim(Str(NumericUpDown9.Value))
            statusworld("sv_startteammoney 2 ", True)
            VervUpr("sv_startteammoney 2", LTrim(Str(NumericUpDown9.Value)))
        End If
    End Sub

    Private Sub DomainUpDown1_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomainUpDown1.SelectedItemChanged
        If actives = 1 Then
            ' The indexes 0, 1 and 2 map to "0", "-1" and "1". Any other index leaves statusrezult
            ' as it was, and that value is then saved.
            If DomainUpDown1.SelectedIndex = 0 Then
                statusrezult = "0"
            End If
            If DomainUpDown1.SelectedIndex = 1 Then
                statusrezult = "-1"
            End If
            If DomainUpDown1.SelectedIndex = 2 Then
                statusrezult = "1"
            End If
            statusworld("sv_remove_corpse ", True)
            VervUpr("sv_remove_corpse", statusrezult)

        End If
    End Sub

    Private Sub DomainUpDown2_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomainUpDown2.SelectedItemChanged
        If actives = 1 Then
            If DomainUpDown2.SelectedIndex = 0 Then
                statusrezult = "0"
            End If
            If DomainUpDown2.SelectedIndex = 1 Then
                statusrezult = "-1"
            End If
            If DomainUpDown2.SelectedIndex = 2 Then
                statusrezult = "1"
            End If
            statusworld("sv_remove_weapon ", True)
            VervUpr("sv_remove_weapon", statusrezult)
        End If
    End Sub

    Private Sub TrackBar15_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar15.Scroll
        If actives = 1 Then
            statusrezult = LTrim(Str(TrackBar15.Value))
            GroupBox41.Text = "Время приве-вия " + LTrim(Str(TrackBar15.Value)) + "М"
            statusworld("sv_hail_to_winner_time ", True)
        End If
    End Sub

    Private Sub TrackBar15_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar15.MouseCaptureChanged
        VervUpr("sv_hail_to_winner_time", LTrim(Str(TrackBar15.Value)))
    End Sub

    Private Sub CheckBox36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox36.CheckedChanged
        If actives = 1 Then
            ' The limit box is editable only while punishment is on.
            If CheckBox36.Checked = False Then
                NumericUpDown10.Enabled = False
            Else
                NumericUpDown10.Enabled = True
            End If


            If actives = 1 Then
                If CheckBox36.Checked = True Then
                    statusrezult = "1"
                Else
                    statusrezult = "0"
                End If
                VervUpr("sv_teamkill_punish", statusrezult)
                ' Turning punishment on also sends the current limit through VervUpr. Only the
                ' punish flag is written to the file here.
                If statusrezult = "1" Then
                    VervUpr("sv_teamkill_limit", LTrim(Str(NumericUpDown10.Value)))
                End If
                statusworld("sv_teamkill_punish ", True)
            End If
        End If
    End Sub

    Private Sub NumericUpDown10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown10.ValueChanged
        If actives = 1 Then
            statusrezult = LTrim(Str(NumericUpDown10.Value))
            statusworld("sv_teamkill_limit ", True)
            VervUpr("sv_teamkill_limit", LTrim(Str(NumericUpDown10.Value)))
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' This sends the command with an empty value.
        VervUpr("ra config_dump_all", "")
    End Sub

    ''' <summary>The text, or "" in place of one with = / \ [ ] { }, which radmin.ltx can't hold.</summary>
    Private Function RadminChecked(ByVal text)
        ' A single forbidden character rejects the whole string rather than being stripped out.
        If InStr(text, "=") <> 0 Or InStr(text, "/") <> 0 Or InStr(text, "\") <> 0 Or InStr(text, "[") <> 0 Or InStr(text, "]") <> 0 Or InStr(text, "{") <> 0 Or InStr(text, "}") <> 0 Then
            text = ""
        End If
        Return text
    End Function

    ''' <summary>
    ''' Handles edits to both the login and the password box.
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged, TextBox18.TextChanged
        If TextBox22.Text = "" Then
            Exit Sub
        End If
        If actives = 1 Then
            Dim pathtext
            Dim Login, Parol
            Login = RadminChecked(TextBox17.Text)
            If Login = "" Then
                ' An empty or rejected login falls back to "Radmin".
                Login = "Radmin"
            End If
            ' The password is trimmed and may end up "" if it held a forbidden character.
            Parol = RadminChecked(LTrim(RTrim(TextBox18.Text)))

            pathtext = TextBox22.Text + "\radmin.ltx"
            ' The test uses the raw box texts, so writing happens once both boxes hold something.
            If TextBox17.Text <> "" And TextBox18.Text <> "" Then
                ' Output mode replaces radmin.ltx on every keystroke, leaving only the section
                ' header and one entry.
                FileOpen(4, pathtext, OpenMode.Output)
                PrintLine(4, "[radmins]")
                PrintLine(4, Login + "=" + Parol)
                FileClose(4)
                ' For example, login "admin" and password " pw " write "admin=pw" and store the
                ' line "ra login admin pw".
                statusrezult = Login + " " + Parol
                statusworld("ra login ", True)
            End If

        End If
    End Sub

End Class
