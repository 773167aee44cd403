' Turns this form's controls into the strings and fields that the rest of the form uses. Many
' handlers store a "key=value" text in a form field, such as frcrspwn, fraglimit, psw or
' artrettime, and then call bat(). Others set statusrezult and pass a server variable name to
' statusworld and VervUpr. Button4 finds the game folder, its executable and the app data folder
' named in fsgame.ltx, and asks the user again until that folder exists. MpRefresh fills ComboBox1
' and Form5.ListBox1 with map names, and the game field decides which executable name is accepted.
Imports System.IO
Imports System.IO.Path
Imports Microsoft.Win32
Imports Microsoft.Win32.RegistryKey
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' CheckBox14 through CheckBox19 all share this body and call Golosovanie with -1 whichever box
    ''' changed or which way it changed.
    ''' </summary>
    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        Golosovanie(-1)
    End Sub

    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        Golosovanie(-1)
    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        Golosovanie(-1)
    End Sub

    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        Golosovanie(-1)
    End Sub

    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        Golosovanie(-1)
    End Sub

    Private Sub CheckBox19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        Golosovanie(-1)
    End Sub

    Private Sub TrackBar6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll
        Respawn()
    End Sub
    ''' <summary>
    ''' The radio buttons decide the key. RadioButton1 or RadioButton2 gives "frcrspwn=N" and
    ''' RadioButton3 or RadioButton4 gives "reinf=N". For example, a value of 15 with RadioButton3
    ''' gives "reinf=15" and the caption "Рождать через 15 с.". If no radio button is checked,
    ''' frcrspwn keeps its old text but bat still runs.
    ''' </summary>
    Sub Respawn()

        ' The caption is updated here for any positive value before the radio checks, so zero and
        ' -1 only get a caption inside the branches below.
        If TrackBar6.Value > 0 Then
            GroupBox12.Text = "Рождать через " + LTrim(Str(TrackBar6.Value)) + " с."
        End If
        If RadioButton1.Checked Or RadioButton2.Checked Then
            frcrspwn = "frcrspwn=" & LTrim(Str(TrackBar6.Value))
            If TrackBar6.Value = 0 Then
                GroupBox12.Text = "Не возрождать"
                frcrspwn = "frcrspwn=0"
            End If
            If TrackBar6.Value = -1 Then
                ' Setting Value from code raises ValueChanged, not Scroll, so this does not
                ' re-enter Respawn.
                TrackBar6.Value = 0
                GroupBox12.Text = "Не возрождать"
                frcrspwn = "frcrspwn=0"
            End If
        End If

        ' Here -1 is kept as "reinf=-1" rather than reset to 0, unlike the frcrspwn branch above.
        If RadioButton3.Checked Or RadioButton4.Checked Then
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
        bat()
    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        ' Str puts a leading space before non-negative numbers and LTrim removes it, so 20 becomes
        ' " 20", then "20", and the field holds "fraglimit=20".
        VervUpr("sv_fraglimit", LTrim(Str(NumericUpDown3.Value)))
        fraglimit = "fraglimit=" & LTrim(Str(NumericUpDown3.Value))
        bat()
    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
        VervUpr("sv_timelimit", LTrim(Str(NumericUpDown4.Value)))
        timelimit = "timelimit=" & LTrim(Str(NumericUpDown4.Value))
        bat()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim tmp
        ' The text is trimmed, and if it contains / \ [ ] { } it is dropped entirely. So "  pass "
        ' gives "psw=pass", while "ab/c" leaves psw empty.
        tmp = LTrim(RTrim(TextBox3.Text))
        If InStr(tmp, "/") <> 0 Or InStr(tmp, "\") <> 0 Or InStr(tmp, "[") <> 0 Or InStr(tmp, "]") <> 0 Or InStr(tmp, "{") <> 0 Or InStr(tmp, "}") <> 0 Then
            tmp = ""
        End If
        If tmp <> "" Then
            psw = "psw=" + tmp
        Else : psw = ""
        End If
        bat()
    End Sub

    Private Sub CheckBox20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If CheckBox20.Checked Then
            ' statusrezult is assigned before statusworld is called because statusworld gets only
            ' the name, which carries a trailing space. VervUpr gets the bare name and the value.
            ' The three handlers below follow the same pattern.
            statusrezult = "1"
            statusworld("sv_auto_team_balance ", True)
            VervUpr("sv_auto_team_balance", "1")
        Else
            statusrezult = "0"
            statusworld("sv_auto_team_balance ", True)
            VervUpr("sv_auto_team_balance", "0")
        End If
    End Sub

    Private Sub CheckBox21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox21.CheckedChanged
        If CheckBox21.Checked Then
            statusrezult = "1"
            statusworld("sv_auto_team_swap ", True)
            VervUpr("sv_auto_team_swap", "1")
        Else
            statusrezult = "0"
            statusworld("sv_auto_team_swap ", True)
            VervUpr("sv_auto_team_swap", "0")
    End If
    End Sub

    Private Sub CheckBox22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox22.CheckedChanged
        If CheckBox22.Checked Then
            statusrezult = "1"
            statusworld("sv_friendly_indicators ", True)
            VervUpr("sv_friendly_indicators", "1")
        Else
            statusrezult = "0"
            statusworld("sv_friendly_indicators ", True)
            VervUpr("sv_friendly_indicators", "0")
        End If
    End Sub

    Private Sub CheckBox23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged
        If CheckBox23.Checked Then
            statusrezult = "1"
            statusworld("sv_friendly_names ", True)
            VervUpr("sv_friendly_names", "1")
        Else
            statusrezult = "0"
            statusworld("sv_friendly_names ", True)
            VervUpr("sv_friendly_names", "0")
        End If
    End Sub

    Private Sub CheckBox24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox24.CheckedChanged
        ' Unlike the server-variable checkboxes, this one only rebuilds the actret field and calls
        ' bat.
        If CheckBox24.Checked <> True Then
            actret = "actret=0"
        Else
            actret = "actret=1"
        End If
        bat()
    End Sub


    ''' <summary>
    ''' On every scroll step this updates the caption and statusworld, but VervUpr is only reached
    ''' through the MouseCaptureChanged handler below.
    ''' </summary>
    Private Sub TrackBar8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar8.Scroll
        GroupBox17.Text = "Зад. появ. артефакта " + LTrim(Str(TrackBar8.Value)) + "c."
        statusrezult = LTrim(Str(TrackBar8.Value))
        statusworld("sv_artefact_respawn_delta ", True)

    End Sub

    ''' <summary>
    ''' Mouse capture changes when a drag on the thumb starts and ends, so VervUpr receives the
    ''' value at those moments rather than at every tick.
    ''' </summary>
    Private Sub TrackBar8_MouseCaptureChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar8.MouseCaptureChanged
        VervUpr("sv_artefact_respawn_delta", LTrim(Str(TrackBar8.Value)))
    End Sub

    Private Sub TrackBar9_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar9.Scroll
        GroupBox18.Text = "Количество артеф. " + LTrim(Str(TrackBar9.Value))
        anum = "anum=" + LTrim(Str(TrackBar9.Value))
        bat()
    End Sub

    Private Sub TrackBar10_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar10.Scroll
        arttimer()
    End Sub

    ''' <summary>
    ''' RadioButton3 allows 0 to 300 and writes "artrettime=N". RadioButton4 caps the value at 180
    ''' and writes "astime=N" into the same artrettime field. For example, 250 under RadioButton4
    ''' becomes 180 and gives "astime=180". With neither button checked, only bat runs.
    ''' </summary>
    Sub arttimer()
        If RadioButton3.Checked Then
            TrackBar10.Maximum = 300
            If TrackBar10.Value > 0 Then
                GroupBox19.Text = "Через " + LTrim(Str(TrackBar10.Value)) + "c. арт. вер-ся на базу"
                artrettime = "artrettime=" + LTrim(Str(TrackBar10.Value))
            Else
                GroupBox19.Text = "Арт. вер-ся сразу на базу"
                artrettime = "artrettime=0"
            End If
        End If

        If RadioButton4.Checked Then
            ' The value is clamped before the maximum is lowered, so a thumb left at 250 under
            ' RadioButton3 ends at 180.
            If TrackBar10.Value > 180 Then
                TrackBar10.Value = 180
            End If
            TrackBar10.Maximum = 180
            If TrackBar10.Value > 0 Then
                GroupBox19.Text = LTrim(Str(TrackBar10.Value)) + "c. арт. лежит"
                artrettime = "astime=" + LTrim(Str(TrackBar10.Value))
            Else
                GroupBox19.Text = "арт. лежит на месте"
                artrettime = "astime=0"
            End If
        End If
        bat()
    End Sub
    Sub VkFiles()

        ' TextBox10 gets the process's current directory, which is not necessarily the game
        ' folder.
        TextBox10.Text = My.Computer.FileSystem.CurrentDirectory
    End Sub
    ''' <summary>
    ''' Sets the game folder, the game executable and the user data folder in one pass. TextBox25,
    ''' TextBox26 and TextBox27 then mirror TextBox5, TextBox7 and TextBox8 once a valid data folder
    ''' is known.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim fff
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "Укажите папку с игрой"
        fff = FolderBrowserDialog1.ShowDialog

            If fff = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            TextBox5.Text = ""
            TextBox5.Text = FolderBrowserDialog1.SelectedPath
            If LCase(My.Computer.FileSystem.GetName(TextBox5.Text)) = "bin" Then
                ' A chosen bin folder, in any case, loses its last four characters, so
                ' "C:\Game\bin" becomes "C:\Game".
                TextBox5.Text = Mid(TextBox5.Text, 1, Len(TextBox5.Text) - 4)
            End If
            ' The root path with a trailing backslash is taken before "\bin" may be appended
            ' below, so fsgame.ltx is looked for in the root and not in bin.
            MestoPolojeniyaLTX = TextBox5.Text + "\"
            TestServrFile()
            If My.Computer.FileSystem.DirectoryExists(TextBox5.Text + "\mp") Then
                TextBox9.Text = TextBox5.Text + "\mp"
                MpRefresh()
            End If
            ' From here on TextBox5 may point at bin, and the executable lookups below use it.
            If My.Computer.FileSystem.DirectoryExists(TextBox5.Text & "\bin") Then

                TextBox5.Text = TextBox5.Text & "\bin"


            End If
            TextBox7.Text = ""
            ' game must equal the whole text including its leading " & ", so any other value
            ' leaves TextBox7 empty.
            If My.Computer.FileSystem.FileExists(TextBox5.Text & "\stalker_ccs.exe") And game = " & S.T.A.L.K.E.R.: Clear Sky" Then
                TextBox7.Text = TextBox5.Text & "\stalker_ccs.exe"
            End If

            If My.Computer.FileSystem.FileExists(TextBox5.Text & "\stalker_ccop.exe") And game = " & S.T.A.L.K.E.R.: Call Of Pripyat" Then
                TextBox7.Text = TextBox5.Text & "\stalker_ccop.exe"
                TextBox8.Text = ""

            End If

            If My.Computer.FileSystem.FileExists(MestoPolojeniyaLTX + "fsgame.ltx") Then

                ' Mode 1 is OpenMode.Input, and file number 9 stays in use until the FileClose
                ' below.
                FileOpen(9, MestoPolojeniyaLTX + "fsgame.ltx", 1)
                Dim v, vv
                Do While Not EOF(9)
                    v = LineInput(9)
                    ' The first line that contains both "$app_data_root$" and "true", in any case,
                    ' is used. The text after its last "|" becomes the data folder; for
                    ' "a|b|C:\Data\" that is "C:\Data\".
                    If InStr(LCase(v), LCase("$app_data_root$")) <> 0 And InStr(LCase(v), LCase("true")) <> 0 Then
                        vv = Mid(StrReverse(v), 1, InStr(StrReverse(v), "|") - 1)
                        TextBox22.Text = StrReverse(vv)
                        Exit Do
                    End If
                Loop
                FileClose(9)
                ' LoadAllLTX runs after file 9 is closed, whether or not a data root line was
                ' found.
                LoadAllLTX()


                ' Each pass removes one trailing backslash and derives the Screenshots path. If
                ' the folder does not exist, the user is asked for it again. The loop ends when
                ' the folder exists or the dialog is cancelled, and an empty TextBox22 also leads
                ' to the dialog.
                Do
                    If TextBox22.Text <> "" Then
                        If InStr(StrReverse(LTrim(RTrim(TextBox22.Text))), "\") = 1 Then
                            TextBox22.Text = Mid(LTrim(RTrim(TextBox22.Text)), 1, Len(LTrim(RTrim(TextBox22.Text))) - 1)
                        End If

                        TextBox6.Text = TextBox22.Text + "\Screenshots"

                    End If
                    If My.Computer.FileSystem.DirectoryExists(TextBox22.Text) Then
                        Exit Do
                    Else
                        FolderBrowserDialog1.Description = "Укажите папку с UZER.LTX"
                        FolderBrowserDialog1.ShowNewFolderButton = False
                        fff = FolderBrowserDialog1.ShowDialog
                        FolderBrowserDialog1.Description = ""
                        If fff = Windows.Forms.DialogResult.OK Then
                            TextBox22.Text = FolderBrowserDialog1.SelectedPath
                        Else

                            Exit Do
                        End If
                    End If
                Loop
                ' The Screenshots folder is created only under an existing data folder.
                If My.Computer.FileSystem.DirectoryExists(TextBox6.Text) = False And My.Computer.FileSystem.DirectoryExists(TextBox22.Text) = True Then
                    My.Computer.FileSystem.CreateDirectory(TextBox6.Text)
                End If
                ' If the data folder still does not exist, both paths are cleared.
                If My.Computer.FileSystem.DirectoryExists(TextBox22.Text) = False Then
                    TextBox6.Text = ""
                    TextBox22.Text = ""

                End If
            End If
            ' Settings are saved and defaults applied only after an OK choice that produced an
            ' existing data folder.
            If My.Computer.FileSystem.DirectoryExists(TextBox22.Text) Then
                My.Settings.Save()
                NastPoUmolchaniu()
            End If
        End If
        ' This sits outside the OK check, so on cancel the mirror boxes are refreshed from
        ' whatever paths were already set.
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text) Then
            TextBox25.Text = TextBox5.Text
            TextBox26.Text = TextBox7.Text
            TextBox27.Text = TextBox8.Text

        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim fff, ddd
        OpenFileDialog1.Multiselect = False 'нельзя выделять сразу много файлов !!!
        ' The filter has an empty description and only lists .exe files.
        OpenFileDialog1.Filter = "|*.exe"
        OpenFileDialog1.FileName = "*.exe"
        OpenFileDialog1.DefaultExt = "stalker_ccs.exe"
        OpenFileDialog1.InitialDirectory = TextBox5.Text
        fff = OpenFileDialog1.ShowDialog
        If fff = Windows.Forms.DialogResult.OK Then
            ddd = OpenFileDialog1.FileName 'эта строчка показывает путь к файлу
            ' InStr gives a position, and And with True keeps it, so any match counts as true. The
            ' match is case-sensitive, and LoadKontrolerIni runs only when the file name fits the
            ' current game.
            If InStr(ddd, "stalker_ccs.exe") And game = " & S.T.A.L.K.E.R.: Clear Sky" Then
                TextBox7.Text = OpenFileDialog1.FileName 'это строчка вставляет имя в текст бокс
                LoadKontrolerIni()
            End If
            If InStr(ddd, "stalker_ccop.exe") And game = " & S.T.A.L.K.E.R.: Call Of Pripyat" Then
                TextBox7.Text = OpenFileDialog1.FileName 'это строчка вставляет имя в текст бокс
                LoadKontrolerIni()
            End If
        End If
        ' TextBox26 is refreshed even when the dialog is cancelled.
        TextBox26.Text = TextBox7.Text
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim fff
        ' For Call Of Pripyat the second executable is cleared and no dialog opens.
        If game = " & S.T.A.L.K.E.R.: Call Of Pripyat" Then
            TextBox8.Text = ""
            TextBox27.Text = TextBox8.Text
            Exit Sub
        End If
        OpenFileDialog1.Multiselect = False 'нельзя выделять сразу много файлов !!!
        OpenFileDialog1.Filter = "|*.exe"
        OpenFileDialog1.FileName = "*.exe"
        OpenFileDialog1.DefaultExt = "xrsace2_1510.exe"
        OpenFileDialog1.InitialDirectory = TextBox5.Text
        fff = OpenFileDialog1.ShowDialog
        If fff = Windows.Forms.DialogResult.OK Then
            TextBox8.Text = OpenFileDialog1.FileName 'это строчка вставляет имя в текст бокс
        End If
        TextBox27.Text = TextBox8.Text
    End Sub
    ''' <summary>
    ''' Both lists are rebuilt from scratch. ComboBox1 then reselects the current map, and an empty
    ''' TextBox9 leaves them untouched.
    ''' </summary>
    Sub MpRefresh()
        If TextBox9.Text = "" Then : Exit Sub : End If
        Dim a, i, k, v, fsfs
        a = My.Computer.FileSystem.GetFiles(TextBox9.Text, FileIO.SearchOption.SearchAllSubDirectories, "*.*").Count
        ComboBox1.Items.Clear()
        Form5.ListBox1.Items.Clear()

            For i = 0 To (a - 1)
            ' Each file's name is cut at its first dot, so "map_x.dds" gives "map_x", and MapInfo
            ' maps that to the displayed name.
            k = My.Computer.FileSystem.GetFiles(TextBox9.Text, FileIO.SearchOption.SearchAllSubDirectories, "*.*")(i)
            v = My.Computer.FileSystem.GetName(k)
            fsfs = LTrim(RTrim(Mid(v, 1, InStr(v, ".") - 1)))
            ComboBox1.Items.Add(MapInfo(fsfs, "name"))
            Form5.ListBox1.Items.Add(MapInfo(fsfs, "name"))
        Next i
        Dim pp
        ' The last three characters ("\mp") are removed to get the root, so "C:\Game\mp" leads to
        ' "C:\Game\gamedata\levels".
        pp = Mid(TextBox9.Text, 1, Len(TextBox9.Text) - 3) & "\gamedata\levels"
        If My.Computer.FileSystem.DirectoryExists(pp) = True Then
            a = My.Computer.FileSystem.GetDirectories(pp, FileIO.SearchOption.SearchTopLevelOnly, "*.*").Count
            For i = 0 To (a - 1)


                Dim lv
                k = My.Computer.FileSystem.GetDirectories(pp, FileIO.SearchOption.SearchTopLevelOnly, "*.*")(i)
                ' The level folder's last path segment is the default name when level.ltx has no
                ' map reference.
                v = StrReverse(Mid(StrReverse(k), 1, InStr(StrReverse(k), IO.Path.DirectorySeparatorChar) - 1))
                If My.Computer.FileSystem.FileExists(k & "\level.ltx") Then
                    FileOpen(7, k & "\level.ltx", 1)
                    Do While Not EOF(7)
                        lv = LCase(LineInput(7))
                        ' Lines are lower-cased and the last line containing "map\map_" wins. The
                        ' eight characters of that marker are skipped, so "texture = map\map_pool"
                        ' gives "pool".
                        If InStr(lv, "map\map_") <> 0 Then
                            v = LTrim(RTrim(Mid(lv, InStr(lv, "map\map_") + 8, Len(lv))))
                        End If

                    Loop
                    FileClose(7)
                    ' Only level folders that contain a level.ltx add an entry.
                    ComboBox1.Items.Add(v)
                    Form5.ListBox1.Items.Add(v)
                End If
            Next i

        End If
        ComboBox1.SelectedItem = map
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        ' The limit of 260 is shared with ColorPravila, so with a 4-character ColorPravila and 50
        ' typed characters the caption shows 206.
        GroupBox26.Text = "Правила сервера: " + LTrim(Str(260 - Len(ColorPravila) - Len(TextBox11.Text))) + " символов осталось"
        ServerRules = TextBox11.Text
    End Sub

    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged
        InitialMoney = NumericUpDown5.Value
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Dim ChosenItem, ii
        ChosenItem = CheckedListBox1.SelectedIndex

        ' Up to 30 items may be checked. One more than that unchecks the selected item and shows
        ' the excess. In that case DenyObject is not rebuilt and keeps its previous text.
        If 30 - CheckedListBox1.CheckedIndices.Count < 0 Then
            GroupBox28.Text = "Запрещеные предметы: " + LTrim(Str(0 - (30 - CheckedListBox1.CheckedIndices.Count))) + " Убери"
            CheckedListBox1.SetItemChecked(ChosenItem, False)
        Else
            GroupBox28.Text = "Запрещеные предметы: " + LTrim(Str(30 - CheckedListBox1.CheckedIndices.Count)) + " Осталось"

        DenyObject = ""
            ' Indices 0 to 72 are read, so the list needs at least 73 items. Checked items 2 and
            ' 15 give "/2/15/", and none gives "/".
            For ii = 0 To 72
            If CheckedListBox1.GetItemChecked(ii) Then
                DenyObject = DenyObject + "/" + LTrim(Str(ii))
            
            End If
            Next ii
            DenyObject = DenyObject + "/"
        End If
    End Sub

    Private Sub CheckBox25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox25.CheckedChanged
        If CheckBox25.Checked Then
            ' While frozen, TrackBar3 is disabled, and FreezeTime is set before bat runs.
            FreezeTime = 1
            TrackBar3.Enabled = False
        Else
            TrackBar3.Enabled = True
            FreezeTime = 0
        End If
        bat()
    End Sub

    Private Sub CheckBox26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox26.CheckedChanged
        ' Checked is compared with 0, which equals False, so an unchecked box gives 0. This
        ' handler and the next do not call bat.
        If CheckBox26.Checked = 0 Then
            DisableRename = 0
        Else
            DisableRename = 1
        End If
    End Sub

    Private Sub CheckBox27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox27.CheckedChanged
        If CheckBox27.Checked = 0 Then
            AutoCheckEnable = 0
        Else
            AutoCheckEnable = 1
        End If
    End Sub

End Class
