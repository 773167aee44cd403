''' <summary>
''' Reads a game statistics dump (an INI-like .ltx file of [section] headers and "key = value"
''' lines) and shows per-player details. Each time the form is activated it picks the file in the
''' games folder whose creation date matches online_dump.ltx. loadNik then fills ListBox2 with
''' "number:name" entries. Picking a player runs loaddamp, which lists that player's stats in
''' ListBox1 and loads each weapon's hit records into the shared hit array before handing them to
''' doload. The bpload flag separates the first pass after a player is picked, which builds the
''' weapon list in ComboBox1, from later passes, which filter by the chosen weapon.
''' </summary>
Public Class Form7

    ''' <summary>
    ''' Path of the chosen dump file, or an empty string when no games file shares the dump's date.
    ''' </summary>
    Dim FileDamp

    ''' <summary>
    ''' bpload is 0 while ComboBox1 is being filled with weapon names and 1 after a full loaddamp
    ''' pass. Each hit row is indexed by hit number and holds the raw lines for boneid, bonename,
    ''' deadly, targetname, pos_0 and pos_1 in columns 0 to 5.
    ''' </summary>
    Dim bpload, hit(100000, 5)

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the file search and the ListBox2
    ''' reload are repeated each time.
    ''' </summary>
    Private Sub Form7_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        FileDamp = ""
        Dim datet, LOG_DATE
        Dim td As String = Form1.TextBox22.Text + "\logs\mp_stats\" + Form1.TextBox2.Text + "\games"

        If My.Computer.FileSystem.GetFiles(td, FileIO.SearchOption.SearchTopLevelOnly, "*.ltx").Count = 0 Then
            Close()
            Exit Sub
        End If

        ' Only the date part is compared, so files created at any time on the dump's day match.
        LOG_DATE = My.Computer.FileSystem.GetFileInfo(Form1.TextBox22.Text + "\logs\mp_stats\" + Form1.TextBox2.Text + "\online_dump.ltx").CreationTime.Date

        Me.Cursor = Cursors.AppStarting

        Dim shagvpered As String

        ' When several files share the dump's date, the last one enumerated is kept.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(td, FileIO.SearchOption.SearchTopLevelOnly, "*.ltx")
            shagvpered = foundFile
            datet = My.Computer.FileSystem.GetFileInfo(shagvpered).CreationTime.Date
            If datet = LOG_DATE Then FileDamp = shagvpered

        Next

        Me.Cursor = Cursors.Default

        If FileDamp = "" Then Me.Dispose() : Exit Sub

        loadNik()

    End Sub

    Private Sub Form7_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
    End Sub

    Private Sub Form7_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ' Clearing the weapon list and resetting bpload to 0 makes the next loaddamp rebuild
        ' ComboBox1 from scratch for the newly picked player.
        ComboBox1.SelectedItem = ""
        ComboBox1.Items.Clear()
        bpload = 0
        loaddamp()
    End Sub

    ''' <summary>
    ''' ret is the last hit index for this weapon block (dwhitsscored minus one), and pushka is the
    ''' wpn_name value.
    ''' </summary>
    Sub doload(ByVal ret, ByVal pushka)
        On Error Resume Next
        Dim Distance
        Dim lasta, x2, lastb, y2
        Dim strp = "--------"

        ' The weapon name is the value with its first seven characters dropped.
        Dim totally = LTrim(RTrim(Mid(pushka, 8, Len(pushka))))

        ' On later passes with no weapon chosen, every weapon is shown, and the jump skips adding
        ' names to the list.
        If bpload = 1 And ComboBox1.SelectedItem = "" Then GoTo kand

        If bpload = 1 And ComboBox1.SelectedItem <> totally Then Exit Sub

        If bpload = 0 Then
            If ComboBox1.Items.Contains(totally) = False Then ComboBox1.Items.Add(totally)
        End If
kand:
        Dim x1, y1, z1, z2, dx, dy, dz
        Me.Cursor = Cursors.WaitCursor

        ' strp is declared outside the loop, so a hit whose deadly line matches neither case keeps
        ' the previous hit's label. The first such hit keeps the dashes.
        For i = 0 To ret
            If InStr(hit(i, 2), "deadly") <> 0 And InStr(hit(i, 2), "on") <> 0 Then strp = "Убил"
            If InStr(hit(i, 2), "deadly") <> 0 And InStr(hit(i, 2), "off") <> 0 Then strp = "Ранил"
            ' Unchecking CheckBox3 hides kills, and unchecking CheckBox4 hides wounds.
            If CheckBox3.Checked = False And strp = "Убил" Then GoTo faa
            If CheckBox4.Checked = False And strp = "Ранил" Then GoTo faa
            ListBox1.Items.Add(" ")
            ' The bone name is taken from the value with its first six characters dropped and
            ' lowercased, then turned into words by telos.
            ListBox1.Items.Add(strp + " '" + LTrim(RTrim(Mid(hit(i, 3), InStr(hit(i, 3), "=") + 2))) + "' из '" + totally + "' в " + telos(LCase(Mid(LTrim(RTrim(Mid(hit(i, 1), InStr(hit(i, 1), "=") + 2))), 7, Len(LTrim(RTrim(Mid(hit(i, 1), InStr(hit(i, 1), "=") + 2))))))))
            lasta = LTrim(RTrim(Mid(hit(i, 4), InStr(hit(i, 4), "=") + 2)))
            lastb = LTrim(RTrim(Mid(hit(i, 5), InStr(hit(i, 4), "=") + 2)))

            If CheckBox2.Checked = True Then
                ' Val stops at the first comma, so x is the first number. y is read from after the
                ' first comma, and z from after the last comma by reversing the string. For
                ' example, "1.5,2,3" gives x=1.5, y=2 and z=3.
                x1 = Val(Mid(lasta, 1, Len(lasta)))
                y1 = Val(Mid(lasta, InStr(lasta, ",") + 1, Len(lasta)))
                z1 = Val(StrReverse(Mid(StrReverse(lasta), 1, InStr(StrReverse(lasta), ",") - 1)))
                x2 = Val(Mid(lastb, 1, Len(lastb)))
                y2 = Val(Mid(lastb, InStr(lastb, ",") + 1, Len(lastb)))
                z2 = Val(StrReverse(Mid(StrReverse(lastb), 1, InStr(StrReverse(lastb), ",") - 1)))

                dx = x1 - x2
                dy = y1 - y2
                dz = z1 - z2

                If dx <= 0 Then dx = +dx
                If dy <= 0 Then dy = +dy
                If dz <= 0 Then dz = +dz
                ' This is straight-line distance. For example, (1.5,2,3) and (0,2,-1) give
                ' sqrt(1.5²+0+4²) ≈ 4.27.
                Distance = (dx ^ 2 + dy ^ 2 + dz ^ 2) ^ 0.5
                ListBox1.Items.Add("На дистанции" + Str(CSng(Distance)) + " Метра")
            End If

            ' CheckBox1 adds the two raw position lines under the hit.
            If CheckBox1.Checked = True Then
                ListBox1.Items.Add(lasta)
                ListBox1.Items.Add(lastb)
            End If
faa:
        Next
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the player list from the weapon-usage headers of the dump, skipping the per-weapon
    ''' subsections.
    ''' </summary>
    Sub loadNik()
        On Error Resume Next
        Dim mystr, mystrOrig
        Dim Nomer

        ListBox2.Items.Clear()

        Me.Cursor = Cursors.WaitCursor

        FileOpen(20, FileDamp, OpenMode.Input)
        ' A file that can't be opened is not read: the loop below would never end.
        If Err.Number <> 0 Then Me.Cursor = Cursors.Default : Exit Sub
        Do While Not EOF(20)
            mystrOrig = LineInput(20)

            mystr = LCase(mystrOrig)

            If InStr(mystr, "[wpn_usage_player_") <> 0 And InStr(mystr, "_wpn") = 0 Then
                ' "[wpn_usage_player_" is 18 characters long, so the number starts at character 19
                ' when the header begins the line. Val stops at "]", so "[wpn_usage_player_7]"
                ' gives 7.
                Nomer = Val(Mid(mystr, 19, 3))
                ' The name is read from a fixed position, the 16th line after the header. Its
                ' value after "= " becomes the text after the colon.
                For i = 1 To 16
                    mystrOrig = LineInput(20)
                    mystr = LCase(mystrOrig)
                Next
                ListBox2.Items.Add(LTrim(Str(Nomer)) + ":" + LTrim(RTrim(Mid(mystrOrig, InStr(mystrOrig, "=") + 2, Len(mystrOrig)))))
                ' The following line is consumed without being checked, so it is never tested as a
                ' header.
                mystrOrig = LineInput(20)
                mystr = LCase(mystrOrig)
            End If
        Loop
        ' Shows the number of players found.
        TextBox1.Text = ListBox2.Items.Count
        FileClose(20)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns a lowercased bone name into a descriptive phrase. The checks run in order, and later
    ''' matches overwrite earlier ones, so sided forms such as "l_forearm" win over the generic
    ''' "forearm", which in turn replaces "arm".
    ''' </summary>
    Function telos(ByVal a)
        Dim SideOnly = 0
        Dim BodyPart
        ' A side prefix alone sets SideOnly. Parts such as head or calf are appended to that
        ' prefix, so "l_calf" gives the left prefix followed by the calf word.
        If InStr(a, "l_") <> 0 Then BodyPart = "левую " : SideOnly = 1
        If InStr(a, "r_") <> 0 Then BodyPart = "правую " : SideOnly = 1
        If InStr(a, "thigh") <> 0 Then BodyPart = "бедро" : SideOnly = 0
        If InStr(a, "l_thigh") <> 0 Then BodyPart = "левое бедро" : SideOnly = 0
        If InStr(a, "r_thigh") <> 0 Then BodyPart = "правое бедро" : SideOnly = 0
        If InStr(a, "head") <> 0 Then BodyPart = BodyPart + "голову" : SideOnly = 0
        If InStr(a, "neck") <> 0 Then BodyPart = BodyPart + "шею" : SideOnly = 0
        If InStr(a, "spine") <> 0 Then BodyPart = BodyPart + "спину" : SideOnly = 0
        If InStr(a, "clavicle") <> 0 Then BodyPart = BodyPart + "ключицу" : SideOnly = 0
        If InStr(a, "calf") <> 0 Then BodyPart = BodyPart + "икру" : SideOnly = 0
        If InStr(a, "pelvis") <> 0 Then BodyPart = BodyPart + "таз" : SideOnly = 0
        If InStr(a, "arm") <> 0 Then BodyPart = BodyPart + "руку" : SideOnly = 0
        If InStr(a, "forearm") <> 0 Then BodyPart = "предплечье" : SideOnly = 0
        If InStr(a, "l_forearm") <> 0 Then BodyPart = "левое предплечье" : SideOnly = 0
        If InStr(a, "r_forearm") <> 0 Then BodyPart = "правое предплечье" : SideOnly = 0
        If InStr(a, "finger") <> 0 Then BodyPart = "палец руки" : SideOnly = 0
        If InStr(a, "l_finger") <> 0 Then BodyPart = "палец на левой руке" : SideOnly = 0
        If InStr(a, "r_finger") <> 0 Then BodyPart = "палец на правой руке" : SideOnly = 0
        If InStr(a, "toe") <> 0 Then BodyPart = "палец ноги" : SideOnly = 0
        If InStr(a, "l_toe") <> 0 Then BodyPart = "палец на левой ноге" : SideOnly = 0
        If InStr(a, "r_toe") <> 0 Then BodyPart = "палец на правой ноге" : SideOnly = 0
        If InStr(a, "hand") <> 0 Then BodyPart = "кисть" : SideOnly = 0
        If InStr(a, "l_hand") <> 0 Then BodyPart = "левую кисть" : SideOnly = 0
        If InStr(a, "r_hand") <> 0 Then BodyPart = "правую кисть" : SideOnly = 0
        ' With only a side matched, the result is the prefix plus the name from its third
        ' character on, so "l_foo" becomes the prefix plus "foo". With nothing matched, the input
        ' is returned unchanged.
        If BodyPart <> "" And SideOnly = 1 Then
            telos = BodyPart + Mid(a, 3, Len(a))
        Else : If BodyPart = "" Then
                telos = a
            Else : telos = BodyPart
            End If
        End If
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        loadNik()
    End Sub

    Sub loaddamp()
        If ListBox2.SelectedIndex < 0 Then Exit Sub

        On Error Resume Next

        Dim mystr, mystrOrig, mystr2
        Dim pot As Object = 0
        Dim rang As Object = 0
        Dim nicn As String
        Dim playt, pmyst
        Dim hyp As Object = 0
        ' The player number before the colon goes through Val and Str, so a padded number like
        ' "07" becomes "7".
        nicn = LTrim(RTrim(Str(Val(Mid(ListBox2.SelectedItem, 1, InStr(ListBox2.SelectedItem, ":") - 1)))))

        ListBox1.Items.Clear()

        Me.Cursor = Cursors.WaitCursor

        FileOpen(20, FileDamp, OpenMode.Input)
        If Err.Number <> 0 Then Me.Cursor = Cursors.Default : Exit Sub

        Do While Not EOF(20)
            mystrOrig = LineInput(20)

            mystr = LCase(mystrOrig)

            ' pot is a section state: 0 means ignore, 1 means inside this player's per-weapon
            ' subsection, and 2 means inside this player's stats section. Any header of the same
            ' family first resets it to 0, so leaving the section stops collection. The matching
            ' header line itself is not listed.
            If InStr(mystr, "[wpn_usage_player_") <> 0 Then pot = 0
            If InStr(mystr, "[wpn_usage_player_" + nicn + "_wpn") <> 0 Then
                pot = 1
            Else
                If InStr(mystr, "[player_") <> 0 Then pot = 0
                If InStr(mystr, "[player_" + nicn + "]") <> 0 Then
                    pot = 2
                Else
                    If InStr(mystr, "_player_") <> 0 Then pot = 0
                    If InStr(mystr, "_player_" + nicn + "]") <> 0 Then
                        pot = 2
                    Else
                        If pot = 2 Then
                            If InStr(mystr, "=") <> 0 Then
                                ' Rebuilds the line as "key value", assuming one space after "=".
                                ' Lines without "=" are listed trimmed.
                                mystr2 = LTrim(RTrim(Mid(mystr, 1, InStr(mystr, "=") - 1))) + " "
                                mystr2 = mystr2 + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            Else : mystr2 = LTrim(RTrim(mystr))
                            End If
                            ' The name and the digest are taken from the original line so their
                            ' letter case is kept.
                            If InStr(mystr2, "name") <> 0 Then mystr2 = "Ник '" + LTrim(RTrim(Mid(mystrOrig, InStr(mystrOrig, "=") + 2, Len(mystrOrig)))) + "'"
                            If InStr(mystr2, "player_unique_digest") <> 0 Then mystr2 = "Хеш-код " + LTrim(RTrim(Mid(mystrOrig, InStr(mystrOrig, "=") + 2, Len(mystrOrig))))
                            If InStr(mystr2, "rank") <> 0 Then
                                ' Ranks 0 to 4 get names. Any other value leaves the "rank value"
                                ' text as it is.
                                rang = Val(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr)))
                                Select Case rang
                                    Case 0
                                        mystr2 = "Ранг 'Новичок'"
                                    Case 1
                                        mystr2 = "Ранг 'Опытный'"
                                    Case 2
                                        mystr2 = "Ранг 'Профессионал'"
                                    Case 3
                                        mystr2 = "Ранг 'Ветеран'"
                                    Case 4
                                        mystr2 = "Ранг 'Легенда'"
                                End Select
                            End If
                            If InStr(mystr2, "money") <> 0 Then mystr2 = "Деньги " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            If InStr(mystr2, "deaths") <> 0 Then mystr2 = "Умер " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            If InStr(mystr2, "eye_kills") <> 0 Then mystr2 = "Убил скрытно " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            If InStr(mystr2, "headshots_kills") <> 0 Then mystr2 = "Убил в голову " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            If InStr(mystr2, "player_ip") <> 0 Then mystr2 = "ip-адрес " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            If InStr(mystr2, "ping") <> 0 Then mystr2 = "Средний пинг " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            If InStr(mystr2, "rival") <> 0 Then mystr2 = "Количество фрагов " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            If InStr(mystr2, "totalshots") <> 0 Then mystr2 = "Количество выстрелов " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            If InStr(mystr2, "numweapons") <> 0 Then mystr2 = "Количество используемого оружия " + LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))))
                            ListBox1.Items.Add(mystr2)
                        End If

                        If pot = 1 Then
                            If InStr(mystr, "=") <> 0 Then
                                mystr2 = LTrim(RTrim(Mid(mystr, 1, InStr(mystr, "=") - 1))) + " "
                                mystr2 = mystr2 + LCase(LTrim(RTrim(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr)))))
                            Else : mystr2 = LTrim(RTrim(mystr))
                            End If

                            ' Keys like "hit_12_bonename" yield the hit number 12 in playt, and
                            ' mystr2 becomes "bonename ..." once the 7-character "hit_12_" prefix
                            ' is cut.
                            If InStr(mystr2, "hit_") <> 0 Then
                                playt = LTrim(RTrim(Str(Val(Mid(mystr2, 5, Len(mystr))))))
                                mystr2 = LTrim(LTrim(Mid(mystr2, Len("hit_" + playt + "_") + 1, Len(mystr))))
                            End If

                            ' playt keeps the number from the last hit_ line, so each field lands
                            ' in its own hit's row.
                            If InStr(mystr2, "boneid") <> 0 Then hit(playt, 0) = mystr
                            If InStr(mystr2, "bonename") <> 0 Then hit(playt, 1) = mystr 'nazvanie
                            If InStr(mystr2, "deadly") <> 0 Then hit(playt, 2) = mystr 'letalno
                            If InStr(mystr2, "targetname") <> 0 Then hit(playt, 3) = mystrOrig 'ubil
                            If InStr(mystr2, "pos_0") <> 0 Then hit(playt, 4) = mystr
                            If InStr(mystr2, "pos_1") <> 0 Then hit(playt, 5) = mystr
                            ' The hit count must appear before wpn_name in the block, because
                            ' doload runs as soon as wpn_name is read. Without it, hyp keeps the
                            ' previous weapon's value.
                            If InStr(mystr2, "dwhitsscored") <> 0 Then hyp = Val(Mid(mystr, InStr(mystr, "=") + 2, Len(mystr))) - 1

                            pmyst = LTrim(RTrim(Mid(mystrOrig, InStr(mystrOrig, "=") + 2, Len(mystrOrig))))

                            If InStr(mystr2, "wpn_name") <> 0 Then Call doload(hyp, pmyst)

                        End If
                    End If
                End If
            End If
        Loop
        FileClose(20)
        Me.Cursor = Cursors.Default
        ' From now on, doload filters by the weapon chosen in ComboBox1 instead of collecting
        ' names.
        bpload = 1

    End Sub

    ''' <summary>
    ''' Choosing a weapon rescans the file with bpload at 1, so only that weapon's hits are listed.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        loaddamp()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The display checkboxes rescan only when a player is selected, applying the new filters
        ' to ListBox1.
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        loaddamp()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        loaddamp()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        loaddamp()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        loaddamp()
    End Sub
End Class
