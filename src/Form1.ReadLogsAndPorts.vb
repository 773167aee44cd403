' Reads a server's online_dump.ltx file into per-player arrays and shows its totals and a player
' list on the form, and handles controls that update nick and portsv before calling bat().
' ReadLogs builds the path from TextBox22 and TextBox2 and parses the session times and the
' fixed-order player sections. It then fills TextBox19, GroupBox53's caption and ListBox4. The
' Igrog arrays share player data indexed by section number, and KolvoIgrog holds the last section
' number read. The name and port handlers each rebuild one setting and then call bat().
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Section number reached last by ReadLogs, or -1 when there is no player section; ListBox4
    ''' gets KolvoIgrog + 1 rows.
    ''' </summary>
    Dim KolvoIgrog As Object
    ''' <summary>
    ''' Number of the player section being parsed, used as the index into every Igrog array filled
    ''' for it.
    ''' </summary>
    Dim IgrogNomer As Object
    ''' <summary>
    ''' Does nothing unless CheckBox48 is checked and the dump file exists, so the earlier list
    ''' contents and labels stay as they were.
    ''' </summary>
    Public Sub ReadLogs()
        If CheckBox48.Checked Then
            Dim readscreen, readonlinedump, tmp, tmp1, player_name, RoundTimeSec, OnlineTimeSec, tmp_rounds
            readonlinedump = TextBox22.Text & "\logs\mp_stats\" & TextBox2.Text & "\online_dump.ltx"
            readscreen = TextBox22.Text & "\logs\" & TextBox2.Text & "\games\online_dump.ltx"
            If Not My.Computer.FileSystem.FileExists(readonlinedump) Then
                Exit Sub
            End If
            OnlineTimeSec = 0
            RoundTimeSec = 0
            tmp_rounds = 0
            ' File number 22 is used by every read below and closed at KonecDampa, which both a
            ' normal loop exit and any error reach.
            FileOpen(22, readonlinedump, OpenMode.Input)
            ' A dump that ends inside a player section, as while it is being written, ends the
            ' reading there.
            On Error GoTo KonecDampa
            ' Starting both at -1 means a dump with no player section leaves KolvoIgrog at -1, and
            ' the list is not rebuilt.
            IgrogNomer = -1
            KolvoIgrog = -1
            Do Until EOF(22)
                tmp = LineInput(22)
                If InStr(LCase(tmp), LCase("online_time_sec")) <> 0 Then
                    ' Values sit two characters after "=", so "online_time_sec = 3725" gives Mid
                    ' starting at the digit, and Val returns 3725.
                    OnlineTimeSec = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                End If
                If InStr(LCase(tmp), LCase("round_time_sec")) <> 0 Then
                    RoundTimeSec = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                End If
                If InStr(LCase(tmp), LCase("players_total_cnt")) <> 0 Then
                    tmp_rounds = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                End If
                If InStr(LCase(tmp), LCase("[player_")) <> 0 Then
                    ' Mid from position 9 skips the eight characters of "[player_", so
                    ' "[player_3]" gives Val("3]") = 3; this works only when the header starts the
                    ' line.
                    IgrogNomer = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, 9, Len(tmp)))
                    ' Fields are read by position, not by key: IgrogArtefact's line comes first,
                    ' the line after it is dropped, then dead, eye and so on to team kills, so the
                    ' file's line order must match exactly.
                    tmp = LineInput(22)
                    IgrogArtefact(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    tmp = LineInput(22)
                    IgrogDead(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogEye(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    Igroghedshot(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogInRow(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogRival(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogSelf(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogKills(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogMoney(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogTimer(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogPing(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    ' IgrogIp, IgrogName and IgrogHesh keep trimmed text; the other fields pass
                    ' through Val, so non-numeric text becomes 0.
                    IgrogIp(IgrogNomer) = Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(Microsoft.VisualBasic.Mid(tmp, InStr(tmp, "=") + 2, Len(tmp))))
                    tmp = LineInput(22)
                    IgrogName(IgrogNomer) = Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp))))
                    tmp = LineInput(22)
                    IgrogTeam(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogHesh(IgrogNomer) = Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp))))
                    tmp = LineInput(22)
                    IgrogRang(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                    tmp = LineInput(22)
                    IgrogTeamKills(IgrogNomer) = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(tmp, (InStr(tmp, "=")) + 2, Len(tmp)))
                End If
                ' Rebuilt after every line so the display follows the read. 3725 seconds gives
                ' 1:2:5, with no zero padding and hours wrapping at 24. The longest result,
                ' 23:59:59, has eight characters, so the Space count below stays positive.
                tmp = (Microsoft.VisualBasic.LTrim(Str(Int(((OnlineTimeSec / 60) / 60) Mod 24))) + ":" + Microsoft.VisualBasic.LTrim(Str(Int(OnlineTimeSec / 60) Mod 60))) + ":" + Microsoft.VisualBasic.LTrim(Str(Int(OnlineTimeSec Mod 60)))
                tmp1 = (Microsoft.VisualBasic.LTrim(Str(Int(((RoundTimeSec / 60) / 60) Mod 24))) + ":" + Microsoft.VisualBasic.LTrim(Str(Int(RoundTimeSec / 60) Mod 60))) + ":" + Microsoft.VisualBasic.LTrim(Str(Int(RoundTimeSec Mod 60)))
                ' Shows the online time and the round time, each padded to nine columns, then
                ' players_total_cnt minus one.
                TextBox19.Text = tmp + Microsoft.VisualBasic.Space(9 - Microsoft.VisualBasic.Len(tmp)) + tmp1 + Microsoft.VisualBasic.Space(9 - Microsoft.VisualBasic.Len(tmp1)) + Microsoft.VisualBasic.LTrim(Str(tmp_rounds - 1))
                ' Copied on every line, so after an early jump to KonecDampa the count reflects
                ' the last section header reached.
                KolvoIgrog = IgrogNomer
                GroupBox53.Text = "Игроков на сервере " & Microsoft.VisualBasic.LTrim(Str(KolvoIgrog + 1))
            Loop
KonecDampa:
            On Error GoTo 0
            FileClose(22)
            Dim idx As Object
            idx = -1
            ' The selected index is saved before the list is cleared and restored only if that row
            ' still exists after the refill.
            If KolvoIgrog >= 0 Then
                If ListBox4.SelectedIndex >= 0 Then idx = ListBox4.SelectedIndex
                ListBox4.Items.Clear()

                For i = 0 To KolvoIgrog
                    ' Columns are a 19-character name, then 4 characters each for IgrogRival and
                    ' IgrogDead, then the ping. A longer name pushes the columns right; a number
                    ' wider than its column gives Space a negative count, which raises an exception.
                    player_name = LTrim(RTrim(IgrogName(i))).PadRight(19)
                    player_name = player_name + Microsoft.VisualBasic.LTrim(Str(IgrogRival(i))) + Space(4 - Len(Microsoft.VisualBasic.LTrim(Str(IgrogRival(i)))))
                    player_name = player_name + Microsoft.VisualBasic.LTrim(Str(IgrogDead(i))) + Space(4 - Len(Microsoft.VisualBasic.LTrim(Str(IgrogDead(i)))))
                    player_name = player_name + Microsoft.VisualBasic.LTrim(Str(IgrogPing(i)))
                    ListBox4.Items.Add(player_name)
                Next
                If ListBox4.Items.Count > idx And idx >= 0 Then ListBox4.SelectedIndex = idx
            End If
        End If
    End Sub

    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        ' The button stays disabled while Form8 is shown, and nothing here turns it back on.
        Button46.Enabled = False
        Form8.Visible = True
    End Sub

    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        Dim tmp
        tmp = TextBox28.Text
        ' Text containing a slash, backslash, square bracket or curly brace is discarded, and an
        ' empty or discarded entry falls back to "Admin".
        If InStr(tmp, "/") <> 0 Or InStr(tmp, "\") <> 0 Or InStr(tmp, "[") <> 0 Or InStr(tmp, "]") <> 0 Or InStr(tmp, "{") <> 0 Or InStr(tmp, "}") <> 0 Then
            tmp = ""
        End If
        If tmp = "" Then
            tmp = "Admin"
        End If
        ' While ProcessUser is non-zero the edit changes nothing: nick keeps its old value and
        ' bat() is not called.
        If ProcessUser <> 0 Then Exit Sub
        nick = tmp
        Call bat()
    End Sub
    Private Sub NumericUpDown23_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown23.ValueChanged
        Dim tmp1_val_port
        ' portsv holds "portsv=" plus the number, so Mid from position 8 skips those seven
        ' characters; "portsv=5445" gives 5445, the value from before this change.
        tmp1_val_port = Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(portsv, 8, Microsoft.VisualBasic.Len(portsv)))
        ' A move above the stored port that lands on NumericUpDown24's or NumericUpDown27's value
        ' steps one further. Setting Value raises ValueChanged again, so this handler runs once
        ' more for the new value.
        If NumericUpDown23.Value <= 65533 And NumericUpDown23.Value > tmp1_val_port Then
            ' Example: the stored port is 5445 and NumericUpDown24 is 5446, and the user steps to
            ' 5446. The value becomes 5447, and the nested run saves portsv=5447 and calls bat().
            ' This run then checks NumericUpDown27 against 5447 and saves again.
            If NumericUpDown23.Value = NumericUpDown24.Value Then NumericUpDown23.Value = NumericUpDown23.Value + 1
            If NumericUpDown23.Value = NumericUpDown27.Value Then NumericUpDown23.Value = NumericUpDown23.Value + 1
        End If
        ' A move below the stored port that hits a collision steps one further down.
        If NumericUpDown23.Value >= 3 And NumericUpDown23.Value < tmp1_val_port Then
            If NumericUpDown23.Value = NumericUpDown24.Value Then NumericUpDown23.Value = NumericUpDown23.Value - 1
            If NumericUpDown23.Value = NumericUpDown27.Value Then NumericUpDown23.Value = NumericUpDown23.Value - 1
        End If
        ' Str puts a leading space before a non-negative number; LTrim removes it so the setting
        ' reads like portsv=5447.
        portsv = "portsv=" & Microsoft.VisualBasic.LTrim(Str(NumericUpDown23.Value))
        Call bat()
    End Sub
End Class
