' Manages the form's dedicated-server settings: the host and port fields, the ping limit,
' detection of the game edition, and switching between server profiles that are each described by
' an .ltx file. LoadAllLTX fills ComboBox5 and stores each profile's folder in CotalogLTX at the
' same index as its item. The selection handler looks up that folder and hands it to
' NewProfServer. NewProfServer backs up the live controller .ini and Сервак.bat into the
' AdminProfile folder of the profile being left, restores or seeds them for the new profile, and
' then resets the form. The host and port handlers keep the shared strings localhost, portgs and
' portcl up to date and then call bat().
Imports System.IO
Imports System.Security.Cryptography
Imports WindowsApplication6.Form1


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Host text containing a slash, backslash, bracket or brace is blanked, and an empty result
    ''' falls back to localhost, so "my/host" stores "localhost". The field is updated before bat()
    ''' is called.
    ''' </summary>
    Private Sub TextBox24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged
        Dim lt As Object
        lt = TextBox24.Text
        If InStr(lt, "/") <> 0 Or InStr(lt, "\") <> 0 Or InStr(lt, "[") <> 0 Or InStr(lt, "]") <> 0 Or InStr(lt, "{") <> 0 Or InStr(lt, "}") <> 0 Then
            lt = ""
        End If
        If lt = "" Then
            lt = "localhost"
        End If
        localhost = lt
        bat()
    End Sub

    ''' <summary>
    ''' In the portgs spinner, -1 means the port is switched off. The old value is parsed back out
    ''' of portgs, and comparing it with the new value shows whether the user stepped up or down.
    ''' The spinner skips 0 and any value already held by NumericUpDown23 or NumericUpDown27.
    ''' </summary>
    Private Sub NumericUpDown24_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown24.ValueChanged
        'portgs
        Dim lt As Object
        ' Mid from position 8 drops the seven-character "portgs=" prefix, so "portgs=5445" gives
        ' 5445 and "portgs=-1" gives -1.
        lt = Val(Mid(portgs, 8, Len(portgs)))
        ' Stepping down onto 0 turns the port off and disables the other two spinners. Assigning
        ' Value raises ValueChanged again, so this handler re-enters before the following lines
        ' run.
        If NumericUpDown24.Value = 0 And NumericUpDown24.Value < lt Then
            NumericUpDown24.Value = -1
            portcl = ""
            portsv = ""
            portgs = "portgs=-1"
            NumericUpDown23.Enabled = False
            NumericUpDown27.Enabled = False
        End If
        ' Stepping up from -1 onto 0 jumps to 1 and rebuilds the client and server port strings.
        ' LTrim removes the leading space that Str puts before a positive number.
        If NumericUpDown24.Value = 0 And NumericUpDown24.Value > lt Then
            NumericUpDown24.Value = 1
            NumericUpDown23.Enabled = True
            NumericUpDown27.Enabled = True
            portcl = "portcl=" & LTrim(Str(NumericUpDown27.Value))
            portsv = "portsv=" & LTrim(Str(NumericUpDown23.Value))
        End If

        ' When the value moves up, each clash bumps it by one, and each bump re-enters the
        ' handler. With 5445 and 5446 taken, a step from 5444 to 5445 ends at 5447. The 65533
        ' bound keeps two bumps at or below 65535.
        If NumericUpDown24.Value <= 65533 And NumericUpDown24.Value > lt Then
            If NumericUpDown24.Value = NumericUpDown23.Value Then
                NumericUpDown24.Value = NumericUpDown24.Value + 1
            End If
            If NumericUpDown24.Value = NumericUpDown27.Value Then
                NumericUpDown24.Value = NumericUpDown24.Value + 1
            End If
        End If
        ' When the value moves down, clashes step it down instead, and the bound of 3 keeps two
        ' steps at 1 or more.
        If NumericUpDown24.Value >= 3 And NumericUpDown24.Value < lt Then
            If NumericUpDown24.Value = NumericUpDown23.Value Then
                NumericUpDown24.Value = NumericUpDown24.Value - 1
            End If
            If NumericUpDown24.Value = NumericUpDown27.Value Then
                NumericUpDown24.Value = NumericUpDown24.Value - 1
            End If
        End If
        portgs = "portgs=" & LTrim(Str(NumericUpDown24.Value))
        bat()
    End Sub

    ''' <summary>
    ''' Uses the same direction-based clash rule for portcl against NumericUpDown23 and
    ''' NumericUpDown24, but 0 has no special off meaning here.
    ''' </summary>
    Private Sub NumericUpDown27_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown27.ValueChanged
        'portcl
        Dim lt As Object
        lt = Val(Mid(portcl, 8, Len(portcl)))
        If NumericUpDown27.Value <= 65533 And NumericUpDown27.Value > lt Then
            If NumericUpDown27.Value = NumericUpDown23.Value Then
                NumericUpDown27.Value = NumericUpDown27.Value + 1
            End If
            If NumericUpDown27.Value = NumericUpDown24.Value Then
                NumericUpDown27.Value = NumericUpDown27.Value + 1
            End If
        End If
        If NumericUpDown27.Value >= 3 And NumericUpDown27.Value < lt Then
            If NumericUpDown27.Value = NumericUpDown23.Value Then
                NumericUpDown27.Value = NumericUpDown27.Value - 1
            End If
            If NumericUpDown27.Value = NumericUpDown24.Value Then
                NumericUpDown27.Value = NumericUpDown27.Value - 1
            End If
        End If
        portcl = "portcl=" & LTrim(Str(NumericUpDown27.Value))
        bat()
    End Sub

    ''' <summary>
    ''' The ping limit is stored in statusrezult before statusworld is called, and it is then passed
    ''' with its setting name to VervUpr.
    ''' </summary>
    Private Sub NumericUpDown28_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown28.ValueChanged
        statusrezult = LTrim(Str(NumericUpDown28.Value))
        statusworld("sv_max_ping_limit ", True)
        VervUpr("sv_max_ping_limit", LTrim(Str(NumericUpDown28.Value)))
    End Sub

