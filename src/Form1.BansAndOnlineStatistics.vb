' Handles part of the form's server-administration controls: a list of time intervals, the
' online-statistics switch, player details, a full settings reset, and reading map metadata.
' Intervals are kept twice: as text in ComboBox4 and as minute totals in fultime, where item i of
' the combo pairs with fultime(i + 1). GetDate converts field values to minutes, and
' ComboBox4_SelectedIndexChanged converts them back. Player details come from parallel Igrog
' arrays indexed by ListBox4's position, and ReadLogs refreshes them from a button or a timer.
Option Strict Off

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Editing the year field rebuilds the selected item's text from all five fields and recomputes
    ''' its minute total.
    ''' </summary>
    Private Sub NumericUpDown13_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown13.ValueChanged
        ' The year wraps: stepping above 199 gives 0, and stepping below 0 gives 199.
        If NumericUpDown13.Value > 199 Then
            NumericUpDown13.Value = 0
        End If
        If NumericUpDown13.Value < 0 Then
            NumericUpDown13.Value = 199
        End If
        If ComboBox4.SelectedIndex >= 0 Then
            Dim ss, kol
            kol = ComboBox4.SelectedIndex
            ss = LTrim(Str(NumericUpDown13.Value)) + "лет. " + LTrim(Str(NumericUpDown16.Value)) + "мес. " + LTrim(Str(NumericUpDown14.Value)) + "дн. " + LTrim(Str(NumericUpDown15.Value)) + "час. " + LTrim(Str(NumericUpDown18.Value)) + "мин."
            ComboBox4.Items.RemoveAt(kol)
            ComboBox4.Items.Insert(kol, ss)
            fultime(kol + 1) = GetDate(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
            ComboBox4.SelectedIndex = kol

        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected interval by shifting each later fultime entry down one slot. This keeps
    ''' fultime aligned with the combo items that remain.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If ComboBox4.SelectedIndex <> -1 Then
            Dim kol
            For kol = ComboBox4.SelectedIndex + 1 To TimeBanCount
                fultime(kol) = fultime(kol + 1)
            Next
            ' TimeBanCount holds the number of stored intervals.
            TimeBanCount = TimeBanCount - 1
            ComboBox4.Items.RemoveAt(ComboBox4.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Returns a total in minutes, with 30-day months and 12-month years. For example, 1 year, 2
    ''' months, 3 days, 4 hours and 5 minutes gives 518400 + 86400 + 4320 + 240 + 5 = 609365.
    ''' </summary>
    Function GetDate(ByVal g, ByVal m, ByVal d, ByVal ch, ByVal min)
        Dim res
        res = min + ch * 60 + d * 24 * 60 + m * 30 * 24 * 60 + g * 12 * 30 * 24 * 60
        GetDate = res
    End Function
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Nothing chosen: the fields keep their values.
        If ComboBox4.SelectedIndex = -1 Then Exit Sub
        Dim g = ComboBox4.SelectedIndex + 1
        ' The "/" operator divides as a floating-point number, and Int drops the fraction. For
        ' 609365: minutes = 5, hours = Int(10156.08 Mod 24) = 4, days = 3, months = 2, years = 1.
        Dim res = Int(fultime(g) Mod 60)

        Dim ch, d, m, gg

        ' This splits fultime back into the units GetDate uses (30-day months, 12-month years),
        ' with years taken Mod 200 to match the year field's 0 to 199 range.
        ch = Int((fultime(g) / 60) Mod 24)
        d = Int((fultime(g) / 60 / 24) Mod 30)
        m = Int((fultime(g) / 60 / 24 / 30) Mod 12)
        gg = Int((fultime(g) / 60 / 24 / 30 / 12) Mod 200)

        ' Setting NumericUpDown13 last can fire its ValueChanged handler, which rewrites this item
        ' from the fields already loaded.
        NumericUpDown18.Value = res
        NumericUpDown15.Value = ch
        NumericUpDown14.Value = d
        NumericUpDown16.Value = m
        NumericUpDown13.Value = gg
    End Sub

    ''' <summary>
    ''' Checking the box sends three statistics commands through statusworld and records each one
    ''' with VervUpr. statusrezult is reset before every command. Timer3 starts only when
    ''' ProcessUser is nonzero.
    ''' </summary>
    Private Sub CheckBox48_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox48.CheckedChanged
        If CheckBox48.Checked = True Then
            statusrezult = ""
            statusworld("sv_dump_online_statistics_period 1", True)
            VervUpr("sv_dump_online_statistics_period", "1")


            statusrezult = ""
            statusworld("sv_statistic_collect 1", True)
            VervUpr("sv_statistic_collect", "1")

            statusrezult = ""
            statusworld("sv_statistic_save", True)
            VervUpr("sv_statistic_save", "")
            If ProcessUser <> 0 Then
                Timer3.Enabled = True
            End If
        Else
            ' Unchecking sets statusrezult to "kill_text" before each command, records "0" through
            ' VervUpr and stops Timer3.
            statusrezult = "kill_text"
            statusworld("sv_dump_online_statistics_period 1", True)
            VervUpr("sv_dump_online_statistics_period", "0")

            statusrezult = "kill_text"
            statusworld("sv_statistic_collect 1", True)
            VervUpr("sv_statistic_collect", "0")

            statusrezult = "kill_text"
            statusworld("sv_statistic_save", True)
            Timer3.Enabled = False
        End If

    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        ' The busy cursor shows only while ReadLogs runs, because the call is synchronous.
        Me.Cursor = Cursors.AppStarting
        ReadLogs()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds ListBox5 with details of the chosen player. Here the Igrog arrays use the list
    ''' index directly, with no +1 offset as fultime has.
    ''' </summary>
    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        ListBox5.Items.Clear()
        Dim kol As Object, ss
        kol = ListBox4.SelectedIndex
        If kol < 0 Then Exit Sub
        ss = "Ник '" + IgrogName(kol) + "'"
        ListBox5.Items.Add(ss)
        ' Team 1 and team 2 get a named line, and any other team value adds no team line.
        If IgrogTeam(kol) = 1 Then
            ss = "Команда Свобода"
            ListBox5.Items.Add(ss)
        End If
        If IgrogTeam(kol) = 2 Then
            ss = "Команда Наёмники"
            ListBox5.Items.Add(ss)
        End If


        Select Case IgrogRang(kol)
            Case 0
                ss = "Ранг 'Новичок'"
            Case 1
                ss = "Ранг 'Опытный'"
            Case 2
                ss = "Ранг 'Профессионал'"
            Case 3
                ss = "Ранг 'Ветеран'"
            Case 4
                ss = "Ранг 'Легенда'"
        End Select
        ListBox5.Items.Add(ss)

        ss = "Умер " + LTrim(Str(IgrogDead(kol)))
        ListBox5.Items.Add(ss)
        If IgrogEye(kol) <> 0 Then
            ss = "Убил скрытно " + LTrim(Str(IgrogEye(kol)))
            ListBox5.Items.Add(ss)
        End If
        If Igroghedshot(kol) <> 0 Then
            ss = "Убил в голову " + LTrim(Str(Igroghedshot(kol)))
            ListBox5.Items.Add(ss)
        End If
        If IgrogInRow(kol) <> 0 Then
            ss = "Комбо убийств " + LTrim(Str(IgrogInRow(kol)))
            ListBox5.Items.Add(ss)
        End If
        If IgrogSelf(kol) <> 0 Then
            ss = "Самоубийств " + LTrim(Str(IgrogSelf(kol)))
            ListBox5.Items.Add(ss)
        End If
        ' The team-kill count is shown only for players with a nonzero team value.
        If IgrogTeam(kol) <> 0 Then
            ss = "Убил союзников " + LTrim(Str(IgrogTeamKills(kol)))
            ListBox5.Items.Add(ss)
        End If
        ss = "Количество фрагов " + LTrim(Str(IgrogRival(kol)))

        ListBox5.Items.Add(ss)

        If IgrogKills(kol) <> 0 Then
            ss = "Убил ножом " + LTrim(Str(IgrogKills(kol)))
            ListBox5.Items.Add(ss)
        End If
        If IgrogArtefact(kol) <> 0 Then
            ss = "Принес артефактов " + LTrim(Str(IgrogArtefact(kol)))
            ListBox5.Items.Add(ss)
        End If
        ss = "Количество денег " + LTrim(Str(IgrogMoney(kol)))
        ListBox5.Items.Add(ss)
        ' IgrogTimer is read as seconds and shown as h:m:s without zero padding. Hours wrap at 24.
        ' For example, 3725 gives "1:2:5".
        ss = "Играет " + LTrim(Str(Int((IgrogTimer(kol) / 60 / 60) Mod 24))) + ":" + LTrim(Str(Int(IgrogTimer(kol) / 60) Mod 60)) + ":" + LTrim(Str(Int(IgrogTimer(kol) Mod 60)))
        ListBox5.Items.Add(ss)

        ss = "Пинг " + LTrim(Str(IgrogPing(kol)))
        ListBox5.Items.Add(ss)

        ss = "Ip-адрес " + LTrim(IgrogIp(kol))
        ListBox5.Items.Add(ss)

        ss = "хэш " + LTrim(IgrogHesh(kol))
        ListBox5.Items.Add(ss)
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' The timer refreshes the player data periodically through the same ReadLogs used by
        ' Button34.
        ReadLogs()
    End Sub


    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        ' Form7 opens only when the games folder exists under TextBox22's path and the subfolder
        ' named in TextBox2.
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text + "\logs\mp_stats\" + TextBox2.Text + "\games") = True Then
            Form7.Visible = True
        End If
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        ' After confirmation, deletes the settings files, resets My.Settings and removes matching
        ' per-user data folders. End then stops the application at once, skipping normal form
        ' closing.
        Dim res = MsgBox("Точно хотите сбросить ВСЕ настройки?", MsgBoxStyle.YesNo, "Delete setting?")
        If res = MsgBoxResult.Yes Then
            If My.Computer.FileSystem.FileExists(TextBox22.Text + "\all_server_settings.ltx") = True Then
                My.Computer.FileSystem.DeleteFile(TextBox22.Text + "\all_server_settings.ltx")
            End If
            If My.Computer.FileSystem.FileExists(TextBox22.Text + "\maprot_list.ltx") = True Then
                My.Computer.FileSystem.DeleteFile(TextBox22.Text + "\maprot_list.ltx")
            End If
            If My.Computer.FileSystem.FileExists(TextBox22.Text + "\radmin.ltx") = True Then
                My.Computer.FileSystem.DeleteFile(TextBox22.Text + "\radmin.ltx")
            End If
            If My.Computer.FileSystem.FileExists(TextBox5.Text + "\Сервак.bat") = True Then
                My.Computer.FileSystem.DeleteFile(TextBox5.Text + "\Сервак.bat")
            End If
            Dim usher = Mid(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, 1, Len(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData) - 8)

            My.Settings.Reset()

            For Each uu As String In My.Computer.FileSystem.GetDirectories(usher, FileIO.SearchOption.SearchTopLevelOnly)
                If InStr(LCase(uu), LCase("home\stalker admin\")) <> 0 Then
                    My.Computer.FileSystem.DeleteDirectory(uu, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Next

            End
        End If

    End Sub


    ''' <summary>
    ''' Reads metadata for map a from the first file in TextBox9's folder named a with any
    ''' extension. b selects "name" or "ver". Only the first 255 characters are read, lowercased, so
    ''' the result is lowercase.
    ''' </summary>
    Public Function MapInfo(ByVal a, ByVal b)
        Dim kol, kol2, f
        ' Errors are skipped, such as a missing line end that makes Mid's length negative. MapInfo
        ' then stays empty and falls back to a for "name" or "1.0" for "ver".
        On Error Resume Next
        If My.Computer.FileSystem.GetFiles(TextBox9.Text, FileIO.SearchOption.SearchTopLevelOnly, a + ".*").Count > 0 Then
            kol2 = My.Computer.FileSystem.GetFiles(TextBox9.Text, FileIO.SearchOption.SearchTopLevelOnly, a + ".*")(0)
            ' File number 12 is fixed, so this function depends on no other open file using that
            ' number.
            FileOpen(12, kol2, OpenMode.Input)
            Select Case b
                Case "name"
                    kol = LCase(InputString(12, 255))
                    ' The offsets 13 and 12 are the lengths of the key strings, so the value
                    ' starts right after "= " and ends before the next carriage return.
                    f = Mid(kol, InStr(kol, "level_name = ") + 13, Len(kol))
                    If InStr(kol, "level_name = ") <> 0 Then MapInfo = Mid(f, 1, InStr(f, vbCr) - 1)
                    If MapInfo = "" Then MapInfo = a
                Case "ver"
                    kol = LCase(InputString(12, 255))
                    f = Mid(kol, InStr(kol, "level_ver = ") + 12, Len(kol))
                    If InStr(kol, "level_ver = ") <> 0 Then MapInfo = Mid(f, 1, InStr(f, vbCr) - 1)
                    If MapInfo = "" Then MapInfo = "1.0"
            End Select
            FileClose(12)
        Else
            ' With no matching file, "1.0" is returned whatever b is.
            MapInfo = "1.0"
            Exit Function
        End If
        ' Any b other than "name" or "ver" leaves the result empty, so "False" is returned.
        If MapInfo = "" Then MapInfo = "False"
    End Function


End Class
