' Edits a block of server settings, a map table, a list of kick messages and a list of ban
' durations on the form. BlockPorametrovLTX sends each setting by first storing its value in the
' shared field statusrezult and then calling statusworld with the setting name. ListMapControler
' syncs the MapControler table (rows 1 to mapip) with the names in ComboBox1. Ban durations are
' kept twice: as labels in ComboBox4 and as numbers in fultime, which SetTimeBanLoad reads as
' minutes. ComboBox4 item n always pairs with fultime(n + 1), and TimeBanCount is the last used
' fultime index.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub BlockPorametrovLTX()

        ' Each statusworld call takes its value from statusrezult, so the assignment must come
        ' right before each call. When a group is disabled, the literal "kill_text" is passed for
        ' every setting in it instead of a value.
        If (GroupBox39.Enabled = True) Then
            ' Str leaves a leading space for the sign of a non-negative number, and LTrim removes
            ' it, so 5000 is sent as "5000".
            statusrezult = LTrim(Str(NumericUpDown8.Value))
            statusworld("sv_startteammoney 1 ", True)
            statusrezult = LTrim(Str(NumericUpDown9.Value))
            statusworld("sv_startteammoney 2 ", True)
        Else
            statusrezult = "kill_text"
            statusworld("sv_startteammoney 1 ", True)
            statusrezult = "kill_text"
            statusworld("sv_startteammoney 2 ", True)
        End If


        If (GroupBox42.Enabled = True) Then
            If (CheckBox36.Checked = True) Then
                statusrezult = "1"
            Else
                statusrezult = "0"
            End If
            statusworld("sv_teamkill_punish ", True)
            statusrezult = LTrim(Str(NumericUpDown10.Value))
            statusworld("sv_teamkill_limit ", True)
        Else
            statusrezult = "kill_text"
            statusworld("sv_teamkill_punish ", True)
            statusrezult = "kill_text"
            statusworld("sv_teamkill_limit ", True)
        End If

        If (GroupBox21.Enabled = True) Then

            If (CheckBox35.Checked = True) Then
                statusrezult = "1"
            Else
                statusrezult = "0"
            End If

            statusworld("sv_vote_participants ", True)
            ' The slider gives a whole percent and the setting gets a fraction: 75 is sent as
            ' 0.75, while the caption still shows "75%".
            statusrezult = LTrim(Str(TrackBar14.Value / 100))
            GroupBox24.Text = "Процент голосов " & LTrim(Str(TrackBar14.Value)) & "%"
            statusworld("sv_vote_quota ", True)

            statusrezult = LTrim(Str((NumericUpDown7.Value)))
            statusworld("sv_vote_time ", True)
        Else
            statusrezult = "kill_text"
            statusworld("sv_vote_participants ", True)
            statusrezult = "kill_text"
            GroupBox24.Text = "Процент голосов "
            statusworld("sv_vote_quota ", True)
            statusrezult = "kill_text"
            statusworld("sv_vote_time ", True)
        End If

    End Sub

    Public Sub ListMapControler()
        Dim i As Object, k As Object, I5 As Object, Map As Object
