Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' keybd_event injects keystrokes into the system input queue, not into a chosen process, so
    ''' they reach whichever window has keyboard focus at that moment. The server console has to be
    ''' in front before any command is sent, and keys the operator types at the same time can
    ''' interleave with the simulated ones.
    ''' </summary>
    <DllImport("user32.dll", SetLastError:=True)> Public Shared Sub keybd_event(ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)
    End Sub
    Private Sub NumericUpDown21_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown21.ValueChanged
        cpuUpLoad()
    End Sub
    Private Sub NumericUpDown22_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown22.ValueChanged
        gcpuUpLoad()
    End Sub
    ''' <summary>
    ''' Wired to Click, not CheckedChanged, so the Checked assignments made in cpuUpLoad do not call
    ''' this again and add the bit twice.
    ''' </summary>
    Private Sub CheckBox38_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox38.Click
        ' Each checkbox stands for one bit of the affinity mask held in NumericUpDown21. For
        ' example, ticking the boxes worth 1 and 4 gives a mask of 5. Hidden boxes leave the mask
        ' unchanged.
        If CheckBox38.Visible Then
            If CheckBox38.Checked Then
                NumericUpDown21.Value = NumericUpDown21.Value + 1
            Else
                NumericUpDown21.Value = NumericUpDown21.Value - 1
            End If
        End If
        cpuUp()
    End Sub
    Private Sub CheckBox39_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox39.Click
        If CheckBox39.Visible Then
            If CheckBox39.Checked Then
                NumericUpDown21.Value = NumericUpDown21.Value + 2
            Else
                NumericUpDown21.Value = NumericUpDown21.Value - 2
            End If
        End If
        cpuUp()
    End Sub
    Private Sub CheckBox40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox40.Click
        If CheckBox40.Visible Then
            If CheckBox40.Checked Then
                NumericUpDown21.Value = NumericUpDown21.Value + 4
            Else
                NumericUpDown21.Value = NumericUpDown21.Value - 4
            End If
        End If
        cpuUp()
    End Sub
    Private Sub CheckBox41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox41.Click
        If CheckBox41.Visible Then
            If CheckBox41.Checked Then
                NumericUpDown21.Value = NumericUpDown21.Value + 8
            Else
                NumericUpDown21.Value = NumericUpDown21.Value - 8
            End If
        End If
        cpuUp()
    End Sub
    Private Sub CheckBox42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox42.Click
        If CheckBox42.Visible Then
            If CheckBox42.Checked Then
                NumericUpDown21.Value = NumericUpDown21.Value + 16
            Else
                NumericUpDown21.Value = NumericUpDown21.Value - 16
            End If
        End If
        cpuUp()
    End Sub
    Private Sub CheckBox43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox43.Click
        If CheckBox43.Visible Then
            If CheckBox43.Checked Then
                NumericUpDown21.Value = NumericUpDown21.Value + 32
            Else
                NumericUpDown21.Value = NumericUpDown21.Value - 32
            End If
        End If
        cpuUp()
    End Sub
    Private Sub CheckBox44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox44.Click
        If CheckBox44.Visible Then
            If CheckBox44.Checked Then
                NumericUpDown21.Value = NumericUpDown21.Value + 64
            Else
                NumericUpDown21.Value = NumericUpDown21.Value - 64
            End If
        End If
        cpuUp()
    End Sub
    Private Sub CheckBox45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox45.Click
        If CheckBox45.Visible Then
            If CheckBox45.Checked Then
                NumericUpDown21.Value = NumericUpDown21.Value + 128
            Else
                NumericUpDown21.Value = NumericUpDown21.Value - 128
            End If
        End If
        cpuUp()
    End Sub
    Private Sub CheckBox50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox50.Click
        If CheckBox50.Visible Then
            If CheckBox50.Checked Then
                NumericUpDown22.Value = NumericUpDown22.Value + 1
            Else
                NumericUpDown22.Value = NumericUpDown22.Value - 1
            End If
        End If
        gcpuUp()
    End Sub
    Private Sub CheckBox51_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox51.Click
        If CheckBox51.Visible Then
            If CheckBox51.Checked Then
                NumericUpDown22.Value = NumericUpDown22.Value + 2
            Else
                NumericUpDown22.Value = NumericUpDown22.Value - 2
            End If
        End If
        gcpuUp()
    End Sub
    Private Sub CheckBox52_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox52.Click
        If CheckBox52.Visible Then
            If CheckBox52.Checked Then
                NumericUpDown22.Value = NumericUpDown22.Value + 4
            Else
                NumericUpDown22.Value = NumericUpDown22.Value - 4
            End If
        End If
        gcpuUp()
    End Sub
    Private Sub CheckBox53_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox53.Click
        If CheckBox53.Visible Then
            If CheckBox53.Checked Then
                NumericUpDown22.Value = NumericUpDown22.Value + 8
            Else
                NumericUpDown22.Value = NumericUpDown22.Value - 8
            End If
        End If
        gcpuUp()
    End Sub
    Private Sub CheckBox54_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox54.Click
        If CheckBox54.Visible Then
            If CheckBox54.Checked Then
                NumericUpDown22.Value = NumericUpDown22.Value + 16
            Else
                NumericUpDown22.Value = NumericUpDown22.Value - 16
            End If
        End If
        gcpuUp()
    End Sub
    Private Sub CheckBox55_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox55.Click
        If CheckBox55.Visible Then
            If CheckBox55.Checked Then
                NumericUpDown22.Value = NumericUpDown22.Value + 32
            Else
                NumericUpDown22.Value = NumericUpDown22.Value - 32
            End If
        End If
        gcpuUp()
    End Sub
    Private Sub CheckBox56_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox56.Click
        If CheckBox56.Visible Then
            If CheckBox56.Checked Then
                NumericUpDown22.Value = NumericUpDown22.Value + 64
            Else
                NumericUpDown22.Value = NumericUpDown22.Value - 64
            End If
        End If
        gcpuUp()
    End Sub
    Private Sub CheckBox57_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox57.Click
        If CheckBox57.Visible Then
            If CheckBox57.Checked Then
                NumericUpDown22.Value = NumericUpDown22.Value + 128
            Else
                NumericUpDown22.Value = NumericUpDown22.Value - 128
            End If
        End If
        gcpuUp()
    End Sub
    ''' <summary>
    ''' Rebuilds the checkboxes from the mask, taking the highest bit first. For example, 13 checks
    ''' the boxes worth 8, 4 and 1. A hidden box's bit is not subtracted, so it remains in cpuRest
    ''' for the boxes below it.
    ''' </summary>
    Private Sub cpuUpLoad()
        cpuval = NumericUpDown21.Value
        Dim cpuRest = cpuval
        If cpuRest >= 128 And CheckBox45.Visible = True Then
            cpuRest = cpuRest - 128
            CheckBox45.Checked = True
        Else
            CheckBox45.Checked = False
        End If
        If cpuRest >= 64 And CheckBox44.Visible = True Then
            cpuRest = cpuRest - 64
            CheckBox44.Checked = True
        Else
            CheckBox44.Checked = False
        End If
        If cpuRest >= 32 And CheckBox43.Visible = True Then
            cpuRest = cpuRest - 32
            CheckBox43.Checked = True
        Else
            CheckBox43.Checked = False
        End If
        If cpuRest >= 16 And CheckBox42.Visible = True Then
            cpuRest = cpuRest - 16
            CheckBox42.Checked = True
        Else
            CheckBox42.Checked = False
        End If
        If cpuRest >= 8 And CheckBox41.Visible = True Then
            cpuRest = cpuRest - 8
            CheckBox41.Checked = True
        Else
            CheckBox41.Checked = False
        End If
        If cpuRest >= 4 And CheckBox40.Visible = True Then
            cpuRest = cpuRest - 4
            CheckBox40.Checked = True
        Else
            CheckBox40.Checked = False
        End If
        If cpuRest >= 2 And CheckBox39.Visible = True Then
            cpuRest = cpuRest - 2
            CheckBox39.Checked = True
        Else
            CheckBox39.Checked = False
        End If
        If cpuRest >= 1 And CheckBox38.Visible = True Then
            CheckBox38.Checked = True
        Else
            CheckBox38.Checked = False
        End If
    End Sub
    Private Sub gcpuUpLoad()
        Gcpuval = NumericUpDown22.Value
        Dim gcpuRest = Gcpuval
        If gcpuRest >= 128 And CheckBox57.Visible = True Then
            gcpuRest = gcpuRest - 128
            CheckBox57.Checked = True
        Else
            CheckBox57.Checked = False
        End If
        If gcpuRest >= 64 And CheckBox56.Visible = True Then
            gcpuRest = gcpuRest - 64
            CheckBox56.Checked = True
        Else
            CheckBox56.Checked = False
        End If
        If gcpuRest >= 32 And CheckBox55.Visible = True Then
            gcpuRest = gcpuRest - 32
            CheckBox55.Checked = True
        Else
            CheckBox55.Checked = False
        End If
        If gcpuRest >= 16 And CheckBox54.Visible = True Then
            gcpuRest = gcpuRest - 16
            CheckBox54.Checked = True
        Else
            CheckBox54.Checked = False
        End If
        If gcpuRest >= 8 And CheckBox53.Visible = True Then
            gcpuRest = gcpuRest - 8
            CheckBox53.Checked = True
        Else
            CheckBox53.Checked = False
        End If
        If gcpuRest >= 4 And CheckBox52.Visible = True Then
            gcpuRest = gcpuRest - 4
            CheckBox52.Checked = True
        Else
            CheckBox52.Checked = False
        End If
        If gcpuRest >= 2 And CheckBox51.Visible = True Then
            gcpuRest = gcpuRest - 2
            CheckBox51.Checked = True
        Else
            CheckBox51.Checked = False
        End If
        If gcpuRest >= 1 And CheckBox50.Visible = True Then
            CheckBox50.Checked = True
        Else
            CheckBox50.Checked = False
        End If
    End Sub
    Public Sub cpuUp()
        cpuval = NumericUpDown21.Value
        ' An empty mask would allow no core at all, so fall back to the first core. Setting the
        ' value raises ValueChanged, which resyncs the checkboxes.
        If cpuval = 0 Then
            CheckBox38.Checked = True
            cpuval = 1
            NumericUpDown21.Value = cpuval
        End If
        If ProcessUser <> 0 Then
            ' The affinity is written only when it differs from the mask, which avoids redundant
            ' writes on every click.
            If Process.GetProcessById(ProcessUser).ProcessorAffinity.ToInt32 <> NumericUpDown21.Value Then
                cpuStart()
            End If
        End If
    End Sub
    Public Sub gcpuUp()
        Gcpuval = NumericUpDown22.Value
        If Gcpuval = 0 Then
            CheckBox50.Checked = True
            Gcpuval = 1
            NumericUpDown22.Value = Gcpuval
        End If
        If ProcessGame <> 0 Then
            If Process.GetProcessById(ProcessGame).ProcessorAffinity.ToInt32 <> NumericUpDown22.Value Then
                gcpuStart()
            End If
        End If
    End Sub
    Public Sub cpuStart()
        If ProcessUser <> 0 Then
            Process.GetProcessById(ProcessUser).ProcessorAffinity = Convert.ToInt64(NumericUpDown21.Value)
        End If
    End Sub
    Public Sub gcpuStart()
        If ProcessGame <> 0 Then
            Process.GetProcessById(ProcessGame).ProcessorAffinity = Convert.ToInt64(NumericUpDown22.Value)
        End If
    End Sub
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        VervUpr(TextBox15.Text, "")
    End Sub
    Public Sub VervUpr(ByVal a, ByVal b)
        If ProcessUser <> 0 Then
            Dim fun
            Dim bufer(2)
            ' When idle, a single space is pasted first and the real command is held in bufer.
            ' After the jump back to 1, Timer5 is already running, so the real command goes into
            ' the queue behind the space.
            If Coma = 0 And Timer5.Enabled = False Then
                bufer(0) = a
                bufer(1) = b
                a = " "
                b = ""
                fun = 1
            Else
                fun = 0
            End If
1:
            ' Row Coma is the last queued command, so a repeat of that same command only replaces
            ' its argument instead of queueing a second copy.
            If Timer5.Enabled = True And Comand(Coma, 0) <> a Then
                Coma = Coma + 1
                Comand(Coma, 0) = a
                Comand(Coma, 1) = b
                Exit Sub
            End If
            If Timer5.Enabled = True And Comand(Coma, 0) = a Then
                Comand(Coma, 1) = b
                Exit Sub
            End If
            ' The user's clipboard text is kept here and put back in Timer5_Tick only once the
            ' queue is empty. Pasting works by overwriting the clipboard.
            bufersave = My.Computer.Clipboard.GetText()
            ' Nothing to paste when both the command and the argument are empty.
            If a = "" And b = "" Then Exit Sub
            If b <> "" Then
                My.Computer.Clipboard.SetText(a + " " + b)
            Else
                My.Computer.Clipboard.SetText(a)
            End If
            KeyNomer()
            If fun = 1 Then
                a = bufer(0)
                b = bufer(1)
                fun = 0
                GoTo 1
            End If
        End If
    End Sub
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        ' Keystrokes that can't be sent are passed over, as in Timer5_Tick.
        On Error Resume Next
        ' Focus must be on the target window before any key event, because keybd_event goes to
        ' whichever window is active.
        AppActivate(ProcessUser) 'изменение фокуса программы
        Sleep(10)
        keybd_event(&H45, &H38, 8, 0)
        keybd_event(&H45, &H39, 8, 0)
        Sleep(2)
        keybd_event(&H45, &H39, KEYEVENTF_KEYUP, 0)
        keybd_event(&H45, &H38, KEYEVENTF_KEYUP, 0)
        Sleep(2)
        keybd_event(&H12, &H0, KEYEVENTF_KEYUP, 0)
        Sleep(2)
        keybd_event(&H45, 46, 8, 0)
        Sleep(2)
        keybd_event(&H45, 46, KEYEVENTF_KEYUP, 0)
    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        KeyStep = KeyStep + 1
        ' Errors anywhere in this handler are swallowed. Err is checked only after window
        ' activation, so a missing window ends the sequence and drops every queued command.
        On Error Resume Next
        ' With no game process id, activation is tried by each of the two window titles in turn.
        If ProcessGame = 0 Then
            AppActivate("S.T.A.L.K.E.R.: Clear Sky")
            If Err.Number <> 0 Then
                Err.Clear()
                AppActivate("S.T.A.L.K.E.R.: Call of Pripyat")
            End If
        Else
            AppActivate(ProcessUser) '   изменение фокуса программы
        End If
        ' The target window could not be activated, so stop and reset the queue, and put the
        ' user's clipboard text back, rather than send keys to whatever window has focus.
        If Err.Number <> 0 Then
            Timer5.Enabled = False
            Coma = 0
            Timer5.Interval = 50
            My.Computer.Clipboard.SetText(bufersave)
            Exit Sub
        End If
        Select Case KeyStep
            Case 2
                ' The key steps run on a 2 ms interval. Case 6 restores 50 ms before the next
                ' command is picked up.
                Timer5.Interval = 2
            Case 3
                keybd_event(&H45, &H1D, 8, 0)
                keybd_event(&H45, &H2F, 8, 0)
            Case 4
                ' Keys are released in the reverse order of pressing. Flag 2 of keybd_event marks
                ' a key-up and flag 8 sends the scan code.
                keybd_event(&H45, &H2F, KEYEVENTF_KEYUP, 0)
                keybd_event(&H45, &H1D, KEYEVENTF_KEYUP, 0)
                keybd_event(&H11, &H0, KEYEVENTF_KEYUP, 0)
            Case 5 'enter 
                keybd_event(&H45, &H1C, 8, 0)
            Case 6
                keybd_event(&H45, &H1C, KEYEVENTF_KEYUP, 0)
                Timer5.Interval = 50
            Case 7
                ' The queue is empty, so restore the saved clipboard text and return focus to this
                ' form.
                If Coma = 0 Then
                    Timer5.Enabled = False
                    KeyStep = 0
                    My.Computer.Clipboard.SetText(bufersave)
                    Activate()
                Else
                    If Comand(1, 1) <> "" Then
                        My.Computer.Clipboard.SetText(Comand(1, 0) + " " + Comand(1, 1))
                    Else
                        My.Computer.Clipboard.SetText(Comand(1, 0))
                    End If
                    Dim dob
                    ' Shifts every queued row down by one after row 1 has been copied to the
                    ' clipboard. The loop reads row Coma + 1, so Comand must have at least Coma +
                    ' 2 rows.
                    For dob = 1 To Coma
                        Comand(dob, 0) = Comand(dob + 1, 0)
                        Comand(dob, 1) = Comand(dob + 1, 1)
                    Next
                    Coma = Coma - 1
                    ' Restarting at step 0 repeats the paste and enter sequence for the next
                    ' command. The tick for step 1 does nothing, so each command starts after one
                    ' idle tick at the 50 ms interval.
                    KeyStep = 0
                End If
        End Select
    End Sub
    Public Sub KeyNomer()
        KeyStep = 0
        ' Starting the timer is what actually sends the clipboard contents. Without a process id
        ' nothing is sent, and the clipboard is left as set.
        If ProcessUser <> 0 Then Timer5.Enabled = True
    End Sub
    ''' <summary>
    ''' Waits without blocking the UI by pumping messages until Timer6 fires. Other events,
    ''' including Timer5 ticks and button clicks, can run during the wait.
    ''' </summary>
    Public Sub Sleep(ByVal a)
        Me.Cursor = Cursors.WaitCursor
        Timer6.Interval = a
        Timer6.Start()
        Timer6.Enabled = True
        While Timer6.Enabled = True
            My.Application.DoEvents()
        End While
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Timer6.Stop()
        Timer6.Enabled = False
    End Sub
End Class
