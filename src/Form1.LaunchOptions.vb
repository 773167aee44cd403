' Maps the server-settings controls of Form1 onto two outputs. The first is a set of string fields
' holding launch-option fragments, such as sound, battleye, maxplayers, timemap, spectrmds and
' vote. The second is console commands, passed as name/value pairs to VervUpr, or to statusworld
' after statusrezult has been set. Most handlers write their fragment first and then call bat; the
' CheckBox4, CheckBox5, CheckBox6 and TrackBar4 handlers do not call bat. RezimNabludatelay and
' Golosovanie pack spectator and voting checkboxes into integer bit masks and can unpack a mask
' back into checkbox states. Many handlers assign control properties that raise further Changed
' events, so one user action can run several handlers in turn.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every CheckedChanged, whether this button gains or loses its check, because Checked
    ''' is not tested here; the other game-type buttons behave the same way.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        loadTimMatch("/tdm/")

        ' Team-based modes (tdm, cta, ah) enable GroupBox39 and GroupBox42; only the dm handler
        ' disables them.
        GroupBox39.Enabled = True
        GroupBox42.Enabled = True

        VervUpr("sv_changegametype", "tdm")

        ' BlockPorametrovLTX runs before bat, so anything it changes is already in place when bat
        ' runs.
        BlockPorametrovLTX()
        bat()
    End Sub


    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        loadTimMatch("/dm/")

        GroupBox39.Enabled = False
        GroupBox42.Enabled = False

        VervUpr("sv_changegametype", "dm")

        BlockPorametrovLTX()
        bat()
    End Sub


    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        loadTimMatch("/cta/")

        GroupBox39.Enabled = True
        GroupBox42.Enabled = True

        VervUpr("sv_changegametype", "cta")

        BlockPorametrovLTX()
        bat()
    End Sub


    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

        loadTimMatch("/ah/")

        GroupBox39.Enabled = True
        GroupBox42.Enabled = True

        VervUpr("sv_changegametype", "ah")

        BlockPorametrovLTX()
        bat()
    End Sub


    ''' <summary>
    ''' Checked sound leaves the fragment empty, so no flag is added; unchecked adds "-nosound".
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            sound = ""
        Else
            sound = "-nosound"
        End If

        bat()
    End Sub


    ''' <summary>
    ''' Clearing first keeps repeated calls from stacking entries. The list ends up with 21 items,
    ''' and mp_military sits at two positions, so an index does not map to a unique name.
    ''' </summary>
    Sub MapsLoad()
        ComboBox1.Items.Clear()

        ComboBox1.Items.Add("mp_military")
        ComboBox1.Items.Add("mp_limansk")
        ComboBox1.Items.Add("mp_rostok")
        ComboBox1.Items.Add("mp_agroprom")
        ComboBox1.Items.Add("mp_atp")
        ComboBox1.Items.Add("mp_autostation")
        ComboBox1.Items.Add("mp_bath")
        ComboBox1.Items.Add("mp_darkvalley")
        ComboBox1.Items.Add("mp_factory")
        ComboBox1.Items.Add("mp_firestation")
        ComboBox1.Items.Add("mp_garbage")
        ComboBox1.Items.Add("mp_lost_village")
        ComboBox1.Items.Add("mp_military")
        ComboBox1.Items.Add("mp_pool")
        ComboBox1.Items.Add("mp_railroad")
        ComboBox1.Items.Add("mp_rembasa")
        ComboBox1.Items.Add("mp_training_camp")
        ComboBox1.Items.Add("mp_workshop")
        ComboBox1.Items.Add("mp_military_1")
        ComboBox1.Items.Add("mp_military_2")
        ComboBox1.Items.Add("mp_sport_center")
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Any runtime error is skipped. For example, when SelectedIndex is -1, Items(-1) throws,
        ' the assignment does not happen and map keeps its previous value.
        On Error Resume Next
        map = ComboBox1.Items(ComboBox1.SelectedIndex)
        ' The map-rotation file is touched only when TextBox22 holds a folder path and ProcessUser
        ' is 0.
        If TextBox22.Text <> "" And ProcessUser = 0 Then
            Dim pathmaplist_ As Object = TextBox22.Text & "\maprot_list.ltx"
            If My.Computer.FileSystem.FileExists(pathmaplist_) Then
                ' An existing file is handed to writemaps; otherwise a new file is created holding
                ' the single line "sv_addmap <map>/ver=<ver>".
                writemaps(pathmaplist_)
            Else
                ' File number 4 is fixed. If it is already open, FileOpen fails, and On Error
                ' Resume Next carries on to the following lines.
                FileOpen(4, pathmaplist_, OpenMode.Output)
                PrintLine(4, "sv_addmap " & map & "/ver=" & MapInfo(map, "ver"))
                FileClose(4)
            End If
        End If
        ' Here map and version are joined by a space, unlike the "/ver=" form written to the file.
        VervUpr("sv_changelevel", map & " " & MapInfo(map, "ver"))
        bat()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Wraps hours 24 to 0 and -1 to 23. Setting Value raises ValueChanged again, so the inner
        ' run formats and calls bat before this run continues. The wrap also needs the control's
        ' Minimum/Maximum to allow 24 and -1, or the Value setter throws.
        If NumericUpDown1.Value > 23 Then
            NumericUpDown1.Value = 0
        End If
        If NumericUpDown1.Value < 0 Then
            NumericUpDown1.Value = 23
        End If
        ' Str puts a leading space before non-negative numbers, which LTrim removes. Only minutes
        ' are zero-padded: 7 h 5 min gives "7:05" and timemap "estime=7:05".
        Dim Hours As String = LTrim(Str(NumericUpDown1.Value))
        Dim Minutes As String = LTrim(Str(NumericUpDown2.Value))
        If Len(Minutes) = 1 Then Minutes = "0" & Minutes
        VervUpr("sv_setenvtime", Hours & ":" & Minutes)
        timemap = "estime=" & Hours & ":" & Minutes
        bat()
    End Sub
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        ' Minute overflow carries into hours: 60 becomes 0 with hour+1, and -1 becomes 59 with
        ' hour-1. Each Value assignment re-raises ValueChanged. Stepping up from 23:59 therefore
        ' sends intermediate times to VervUpr and bat before settling on "0:00".
        If NumericUpDown2.Value > 59 Then
            NumericUpDown2.Value = 0
            NumericUpDown1.Value = NumericUpDown1.Value + 1
        End If
        If NumericUpDown2.Value < 0 Then
            NumericUpDown2.Value = 59
            NumericUpDown1.Value = NumericUpDown1.Value - 1
        End If
        If NumericUpDown1.Value > 23 Then
            NumericUpDown1.Value = 0
        End If
        If NumericUpDown1.Value < 0 Then
            NumericUpDown1.Value = 23
        End If
        Dim Hours As String = LTrim(Str(NumericUpDown1.Value))
        Dim Minutes As String = LTrim(Str(NumericUpDown2.Value))
        If Len(Minutes) = 1 Then Minutes = "0" & Minutes
        VervUpr("sv_setenvtime", Hours & ":" & Minutes)
        timemap = "estime=" & Hours & ":" & Minutes
        bat()
    End Sub

    Sub LoadTimeMap()
        ' Takes the 5 characters after "estime=" in TextBox1. If "estime=" is absent, InStr
        ' returns 0 and reading starts at position 7.
        Dim TimeText As String = Mid(TextBox1.Text, InStr(TextBox1.Text, "estime=") + 7, 5)
        ' Hour is whatever precedes the colon, and minute is two characters after it; for "9:30/"
        ' this gives 9 and 30. A window with no colon makes Mid receive a negative length, which
        ' throws.
        Dim TimeHour As Object = Val(Mid(TimeText, 1, InStr(TimeText, ":") - 1))
        Dim TimeMinute As Object = Val(Mid(TimeText, InStr(TimeText, ":") + 1, 2))
        ' Appends the parsed pieces to TextBox1 as "---", the time text, "--", hour, "----",
        ' minute; Str adds a leading space to each number.
        TextBox1.Text = TextBox1.Text + "---" & TimeText & "--" & Str(TimeHour) & "----" & Str(TimeMinute)
        ' These assignments raise both ValueChanged handlers, which send sv_setenvtime and call
        ' bat. timemap is then rebuilt below from the final values.
        NumericUpDown1.Value = TimeHour
        NumericUpDown2.Value = TimeMinute
        Dim Hours As String = LTrim(Str(NumericUpDown1.Value))
        Dim Minutes As String = LTrim(Str(NumericUpDown2.Value))
        If Len(Minutes) = 1 Then Minutes = "0" & Minutes
        timemap = "estime=" & Hours & ":" & Minutes
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = False Then
            ' The battleye fragment carries a trailing "/", while the public fragment below has
            ' none.
            battleye = "battleye=0/"
        Else
            battleye = "battleye=1/"
        End If
        bat()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = False Then
            internetserv = "public=0"
        Else
            internetserv = "public=1"
        End If
        bat()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            ' statusrezult is set before statusworld is called with the command name, which keeps
            ' its trailing space. The VervUpr name has no space. bat is not called in this
            ' handler.
            statusrezult = "1" : statusworld("sv_dmgblockindicator ", True)
            VervUpr("sv_dmgblockindicator", "1")
        Else
            statusrezult = "0" : statusworld("sv_dmgblockindicator ", True)
            VervUpr("sv_dmgblockindicator", "0")
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            statusrezult = "1" : statusworld("sv_pda_hunt ", True)
            VervUpr("sv_pda_hunt", "1")
        Else
            statusrezult = "0" : statusworld("sv_pda_hunt ", True)
            VervUpr("sv_pda_hunt", "0")
        End If
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox6.Checked = True Then
            statusrezult = "1" : statusworld("sv_anomalies_enabled ", True)
            VervUpr("sv_anomalies_enabled", "1")
            ' GroupBox7 is the group whose caption TrackBar4 rewrites; it is usable only while
            ' anomalies are on.
            GroupBox7.Enabled = True
        Else
            statusrezult = "0" : statusworld("sv_anomalies_enabled ", True)
            VervUpr("sv_anomalies_enabled", "0")
            GroupBox7.Enabled = False
        End If
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Scroll updates the caption and the fragment on each step. The console command is sent
        ' only from MouseCaptureChanged, which is raised when the bar loses mouse capture, so a
        ' drag sends one command at release.
        GroupBox5.Text = "Количество игроков " & LTrim(Str(TrackBar1.Value))
        maxplayers = "maxplayers=" & LTrim(Str(TrackBar1.Value))
        bat()
    End Sub

    Private Sub TrackBar1_MouseCaptureChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.MouseCaptureChanged
        VervUpr("mm_net_srv_maxplayers", LTrim(Str(TrackBar1.Value)))
    End Sub

    Private Sub NumericUpDown11_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown11.ValueChanged
        ' The control is in minutes and the command and fragment take seconds: 3 gives "180".
        VervUpr("sv_warm_up", LTrim(Str(NumericUpDown11.Value * 60)))
        warmup = "warmup=" & LTrim(Str(NumericUpDown11.Value * 60))
        bat()
    End Sub
    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll
        GroupBox2.Text = "Время суток. Изменение*" & LTrim(Str(TrackBar3.Value))
        ' A ".0" suffix is added to both fragment and command, so 4 becomes "etimef=4.0".
        etimef = "etimef=" & LTrim(Str(TrackBar3.Value)) & ".0"
        bat()
    End Sub
    Private Sub TrackBar3_MouseCaptureChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.MouseCaptureChanged
        VervUpr("mm_net_weather_rateofchange", LTrim(Str(TrackBar3.Value)) & ".0")
    End Sub

    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll
        ' statusrezult must be assigned before statusworld is called, as in the checkbox handlers
        ' above.
        statusrezult = LTrim(Str(TrackBar4.Value))
        statusworld("sv_anomalies_length ", True)
        If TrackBar4.Value > 0 Then
            GroupBox7.Text = "Аномалии " & LTrim(Str(TrackBar4.Value)) & " мин"
        End If
        ' 0 labels the anomalies as permanent; any value above 0 shows minutes. Negative values
        ' leave the caption unchanged.
        If TrackBar4.Value = 0 Then
            GroupBox7.Text = "Аномалии постоянные"
        End If
    End Sub

    Private Sub TrackBar4_MouseCaptureChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.MouseCaptureChanged
        VervUpr("sv_anomalies_length", LTrim(Str(TrackBar4.Value)))
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        If CheckBox7.Checked = True Then
            VervUpr("sv_spectr_freefly", "1")
        Else
            VervUpr("sv_spectr_freefly", "0")
        End If
        ' After each spectator flag is sent, the mask fragment is rebuilt from all five boxes.
        RezimNabludatelay(-1)
    End Sub
    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked = True Then
            VervUpr("sv_spectr_firsteye", "1")
        Else
            VervUpr("sv_spectr_firsteye", "0")
        End If
        RezimNabludatelay(-1)
    End Sub
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If CheckBox9.Checked = True Then
            VervUpr("sv_spectr_lookat", "1")
        Else
            VervUpr("sv_spectr_lookat", "0")
        End If
        RezimNabludatelay(-1)
    End Sub
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If CheckBox10.Checked = True Then
            VervUpr("sv_spectr_freelook", "1")
        Else
            VervUpr("sv_spectr_freelook", "0")
        End If
        RezimNabludatelay(-1)
    End Sub
    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        If CheckBox11.Checked = True Then
            VervUpr("sv_spectr_teamcamera", "1")
        Else
            VervUpr("sv_spectr_teamcamera", "0")
        End If
        RezimNabludatelay(-1)
    End Sub
    Sub RezimNabludatelay(ByVal wow As Object)
        ' -1 means encode the boxes into a mask; any other value is decoded into box states.
        ' Encoding gives CheckBox7 = 1, CheckBox8 = 2, CheckBox9 = 4, CheckBox10 = 8 and
        ' CheckBox11 = 16, so boxes 7 and 9 give "spectrmds=5".
        If wow = -1 Then
            Dim x As Object = 0
            If CheckBox7.Checked = True Then x = x + 1
            If CheckBox8.Checked = True Then x = x + 2
            If CheckBox9.Checked = True Then x = x + 4
            If CheckBox10.Checked = True Then x = x + 8
            If CheckBox11.Checked = True Then x = x + 16
            spectrmds = "spectrmds=" & LTrim(Str(x))
            ' With no box checked the fragment is empty rather than "spectrmds=0".
            If CheckBox7.Checked = False And CheckBox8.Checked = False And CheckBox9.Checked = False And CheckBox10.Checked = False And CheckBox11.Checked = False Then spectrmds = ""
            bat()
        Else
            Dim x As Object = wow
            ' Each bit is subtracted at most once, from 16 down to 1. 21 = 16+4+1 checks boxes 11,
            ' 9 and 7, and any value of 31 or more checks all five. Each changed box re-raises its
            ' handler, which re-encodes and calls bat.
            If x >= 16 Then : x = x - 16 : CheckBox11.Checked = True : Else : CheckBox11.Checked = False : End If
            If x >= 8 Then : x = x - 8 : CheckBox10.Checked = True : Else : CheckBox10.Checked = False : End If
            If x >= 4 Then : x = x - 4 : CheckBox9.Checked = True : Else : CheckBox9.Checked = False : End If
            If x >= 2 Then : x = x - 2 : CheckBox8.Checked = True : Else : CheckBox8.Checked = False : End If
            If x >= 1 Then : x = x - 1 : CheckBox7.Checked = True : Else : CheckBox7.Checked = False : End If
            ' This overwrites what the re-entrant encodes left with the raw input, so decoding 0
            ' yields "spectrmds=0".
            spectrmds = "spectrmds=" & LTrim(Str(wow))
        End If


    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim hnames As Object = TextBox2.Text
        ' A name containing / \ [ ] { } is discarded, and an empty name becomes "1"; "my/server"
        ' yields "hname=1".
        If InStr(hnames, "/") <> 0 Or InStr(hnames, "\") <> 0 Or InStr(hnames, "[") <> 0 Or InStr(hnames, "]") <> 0 Or InStr(hnames, "{") <> 0 Or InStr(hnames, "}") <> 0 Then hnames = ""
        If hnames = "" Then hnames = "1"
        hname = "hname=" & hnames
        VervUpr("mm_net_srv_name", hnames)
        bat()
    End Sub
    Private Sub NumericUpDown12_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown12.ValueChanged
        VervUpr("sv_dmgblocktime", LTrim(Str(NumericUpDown12.Value)))
        dmgblock = "dmgblock=" & LTrim(Str(NumericUpDown12.Value))
        ' 0 still sends sv_dmgblocktime 0, but drops the fragment entirely.
        If NumericUpDown12.Value = 0 Then dmgblock = ""
        bat()
    End Sub


    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        If CheckBox12.Checked = False Then
            GroupBox21.Enabled = False
            ' Enabled is cleared before Checked, so the CheckBox13 handler raised here sees a
            ' disabled box, and Golosovanie takes its "vote=0" branch. In the other branch Enabled
            ' is set first, so that re-entry encodes a mask with only CheckBox13 checked so far.
            CheckBox13.Enabled = False : CheckBox13.Checked = False
            CheckBox14.Enabled = False : CheckBox14.Checked = False
            CheckBox15.Enabled = False : CheckBox15.Checked = False
            CheckBox16.Enabled = False : CheckBox16.Checked = False
            CheckBox17.Enabled = False : CheckBox17.Checked = False
            CheckBox18.Enabled = False : CheckBox18.Checked = False
            CheckBox19.Enabled = False : CheckBox19.Checked = False
        Else
            GroupBox21.Enabled = True
            CheckBox13.Enabled = True : CheckBox13.Checked = True
            CheckBox14.Enabled = True : CheckBox14.Checked = True
            CheckBox15.Enabled = True : CheckBox15.Checked = True
            CheckBox16.Enabled = True : CheckBox16.Checked = True
            CheckBox17.Enabled = True : CheckBox17.Checked = True
            CheckBox18.Enabled = True : CheckBox18.Checked = True
            CheckBox19.Enabled = True : CheckBox19.Checked = True
        End If
        Golosovanie(-1)
        BlockPorametrovLTX()

        ' This runs after Golosovanie has already sent the mask, so the last sv_vote_enabled sent
        ' by this handler is plain 1 or 0.
        If CheckBox12.Checked = True Then
            VervUpr("sv_vote_enabled", "1")
        Else
            VervUpr("sv_vote_enabled", "0")
        End If
    End Sub
    Sub Golosovanie(ByVal wow As Object)
        ' Encoding maps CheckBox13 to CheckBox19 onto bits 2 through 128; bit 1 is not tied to any
        ' box.
        If wow = -1 Then
            If CheckBox13.Enabled = True Then
                Dim x As Object = 0
                If CheckBox13.Checked = True Then x = x + 2
                If CheckBox14.Checked = True Then x = x + 4
                If CheckBox15.Checked = True Then x = x + 8
                If CheckBox16.Checked = True Then x = x + 16
                If CheckBox17.Checked = True Then x = x + 32
                If CheckBox18.Checked = True Then x = x + 64
                If CheckBox19.Checked = True Then x = x + 128

                vote = "vote=" & LTrim(Str(x))
                ' All seven checked gives 254, which is sent as "vote=1" instead of "vote=254".
                ' The VervUpr call still receives 254.
                If x = 254 Then vote = "vote=1"
                ' A zero mask unchecks CheckBox12, which raises that box's handler and disables
                ' the option boxes.
                If x = 0 Then CheckBox12.Checked = False
                VervUpr("sv_vote_enabled", LTrim(Str(x)))

            Else
                ' Disabled options, meaning voting is off, always give "vote=0".
                vote = "vote=0"
                VervUpr("sv_vote_enabled", "0")
            End If
            bat()
        Else
            ' 0 turns voting off and 1 turns all options on. Both return early, without VervUpr or
            ' bat in this method itself.
            If wow = 0 Then
                CheckBox12.Checked = False
                CheckBox13.Enabled = False : CheckBox14.Enabled = False : CheckBox15.Enabled = False : CheckBox16.Enabled = False : CheckBox17.Enabled = False : CheckBox18.Enabled = False : CheckBox19.Enabled = False
                vote = "vote=0"
                Exit Sub
            End If
            CheckBox13.Enabled = True : CheckBox14.Enabled = True : CheckBox15.Enabled = True : CheckBox16.Enabled = True : CheckBox17.Enabled = True : CheckBox18.Enabled = True : CheckBox19.Enabled = True
            If wow = 1 Then
                CheckBox12.Checked = True
                CheckBox13.Checked = True : CheckBox14.Checked = True : CheckBox15.Checked = True : CheckBox16.Checked = True : CheckBox17.Checked = True : CheckBox18.Checked = True : CheckBox19.Checked = True
                vote = "vote=1"
                Exit Sub
            End If
            ' Other values are unpacked from 128 down to 2, so 6 checks CheckBox14 and CheckBox13
            ' and unchecks the rest; a leftover bit 1 is ignored. CheckBox12 is not touched on
            ' this path.
            Dim x As Object = wow
            If x >= 128 Then x = x - 128 : CheckBox19.Checked = True Else : CheckBox19.Checked = False
            If x >= 64 Then x = x - 64 : CheckBox18.Checked = True Else : CheckBox18.Checked = False
            If x >= 32 Then x = x - 32 : CheckBox17.Checked = True Else : CheckBox17.Checked = False
            If x >= 16 Then x = x - 16 : CheckBox16.Checked = True Else : CheckBox16.Checked = False
            If x >= 8 Then x = x - 8 : CheckBox15.Checked = True Else : CheckBox15.Checked = False
            If x >= 4 Then x = x - 4 : CheckBox14.Checked = True Else : CheckBox14.Checked = False
            If x >= 2 Then x = x - 2 : CheckBox13.Checked = True Else : CheckBox13.Checked = False
            vote = "vote=" & LTrim(Str(wow))
            VervUpr("sv_vote_enabled", LTrim(Str(wow)))
        End If

    End Sub

    ''' <summary>
    ''' Any change to CheckBox13 rebuilds the vote mask and sends it.
    ''' </summary>
    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        Golosovanie(-1)
    End Sub
End Class