#Region "Опознование серверных файлов папки gamedata\configs"
    ''' <summary>
    ''' Only the first line mentioning both $app_data_root$ and true, in any case, is read from each
    ''' .ltx found anywhere below MestoPolojeniyaLTX. fsgame.ltx is always item 0.
    ''' </summary>
    Private Sub LoadAllLTX()
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add("fsgame.ltx")
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(MestoPolojeniyaLTX, _
                                    FileIO.SearchOption.SearchAllSubDirectories, "*.ltx")
            Dim Line As Object
            Dim name As Object
            Dim nomer As Object

            Dim DirectoryName As String
            DirectoryName = foundFile
            ' Closes file number 9 if a read that failed before left it open.
            FileClose(9)
            FileOpen(9, DirectoryName, OpenMode.Input)
            Do While Not EOF(9)
                Line = LineInput(9)
                If InStr(LCase(Line), LCase("$app_data_root$")) <> 0 And InStr(LCase(Line), LCase("true")) <> 0 Then
                    name = My.Computer.FileSystem.GetName(DirectoryName)
                    ' FindString matches by prefix and ignores case, so a file name found in
                    ' several folders is added once.
                    If Not ComboBox5.FindString(name) >= 0 Then
                        ComboBox5.Items.Add(My.Computer.FileSystem.GetName(DirectoryName))
                    End If

                    ' Keeps the text after the last "|" by reversing the line, cutting before the
                    ' first "|" and reversing back. For "x|y|C:\Srv" this gives "C:\Srv".
                    Line = StrReverse(Mid(StrReverse(Line), 1, InStr(StrReverse(Line), "|") - 1))
                    ' Drops a leading control character, such as a tab after the "|".
                    If Asc(Mid(Line, 1, 1)) < 30 Then
                        Line = Mid(Line, 2, Len(Line))
                    End If

                    nomer = ComboBox5.FindString(name)
                    CotalogLTX(nomer) = Line
                    ' Only a folder holding user.ltx keeps its item. A removed item's CotalogLTX
                    ' slot is overwritten if another item later takes that index. Either way,
                    ' scanning of this file stops here.
                    If My.Computer.FileSystem.FileExists(CotalogLTX(nomer) + "\user.ltx") Then
                        Exit Do
                    Else
                        ComboBox5.Items.RemoveAt(nomer)
                        Exit Do
                    End If
                End If
            Loop
            FileClose(9)
        Next foundFile
    End Sub
#End Region