10:
        Dim ch As Object
        ch = mapip
        ' A row is kept only if its lowercased full name is an exact item of ComboBox1. Otherwise
        ' every later row moves up one place and mapip drops by one. The copy reads row mapip + 1,
        ' so the array must have a slot past mapip.
        If CheckBox37.Checked = True Then
            For i = 1 To mapip
                If Not ComboBox1.Items.Contains(LCase(MapControler(i, 1))) Then
                    For k = i To mapip
                        MapControler(k, 0) = MapControler(k + 1, 0)
                        MapControler(k, 1) = MapControler(k + 1, 1)
                    Next
                    mapip = mapip - 1
                    GoTo 10
                Else

                    If InStr(LCase(MapControler(i, 1)), LCase(Map)) <> 0 Then
                        ch = ""
                    End If
                End If

            Next
        End If

        ' A ComboBox1 item is appended only if no row's full name contains it, ignoring case. A
        ' blank item leaves ch empty and is never added.
        For I5 = 0 To ComboBox1.Items.Count - 1
            Map = LTrim(RTrim(ComboBox1.Items(I5)))
            ch = Map
            For i = 1 To mapip
                If InStr(LCase(MapControler(i, 1)), LCase(Map)) <> 0 Then
                    ch = ""
                End If
            Next
            If ch <> "" Then
                mapip = mapip + 1
                ' Column 0 holds a short name and column 1 the full name: "mp_dust" becomes "dust"
                ' and "mp_dust".
                If LCase(Mid(Map, 1, 3)) = LCase("mp_") Then
                    MapControler(mapip, 0) = LTrim(RTrim(Mid(Map, 4, Len(Map))))
                Else
                    MapControler(mapip, 0) = Map
                End If
                MapControler(mapip, 1) = Map
            End If

        Next

    End Sub


    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        ' This handler only enables the two buttons; the guards in the button handlers disable
        ' them again.
        If ListBox3.SelectedIndex >= 0 Then
            Button30.Enabled = True
            Button31.Enabled = True
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim s As Object
        s = InputBox("Добавить Cообщения для выброса игрока")
        ' InputBox returns an empty string on Cancel, so Cancel and empty input both add nothing.
        If s = "" Then
            Exit Sub
        End If
        ListBox3.Items.Add(s)
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' Or evaluates both sides. If ListBox2 is empty or nothing in ListBox3 is selected, both
        ' buttons are disabled and no edit is made.
        If ListBox2.Items.Count = 0 Or ListBox3.SelectedIndex < 0 Then
            Button30.Enabled = False
            Button31.Enabled = False
            Exit Sub
        End If
        Dim s As Object
        s = ListBox3.SelectedItem
        ' The box is prefilled with the current text. An empty answer leaves the item unchanged.
        s = InputBox("Изменить Cообщения для выброса игрока", "", s)
        If s = "" Then
            Exit Sub
        End If
        ListBox3.Items(ListBox3.SelectedIndex) = s
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If ListBox2.Items.Count = 0 Or ListBox3.SelectedIndex < 0 Then
            Button30.Enabled = False
            Button31.Enabled = False
            Exit Sub
        End If
        ListBox3.Items.RemoveAt(ListBox3.SelectedIndex)
        ' If no item is selected after the removal, both buttons are disabled.
        If ListBox2.Items.Count = 0 Or ListBox3.SelectedIndex < 0 Then
            Button30.Enabled = False
            Button31.Enabled = False

            Exit Sub
        End If
    End Sub

    Public Sub SetTimeBanLoad()

        Dim s As Object, C1 As Object, C2 As Object, C3 As Object, C4 As Object, C5 As Object, i As Object

        s = SetTimeBan
        Dim c As Object = ""
        ' TimeBanCount counts the loaded entries and is the last used fultime index.
        TimeBanCount = 0

        ComboBox4.Items.Clear()

        ' Starts at character 2, so the first character is never read. Each "/" closes one value
        ' and text after the last "/" is dropped: "x10/1440/" gives fultime(1) = 10, fultime(2) =
        ' 1440, TimeBanCount = 2.
        For pos As Integer = 2 To Len(s)
            If GetChar(s, pos) = "/" Then
                TimeBanCount = TimeBanCount + 1

                fultime(TimeBanCount) = Val(c)
                c = ""
            Else
                c = c + GetChar(s, pos)

            End If
        Next
        c = 0
        ' Minutes are split with 30-day months and 12-month years. Int drops fractions: 1440 gives
        ' 0 years, 0 months, 1 day, 0 hours, 0 minutes, and 90 gives 1 hour, 30 minutes.
        For i = 1 To TimeBanCount
            C5 = Int(fultime(i) Mod 60)
            C4 = Int(fultime(i) / 60 Mod 24)
            C3 = Int(fultime(i) / 60 / 24 Mod 30)
            C2 = Int(fultime(i) / 60 / 24 / 30 Mod 12)
            C1 = Int(fultime(i) / 60 / 24 / 30 / 12 Mod 199)
            ComboBox4.Items.Add(LTrim(Str(C1)) & "лет. " & LTrim(Str(C2)) & "мес. " & LTrim(Str(C3)) & "дн. " & LTrim(Str(C4)) & "час. " & LTrim(Str(C5)) & "мин.")
        Next


    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        ' The label lists years, months, days, hours and minutes from spin boxes 13, 16, 14, 15
        ' and 18, in the same order used everywhere below. The new fultime slot is TimeBanCount
        ' after the increment, which matches the new item's index + 1.
        ComboBox4.Items.Add(LTrim(Str(NumericUpDown13.Value)) & "лет. " & LTrim(Str(NumericUpDown16.Value)) & "мес. " & LTrim(Str(NumericUpDown14.Value)) & "дн. " & LTrim(Str(NumericUpDown15.Value)) & "час. " & LTrim(Str(NumericUpDown18.Value)) & "мин.")
        TimeBanCount = TimeBanCount + 1
        fultime(TimeBanCount) = GetDate(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
    End Sub

    Private Sub NumericUpDown18_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown18.ValueChanged
        ' Minutes wrap at 60 and carry into the hour box, or borrow from it below 0; the carry
        ' only fires if the control's range lets the value leave 0 to 59. Setting Value raises
        ' ValueChanged again, so a carry runs the hour handler and can ripple up to years, and the
        ' selected entry may be rewritten several times.
        If NumericUpDown18.Value > 59 Then
            NumericUpDown18.Value = 0
            NumericUpDown15.Value = NumericUpDown15.Value + 1
        End If
        If NumericUpDown18.Value < 0 Then
            NumericUpDown18.Value = 59
            NumericUpDown15.Value = NumericUpDown15.Value - 1
        End If
        ' The selected entry is replaced in place: its label is rebuilt at the same index and
        ' fultime(I + 1) is recomputed. Selection is then restored so later changes still target
        ' this entry.
        If ComboBox4.SelectedIndex >= 0 Then

            Dim I As Object, S As Object
            I = ComboBox4.SelectedIndex
            S = LTrim(Str(NumericUpDown13.Value)) & "лет. " & LTrim(Str(NumericUpDown16.Value)) & "мес. " & LTrim(Str(NumericUpDown14.Value)) & "дн. " & LTrim(Str(NumericUpDown15.Value)) & "час. " & LTrim(Str(NumericUpDown18.Value)) & "мин."


            ComboBox4.Items.RemoveAt(I)
            ComboBox4.Items.Insert(I, S)

            fultime(I + 1) = GetDate(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
            ComboBox4.SelectedIndex = I

        End If
    End Sub

    Private Sub NumericUpDown15_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown15.ValueChanged
        ' Hours wrap at 24 and carry into or borrow from the day box. The entry is then updated
        ' the same way as in the minute handler.
        If NumericUpDown15.Value > 23 Then
            NumericUpDown15.Value = 0
            NumericUpDown14.Value = NumericUpDown14.Value + 1
        End If
        If NumericUpDown15.Value < 0 Then
            NumericUpDown15.Value = 23
            NumericUpDown14.Value = NumericUpDown14.Value - 1
        End If
        If ComboBox4.SelectedIndex >= 0 Then

            Dim I As Object, S As Object
            I = ComboBox4.SelectedIndex
            S = LTrim(Str(NumericUpDown13.Value)) & "лет. " & LTrim(Str(NumericUpDown16.Value)) & "мес. " & LTrim(Str(NumericUpDown14.Value)) & "дн. " & LTrim(Str(NumericUpDown15.Value)) & "час. " & LTrim(Str(NumericUpDown18.Value)) & "мин."


            ComboBox4.Items.RemoveAt(I)
            ComboBox4.Items.Insert(I, S)

            fultime(I + 1) = GetDate(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
            ComboBox4.SelectedIndex = I

        End If
    End Sub

    Private Sub NumericUpDown14_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown14.ValueChanged
        ' Days run from 0 to 30 here before carrying into or borrowing from the month box, while
        ' SetTimeBanLoad splits days with a remainder of 30.
        If NumericUpDown14.Value > 30 Then
            NumericUpDown14.Value = 0
            NumericUpDown16.Value = NumericUpDown16.Value + 1
        End If
        If NumericUpDown14.Value < 0 Then
            NumericUpDown14.Value = 30
            NumericUpDown16.Value = NumericUpDown16.Value - 1
        End If
        If ComboBox4.SelectedIndex >= 0 Then

            Dim I As Object, S As Object
            I = ComboBox4.SelectedIndex
            S = LTrim(Str(NumericUpDown13.Value)) & "лет. " & LTrim(Str(NumericUpDown16.Value)) & "мес. " & LTrim(Str(NumericUpDown14.Value)) & "дн. " & LTrim(Str(NumericUpDown15.Value)) & "час. " & LTrim(Str(NumericUpDown18.Value)) & "мин."


            ComboBox4.Items.RemoveAt(I)
            ComboBox4.Items.Insert(I, S)

            fultime(I + 1) = GetDate(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
            ComboBox4.SelectedIndex = I

        End If
    End Sub

    Private Sub NumericUpDown16_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown16.ValueChanged
        ' Months wrap at 12 and carry into or borrow from the year box. No handler for the year
        ' box is shown here.
        If NumericUpDown16.Value > 11 Then
            NumericUpDown16.Value = 0
            NumericUpDown13.Value = NumericUpDown13.Value + 1
        End If
        If NumericUpDown16.Value < 0 Then
            NumericUpDown16.Value = 11
            NumericUpDown13.Value = NumericUpDown13.Value - 1
        End If
        If ComboBox4.SelectedIndex >= 0 Then

            Dim I As Object, S As Object
            I = ComboBox4.SelectedIndex
            S = LTrim(Str(NumericUpDown13.Value)) & "лет. " & LTrim(Str(NumericUpDown16.Value)) & "мес. " & LTrim(Str(NumericUpDown14.Value)) & "дн. " & LTrim(Str(NumericUpDown15.Value)) & "час. " & LTrim(Str(NumericUpDown18.Value)) & "мин."


            ComboBox4.Items.RemoveAt(I)
            ComboBox4.Items.Insert(I, S)

            fultime(I + 1) = GetDate(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
            ComboBox4.SelectedIndex = I

        End If
    End Sub
End Class
