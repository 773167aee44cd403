' Starts, tracks and stops the dedicated server and the game client, and keeps the form's controls
' in step with them. Launch handlers start a program and record its id in ProcessUser or
' ProcessGame, either directly or through TestServAndGame, which rescans running processes by main
' module path. They then call BlockOn or BlockOnGame to lock settings and enable the control
' buttons and timers. BlockOff and BlockOffGame set those ids back to zero, and that zero is how
' the handlers tell that nothing is running. Map rotation files are read into Form5's list by
' loadmaps and rewritten by writemaps.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Protected WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents TextBox9 As System.Windows.Forms.TextBox
    Public WithEvents TextBox8 As System.Windows.Forms.TextBox
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Public WithEvents TextBox22 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Captions cover TrackBar13 values 1 to 4; any other value leaves both the caption and the
    ''' priority unchanged. The priority is applied only while a server id is held.
    ''' </summary>
    Sub Prioritet()
        Select Case TrackBar13.Value
            Case 1
                GroupBox37.Text = "Приоритет ниже нормы"
            Case 2
                GroupBox37.Text = "Приоритет в норме"
            Case 3
                GroupBox37.Text = "Приоритет выше нормы"
            Case 4
                GroupBox37.Text = "Приоритет высокий"
        End Select
        If ProcessUser = 0 Then
            Exit Sub
        End If
        On Error Resume Next
        Select Case TrackBar13.Value
            Case 1
                Process.GetProcessById(ProcessUser).PriorityClass = ProcessPriorityClass.BelowNormal
            Case 2
                Process.GetProcessById(ProcessUser).PriorityClass = ProcessPriorityClass.Normal
            Case 3
                Process.GetProcessById(ProcessUser).PriorityClass = ProcessPriorityClass.AboveNormal
            Case 4
                Process.GetProcessById(ProcessUser).PriorityClass = ProcessPriorityClass.High
        End Select
        ' GetProcessById raises when the id no longer names a running process, so a non-zero Err
        ' resets the form as if the server had stopped.
        If Err.Number <> 0 Then BlockOff()
    End Sub
    ''' <summary>
    ''' Probes whether ProcessUser still names a live process and unlocks the form through BlockOff
    ''' if it does not.
    ''' </summary>
    Sub activeteprocces()
        On Error Resume Next
        Process.GetProcessById(ProcessUser)
        If Err.Number <> 0 Then BlockOff()
    End Sub
    Private Sub Button42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button42.Click
        On Error Resume Next
        Process.GetProcessById(ProcessUser).Dispose()
        Process.GetProcessById(ProcessUser).Kill()
    End Sub

    Private Sub Button11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Click
        VervUpr("quit", "")
        ' After the request the server id is checked, so the form unlocks if the process is
        ' already gone.
        activeteprocces()
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Only one server is tracked at a time; a held ProcessUser blocks a second launch.
        If ProcessUser <> 0 Then Exit Sub
        If My.Computer.FileSystem.FileExists(TextBox7.Text) = False Then
            ' Selecting tab 5 and going back raises the tab-change handling, and then the path is
            ' tested again; if the file is still missing the click ends silently.
            Dim a = TabControl1.SelectedIndex
            TabControl1.SelectedIndex = 5
            TabControl1.SelectedIndex = a
        End If
        If My.Computer.FileSystem.FileExists(TextBox7.Text) = False Then Exit Sub
        SaveBat()
        SaveIniKontroler()
        On Error Resume Next
        My.Computer.FileSystem.CurrentDirectory = TextBox5.Text
        ' Shell returns the id of the started program, which is kept in ProcessController; the
        ' server's own id is found only afterwards.
        ProcessController = Shell(TextBox7.Text & " /wait " & TextBox1.Text, AppWinStyle.NormalFocus, , 20)
        ' The pause gives the program time to start the server before TestServAndGame scans for it
        ' and sets ProcessUser.
        Sleep(200)
        TestServAndGame()
        If Err.Number <> 0 Then
            ProcessUser = 0
            MsgBox(Err.Description)
            Exit Sub
        End If
        ' Started is 2 here and 1 for a direct start in Button1_Click. If the scan found no
        ' server, BlockOn returns at once and the form stays unlocked.
        Started = 2
        BlockOn()
        Prioritet()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If LTrim(RTrim(TextBox5.Text)) = "" Then MsgBox("Не указан путь к игре ") : Exit Sub
        If My.Computer.FileSystem.DirectoryExists(LTrim(RTrim(TextBox5.Text))) = False Then
            Dim a = TabControl1.SelectedIndex
            TabControl1.SelectedIndex = 5
            TabControl1.SelectedIndex = a
        End If
        If My.Computer.FileSystem.DirectoryExists(LTrim(RTrim(TextBox5.Text))) = False Then MsgBox("Неправильно указан путь к игре" & TextBox5.Text) : Exit Sub
        SaveBat()
        My.Computer.FileSystem.CurrentDirectory = LTrim(RTrim(TextBox5.Text))
        On Error Resume Next
        My.Computer.FileSystem.CurrentDirectory = LTrim(RTrim(TextBox5.Text))
        ' The engine path is relative to the game folder set above. The arguments are TextBox1's
        ' text from character 23 onward; a 30-character text passes characters 23 to 30.
        ' Process.Start gives the server id directly.
        ProcessUser = Process.Start("dedicated\xrEngine.exe", Mid(TextBox1.Text, 23, Len(TextBox1.Text))).Id
        If Err.Number <> 0 Then
            ProcessUser = 0
            MsgBox(Err.Description)
            Exit Sub
        End If
        Started = 1
        BlockOn()
        Prioritet()
        Err.Clear()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' A tracked game is brought to the front instead of starting another. If AppActivate
        ' fails, the id is stale, so it is cleared and a new launch follows.
        If ProcessGame <> 0 Then
            AppActivate(ProcessGame)
            If Err.Number <> 0 Then
                BlockOffGame()
                Err.Clear()
            Else
                Exit Sub
            End If
        End If
        If TextBox5.Text <> "" Then
            ' The last four characters are cut off to get the folder that holds bin; for example
            ' "D:\S\xyz1" becomes "D:\S\".
            My.Computer.FileSystem.CurrentDirectory = Mid(TextBox5.Text, 1, Len(TextBox5.Text) - 4)
            If My.Computer.FileSystem.FileExists("bin\xrEngine.exe") Then
                ProcessGame = Shell("bin\xrEngine.exe", AppWinStyle.NormalFocus)
            Else
                Dim a = TabControl1.SelectedIndex
                TabControl1.SelectedIndex = 5
                TabControl1.SelectedIndex = a
                If My.Computer.FileSystem.FileExists("bin\xrEngine.exe") Then
                    ProcessGame = Shell("bin\xrEngine.exe", AppWinStyle.NormalFocus)
                Else : Exit Sub
                End If
            End If
        End If
        If Err.Number <> 0 Then
            BlockOffGame()
            MsgBox(Err.Description)
            Exit Sub
        End If
        BlockOnGame()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        ' Same reuse check as in Button2_Click, but Err is cleared in both outcomes before
        ' launching.
        If ProcessGame <> 0 Then
            AppActivate(ProcessGame)
            If Err.Number <> 0 Then
                BlockOffGame()
            Else
                Exit Sub
            End If
        End If
        Err.Clear()
        If TextBox8.Text <> "" Then
            If My.Computer.FileSystem.FileExists(TextBox8.Text) Then
                My.Computer.FileSystem.CurrentDirectory = TextBox5.Text
                ProcessGame = Shell(TextBox8.Text, AppWinStyle.NormalFocus)
            Else
                Dim a = TabControl1.SelectedIndex
                TabControl1.SelectedIndex = 5
                TabControl1.SelectedIndex = a
                If My.Computer.FileSystem.FileExists(TextBox8.Text) Then
                    My.Computer.FileSystem.CurrentDirectory = TextBox5.Text
                    ProcessGame = Shell(TextBox8.Text, AppWinStyle.NormalFocus)
                Else
                    Exit Sub
                End If
            End If
        End If
        ' The rescan clears both ids and sets them again from the running processes, so
        ' ProcessGame ends up holding the engine found by its path rather than the id that Shell
        ' returned.
        TestServAndGame()
        If Err.Number <> 0 Then
            BlockOffGame()
            MsgBox(Err.Description)
        End If
    End Sub
    ''' <summary>
    ''' Runs while a game is tracked. BlockOffGame undoes it and clears ProcessGame, so the launch
    ''' handlers start a new game.
    ''' </summary>
    Sub BlockOnGame()
        Button7.Enabled = False
        GPrioritet()
        Timer3.Enabled = True
        Button21.Enabled = False
    End Sub
    Sub BlockOffGame()
        Button7.Enabled = True
        Timer3.Enabled = False
        ProcessGame = 0
        Button21.Enabled = True
    End Sub
    ''' <summary>
    ''' Does nothing unless a server id is already set. It locks the server settings and launch
    ''' buttons and enables the stop and priority controls; Timer4 runs only when CheckBox48 is
    ''' ticked.
    ''' </summary>
    Sub BlockOn()
        If ProcessUser = 0 Then Exit Sub
        Button38.Visible = False
        Timer2.Enabled = True
        TrackBar13.Enabled = True
        Button4.Enabled = False
        Button6.Enabled = False
        TextBox2.ReadOnly = True
        TextBox3.ReadOnly = True
        TextBox9.ReadOnly = True
        Button1.Enabled = False
        Button29.Enabled = False
        If CheckBox48.Checked = True Then
            Timer4.Enabled = True
        End If
        Button21.Enabled = True
        Button11.Enabled = True
        Button42.Enabled = True
        Button26.Enabled = False
    End Sub
    ''' <summary>
    ''' Clearing ProcessUser, ProcessController and Started marks that no server is running; the
    ''' title is then reset and the settings are saved again.
    ''' </summary>
    Sub BlockOff()
        ProcessUser = 0
        ProcessController = 0
        Started = 0
        Timer2.Enabled = False
        Button38.Visible = True
        Button4.Enabled = True
        Button6.Enabled = True
        TextBox2.ReadOnly = False
        TextBox3.ReadOnly = False
        TextBox9.ReadOnly = False
        Button29.Enabled = True
        Button1.Enabled = True
        Timer4.Enabled = False
        Me.Text = "STALKER  ADMIN " + ver + game
        Button21.Enabled = False
        Button11.Enabled = False
        Button42.Enabled = False
        Button26.Enabled = True
        SaveBat()
        SaveIniKontroler()
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Form3.Left = Me.Left + 30
        Form3.Top = Me.Top + 100
        Form3.Visible = True
    End Sub
    Sub TestServAndGame()
        ' Each process whose name contains xrEngine, ignoring case, is classified by its main
        ' module path: dedicated\xrEngine.exe marks the server and bin\xrEngine.exe marks the
        ' game. If several processes match, the last one enumerated wins.
        Dim procs() As Process, a
        procs = Process.GetProcesses()
        ProcessUser = 0
        ProcessGame = 0
        For i As Integer = 0 To procs.Length - 1
            Try
                a = procs(i).ProcessName
            Catch ex As InvalidOperationException
                ' The process has ended since GetProcesses.
                Continue For
            End Try
            If InStr(UCase(a), UCase("xrEngine")) Then
                ' MainModule can raise for processes that cannot be inspected. That error is not
                ' caught here, so it ends the scan and surfaces in the caller's Err.
                If InStr(Process.GetProcessById(procs(i).Id).MainModule.FileName, "dedicated\xrEngine.exe") Then
                    ProcessUser = procs(i).Id
                    BlockOn()
                    Prioritet()
                End If
                If InStr(Process.GetProcessById(procs(i).Id).MainModule.FileName, "bin\xrEngine.exe") Then
                    ProcessGame = procs(i).Id
                    BlockOnGame()
                End If
            End If
        Next i
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        ' The map dialog opens only when TextBox22 names the folder holding maprot_list.ltx.
        If TextBox6.Text = "" Then MsgBox("Нет папки screensots") : Exit Sub
        If TextBox22.Text <> "" Then
            Dim a = TextBox22.Text + "\maprot_list.ltx"
            If My.Computer.FileSystem.FileExists(a) Then
                loadmaps(a)
                map = ComboBox1.Items(ComboBox1.SelectedIndex)
            End If
            Form5.Top = Me.Top + 130
            Form5.Left = Me.Left + 55
            Form5.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Each line containing "sv_addmap " is cut from character 11 and then up to its first slash,
    ''' so "sv_addmap mp_x/ver=1" adds "mp_x". File number 5 is shared with writemaps.
    ''' </summary>
    Sub loadmaps(ByVal filedd)
        FileOpen(5, filedd, OpenMode.Input)
        Do While Not EOF(5)
            Dim a, b
            a = LineInput(5)
            If InStr(a, "sv_addmap ") Then
                b = Mid(a, 11, Len(a))
                Form5.ListBox2.Items.Add(Mid(b, 1, InStr(b, "/") - 1))
            End If
        Loop
        FileClose(5)
    End Sub
    ''' <summary>
    ''' Example: lines "A", "B", "", "C" are written as the map entry, "B", the map entry, "", "C".
    ''' The first line is always replaced, and the first empty line brings another map entry, after
    ''' which the rest is copied unchanged.
    ''' </summary>
    Sub writemaps(ByVal filers)
        ' a becomes 1 at the first empty line; posd counts the lines before that point, and only
        ' the first of them is replaced.
        Dim b, a
        Dim posd As Object = 0
        a = 0
        ' Output goes to a .tmp file that replaces the original after both files are closed; an
        ' empty input yields an empty file.
        FileOpen(4, filers + ".tmp", OpenMode.Output)
        FileOpen(5, filers, OpenMode.Input)
        Do While Not EOF(5)
            b = LineInput(5)
            ' If the very first line is empty, the entry is inserted before it and no line is
            ' replaced.
            If b = "" And a = 0 Then
                a = 1
                PrintLine(4, "sv_addmap " + map + "/ver=" + MapInfo(map, "ver"))
            End If
            If a = 0 Then
                If posd > 0 Then
                    PrintLine(4, b)
                Else
                    PrintLine(4, "sv_addmap " + map + "/ver=" + MapInfo(map, "ver"))
                End If
                posd = posd + 1
            Else
                PrintLine(4, b)
            End If
        Loop
        FileClose(5)
        FileClose(4)
        Kill(filers)
        Rename(filers + ".tmp", filers)
    End Sub
End Class