#Region "Поиск S.T.A.L.K.E.R файлов"
    ''' <summary>
    ''' Under On Error Resume Next, a missing or unreadable xrEngine.exe leaves game1 as Nothing,
    ''' which fails the comparison, so that case counts as Clear Sky. Button3 is enabled only while
    ''' ProcessGame is 0.
    ''' </summary>
    Private Sub TestServrFile()
        On Error Resume Next
        Dim file As Object
        Dim game1 As Object

        If TextBox5.Text = "" Then Exit Sub
        file = TextBox5.Text & "\dedicated\xrEngine.exe"
        game1 = FileVersionInfo.GetVersionInfo(file).ProductName
        If game1 = "S.T.A.L.K.E.R.: Call Of Pripyat" Then
            game = " & S.T.A.L.K.E.R.: Call Of Pripyat"
            GroupBox23.Enabled = False
            Button3.Enabled = False
        Else
            game = " & S.T.A.L.K.E.R.: Clear Sky"
            GroupBox23.Enabled = True
            If ProcessGame = 0 Then
                Button3.Enabled = True
            End If
        End If
        Me.Text = "STALKER ADMIN " + ver + game
    End Sub
#End Region

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        TestServrFile()
    End Sub

    ''' <summary>
    ''' Reselecting the profile already shown in TextBox22 does nothing. Otherwise fsgame is cleared
    ''' before the switch.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim Catalog As Object
        Catalog = CotalogLTX(ComboBox5.SelectedIndex)
        If TextBox22.Text = Catalog Then Exit Sub
        fsgame = ""
        NewProfServer(Catalog)
    End Sub


