' Lists console variables described by caret-separated entries in KonsolTD, and when one is
' picked, reads its current value from the config files in the folder given by TextBox22. It then
' sets up the editing controls for the variable's type and range, and puts the ready command on
' the clipboard. Each entry holds name, minimum, maximum, type and list caption in that order, and
' everything after the fifth caret is the default. KonsolLoad must run first, because list
' positions are used as KonsolTD indices. The selection handler stores the value found in the
' files in ConsolTDfile at the same index.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub KonsolLoad()
        ListBox2.Items.Clear()
        Dim i, a1, i2, i3, i4, i5, i6
        ' KonsolId is the last valid index, not a count. Each entry needs at least five carets:
        ' InStr returns 0 when one is missing, and Mid then gets a negative length and throws.
        For i = 0 To KonsolId
            a1 = Mid(KonsolTD(i), 1, InStr(KonsolTD(i), "^") - 1) 'cvar.ini
            i5 = Mid(KonsolTD(i), InStr(KonsolTD(i), "^") + 1, Len(KonsolTD(i)))
            i2 = Mid(i5, 1, InStr(i5, "^") - 1)
            i5 = Mid(i5, InStr(i5, "^") + 1, Len(i5))
            i3 = Mid(i5, 1, InStr(i5, "^") - 1)
            i5 = Mid(i5, InStr(i5, "^") + 1, Len(i5))
            i4 = Mid(i5, 1, InStr(i5, "^") - 1)
            i5 = Mid(i5, InStr(i5, "^") + 1, Len(i5))
            i6 = Mid(i5, 1, InStr(i5, "^") - 1)
            i5 = Mid(i5, InStr(i5, "^") + 1, Len(i5))
            Dim c
            c = Mid(i5, 1, Len(i5))


            ' Only the fifth field, the caption, is shown; the other parsed fields are not used
            ' here.
            ListBox2.Items.Add(i6)
        Next i
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.SelectedIndexChanged
label1:
        Dim Chosen = ListBox2.SelectedIndex
        Dim v0 = Mid(KonsolTD(Chosen), 1, InStr(KonsolTD(Chosen), "^") - 1) 'cvar.ini
        Dim v5 = Mid(KonsolTD(Chosen), InStr(KonsolTD(Chosen), "^") + 1, Len(KonsolTD(Chosen)))
        Dim v2 = Mid(v5, 1, InStr(v5, "^") - 1) 'min
        v5 = Mid(v5, InStr(v5, "^") + 1, Len(v5))
        Dim v3 = Mid(v5, 1, InStr(v5, "^") - 1) 'max
        v5 = Mid(v5, InStr(v5, "^") + 1, Len(v5))
        Dim v4 = Mid(v5, 1, InStr(v5, "^") - 1) 'type
        v5 = Mid(v5, InStr(v5, "^") + 1, Len(v5))
        Dim v7 = Mid(v5, 1, InStr(v5, "^") - 1)
        v5 = Mid(v5, InStr(v5, "^") + 1, Len(v5))
        Dim v6 = Mid(v5, 1, Len(v5)) 'default
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\user.ltx") Then
            FileOpen(2, TextBox22.Text & "\user.ltx", OpenMode.Input)
            Me.Cursor = Cursors.AppStarting
            Dim z
            Dim x1 As String
            ' Matching ignores case and needs a space after the name, so a bare name with no value
            ' never matches. Each match overwrites the previous one, so the last matching line
            ' wins.
            While Not EOF(2)
                z = " " & LineInput(2)
                x1 = UCase(z)
                Dim zi As String = " "
                If InStr(x1, zi + UCase(v0) + " ") <> 0 Then
                    ' The added leading space shifts positions by one: for the line "fov 67.5", z
                    ' is " fov 67.5", Len("fov")+2 = 5, Mid gives " 67.5", and trimming leaves
                    ' "67.5". This assumes the name starts the line.
                    ConsolTDfile(Chosen) = RTrim(LTrim(Mid(z, Len(v0) + 2, Len(z)))) 'user.ltx
                End If
            End While
            FileClose(2)
            Me.Cursor = Cursors.Default
        End If

        ' This file is read after user.ltx, so a match here overrides it; if neither file matches,
        ' ConsolTDfile keeps its earlier value.
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\all_server_settings.ltx") Then
            Me.Cursor = Cursors.AppStarting
            FileOpen(1, TextBox22.Text & "\all_server_settings.ltx", OpenMode.Input)
            Dim z
            Dim x1 As String
            While Not EOF(1)
                z = " " & LineInput(1)
                x1 = UCase(z)
                Dim zi As String = " "
                If InStr(x1, zi + UCase(v0) + " ") <> 0 Then
                    ConsolTDfile(Chosen) = RTrim(LTrim(Mid(z, Len(v0) + 2, Len(z)))) 'all_server_settings.ltx
                End If
            End While
            FileClose(1)
            Me.Cursor = Cursors.Default
        End If
        TextBox4.Text = v6
        ' When only one of min and max is given, neither branch runs and the spinner keeps its
        ' previous state.
        If v2 = "" And v3 = "" Then
            NumericUpDown6.Enabled = False
        End If
        If v2 <> "" And v3 <> "" Then
            NumericUpDown6.Enabled = True
            NumericUpDown6.Minimum = Val(v2)
            NumericUpDown6.Maximum = Val(v3)
            NumericUpDown6.Value = Val(v2)
            oprdelitel(v2)
        End If
        If v4 = "" Then
            ComboBox2.Enabled = False
            TextBox14.Enabled = False
        End If
        If v4 = "String" Then
            ComboBox2.Enabled = False
            TextBox14.Enabled = True
        End If
        If v4 <> "" And v4 <> "String" Then
            ComboBox2.Enabled = True
            TextBox14.Enabled = False
            ComboLoad(v4)
        End If
        PoUmolchaniu(ConsolTDfile(Chosen))

        Koomandskons = v0
        ' An entry with an empty name is skipped by selecting the next item and running the
        ' handler again from the top.
        If Koomandskons = "" Then
            ListBox2.SelectedIndex += 1
            GoTo label1
        End If

        ' Each later branch that applies overwrites the clipboard, so the last one decides the
        ' command.
        My.Computer.Clipboard.SetText(Koomandskons)
        Dim z1
        ' Str puts a leading space before non-negative numbers but not before a minus sign, so
        ' value 5 gives "cmd 5" and -1 gives "cmd" + " " + "-1".
        If NumericUpDown6.Value < 0 Then
            z1 = " "
        Else : z1 = ""
        End If
        If NumericUpDown6.Enabled = True Then
            My.Computer.Clipboard.SetText(Koomandskons + z1 + Str(NumericUpDown6.Value))
        End If
        ' The captions below map to console values; any other item goes as shown.
        If ComboBox2.Enabled = True And NumericUpDown6.Enabled = False AndAlso ComboBox2.SelectedIndex >= 0 Then
            Dim z3
            z3 = ComboBox2.Items(ComboBox2.SelectedIndex)
            If z3 = "Всегда" Then
                z3 = "-1"
            End If
            If z3 = "Включить" Then
                z3 = "1"
            End If
            If z3 = "Выключить" Then
                z3 = "0"
            End If
            If z3 = "Да" Then
                z3 = "on"
            End If
            If z3 = "Нет" Then
                z3 = "off"
            End If
            My.Computer.Clipboard.SetText(Koomandskons + " " + z3)
        End If
        If ComboBox2.Enabled = True And NumericUpDown6.Enabled = True Then
            ' The list's handler appends the chosen item's console value to the number.
            ComboBox2_SelectedIndexChanged(ComboBox2, EventArgs.Empty)
        End If
        If TextBox14.Enabled = True Then
            My.Computer.Clipboard.SetText(Koomandskons + " " + TextBox14.Text)
        End If
        ' The box shows whatever the clipboard holds after all branches have run.
        TextBox15.Text = My.Computer.Clipboard.GetText()


    End Sub

End Class
