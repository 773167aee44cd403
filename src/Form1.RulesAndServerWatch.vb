' Handles the server-rules colour and a timer that watches the running engine. A colour tag such
' as "%c[red]" or "%c[1,r,g,b]" is kept in ColorPravila, apart from the rule text in ServerRules.
' The colour button builds the tag, PravileEdit splits a stored rule string into tag and text, and
' PravileColor turns a tag back into the text box colour. The tag's length is taken from the
' 260-character limit shared by both. On each tick, Timer2 trims dump, config and screenshot
' files, shows the engine's memory use in the title, and handles the engine process once it is
' gone, either restarting it after a crash or shutting down.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim Red, Green, Blue
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Red = ColorDialog1.Color.R
            Green = ColorDialog1.Color.G
            Blue = ColorDialog1.Color.B
            TextBox11.ForeColor = ColorDialog1.Color
            ' The generic tag carries the decimal channels. For example, (10,20,30) gives
            ' "%c[1,10,20,30]", which is 14 characters. The exact colours checked next replace it
            ' with a shorter named tag.
            ColorPravila = "%c[1," + LTrim(Str(Red)) + "," + LTrim(Str(Green)) + "," + LTrim(Str(Blue)) + "]"
            If Red = 255 And Green = 0 And Blue = 0 Then ColorPravila = "%c[red]"
            If Red = 0 And Green = 255 And Blue = 0 Then ColorPravila = "%c[green]"
            If Red = 0 And Green = 0 And Blue = 255 Then ColorPravila = "%c[blue]"
            If Red = 255 And Green = 255 And Blue = 0 Then ColorPravila = "%c[yellow]"
            If Red = 0 And Green = 0 And Blue = 0 Then ColorPravila = "%c[black]"
            If Red = 128 And Green = 128 And Blue = 128 Then ColorPravila = "%c[gray]"
            ' Pure white means the default colour, so no tag is stored and it costs none of the
            ' limit.
            If Red = 255 And Green = 255 And Blue = 255 Then ColorPravila = ""
        End If
        ' This runs even when the dialog is cancelled, so the limit and counter always match the
        ' current tag. With the 14-character tag above, MaxLength becomes 246.
        TextBox11.MaxLength = 260 - Len(ColorPravila)
        GroupBox26.Text = "Правила сервера: " & LTrim(Str(260 - Len(ColorPravila) - Len(TextBox11.Text))) & " символов осталось"
    End Sub

    Public Sub PravileColor(ByVal a)
        Dim g, r, two_parts, second_half, b1, b2
        If a = "" Then
            TextBox11.ForeColor = Color.White
            Exit Sub
        End If
        ' Names are matched as substrings in any case, and the first match wins. None of the seven
        ' names contains another, so the order does not change the result.
        If InStr(LCase(a), "red") Then TextBox11.ForeColor = Color.Red : Exit Sub
        If InStr(LCase(a), "green") Then TextBox11.ForeColor = Color.Green : Exit Sub
        If InStr(LCase(a), "blue") Then TextBox11.ForeColor = Color.Blue : Exit Sub
        If InStr(LCase(a), "yellow") Then TextBox11.ForeColor = Color.Yellow : Exit Sub
        If InStr(LCase(a), "black") Then TextBox11.ForeColor = Color.Black : Exit Sub
        If InStr(LCase(a), "gray") Then TextBox11.ForeColor = Color.Gray : Exit Sub
        If InStr(LCase(a), "white") Then TextBox11.ForeColor = Color.White : Exit Sub
        On Error Resume Next
        Err.Clear()
        ' This skips the five characters of "%c[1,", so parsing starts at the red value.
        two_parts = Mid(a, 6, Len(a))
        ' Tracing "%c[1,10,20,30]": two_parts is "10,20,30]", r is 10, second_half is "20,30]", g
        ' is 20, b1 is "30]", and the trailing "]" is cut to give 30. A missing comma makes Mid
        ' get a negative length, which sets Err; Val of non-numeric text just gives 0.
        r = Val(Mid(two_parts, 1, InStr(two_parts, ",") - 1))
        second_half = Mid(two_parts, InStr(two_parts, ",") + 1, Len(two_parts))
        g = Val(Mid(second_half, 1, InStr(second_half, ",") - 1))
        b1 = Mid(second_half, InStr(second_half, ",") + 1, Len(second_half))
        b2 = Val(Mid(b1, 1, Len(b1) - 1))
        ' A tag that cannot be parsed falls back to white instead of leaving the previous colour.
        If Err.Number <> 0 Then TextBox11.ForeColor = Color.White : Exit Sub
        ' RGB puts its first argument in the low byte, and FromArgb(Int32) reads blue from that
        ' byte, so passing blue first lands each channel in its right place. RGB leaves the alpha
        ' byte 0, which Mono draws as invisible text, so the colour is made opaque.
        TextBox11.ForeColor = Color.FromArgb(255, Color.FromArgb(RGB(b2, g, r)))
    End Sub

    Public Sub PravileEdit(ByVal a)
        If a = "" Then Exit Sub

        Dim b

        ' The tag is taken to run up to the first "]". For example, "%c[red]Hello" splits into the
        ' tag "%c[red]" and the text "Hello".
        If InStr(a, "%c[") <> 0 Then
            b = Mid(a, InStr(a, "]") + 1, Len(a))
            ColorPravila = Mid(a, 1, InStr(a, "]"))
        Else
            b = a
            ColorPravila = ""
            TextBox11.ForeColor = Color.White
        End If

        ServerRules = b
        TextBox11.Text = ServerRules

        ' The tag is parsed again so the box colour matches the stored tag.
        PravileColor(ColorPravila)

        TextBox11.MaxLength = 260 - Len(ColorPravila)

        GroupBox26.Text = "Правила сервера: " & LTrim(Str(260 - Len(ColorPravila) - Len(TextBox11.Text))) & " символов осталось"
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If TextBox22.Text = "" Then Exit Sub
        ' Every file and process call below depends on this to keep going past errors. Err is then
        ' read as the signal that the process has ended.
        On Error Resume Next
        Dim PathOfEngineLogs, PathOfEngineConfig, dirName, a, scrn, clean
        If CheckBox46.Checked = True Then
            PathOfEngineLogs = TextBox22.Text & "\logs"
            If My.Computer.FileSystem.DirectoryExists(PathOfEngineLogs) Then
                ' Dumps are only removed once their count passes the set limit, and then all of
                ' them go, not just the surplus.
                If My.Computer.FileSystem.GetFiles(PathOfEngineLogs, FileIO.SearchOption.SearchTopLevelOnly, "*.mdmp").Count > NumericUpDown17.Value Then
                    For Each f0 As String In My.Computer.FileSystem.GetFiles(PathOfEngineLogs, FileIO.SearchOption.SearchTopLevelOnly, "*.mdmp")
                        My.Computer.FileSystem.DeleteFile(f0, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                    Next f0
                End If
            End If
        End If

        If CheckBox47.Checked = True Then
            PathOfEngineConfig = Mid(TextBox6.Text, 1, Len(TextBox6.Text))
            If My.Computer.FileSystem.DirectoryExists(PathOfEngineConfig) Then
                If My.Computer.FileSystem.GetFiles(PathOfEngineConfig, FileIO.SearchOption.SearchTopLevelOnly, "*.ltx").Count > NumericUpDown19.Value Then
                    For Each f1 As String In My.Computer.FileSystem.GetFiles(PathOfEngineConfig, FileIO.SearchOption.SearchTopLevelOnly, "*.ltx")
                        My.Computer.FileSystem.DeleteFile(f1, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                    Next f1
                End If

                ' Screenshots past their limit are deleted, or, with CheckBox49 checked, moved
                ' into a folder named after today's date under screenshotsAll. Moving with
                ' overwrite replaces a file of the same name there.
                If My.Computer.FileSystem.GetFiles(PathOfEngineConfig, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg").Count > NumericUpDown20.Value Then
                    Form2.Dispose()
                    If Not CheckBox49.Checked = True Then
                        For Each alien_folder As String In My.Computer.FileSystem.GetFiles(PathOfEngineConfig, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
                            My.Computer.FileSystem.DeleteFile(alien_folder, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                        Next alien_folder
                    Else
                        dirName = TextBox22.Text & "\screenshotsAll"
                        scrn = TextBox22.Text & "\screenshotsAll\" & Today
                        If My.Computer.FileSystem.DirectoryExists(dirName) = False Then My.Computer.FileSystem.CreateDirectory(dirName)
                        If My.Computer.FileSystem.DirectoryExists(scrn) = False Then My.Computer.FileSystem.CreateDirectory(scrn)
                        For Each direck As String In My.Computer.FileSystem.GetFiles(PathOfEngineConfig, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
                            clean = scrn + "\" + My.Computer.FileSystem.GetName(direck)
                            My.Computer.FileSystem.MoveFile(direck, clean, True)
                        Next direck
                    End If
                End If
            End If
        End If

        ' Errors from the cleanup above are cleared so they are not mistaken for the engine having
        ' exited.
        Err.Clear()

        ' Peak working set in whole megabytes; for example, 157286400 bytes shows as 150. A lookup
        ' of a process that no longer exists sets Err here.
        Text = "STALKER  ADMIN  " + ver + game + "  " + Str(Int(Process.GetProcessById(ProcessUser).PeakWorkingSet64 / 1024 / 1024)) + "Mb"
        ' Mono still finds a process that this program started after it has exited, so the exit is
        ' raised here as the same error.
        If Process.GetProcessById(ProcessUser).HasExited Then Err.Raise(5)
        ' CPU work only runs while the engine process is alive.
        If Err.Number = 0 Then cpuUp()
        If Err.Number <> 0 Then
            Err.Clear()
            ' When a game process is tracked and can no longer be found, BlockOffGame handles it
            ' and the tick ends before any restart is tried.
            If ProcessGame <> 0 Then
                On Error Resume Next
                Dim test
                test = Process.GetProcessById(ProcessGame).PeakWorkingSet64
                If Err.Number <> 0 Then
                    BlockOffGame()
                    Exit Sub
                End If
            End If

            ' A clipboard holding "stack trace:" is taken as a crash report, and with CheckBox62
            ' checked the engine is restarted. Otherwise the exit leads to BlockOff. The clipboard
            ' is cleared first so the same report does not trigger a second restart.
            If Not InStr(My.Computer.Clipboard.GetText(), "stack trace:") = 0 And CheckBox62.Checked Then
                My.Computer.Clipboard.Clear()
                Select Case Started
                    Case 1
                        Process.GetProcessById(ProcessUser).Dispose()
                        Process.GetProcessById(ProcessUser).Kill()
                        Err.Clear()
                        My.Computer.FileSystem.CurrentDirectory = LTrim(RTrim(TextBox5.Text))
                        ' The working directory is set first so the relative engine path resolves.
                        ' The arguments are the command text from its 23rd character onward.
                        ProcessUser = Process.Start("dedicated\xrEngine.exe", Mid(TextBox1.Text, 23, Len(TextBox1.Text))).Id

                    Case 2
                        Process.GetProcessById(ProcessUser).Dispose()
                        Process.GetProcessById(ProcessUser).Kill()
                        Dim fg As Process()
                        Dim Tsk
                        Err.Clear()
                        ' The engine is launched through the command in TextBox7. Shell returns
                        ' without waiting, so the engine's id is found by scanning the running
                        ' processes instead.
                        Tsk = Shell(TextBox7.Text & " /wait " & TextBox1.Text, AppWinStyle.NormalFocus, False, 20)
                        fg = Process.GetProcesses
                        ' Reset to 0 so that, if no match is found, the next tick sees the lookup
                        ' fail. When several processes match, the last one found is kept.
                        ProcessUser = 0
                        For clone As Integer = 0 To Process.GetProcesses.Length - 1
                            a = fg(clone).ProcessName
                            If InStr(UCase(a), UCase("xrEngine")) Then
                                If InStr(Process.GetProcessById(fg(clone).Id).MainModule.FileName, "dedicated\xrEngine.exe") Then
                                    ProcessUser = fg(clone).Id
                                End If
                            End If
                        Next clone
                End Select
            Else
                BlockOff()
            End If
        End If
    End Sub

    Private Sub TrackBar13_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar13.Scroll
        ' The priority is reapplied on every scroll step.
        Prioritet()
    End Sub

End Class
