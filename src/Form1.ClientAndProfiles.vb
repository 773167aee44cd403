' Launches the game client, saves and restores named admin profiles, and watches the running game
' process. The client button reads a player name from user.ltx, builds an xrEngine.exe command
' line, and stores the id of the started process in ProcessGame. Timer3, GPrioritet and the
' profile loader all check ProcessGame. Profiles are folders under AdminProfile in the TextBox22
' folder: saving copies the live settings files in with a .profile suffix, loading copies them
' back and resets the settings controls, and ProfileLoad refills ComboBox3 from the folder names
' after each save or delete. FormTestNewVersion deletes sibling application-data folders whose
' path lacks the version taken from the window title.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and starts the client command line, or brings an already running client to the front
    ''' instead of starting a second one.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If TextBox22.Text = "" Then Exit Sub
        Dim a1, a19, dk As Object
        ' First pass: a line holding "mm_net_srv_name " has its text from character 17 on taken as
        ' the name, trimmed. This assumes the key starts the line, since 16 characters are skipped
        ' wherever InStr found it.
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\user.ltx") = True Then
            FileOpen(2, TextBox22.Text & "\user.ltx", OpenMode.Input)
            Do While Not EOF(2)
                dk = LCase(LineInput(2))
                a1 = dk
                If InStr(a1, "mm_net_srv_name ") <> 0 Then
                    If Len(dk) > 17 Then nickGamer = LTrim(RTrim(Mid(dk, 17, Len(dk))))
                End If
            Loop
            FileClose(2)
        End If
        a19 = TextBox22.Text & "\user.ltx"
        ' Second pass over the same file: any line containing "name " in any case replaces
        ' nickGamer with the rest of that line, case kept. So the last such line wins over the
        ' first pass, and "mm_net_srv_name bob" also matches here.
        If My.Computer.FileSystem.FileExists(a19) = True Then
            FileOpen(2, a19, OpenMode.Input)
            Do While Not EOF(2)
                a1 = LineInput(2)
                If InStr(UCase(a1), UCase("name ")) <> 0 Then nickGamer = Mid(a1, InStr(UCase(a1), UCase("name ")) + 5, Len(a1))
            Loop
            FileClose(2)
        End If

        If portcl = "" Then
            a19 = LTrim(Str(5445))
        Else
            ' The seven characters of "portcl=" are dropped; the rest is used as the port.
            a19 = LTrim(Mid(portcl, 8, Len(portcl)))
        End If

        Dim a10

        a10 = " -fsltx ..\fsgame.ltx -start client(" + Label26.Text + "/port=" + a19 + "/Name=" + nickGamer + ")"
        a10 = "xrEngine.exe" + a10

        On Error Resume Next
        ' AppActivate raises an error when the recorded process is gone. In that case BlockOffGame
        ' runs and a new client may start; on success the running game is only focused.
        If ProcessGame <> 0 Then
            AppActivate(ProcessGame)
            If Err.Number <> 0 Then
                BlockOffGame()
            Else
                Exit Sub
            End If
        End If
        ' Cleared so an error left from AppActivate is not mistaken below for a failed launch.
        Err.Clear()
        If My.Computer.FileSystem.FileExists(TextBox8.Text) = True Then
            ' The command uses a relative exe name and ..\fsgame.ltx, so the working directory is
            ' set to TextBox5 first. The launch only happens when the file named in TextBox8
            ' exists.
            My.Computer.FileSystem.CurrentDirectory = TextBox5.Text
            ' Shell returns the new process id, which the timer, priority and profile code read
            ' from ProcessGame.
            ProcessGame = Shell(a10, AppWinStyle.NormalFocus)

        End If
        If Err.Number <> 0 Then
            BlockOffGame()
            MsgBox(Err.Description)
        ElseIf ProcessGame <> 0 Then
            ' Only a started game is watched.
            BlockOnGame()
        End If
    End Sub

    ''' <summary>
    ''' Saves the current settings files as a named profile folder. TextBox20 is read-only meanwhile
    ''' so the name cannot change mid-copy, and it is released again before each return.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If TextBox22.Text = "" Then Exit Sub
        TextBox20.ReadOnly = True
        Dim a4, b1 As Object
        Dim a1, list1 As Object
        Dim a2, rdm, strData As Object
        a4 = ""
        b1 = ""
        ' The settings file sits beside the file in TextBox7 with its last four characters
        ' replaced: "C:\g\srv.exe" gives "C:\g\srv.ini", stored in the profile as
        ' "srv.ini.profile".
        If My.Computer.FileSystem.FileExists(TextBox7.Text) Then
            SaveIniKontroler()
            b1 = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) + ".ini"
            a4 = My.Computer.FileSystem.GetName(Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) + ".ini")
        End If
        ' SaveIniKontroler and SaveBat run before any copy is taken, so the profile holds whatever
        ' they have just written.
        SaveBat()
        a1 = TextBox22.Text + "\all_server_settings.ltx"
        rdm = TextBox22.Text + "\radmin.ltx"
        list1 = TextBox22.Text + "\maprot_list.ltx"
        strData = TextBox5.Text + "\Сервак.bat"
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text + "\AdminProfile") = False Then My.Computer.FileSystem.CreateDirectory(TextBox22.Text + "\AdminProfile")
        If TextBox20.Text = "" Then
            MsgBox("Укажите имя профиля")
            TextBox20.ReadOnly = False
            Exit Sub
        Else
