' Reads a settings file that sits beside the file named in TextBox7 and copies each recognised key
' into form fields and controls. LoadKontrolerIni scans the file line by line and matches keys
' anywhere in a line, case-insensitively; each If is checked separately, so one line could match
' more than one key. Deny-object values are wrapped in slashes and passed to GenyObjectLoad, which
' ticks CheckedListBox1 items and reports the ticked count against 30. Map entries collect in
' MapControler, counted by mapip, and ListMapControler runs once, after the file is closed.
Imports System.Security.Cryptography
Imports System.Net.Sockets

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts the mapitem lines read in the current load and serves as the row index into
    ''' MapControler; it is reset to 0 on each load, so the first entry lands in row 1.
    ''' </summary>
    Private mapip As Object
    ''' <summary>
    ''' Holds the settimeban value wrapped in slashes by the time SetTimeBanLoad is called.
    ''' </summary>
    Public Shared SetTimeBan As Object
    Private ServerRules As Object
    Private InitialMoney As Object
    Private DenyObject As Object
    Private FreezeTime As Object
    Private DisableRename As Object
    Private AutoCheckEnable As Object
    Private HighlightClients As Object
    Private ForceAntiCheat As Object
    Private ActivateRules As Object
    Private StrongSync As Object

    Public WithEvents TextBox7 As System.Windows.Forms.TextBox

    Sub LoadKontrolerIni()
        ' With no path, the second tab page is disabled and nothing is read.
        If TextBox7.Text = "" Then TabControl1.GetControl(1).Enabled = False : Exit Sub
        TabControl1.GetControl(1).Enabled = True
        Dim A As Object
        Dim B As Object
        Dim C As Object
        Dim D As Object
        Dim E As Object
        Dim F As Object
        mapip = 0
        ListBox3.Items.Clear()
        ' Swaps the last four characters of the path for ".ini", so "maps\town.txt" becomes
        ' "maps\town.ini".
        C = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini"
        ChenPridmet(C)
        If My.Computer.FileSystem.FileExists(C) = True Then
            ' Closes file number 1 if a read that failed before left it open.
            FileClose(1)
            FileOpen(1, C, OpenMode.Input)
            While Not EOF(1)
                ' B keeps the original case and A is its lowercase copy; keys are matched in A,
                ' while serverrules, mapitem and kickreason values are cut from B to keep their
                ' case.
                B = LineInput(1)
                A = LCase(B)
                If InStr(A, "serverrules=") Then
                    ' The offset 12 is the length of "serverrules="; passing Len(A) as the length
                    ' takes the rest of the line.
                    ServerRules = Mid(B, InStr(A, "serverrules=") + 12, Len(A))
                    PravileEdit(ServerRules)
                End If
                If InStr(A, "initialmoney=") Then
                    ' Val reads only the leading number, so a non-numeric value gives 0; values
                    ' above 1000000 are capped, e.g. 2500000 becomes 1000000.
                    InitialMoney = Val(Mid(A, InStr(A, "initialmoney=") + 13, Len(A)))
                    If InitialMoney <= 1000000 Then

                        NumericUpDown5.Value = InitialMoney
                    Else
                        InitialMoney = 1000000
                        NumericUpDown5.Value = InitialMoney
                    End If
                End If
                If InStr(A, "freezetime=") Then
                    FreezeTime = Val(Mid(A, InStr(A, "freezetime=") + 11, Len(A)))
                    ' Only exactly 1 ticks CheckBox25 and locks TrackBar3; any other value, such
                    ' as 2, is stored as 0.
                    If FreezeTime = 1 Then

                        FreezeTime = 1
                        CheckBox25.Checked = True
                        TrackBar3.Enabled = False ' AutoEnable
                    Else
                        TrackBar3.Enabled = True ' AutoEnable
                        FreezeTime = 0
                        CheckBox25.Checked = False
                    End If
                End If
                If InStr(A, "disablerename=") Then
                    DisableRename = Val(Mid(A, InStr(A, "disablerename=") + 14, Len(A)))
                    ' The flags that follow use the same rule: 1 ticks the box and anything else
                    ' clears it, but the raw Val result is what stays in the field.
                    If DisableRename = 1 Then
                        CheckBox26.Checked = True
                    Else
                        CheckBox26.Checked = False
                    End If
                End If
                If InStr(A, "autocheckenable=") Then
                    AutoCheckEnable = Val(Mid(A, InStr(A, "autocheckenable=") + 16, Len(A)))
                    If AutoCheckEnable = 1 Then
                        CheckBox27.Checked = True
                    Else
                        CheckBox27.Checked = False
                    End If
                End If
                If InStr(A, "highlightclients=") Then
                    HighlightClients = Val(Mid(A, InStr(A, "highlightclients=") + 17, Len(A)))
                    If HighlightClients = 1 Then
                        CheckBox28.Checked = True
                    Else
                        CheckBox28.Checked = False
                    End If
                End If
                If InStr(A, "forceanticheat=") Then
                    ForceAntiCheat = Val(Mid(A, InStr(A, "forceanticheat=") + 15, Len(A)))
                    If ForceAntiCheat = 1 Then
                        CheckBox29.Checked = True
                    Else
                        CheckBox29.Checked = False
                    End If
                End If

                If InStr(A, "activaterules=") Then
                    ActivateRules = Val(Mid(A, InStr(A, "activaterules=") + 14, Len(A)))
                    ' Only the upper bound of 30 is enforced here; the caption shows the minutes
                    ' when the value is above 0 and a "don't show" text when it is 0.
                    If ActivateRules > 30 Then

                        ActivateRules = 30
                    End If

                    TrackBar11.Value = ActivateRules
                    If TrackBar11.Value > 0 Then
                        GroupBox30.Text = "Правила каждые " & LTrim(Str(TrackBar11.Value)) & " мин."
                    End If
                    If TrackBar11.Value = 0 Then
                        GroupBox30.Text = "Правила не показывать"
                    End If

                End If
                If InStr(A, "strongsync=") Then

                    ' TrackBar12's Maximum picks the scale. At 10 the value is a whole number from
                    ' 0 to 10, truncated by Int, so "7.9" gives 7. Otherwise it is clamped to
                    ' 0–100 and multiplied by 10.
                    If TrackBar12.Maximum = 10 Then

                        StrongSync = Int(Val(Mid(A, InStr(A, "strongsync=") + 11, Len(A))))

                        If StrongSync > 10 Then

                            StrongSync = 10
                        End If
                        If StrongSync < 0 Then

                            StrongSync = 0
                        End If

                        TrackBar12.Value = StrongSync
                        If TrackBar12.Value > 0 Then
                            GroupBox31.Text = "Синхронизация:  " & LTrim(Str(TrackBar12.Value))
                        End If
                        If TrackBar12.Value = 0 Then
                            GroupBox31.Text = "Синхронизация:  Отключено"
                        End If
                    Else

                        StrongSync = Val(Mid(A, InStr(A, "strongsync=") + 11, Len(A)))

                        If StrongSync > 100 Then

                            StrongSync = 100
                        End If
                        If StrongSync < 0 Then

                            StrongSync = 0
                        End If
                        ' With the scaled trackbar, "2.5" sets TrackBar12 to 25 and the caption
                        ' divides by 10 again to show 2.5.
                        TrackBar12.Value = Int((StrongSync * 10))
                        If TrackBar12.Value > 0 Then
                            GroupBox31.Text = "Синхронизация:  " & LTrim(Str(TrackBar12.Value / 10))
                        End If
                        If TrackBar12.Value = 0 Then
                            GroupBox31.Text = "Синхронизация:  Отключено"
                        End If


                    End If


                End If



                If InStr(A, "denyobject=") Then
                    ' Cut from the lowercased A; the added slashes let the first and last indexes
                    ' match too, so "1/3" becomes "/1/3/".
                    DenyObject = Mid(A, InStr(A, "denyobject=") + 11, Len(A))
                    DenyObject = "/" + DenyObject + "/"
                    GenyObjectLoad()
                End If
                If InStr(A, "settimeban=") Then

                    SetTimeBan = Mid(A, InStr(A, "settimeban=") + 11, Len(A))
                    SetTimeBan = "/" + SetTimeBan + "/"
                    SetTimeBanLoad()
                End If

                ' Matches "mapitem" anywhere in the line, whatever follows it.
                If InStr(A, "mapitem") Then
                    ' The value after "=" loses its last four characters, then is split at its
                    ' last "/": "mapitem=a/b/c.txt" gives D = "c" and E = "a/b". A value with no
                    ' "/" gives D the whole value and E nothing.
                    C = StrReverse(Mid(B, InStr(B, "=") + 1, Len(B) - Len(Mid(B, 1, InStr(B, "="))) - 4))
                    D = StrReverse(Mid(C, 1, InStr(C & "/", "/") - 1))
                    E = StrReverse(Mid(C, Len(D) + 2, Len(C)))
                    ' The counter goes up before storing, so column 0 takes the path part E and
                    ' column 1 the name D.
                    mapip += 1
                    MapControler(mapip, 0) = E
                    MapControler(mapip, 1) = D
                End If



                If InStr(A, "kickreason") Then
                    ' Everything after the first "=" becomes a ListBox3 item; the list was cleared
                    ' at the start, so reloading does not pile up duplicates.
                    F = Mid(B, InStr(B, "=") + 1, Len(B))

                    ListBox3.Items.Add(F)
                End If
            End While
            FileClose(1)
            ' Runs only when the settings file existed, after every map entry has been collected.
            ListMapControler()
        End If

    End Sub
    Sub GenyObjectLoad()
        Dim i As Object
        For i = 0 To CheckedListBox1.Items.Count - 1
            ' Index i counts as denied only when it appears between slashes; "/1/3/" ticks items 1
            ' and 3, and "/13/" does not tick item 1.
            If InStr(DenyObject, "/" & LTrim(Str(i)) & "/") Then
                CheckedListBox1.SetItemChecked(i, True)
            Else
                CheckedListBox1.SetItemChecked(i, False)
            End If
        Next

        ' The caption compares the ticked count with 30: 32 ticked shows 2 with "Убери", and 27
        ' ticked shows 3 with "Осталось".
        If 30 - (CheckedListBox1.CheckedIndices.Count) < 0 Then
            GroupBox28.Text = "Запрещеные предметы: " & LTrim(Str(0 - (30 - CheckedListBox1.CheckedIndices.Count))) & " Убери"
        Else
            GroupBox28.Text = "Запрещеные предметы: " & LTrim(Str(30 - (CheckedListBox1.CheckedIndices.Count))) & " Осталось"
        End If


    End Sub


End Class