#Region "Активация другого сервака"
    ''' <summary>
    ''' The controller .ini path is TextBox7's path with its last four characters replaced, so
    ''' C:\S\a.exe becomes C:\S\a.ini. This .ini and Сервак.bat are first copied into the old
    ''' profile's AdminProfile, replacing older copies, after SaveIniKontroler and SaveBat have been
    ''' called.
    ''' </summary>
    Private Sub NewProfServer(ByVal g As Object)
        Dim adr As Object
        Dim file0 As Object
        Dim nam As Object
        Dim file As Object

        ' Captured on entry and reused at the end for fsgame and the reselection.
        adr = ComboBox5.SelectedItem
        If Not My.Computer.FileSystem.DirectoryExists(TextBox22.Text & "\AdminProfile") Then My.Computer.FileSystem.CreateDirectory(TextBox22.Text & "\AdminProfile")

        If My.Computer.FileSystem.FileExists(TextBox7.Text) Then

            file = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini"
            nam = My.Computer.FileSystem.GetName(Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini")

            If file <> "" Then
                SaveIniKontroler()
                If My.Computer.FileSystem.FileExists(file) And nam <> "" Then
                    If My.Computer.FileSystem.FileExists(TextBox22.Text & "\AdminProfile\" & nam) Then
                        My.Computer.FileSystem.DeleteFile(TextBox22.Text & "\AdminProfile\" & nam, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                    End If
                    My.Computer.FileSystem.CopyFile(file, TextBox22.Text & "\AdminProfile\" & nam)
                End If
            End If
        End If

        file0 = TextBox5.Text & "\Сервак.bat"
        SaveBat()

        If My.Computer.FileSystem.FileExists(file0) Then
            If My.Computer.FileSystem.FileExists(TextBox22.Text & "\AdminProfile\Сервак.bat") Then
                My.Computer.FileSystem.DeleteFile(TextBox22.Text & "\AdminProfile\Сервак.bat", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            End If
            My.Computer.FileSystem.CopyFile(file0, TextBox22.Text & "\AdminProfile\Сервак.bat")
        End If

        ' From here on, TextBox22 names the new profile, so every AdminProfile path below refers
        ' to it.
        TextBox22.Text = g
        TextBox6.Text = TextBox22.Text & "\Screenshots"

        If Not My.Computer.FileSystem.DirectoryExists(TextBox6.Text) And My.Computer.FileSystem.DirectoryExists(TextBox22.Text) Then My.Computer.FileSystem.CreateDirectory(TextBox6.Text)
        ' A profile with no AdminProfile folder gets one, seeded from the live files without
        ' changing them.
        If Not My.Computer.FileSystem.DirectoryExists(TextBox22.Text & "\AdminProfile") Then
            My.Computer.FileSystem.CreateDirectory(TextBox22.Text & "\AdminProfile")
            If My.Computer.FileSystem.FileExists(TextBox7.Text) Then
                file = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini"
                nam = My.Computer.FileSystem.GetName(Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini")
                If file <> "" Then
                    If My.Computer.FileSystem.FileExists(file) And nam <> "" Then
                        My.Computer.FileSystem.CopyFile(file, TextBox22.Text & "\AdminProfile\" & nam)
                    End If
                End If
            End If
            file0 = TextBox5.Text & "\Сервак.bat"
            If My.Computer.FileSystem.FileExists(file0) Then
                My.Computer.FileSystem.CopyFile(file0, TextBox22.Text & "\AdminProfile\Сервак.bat")
            End If
        Else
            ' Otherwise the stored copies win: the live file is deleted permanently and replaced
            ' by the profile's copy. If the profile has no copy, the live file is copied into it
            ' instead.
            If My.Computer.FileSystem.FileExists(TextBox7.Text) Then
                file = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini"
                nam = My.Computer.FileSystem.GetName(Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini")
                If file <> "" Then
                    If My.Computer.FileSystem.FileExists(TextBox22.Text & "\AdminProfile\" & nam) And nam <> "" Then
                        My.Computer.FileSystem.DeleteFile(file, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                        My.Computer.FileSystem.CopyFile(TextBox22.Text & "\AdminProfile\" & nam, file)
                    ElseIf My.Computer.FileSystem.FileExists(file) And nam <> "" Then
                        My.Computer.FileSystem.CopyFile(file, TextBox22.Text & "\AdminProfile\" & nam)
                    End If
                End If
            End If
            file0 = TextBox5.Text & "\Сервак.bat"
            If My.Computer.FileSystem.FileExists(TextBox22.Text & "\AdminProfile\Сервак.bat") Then
                My.Computer.FileSystem.DeleteFile(file0, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                My.Computer.FileSystem.CopyFile(TextBox22.Text & "\AdminProfile\Сервак.bat", file0)
            ElseIf My.Computer.FileSystem.FileExists(file0) Then
                My.Computer.FileSystem.CopyFile(file0, TextBox22.Text & "\AdminProfile\Сервак.bat")
            End If
        End If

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

        ' actives is set to 1 before BlockOff and NastPoUmolchaniu run. BlockOff is called again
        ' after fsgame is set and after the reselection.
        actives = 1
        BlockOff()
        NastPoUmolchaniu()

        fsgame = adr
        BlockOff()

        bat()
        ComboBox5.SelectedItem = adr
        BlockOff()
    End Sub
#End Region

    ''' <summary>
    ''' Err.Number catches a failed Explorer start under On Error Resume Next and shows a message
    ''' box.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        On Error Resume Next
        System.Diagnostics.Process.Start("Explorer", TextBox22.Text)
        If Err.Number <> 0 Then
            MsgBox("Не получилось")
        End If
    End Sub

    ''' <summary>
    ''' Deletion happens only while ProcessUser is 0; otherwise the click does nothing. The main
    ''' fsgame.ltx entry is refused, and the user must confirm.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        Dim m As MsgBoxResult

        If ProcessUser = 0 Then
            If ComboBox5.Text = "fsgame.ltx" Then
                MsgBox("Не могу удалить основной сервер")
                Exit Sub
            End If
            m = MsgBox("Вы точно хотите удалить " + ComboBox5.Text + " и все Файлы из '" + TextBox22.Text + "'", MsgBoxStyle.YesNo)
            If (m = MsgBoxResult.No) Then Exit Sub
            fsgame = ""

            ' The .ltx may lie in a subfolder, where LoadAllLTX found it.
            My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.GetFiles(MestoPolojeniyaLTX, FileIO.SearchOption.SearchAllSubDirectories, ComboBox5.Text)(0), Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
            ' The folder path is kept here because switching profiles rewrites TextBox22.
            Dim udalit = TextBox22.Text
            LoadAllLTX()
            ' Selecting item 0 switches back to the main server profile. The switch backs up the
            ' live files into the profile being left, so its folder goes only after it.
            ComboBox5.SelectedIndex = 0
            My.Computer.FileSystem.DeleteDirectory(udalit, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
    End Sub

End Class
