' Rewrites the ini file that sits beside the path in TextBox7 with the current settings, clears or
' archives the screenshot folder named in TextBox6, and runs a screenshot viewer in Form2. The ini
' is copied line by line into a temporary ".xxx" file with known keys replaced, and that file then
' takes the ini's place. The viewer shares ListBox1, ScreenIndex, ListFilled and ListImage:
' listFileStart fills ListBox1 before LoadSkreen reads an entry from it, and Timer1 keeps calling
' listFileStart while the viewer is on.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoadSkreen sets this to the full path of the screenshot being shown.
    ''' </summary>
    Public WithEvents TextBox13 As System.Windows.Forms.TextBox

    Public Sub SaveIniKontroler()
        Dim newtext, razdel
        Dim FilOutIni
        ' The last four characters of TextBox7 are replaced, so "C:\srv\ctrl.exe" becomes
        ' "C:\srv\ctrl.ini"; nothing is written when that ini does not exist.
        FilOutIni = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini"
        If Not (My.Computer.FileSystem.FileExists(FilOutIni)) Then Exit Sub
        ' Output goes to this temporary file, which replaces the ini only after the whole input
        ' has been read.
        Dim NameFilIni As Object = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".xxx"
        FileOpen(2, NameFilIni, OpenMode.Output)
        FileOpen(1, FilOutIni, OpenMode.Input)
        Dim x
        Dim et
        Dim Item
        Dim XItem
        While Not EOF(1)
            razdel = LineInput(1)
            ' Keys are found anywhere in the line, ignoring case, and the whole line is rewritten
            ' with the key in fixed case.
            If Not InStr(LCase(razdel), LCase("ServerRules=")) = 0 Then
                razdel = "ServerRules=" + ColorPravila + ServerRules
            End If
            If Not InStr(LCase(razdel), LCase("InitialMoney=")) = 0 Then
                ' Str$ puts a leading space before positive numbers (" 800"), and LTrim$ removes
                ' it.
                razdel = "InitialMoney=" + LTrim$(Str$(InitialMoney))
            End If
            If Not InStr(LCase(razdel), LCase("FreezeTime=")) = 0 Then
                razdel = "FreezeTime=" + LTrim$(Str$(FreezeTime))
            End If
            If Not InStr(LCase(razdel), LCase("DisableRename=")) = 0 Then
                razdel = "DisableRename=" + LTrim$(Str$(DisableRename))
            End If
            If Not InStr(LCase(razdel), LCase("AutoCheckEnable=")) = 0 Then
                razdel = "AutoCheckEnable=" + LTrim$(Str$(AutoCheckEnable))
            End If
            If Not InStr(LCase(razdel), LCase("HighlightClients=")) = 0 Then
                razdel = "HighlightClients=" + LTrim$(Str$(HighlightClients))
            End If
            If Not InStr(LCase(razdel), LCase("ForceAntiCheat=")) = 0 Then
                razdel = "ForceAntiCheat=" + LTrim$(Str$(ForceAntiCheat))
            End If
            If Not InStr(LCase(razdel), LCase("ActivateRules=")) = 0 Then
                razdel = "ActivateRules=" + LTrim$(Str$(ActivateRules))
            End If
            If Not InStr(LCase(razdel), LCase("StrongSync=")) = 0 Then
                ' When TrackBar12's maximum is not 10, StrongSync is written divided by 10, so 35
                ' becomes "3.5".
                If TrackBar12.Maximum = 10 Then
                    razdel = "StrongSync=" + LTrim$(Str$(StrongSync))
                Else
                    razdel = "StrongSync=" + LTrim$(Str$(StrongSync / 10))
                End If
            End If
            If Not InStr(LCase(razdel), LCase("DenyObject=")) = 0 Then
                ' The first and last characters of DenyObject are dropped, so "|a|b|" is written
                ' as "a|b".
                razdel = "DenyObject=" + Mid(DenyObject, 2, Len(DenyObject) - 2)
            End If
            If Not InStr(LCase(razdel), LCase("SetTimeBan=")) = 0 Then
                newtext = ""
                ' The values fultime(1) to fultime(TimeBanCount) are joined with "/", so 30 and 60
                ' give "30/60". When TimeBanCount is 0, the default below is written.
                For et = 1 To TimeBanCount
                    newtext = newtext + LTrim$(Str$(fultime(et))) + "/"
                Next et
                If Len(newtext) > 0 Then
                    ' This removes the trailing "/" left by the loop.
                    newtext = Mid(newtext, 1, Len(newtext) - 1)
                End If
                If newtext = "" Then
                    newtext = "60/120/1440"
                End If
                razdel = "SetTimeBan=" + newtext
            End If
            ' With CheckBox58 checked, the line MapItem1= is where all mapip entries are written,
            ' as "MapItem2=a/b 1.0". Every old MapItem line is then skipped, including MapItem1
            ' itself. If there is no MapItem1 line, no map entries are written.
            If CheckBox58.Checked Then
                If Not InStr(LCase(razdel), LCase("MapItem1=")) = 0 Then
                    For x = 1 To mapip
                        Item = "MapItem" + LTrim(RTrim(Str(x))) + "=" + MapControler(x, 0) + "/" + MapControler(x, 1) + " 1.0"
                        PrintLine(2, Item)
                    Next x
                End If
                If Not InStr(LCase(razdel), LCase("MapItem")) = 0 Then
                    GoTo tondon
                End If
            End If
            If Not InStr(LCase(razdel), LCase("KickReason1=")) = 0 Then
                For x = 0 To ListBox3.Items.Count - 1
                    XItem = "KickReason" + LTrim$(Str$(x + 1)) + "=" + ListBox3.Items.Item(x)
                    PrintLine(2, XItem)
                Next x
            End If
            If InStr(LCase(razdel), LCase("KickReason")) = 0 Then
                PrintLine(2, razdel)
            End If
tondon:
        End While
        ' Both files must be closed before the original can be deleted and the temporary file
        ' renamed over it.
        FileClose(1)
        FileClose(2)
        Kill(FilOutIni)
        Rename(NameFilIni, FilOutIni)
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim DialogResult
        Dim file
        Dim dire
        Dim File1
        Dim File2
        ' The screenshot folder comes from TextBox6. Nothing happens if it is missing or the user
        ' answers No.
        If Not My.Computer.FileSystem.DirectoryExists(TextBox6.Text) Then
            Exit Sub
        End If
        DialogResult = MsgBox("Вы точно хотите удалить все из папки " & TextBox6.Text, MsgBoxStyle.YesNo, Nothing)
        ' From here on, a failing statement is skipped and the next one runs, so a file that
        ' cannot be deleted or moved does not stop the loop.
        On Error Resume Next
        If DialogResult = MsgBoxResult.Yes Then
            Form2.Dispose()
            file = TextBox6.Text
            If My.Computer.FileSystem.DirectoryExists(file) Then
                ' Files are removed only when there are at least two matching files, so a lone
                ' .ltx or .jpg stays.
                If My.Computer.FileSystem.GetFiles(file, FileIO.SearchOption.SearchTopLevelOnly, "*.ltx").Count > 1 Then
                    Me.Cursor = Cursors.AppStarting
                    For Each i As String In My.Computer.FileSystem.GetFiles(file, FileIO.SearchOption.SearchTopLevelOnly, "*.ltx")
                        My.Computer.FileSystem.DeleteFile(i, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    Next i
                    Me.Cursor = Cursors.Default
                End If
                If My.Computer.FileSystem.GetFiles(file, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg").Count > 1 Then
                    ' When CheckBox49 is unchecked, the .jpg files are deleted. When it is
                    ' checked, they are moved under TextBox22's screenshotsAll folder, into a
                    ' subfolder named from today's date as a string.
                    If CheckBox49.Checked = False Then
                        Me.Cursor = Cursors.AppStarting
                        For Each i As String In My.Computer.FileSystem.GetFiles(file, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
                            My.Computer.FileSystem.DeleteFile(i, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                        Next i
                        Me.Cursor = Cursors.Default
                    Else
                        dire = TextBox22.Text + "\screenshotsAll"
                        File1 = TextBox22.Text + "\screenshotsAll\" + (DateTime.Today)
                        If Not My.Computer.FileSystem.DirectoryExists(dire) Then
                            My.Computer.FileSystem.CreateDirectory(dire)
                        End If
                        If Not My.Computer.FileSystem.DirectoryExists(File1) Then
                            My.Computer.FileSystem.CreateDirectory(File1)
                        End If
                        Me.Cursor = Cursors.AppStarting
                        For Each i As String In My.Computer.FileSystem.GetFiles(file, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
                            File2 = File1 + "\" + My.Computer.FileSystem.GetName(i)
                            ' Overwrite is True, so a file with the same name already in the day's
                            ' folder is replaced.
                            My.Computer.FileSystem.MoveFile(i, File2, True)
                        Next i
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub CheckBox34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox34.CheckedChanged
        ' Turning the viewer on needs an existing folder with at least one .jpg. Otherwise the box
        ' unchecks itself, which raises this handler again and runs the Else branch.
        If CheckBox34.Checked Then
            If Not My.Computer.FileSystem.DirectoryExists(TextBox6.Text) Then
                CheckBox34.Checked = False
                Exit Sub
            End If
            Dim FileCount
            FileCount = My.Computer.FileSystem.GetFiles(TextBox6.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg").Count
            If FileCount < 1 Then
                CheckBox34.Checked = False
                Exit Sub
            End If
            ' The list state and index are reset before Timer1 starts refreshing the list and
            ' LoadSkreen shows the first image.
            ListFilled = 0
            ScreenIndex = 0
            Form2.Enabled = True
            Timer1.Enabled = True
            Form2.Visible = True
            LoadSkreen()
        Else
            ListFilled = 0
            ListBox1.Items.Clear()
            Timer1.Enabled = False
            Form2.Visible = False
            Form2.Enabled = False
        End If
    End Sub
    Private Sub CheckBox33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox33.CheckedChanged
        ' The picture is reloaded only while the viewer is on.
        If CheckBox34.Checked Then
            Call Form2.picLoad()
        End If
    End Sub
    Public Sub LoadSkreen()
        If Not My.Computer.FileSystem.DirectoryExists(TextBox6.Text) Then
            Exit Sub
        End If
        listFileStart()
        If ListBox1.Items.Count < 1 Then
            Exit Sub
        End If
        ' ScreenIndex wraps in both directions, so callers can step it by ±1. With 5 entries, an
        ' index of 5 becomes 0 and -1 becomes 4.
        If ScreenIndex > ListBox1.Items.Count - 1 Then
            ScreenIndex = 0
        End If
        If ScreenIndex < 0 Then
            ScreenIndex = ListBox1.Items.Count - 1
        End If
        ' ListImage and TextBox13 are set before Form2.picLoad is called.
        ListImage = TextBox6.Text + "\" + ListBox1.Items.Item(ScreenIndex)
        TextBox13.Text = ListImage
        ListBox1.SelectedIndex = ScreenIndex
        Form2.picLoad()
    End Sub
    ''' <summary>
    ''' Each tick refreshes the file list only, and ScreenIndex is left as it is.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        listFileStart()
    End Sub
End Class