' Only files that exist are copied, so a profile can lack some. On load, a missing .ltx or batch
' copy makes the loader delete the matching live file.
ReInitialize:
            If My.Computer.FileSystem.DirectoryExists(TextBox22.Text + "\AdminProfile\" + TextBox20.Text) = False Then
                My.Computer.FileSystem.CreateDirectory(TextBox22.Text + "\AdminProfile\" + TextBox20.Text)
                If b1 <> "" Then
                    If My.Computer.FileSystem.FileExists(b1) = True And a4 <> "" Then My.Computer.FileSystem.CopyFile(b1, TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\" + a4 + ".profile")
                End If
                If My.Computer.FileSystem.FileExists(a1) = True Then My.Computer.FileSystem.CopyFile(a1, TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\all_server_settings.ltx.profile")
                If My.Computer.FileSystem.FileExists(rdm) = True Then My.Computer.FileSystem.CopyFile(rdm, TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\radmin.ltx.profile")
                If My.Computer.FileSystem.FileExists(list1) = True Then My.Computer.FileSystem.CopyFile(list1, TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\maprot_list.ltx.profile")
                If My.Computer.FileSystem.FileExists(strData) = True Then My.Computer.FileSystem.CopyFile(strData, TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\Сервак.bat.profile")
            Else
                a2 = MsgBox("Такой профиль уже существует. Заменить?", MsgBoxStyle.YesNo)
                If a2 = MsgBoxResult.Yes Then
                    ' Replacing removes the old folder with all its contents and jumps back to
                    ' recreate it, so no file from the old profile survives.
                    My.Computer.FileSystem.DeleteDirectory(TextBox22.Text + "\AdminProfile\" + TextBox20.Text, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    GoTo ReInitialize
                ElseIf a2 = MsgBoxResult.No Then
                    TextBox20.ReadOnly = False
                    Exit Sub
                End If
            End If
        End If
        TextBox20.ReadOnly = False
        ProfileLoad()
    End Sub
    Sub ProfileLoad()
        Dim a7 As Object
        Dim dmdir, dmN As Object
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text + "\AdminProfile") Then
            dmdir = TextBox22.Text + "\AdminProfile"
            ComboBox3.Items.Clear()
            ' Each subfolder of AdminProfile becomes one entry, named by its last path segment.
            ' The list is cleared first, so removed folders disappear.
            For dmN = 0 To My.Computer.FileSystem.GetDirectories(dmdir).Count - 1
                ' The path is reversed so the first separator marks the end of the last segment:
                ' "D:\g\AdminProfile\duel" gives "duel".
                a7 = Mid(StrReverse(My.Computer.FileSystem.GetDirectories(dmdir)(dmN)), 1, InStr(StrReverse(My.Computer.FileSystem.GetDirectories(dmdir)(dmN)), IO.Path.DirectorySeparatorChar) - 1)
                ComboBox3.Items.Add(StrReverse(a7))
            Next
        Else
            ComboBox3.Items.Clear()
        End If
    End Sub
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ' Loading is refused while a game or user process id is recorded, since live settings
        ' files are replaced below.
        If ProcessGame <> 0 Or ProcessUser <> 0 Then Exit Sub
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text + "\AdminProfile") = False Then Exit Sub
        If ComboBox3.SelectedItem = "" Then Exit Sub
        Dim a1, a4, a5, b1, a7 As Object
        a1 = ""
        b1 = "" ' Сюда заносится название файла с игровыми настройками
        ' The settings file name comes from the current TextBox7 path, so a profile's .ini copy is
        ' restored only if it was saved under the same name. Unlike the other files, a live .ini
        ' is never deleted when the profile lacks it.
        If My.Computer.FileSystem.FileExists(TextBox7.Text) Then
            a1 = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) + ".ini"
            b1 = My.Computer.FileSystem.GetName(Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) + ".ini")
        End If
        TextBox20.Text = ComboBox3.SelectedItem
        a4 = TextBox22.Text + "\all_server_settings.ltx"
        a5 = TextBox22.Text + "\radmin.ltx"
        a7 = TextBox22.Text + "\maprot_list.ltx"
        Dim strData As Object
        strData = TextBox5.Text + "\Сервак.bat"

        If b1 <> "" Then
            If My.Computer.FileSystem.FileExists(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\" + b1 + ".profile") = True Then My.Computer.FileSystem.CopyFile(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\" + b1 + ".profile", a1, True)
        End If
        ' For each .ltx file, the live copy is deleted first and then replaced from the profile.
        ' When the profile has no copy, the live file is only deleted.
        If My.Computer.FileSystem.FileExists(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\all_server_settings.ltx.profile") = True Then
            If My.Computer.FileSystem.FileExists(a4) = True Then My.Computer.FileSystem.DeleteFile(a4)
            My.Computer.FileSystem.CopyFile(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\all_server_settings.ltx.profile", a4, True)
        Else
            If My.Computer.FileSystem.FileExists(a4) = True Then My.Computer.FileSystem.DeleteFile(a4)
        End If
        If My.Computer.FileSystem.FileExists(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\radmin.ltx.profile") = True Then
            If My.Computer.FileSystem.FileExists(a5) = True Then My.Computer.FileSystem.DeleteFile(a5)
            My.Computer.FileSystem.CopyFile(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\radmin.ltx.profile", a5, True)
        Else
            If My.Computer.FileSystem.FileExists(a5) = True Then My.Computer.FileSystem.DeleteFile(a5)
        End If
        If My.Computer.FileSystem.FileExists(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\maprot_list.ltx.profile") = True Then
            If My.Computer.FileSystem.FileExists(a7) = True Then My.Computer.FileSystem.DeleteFile(a7)
            My.Computer.FileSystem.CopyFile(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\maprot_list.ltx.profile", a7, True)
        Else
            If My.Computer.FileSystem.FileExists(a7) = True Then My.Computer.FileSystem.DeleteFile(a7)
        End If
        ' The batch file is always deleted, and restored only if the profile holds one.
        If My.Computer.FileSystem.FileExists(strData) = True Then My.Computer.FileSystem.DeleteFile(strData)
        If My.Computer.FileSystem.FileExists(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\Сервак.bat.profile") = True Then
            My.Computer.FileSystem.CopyFile(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\Сервак.bat.profile", strData, True)
        End If

        ' Controls are reset before the captions are rebuilt, so the captions for TrackBar3, 8 and
        ' 9 show the reset values 0, 0 and 10. TrackBar1 and TrackBar7 keep their current values,
        ' and GroupBox16 shows TrackBar7 times ten, so 3 gives "30%".
        TextBox3.Text = ""
        TextBox2.Text = ""
        TrackBar4.Value = 0
        NumericUpDown12.Value = 0
        TrackBar6.Value = 0
        TrackBar8.Value = 0
        TrackBar10.Value = 0
        TrackBar9.Value = 10
        TrackBar3.Value = 0
        NumericUpDown11.Value = 0
        GroupBox5.Text = "Количество игроков " + LTrim(Str(TrackBar1.Value))
        GroupBox2.Text = "Время суток. Изменение*" + LTrim(Str(TrackBar3.Value))
        GroupBox7.Text = "Аномалии постоянные"
        GroupBox10.Text = "Время неуязвимости"
        GroupBox16.Text = "Повреждение своих " + LTrim(Str(TrackBar7.Value * 10)) + "%"
        GroupBox17.Text = "Зад. появ. артефакта " + LTrim(Str(TrackBar8.Value)) + "c."
        GroupBox18.Text = "Количество артеф. " + LTrim(Str(TrackBar9.Value))
        GroupBox19.Text = "Арт. вер-ся сразу на базу"
        GroupBox12.Text = "Не возрождать"
        actives = 1
        NastPoUmolchaniu()
        bat()
    End Sub

    ''' <summary>
    ''' Deletes the selected profile after a Yes answer. When it was the last one, AdminProfile
    ''' itself goes too, and ProfileLoad then finds no folder and leaves ComboBox3 empty.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text + "\AdminProfile") = False Then Exit Sub
        If ComboBox3.SelectedItem = "" Then Exit Sub
        Dim a2, fgd As Object
        fgd = ComboBox3.SelectedItem
        a2 = MsgBox("Точно хотите удалить профиль?", MsgBoxStyle.YesNo)
        If a2 = MsgBoxResult.Yes Then
            My.Computer.FileSystem.DeleteDirectory(TextBox22.Text + "\AdminProfile\" + fgd, FileIO.DeleteDirectoryOption.DeleteAllContents)
            If My.Computer.FileSystem.GetDirectories(TextBox22.Text + "\AdminProfile").Count = 0 Then My.Computer.FileSystem.DeleteDirectory(TextBox22.Text + "\AdminProfile", FileIO.DeleteDirectoryOption.DeleteAllContents)
            ProfileLoad()
        End If
    End Sub
    ''' <summary>
    ''' Polls the game: GetProcessById raises an error when no process has the id, and HasExited
    ''' forces error 5 for an ended one. Either way BlockOffGame runs; otherwise gcpuUp runs.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Dim dp4 As Object
        On Error Resume Next
        dp4 = Process.GetProcessById(ProcessGame).Id
        ' Mono still finds a process that this program started after it has exited.
        If Process.GetProcessById(ProcessGame).HasExited Then Err.Raise(5)
        If Err.Number = 0 Then
            gcpuUp()
        Else
            BlockOffGame()
        End If
    End Sub
    ''' <summary>
    ''' The caption follows TrackBar2 even with no game running, and values outside 1 to 4 change
    ''' nothing. The priority is applied only to a recorded game, and any failure, such as an ended
    ''' process, is ignored.
    ''' </summary>
    Sub GPrioritet()
        Select Case TrackBar2.Value
            Case 1
                GroupBox49.Text = "Приоритет ниже нормы"
            Case 2
                GroupBox49.Text = "Приоритет в норме"
            Case 3
                GroupBox49.Text = "Приоритет выше нормы"
            Case 4
                GroupBox49.Text = "Приоритет высокий"
        End Select
        If ProcessGame = 0 Then Exit Sub
        On Error Resume Next
        Select Case TrackBar2.Value
            Case 1
                Process.GetProcessById(ProcessGame).PriorityClass = ProcessPriorityClass.BelowNormal
            Case 2
                Process.GetProcessById(ProcessGame).PriorityClass = ProcessPriorityClass.Normal
            Case 3
                Process.GetProcessById(ProcessGame).PriorityClass = ProcessPriorityClass.AboveNormal
            Case 4
                Process.GetProcessById(ProcessGame).PriorityClass = ProcessPriorityClass.High
        End Select
    End Sub
    Private Sub TrackBar2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        GPrioritet()
    End Sub
    Sub FormTestNewVersion()
        ver = Mid(Text, Len("STALKER ADMIN ") + 1, 5)
        ' Cleanup runs only while TextBox5 is empty, and then switches to the fifth tab.
        If TextBox5.Text = "" Then
            Dim updateName, folderPath As Object
            updateName = Mid(ver, 2, Len(ver)) + ".0.0"
            folderPath = Mid(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, 1, Len(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData) - 8)
            For Each sourceDir As String In My.Computer.FileSystem.GetDirectories(folderPath, FileIO.SearchOption.SearchTopLevelOnly)
                ' A subfolder is deleted with all its contents only when its path lacks the
                ' current version string and contains "home\stalker admin\" in any case.
                If InStr(sourceDir, updateName) = 0 Then
                    If InStr(LCase(sourceDir), LCase("home\stalker admin\")) <> 0 Then
                        My.Computer.FileSystem.DeleteDirectory(sourceDir, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If
                End If
            Next
            TabControl1.SelectedIndex = 4
        End If
    End Sub
End Class
