' Loads the form's server settings from the launch batch file "Сервак.bat" in the folder given by
' TextBox5. Each line containing the dedicated xrengine.exe command is parsed in two stages.
' First, its command-line keys fill the form's controls and a set of ready-made "key=value"
' strings, which keep the batch file's casing where names matter. Then statusworld is queried key
' by key through the shared statusrezult field; missing values get a default that is written back.
' Finally the admin name and password come from radmin.ltx, and bat() is called with all fields
' set for that line.
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing when TextBox5 is empty or the batch file is absent. When several lines contain
    ''' the command, each is processed in turn and the last one wins for every control and field.
    ''' </summary>
    Sub LoadNastroiki()
        ' Any failing statement is skipped and the next one runs. For example, "maxplayers=500"
        ' beyond TrackBar1's Maximum leaves the slider unchanged, and the two following lines then
        ' use the slider's previous value.
        On Error Resume Next
        If TextBox5.Text = "" Then Exit Sub
        Dim fnameserv As String
        If (TextBox22.Text = "") = False And ProcessUser = 0 Then
            fnameserv = TextBox22.Text + "\all_server_settings.ltx"
            ' The shared status field records whether all_server_settings.ltx exists in the
            ' TextBox22 folder. This is checked only when TextBox22 is filled and ProcessUser is
            ' 0.
            status = My.Computer.FileSystem.FileExists(fnameserv)
        End If
        ' Checked before FileOpen, so file number 1 is never opened on this exit path.
        If Not My.Computer.FileSystem.FileExists(TextBox5.Text & "\Сервак.bat") Then Exit Sub
        FileOpen(1, TextBox5.Text & "\Сервак.bat", OpenMode.Input) 'открываем файл для чтения
        Dim A As Object 'тип объекта
        Dim B As Object 'тип объекта
        Dim C As Object 'тип объекта
        Dim D As Object 'тип объекта
        Dim X As Object 'тип объекта
        While Not EOF(1) ' пока не достигли конца файла
            B = LineInput(1) ' читаем в строку
            ' A and X hold the lowercased line for matching keys, so keys match in any case.
            ' Values such as the map, host name, password, nick and address are cut from B so they
            ' keep their original case. The positions carry over because LCase does not change the
            ' length of these characters.
            A = LCase(B)
            X = A
            ' InStr returns a position or 0, and a nonzero position counts as True here. The same
            ' test shape is used for every key below.
            If InStr(X, "dedicated\xrengine.exe -i") Then
                CheckBox1.Checked = True
                ' Sound is assumed on unless "-nosound" appears; the checkbox and the sound field
                ' are reset first.
                sound = ""
                If InStr(X, "-nosound") Then
                    CheckBox1.Checked = False
                    sound = "-nosound"
                End If
                If InStr(X, "battleye=1/") Then
                    CheckBox2.Checked = True
                    battleye = "battleye=1/"
                Else
                    battleye = "battleye=0/"
                    CheckBox2.Checked = False
                End If
                ' A line with neither public=0 nor public=1 leaves CheckBox3 and internetserv as
                ' they were.
                If InStr(X, "public=0") Then
                    CheckBox3.Checked = False
                    internetserv = "public=0"
                End If
                If InStr(X, "public=1") Then
                    CheckBox3.Checked = True
                    internetserv = "public=1"
                End If
                ' CheckBox24 stays disabled unless actret= is present. Any value other than 0 is
                ' treated as 1.
                CheckBox24.Enabled = False
                If InStr(X, "actret=") Then
                    CheckBox24.Enabled = True
                    If InStr(X, "actret=0") Then
                        CheckBox24.Checked = False
                        actret = "actret=0"
                    Else
                        CheckBox24.Checked = True
                        actret = "actret=1"
                    End If
                End If
                If InStr(X, "-start server(") Then
                    ' 14 is the length of "-start server(", and the map runs up to the next "/".
                    ' For example, "-start server(mymap/dm/..." gives map "mymap". A Mid length of
                    ' Len(A) simply takes the rest of the line.
                    C = (Mid((B), InStr(X, "-start server(") + 14, Len(A)))
                    map = (Mid(C, 1, InStr(C, "/") - 1))
                    ComboBox1.SelectedItem = map
                End If
                If InStr(X, "hname=") Then
                    C = (Mid((B), InStr(X, "hname="), Len(A)))
                    ' hname keeps its "hname=" prefix so it can be reused as a ready key. The
                    ' textbox shows it from character 7: "hname=My Server/" gives hname "hname=My
                    ' Server" and TextBox2 "My Server".
                    hname = (Mid(C, 1, InStr(C, "/") - 1))
                    TextBox2.Text = (Mid(hname, 7, Len(hname)))
                End If
                ' psw is cleared first, so a line without psw= yields no password key. Like hname,
                ' it keeps its "psw=" prefix, and the textbox shows it from character 5.
                psw = ""
                If InStr(X, "psw=") Then
                    C = (Mid((B), InStr(X, "psw="), Len(A)))
                    psw = (Mid(C, 1, InStr(C, "/") - 1))
                    TextBox3.Text = (Mid(psw, 5, Len(psw)))
                End If
                If InStr(X, "/name=") Then
                    C = (Mid((B), InStr(X, "/name=") + 6, Len(A)))
                    ' Takes everything after "/name=" up to the end of the line and drops the
                    ' final character. For example, "/name=Admin)" gives nick "Admin".
                    nick = (Mid(C, 1, Len(C) - 1))
                    TextBox28.Text = (nick)
                End If
                If InStr(X, "warmup=") Then
                    ' The file holds seconds and the control holds minutes, and Val stops at the
                    ' first non-numeric character. For example, "warmup=150/" gives Int(2.5) = 2
                    ' minutes, and warmup is rebuilt as "warmup=120".
                    NumericUpDown11.Value = (Int(Val(Mid(X, InStr(X, "warmup=") + 7, Len(A))) / 60))
                    warmup = "warmup=" & LTrim(Str(NumericUpDown11.Value * 60))
                End If
                If InStr(X, "maxplayers=") Then
                    TrackBar1.Value = (Val(Mid(X, InStr(X, "maxplayers=") + 11, Len(A))))
                    GroupBox5.Text = "Количество игроков " & LTrim(Str(TrackBar1.Value))
                    maxplayers = "maxplayers=" & LTrim(Str(TrackBar1.Value))
                End If
                If InStr(X, "estime=") Then
                    NumericUpDown1.Value = (Val(Mid(X, InStr(X, "estime=") + 7, Len(A))))
                    C = LTrim(Str(NumericUpDown1.Value))
                    ' The minutes start after the colon that follows the hour, and Val stops at the
                    ' colon when reading the hour. For example, "estime=09:05" gives C "9", minutes
                    ' 5, D "05" and timemap "estime=9:05".
                    NumericUpDown2.Value = (Val(Mid(X, InStr(InStr(X, "estime="), X, ":") + 1, Len(A))))
                    D = LTrim(Str(NumericUpDown2.Value))
                    ' Pads the minutes to two digits, so 5 becomes "05".
                    If Len(D) = 1 Then D = "0" + D
                    timemap = "estime=" + C + ":" + D
                End If
                If InStr(X, "etimef=") Then
                    ' Int drops any fraction, and the rebuilt key always ends in ".0". For
                    ' example, "etimef=2.5" gives slider 2 and "etimef=2.0".
                    TrackBar3.Value = (Int((Val(Mid(X, InStr(X, "etimef=") + 7, Len(A))))))
                    GroupBox2.Text = "Время суток. Изменение*" & LTrim(Str(TrackBar3.Value))
                    etimef = "etimef=" & LTrim(Str(TrackBar3.Value)) & ".0"
                End If
                ' Cleared first so a line without dmgblock= produces no dmgblock key.
                dmgblock = ""
                If InStr(X, "dmgblock=") Then
                    NumericUpDown12.Value = (Int(Val(Mid(X, InStr(X, "dmgblock=") + 9, Len(A)))))
                    dmgblock = "dmgblock=" & LTrim(Str(NumericUpDown12.Value))
                End If
                If InStr(X, "client(") Then
                    C = (Mid((B), InStr(X, "client(") + 7, Len(A)))
                    localhost = (Mid(C, 1, InStr(C, "/") - 1))

                    TextBox24.Text = (localhost)
                End If
                If InStr(X, "ffire=") Then
                    ' The slider stores the factor times ten. For example, "ffire=1.0" gives 10
                    ' and the label "100%". Str(1) yields "1", so the later lines restore the
                    ' "1.0", "2.0" and "0.0" forms for the whole values. A value of 0 also
                    ' switches the label to the no-damage text.
                    TrackBar7.Value = (Int(Val(Mid(X, InStr(X, "ffire=") + 6, Len(A))) * 10))
                    If TrackBar7.Value > 0 Then GroupBox16.Text = "Повреждение своих " & LTrim(Str(TrackBar7.Value * 10)) & "%"
                    ffire = LTrim(Str(TrackBar7.Value / 10))
                    If TrackBar7.Value = 0 Then ffire = "0.0" : GroupBox16.Text = "Без повреждений "
                    If TrackBar7.Value = 10 Then ffire = "1.0"
                    If TrackBar7.Value = 20 Then ffire = "2.0"
                    ffire = "ffire=" + ffire
                End If
                If InStr(X, "anum=") Then
                    TrackBar9.Value = (Val(Mid(X, InStr(X, "anum=") + 5, Len(A))))
                    GroupBox18.Text = "Количество артеф. " & LTrim(Str(TrackBar9.Value))
                    anum = "anum=" & LTrim(Str(TrackBar9.Value))
                End If
                If InStr(X, "artrettime=") Then
                    ' The maximum is raised to 300 before assigning, so artrettime values up to
                    ' 300 seconds are accepted.
                    TrackBar10.Maximum = 300
                    TrackBar10.Value = (Val(Mid(X, InStr(X, "artrettime=") + 11, Len(A))))
                    If TrackBar10.Value > 0 Then GroupBox19.Text = "Через " & LTrim(Str(TrackBar10.Value)) & "c. арт. вер-ся на базу" : artrettime = "artrettime=" & LTrim(Str(TrackBar10.Value)) Else GroupBox19.Text = "Арт. вер-ся сразу на базу" : artrettime = "artrettime=0"
                End If
                If InStr(X, "astime=") Then
                    ' astime shares TrackBar10 and the artrettime field with artrettime=, but has
                    ' a 180-second maximum. The current value is cut to 180 before the maximum
                    ' drops. When both keys appear, astime, parsed later, wins.
                    If TrackBar10.Value > 180 Then TrackBar10.Value = 180
                    TrackBar10.Maximum = 180
                    TrackBar10.Value = (Val(Mid(X, InStr(X, "astime=") + 7, Len(A))))
                    If TrackBar10.Value > 0 Then GroupBox19.Text = LTrim(Str(TrackBar10.Value)) & "c. арт. лежит" : artrettime = "astime=" & LTrim(Str(TrackBar10.Value)) Else GroupBox19.Text = "арт. лежит на месте" : artrettime = "astime=0"
                End If
                If InStr(X, "fraglimit=") Then
                    NumericUpDown3.Value = (Val(Mid(X, InStr(X, "fraglimit=") + 10, Len(A))))
                    fraglimit = "fraglimit=" & LTrim(Str(NumericUpDown3.Value))
                End If
                If InStr(X, "portsv=") Then
                    C = Val(Mid(X, InStr(X, "portsv=") + 7, Len(A)))
                    ' Val of a missing or negative number is at most 0, so any value of 1 or below
                    ' falls back to port 5445.
                    If C > 1 Then
                        NumericUpDown23.Value = C
                        portsv = "portsv=" & LTrim(Str(C))
                    Else
                        NumericUpDown23.Value = 5445
                        portsv = "portsv=5445"
                    End If


                End If
                If InStr(X, "portgs=") Then
                    C = Val(Mid(X, InStr(X, "portgs=") + 7, Len(A)))
                    ' A portgs value of 1 or below, such as -1, disables the server and client
                    ' port controls. It also clears portsv and portcl and stores "portgs=-1".
                    ' portcl is parsed after this, so a portcl= key on the same line sets portcl
                    ' again.
                    If C > 1 Then
                        NumericUpDown24.Value = C
                        portgs = "portgs=" & LTrim(Str(C))

                    Else
                        NumericUpDown23.Enabled = False
                        NumericUpDown27.Enabled = False
                        portcl = ""
                        portsv = ""
                        portgs = "portgs=-1"
                        NumericUpDown24.Value = -1
                    End If
                End If

                If InStr(X, "portcl=") Then
                    C = Val(Mid(X, InStr(X, "portcl=") + 7, Len(A)))
                    ' Same fallback as portsv, with default 5447.
                    If C > 1 Then
                        NumericUpDown27.Value = C
                        portcl = "portcl=" & LTrim(Str(C))
                    Else
                        NumericUpDown27.Value = 5447
                        portcl = "portcl=5447"
                    End If

                End If
                If InStr(X, "timelimit=") Then
                    NumericUpDown4.Value = (Val(Mid(X, InStr(X, "timelimit=") + 10, Len(A))))
                    timelimit = "timelimit=" & LTrim(Str(NumericUpDown4.Value))
                End If
                If InStr(X, "vote=") Then
                    ' Only the number after vote= is passed on; Golosovanie handles it.
                    Golosovanie(Val(Mid(X, InStr(X, "vote=") + 5, Len(A))))
                End If
                ' These five checkboxes and spectrmds are cleared first, so a line without
                ' spectrmds= leaves them cleared.
                CheckBox7.Checked = False : CheckBox8.Checked = False : CheckBox9.Checked = False : CheckBox10.Checked = False : CheckBox11.Checked = False
                spectrmds = ""
                If InStr(X, "spectrmds=") Then
                    RezimNabludatelay(Val(Mid(X, InStr(X, "spectrmds=") + 10, Len(A))))

                End If
                ' Receives the whole lowercased line.
                loadTimMatch(A)
                ' The game-mode radio buttons are set before the respawn keys because frcrspwn
                ' below depends on them. If several mode markers appear, the last test that
                ' matches runs last.
                If InStr(X, "/tdm/") Then RadioButton1.Checked = True
                If InStr(X, "/dm/") Then RadioButton2.Checked = True
                If InStr(X, "/cta/") Then RadioButton3.Checked = True
                If InStr(X, "/ah/") Then RadioButton4.Checked = True
                If InStr(X, "frcrspwn=") Then
                    TrackBar6.Value = (Val(Mid(X, InStr(X, "frcrspwn=") + 9, Len(A))))
                    If TrackBar6.Value > 0 Then GroupBox12.Text = "Рождать через " & LTrim(Str(TrackBar6.Value)) & " с."
                    ' The frcrspwn key is rebuilt only in tdm or dm mode. A value of -1 is shown
                    ' as 0 and stored as "frcrspwn=0", the no-respawn case.
                    If (RadioButton1.Checked = True) Or (RadioButton2.Checked = True) Then
                        frcrspwn = "frcrspwn=" + LTrim(Str(TrackBar6.Value))
                        If TrackBar6.Value = 0 Then
                            GroupBox12.Text = "Не возрождать"
                            frcrspwn = "frcrspwn=0"
                        End If
                        If TrackBar6.Value = -1 Then
                            TrackBar6.Value = 0
                            GroupBox12.Text = "Не возрождать"
                            frcrspwn = "frcrspwn=0"
                        End If
                    End If
                End If
                ' reinf shares TrackBar6 and the frcrspwn field. Unlike frcrspwn, -1 is kept and
                ' stored as "reinf=-1", with its own label.
                If InStr(X, "reinf=") Then
                    TrackBar6.Value = (Val(Mid(X, InStr(X, "reinf=") + 6, Len(A))))
                    frcrspwn = "reinf=" + LTrim(Str(TrackBar6.Value))
                    If TrackBar6.Value = 0 Then
                        GroupBox12.Text = "Не возрождать"
                        frcrspwn = "reinf=0"
                    End If
                    If TrackBar6.Value = -1 Then
                        GroupBox12.Text = "Возрождать сначала"
                        frcrspwn = "reinf=-1"
                    End If
                End If

                ' Pattern used for each flag below: statusworld is called with the key and False,
                ' and its answer is read from statusrezult. An empty answer is replaced by "1" or
                ' "0" from the checkbox's current state, and the key is passed again with True.
                ' Only "1" or "0" then sets the checkbox; any other text leaves it as it is. The
                ' trailing space in each key string is part of the key.
                statusworld("sv_dmgblockindicator ", False)
                If statusrezult = "" Then
                    If CheckBox4.Checked = True Then
                        statusrezult = "1"
                        statusworld("sv_dmgblockindicator ", True)
                    Else
                        statusrezult = "0"
                        statusworld("sv_dmgblockindicator ", True)
                    End If
                End If
                If statusrezult = "1" Then CheckBox4.Checked = True
                If statusrezult = "0" Then CheckBox4.Checked = False

                statusworld("sv_pda_hunt ", False)
                If statusrezult = "" Then
                    If CheckBox5.Checked = True Then
                        statusrezult = "1"
                        statusworld("sv_pda_hunt ", True)
                    Else
                        statusrezult = "0"
                        statusworld("sv_pda_hunt ", True)
                    End If
                End If
                If statusrezult = "1" Then CheckBox5.Checked = True
                If statusrezult = "0" Then CheckBox5.Checked = False

                statusworld("sv_anomalies_enabled ", False) 'проверка начальных условий аномалий
                If statusrezult = "" Then
                    If CheckBox6.Checked = True Then
                        statusrezult = "1"
                        statusworld("sv_anomalies_enabled ", True)
                        ' The anomaly duration group is enabled only while anomalies are on, both
                        ' here and in the later "1"/"0" checks.
                        GroupBox7.Enabled = True
                    Else
                        statusrezult = "0"
                        statusworld("sv_anomalies_enabled ", True)
                        GroupBox7.Enabled = False
                    End If
                End If
                If statusrezult = "1" Then CheckBox6.Checked = True : GroupBox7.Enabled = True
                If statusrezult = "0" Then CheckBox6.Checked = False : GroupBox7.Enabled = False


                statusworld("sv_auto_team_balance ", False)
                If statusrezult = "" Then
                    If CheckBox20.Checked = True Then
                        statusrezult = "1"
                        statusworld("sv_auto_team_balance ", True)
                    Else
                        statusrezult = "0"
                        statusworld("sv_auto_team_balance ", True)
                    End If
                End If
                If statusrezult = "1" Then CheckBox20.Checked = True
                If statusrezult = "0" Then CheckBox20.Checked = False

                statusworld("sv_auto_team_swap ", False)
                If statusrezult = "" Then
                    If CheckBox21.Checked = True Then
                        statusrezult = "1"
                        statusworld("sv_auto_team_swap ", True)
                    Else
                        statusrezult = "0"
                        statusworld("sv_auto_team_swap ", True)
                    End If
                End If
                If statusrezult = "1" Then CheckBox21.Checked = True
                If statusrezult = "0" Then CheckBox21.Checked = False

                statusworld("sv_friendly_indicators ", False)
                If statusrezult = "" Then
                    If CheckBox22.Checked = True Then
                        statusrezult = "1"
                        statusworld("sv_friendly_indicators ", True)
                    Else
                        statusrezult = "0"
                        statusworld("sv_friendly_indicators ", True)
                    End If
                End If
                If statusrezult = "1" Then CheckBox22.Checked = True
                If statusrezult = "0" Then CheckBox22.Checked = False

                statusworld("sv_friendly_names ", False)
                If statusrezult = "" Then
                    If CheckBox23.Checked = True Then
                        statusrezult = "1"
                        statusworld("sv_friendly_names ", True)
                    Else
                        statusrezult = "0"
                        statusworld("sv_friendly_names ", True)
                    End If
                End If
                If statusrezult = "1" Then CheckBox23.Checked = True
                If statusrezult = "0" Then CheckBox23.Checked = False

                ' Delta values are kept only within 0–600. An empty or out-of-range value becomes
                ' "0" and is passed again with True. The label then shows the slider in seconds.
                statusworld("sv_artefact_respawn_delta ", False)
                If statusrezult = "" Then
                    statusrezult = "0"
                    TrackBar8.Value = 0
                    statusworld("sv_artefact_respawn_delta ", True)
                Else
                    If (Val(statusrezult) <= 600) And (Val(statusrezult) >= 0) Then TrackBar8.Value = Val(statusrezult) Else statusrezult = "0" : TrackBar8.Value = 0 : statusworld("sv_artefact_respawn_delta ", True)
                    TrackBar8.Value = Val(statusrezult)
                End If
                GroupBox17.Text = "Зад. появ. артефакта " & LTrim(Str(TrackBar8.Value)) & "c."

                ' Same handling as the artefact delta, but with a 0–180 range. A length of 0 is
                ' labelled as permanent anomalies; other lengths are shown in minutes.
                statusworld("sv_anomalies_length ", False)
                If statusrezult = "" Then
                    statusrezult = "0"
                    TrackBar4.Value = 0
                    statusworld("sv_anomalies_length ", True)
                Else
                    If (Val(statusrezult) <= 180) And (Val(statusrezult) >= 0) Then TrackBar4.Value = Val(statusrezult) Else statusrezult = "0" : TrackBar4.Value = 0 : statusworld("sv_anomalies_length ", True)
                    TrackBar4.Value = Val(statusrezult)
                End If
                If TrackBar4.Value > 0 Then GroupBox7.Text = "Аномалии " & LTrim(Str(TrackBar4.Value)) & " мин"
                If TrackBar4.Value = 0 Then GroupBox7.Text = "Аномалии постоянные"

                statusworld("sv_max_ping_limit ", False)
                ' The ping limit defaults to 300 and resets to 300 above 2000.
                If statusrezult = "" Then statusrezult = "300"
                If Val(statusrezult) > 2000 Then statusrezult = "300"
                NumericUpDown28.Value = Val(statusrezult)

                statusworld("sv_vote_participants ", False)
                ' Any nonzero number of participants checks CheckBox35.
                If statusrezult = "" Then statusrezult = "0"
                If Val(statusrezult) = 0 Then CheckBox35.Checked = False Else CheckBox35.Checked = True


                statusworld("sv_teamkill_punish ", False)
                If statusrezult = "" Then statusrezult = "0"
                ' The punish flag also enables or disables the teamkill limit control, which is
                ' filled further down.
                If Val(statusrezult) = 0 Then CheckBox36.Checked = False : NumericUpDown10.Enabled = False Else CheckBox36.Checked = True : NumericUpDown10.Enabled = True

                statusworld("sv_vote_quota ", False)
                If statusrezult = "" Then statusrezult = "0.51"
                ' The quota is a fraction shown as a percentage. For example, "0.51" becomes 51.
                ' Anything above 100% resets to 0.51.
                If (CInt(Val(statusrezult) * 100)) > 100 Then statusrezult = "0.51"
                TrackBar14.Value = (CInt(Val(statusrezult) * 100))
                GroupBox24.Text = "Процент голосов " & LTrim(Str(TrackBar14.Value)) & "%"


                statusworld("sv_client_reconnect_time ", False)
                ' The reconnect time is clamped to 0–60. A value of 0 shows "Выкл" instead of a
                ' minute count.
                If statusrezult = "" Then statusrezult = "0"
                If Val(statusrezult) > 60 Then statusrezult = "60"
                If Val(statusrezult) < 0 Then statusrezult = "0"

                TrackBar5.Value = (Int(Val(statusrezult)))
                If TrackBar5.Value > 0 Then Label27.Text = (LTrim(Str(TrackBar5.Value))) & "м." Else Label27.Text = "Выкл"

                statusworld("sv_hail_to_winner_time ", False)
                ' The greeting time defaults to 1 and is capped at 60.
                If statusrezult = "" Then statusrezult = "1"
                If Val(statusrezult) > 60 Then statusrezult = "60"
                TrackBar15.Value = Val(statusrezult)
                GroupBox41.Text = "Время приве-вия " & LTrim(Str(TrackBar15.Value)) & "м"


                statusworld("sv_vote_time ", False)
                ' The vote time defaults to 0.5 and is clamped to 0–10.
                If statusrezult = "" Then statusrezult = "0.5"
                If Val(statusrezult) > 10 Then statusrezult = "10"
                If Val(statusrezult) < 0 Then statusrezult = "0"
                NumericUpDown7.Value = Val(statusrezult)


                ' The team number is part of the key, so teams 1 and 2 are read separately. Each
                ' defaults to 300 and resets to 300 above 1,000,000.
                statusworld("sv_startteammoney 1 ", False)
                If statusrezult = "" Then statusrezult = "300"
                If Val(statusrezult) > 1000000 Then statusrezult = "300"
                NumericUpDown8.Value = Val(statusrezult)

                statusworld("sv_startteammoney 2 ", False)
                If statusrezult = "" Then statusrezult = "300"
                If Val(statusrezult) > 1000000 Then statusrezult = "300"
                NumericUpDown9.Value = Val(statusrezult)

                statusworld("sv_remove_corpse ", False)
                If statusrezult = "" Then statusrezult = "0"
                ' The file values -1, 1 and 0 map to list positions 1, 2 and 0. Any other value
                ' leaves the selection unchanged. The weapon setting below uses the same mapping.
                If Val(statusrezult) = -1 Then DomainUpDown1.SelectedIndex = 1
                If Val(statusrezult) = 1 Then DomainUpDown1.SelectedIndex = 2
                If Val(statusrezult) = 0 Then DomainUpDown1.SelectedIndex = 0

                statusworld("sv_remove_weapon ", False)
                If statusrezult = "" Then statusrezult = "0"
                If Val(statusrezult) = -1 Then DomainUpDown2.SelectedIndex = 1
                If Val(statusrezult) = 1 Then DomainUpDown2.SelectedIndex = 2
                If Val(statusrezult) = 0 Then DomainUpDown2.SelectedIndex = 0


                statusworld("sv_teamkill_limit ", False)
                ' The teamkill limit defaults to 3 and is capped at 100.
                If statusrezult = "" Then statusrezult = "3"
                If Val(statusrezult) > 100 Then statusrezult = "100"

                NumericUpDown10.Value = Val(statusrezult)
                statusworld("sv_dump_online_statistics_period ", False)
                ' Any non-empty period value checks CheckBox48; the number itself is not shown.
                If statusrezult = "" Then CheckBox48.Checked = False Else CheckBox48.Checked = True

                Dim f1name As String = TextBox22.Text + "\radmin.ltx"

                If My.Computer.FileSystem.FileExists(f1name) Then 'проверяем наличие файла
                    FileOpen(5, f1name, OpenMode.Input) 'открываем файл для чтения
                    ' Only the second line is kept. It is split at its first "=", so "abc=xyz"
                    ' gives TextBox17 "abc" and TextBox18 "xyz". Without "=", the Mid length
                    ' becomes -1 and that assignment is skipped.
                    A = LineInput(5) : A = LineInput(5)
                    FileClose(5) 'закрываем файл
                    TextBox17.Text = Mid(A, 1, InStr(A, "=") - 1)
                    TextBox18.Text = Mid(A, InStr(A, "=") + 1, Len(A))
                End If

                ' Runs once per matching line, after every field above has been set from it.
                bat()

            End If
        End While
        ' Reached even after failed statements, since errors are skipped, so file number 1 is
        ' released for the next FileOpen.
        FileClose(1) 'закрываем файл
    End Sub




End Class
