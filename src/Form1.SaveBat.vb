' Copies form control states into settings fields and writes a batch file from the form's text.
' The checkbox handlers store each check state as a 0 or 1 flag. The trackbar handlers copy the
' slider value into a setting and relabel their group box. SaveBat needs a directory path in
' TextBox5, and writes map and TextBox1's text there.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox

    Private Sub CheckBox28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged
        If CheckBox28.Checked = False Then
            HighlightClients = 0
        Else
            HighlightClients = 1
        End If
    End Sub
    Private Sub CheckBox29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox29.CheckedChanged
        If CheckBox29.Checked = False Then
            ForceAntiCheat = 0
        Else
            ForceAntiCheat = 1
        End If
    End Sub

    Private Sub TrackBar11_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar11.Scroll
        If TrackBar11.Value > 0 Then
            ' Str puts a leading space before a positive number, and LTrim removes it, so 5 shows
            ' as "5".
            GroupBox30.Text = "Правила каждые " & LTrim(Str(TrackBar11.Value)) & " мин."
        End If
        If TrackBar11.Value = 0 Then
            GroupBox30.Text = "Правила не показывать"
        End If
        ' Zero is stored as it is, which matches the "do not show" label.
        ActivateRules = TrackBar11.Value
    End Sub

    Private Sub TrackBar12_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar12.Scroll
        If TrackBar12.Maximum = 10 Then
            If TrackBar12.Value > 0 Then
                GroupBox31.Text = "Синхронизация:  " & LTrim(Str(TrackBar12.Value))
            End If
            If TrackBar12.Value = 0 Then
                GroupBox31.Text = "Синхронизация:  Отключено"
            End If
            StrongSync = TrackBar12.Value
        Else
            If TrackBar12.Value > 0 Then
                ' With any other maximum, the label shows tenths: a value of 25 displays as 2.5,
                ' but StrongSync still gets 25.
                GroupBox31.Text = "Синхронизация:  " & LTrim(Str(TrackBar12.Value / 10))
            End If
            If TrackBar12.Value = 0 Then
                GroupBox31.Text = "Синхронизация:  Отключено"
            End If
            StrongSync = TrackBar12.Value
        End If
    End Sub

    Public Sub SaveBat()
        ' An empty or missing directory makes the save quietly do nothing.
        If TextBox5.Text = "" Then
            Exit Sub
        End If
        If My.Computer.FileSystem.DirectoryExists(TextBox5.Text) = False Then
            Exit Sub
        End If
        Dim FILE_NAME = TextBox5.Text & "\Сервак.bat"

        ' Output mode overwrites any existing file, and file number 1 must not already be open.
        FileOpen(1, FILE_NAME, OpenMode.Output)
        PrintLine(1, "rem " + map)
        PrintLine(1, "@echo off")
        PrintLine(1, TextBox1.Text)
        FileClose(1)
    End Sub

End Class
