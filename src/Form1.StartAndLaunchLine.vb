' Sets up the form when it first opens and builds the command line that launches the dedicated
' server. On the first activation, core checkboxes beyond the processor count are hidden, and two
' numeric values that hold one bit per core are clamped to fit. Defaults are then applied: shared
' string fields are filled with ready-made "key=value" fragments, and settings are loaded when a
' game folder is set. The command builder later joins those fragments into TextBox1. Closing the
' form saves settings and ends the process.
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Xml.Serialization
Imports System.Security.Cryptography

Imports System.Net.Sockets
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These two values act as core masks. Form1_Activated lowers them whenever a bit points past
    ''' the last available core.
    ''' </summary>
    Public WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Public WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Shared array with indices 0 to 21845, which is 21846 slots.
    ''' </summary>
    Public Shared CotalogLTX(21845) As Object

    ''' <summary>
    ''' Resets every launch option to its default, refreshes dependent UI, and rebuilds the command
    ''' line. bat runs only when TextBox9 is not empty.
    ''' </summary>
    Public Sub NastPoUmolchaniu()
        ' If the saved TextBox22 folder no longer exists, the fsgame setting reverts to
        ' "fsgame.ltx" and the folder box is cleared.
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text) = False Then
            My.Settings.fsgameText = "fsgame.ltx"
            TextBox22.Text = ""
        End If
        TestServrFile()
        Label26.Text = LTrim(RTrim(System.Net.IPAddress.Loopback.ToString))
        TextBox18.Text = ""
        nickGamer = "user"

        status = False
        VkFiles()
        Konsol()
        ScreenIndex = 1
        CheckBox33.Checked = True


        ' Each option is stored as a complete fragment, so bat can join them without adding keys.
        ' An empty string means bat leaves that option out.
        portcl = "portcl=5447"
        portsv = "portsv=5445"
        portgs = "portgs=5446"
        localhost = "localhost"
        serv2 = "tdm"
        timemap = "estime=12:00"
        sound = "-nosound"
        internetserv = "public=1"

        map = "mp_firestation"
        hname = "hname=Server"
        battleye = "battleye=1/"
        MapsLoad()
        ComboBox1.SelectedItem = map
        maxplayers = "maxplayers=18"
        GroupBox5.Text = "Количество игроков 18"
        warmup = "warmup=0"
        etimef = "etimef=0.0"
        GroupBox2.Text = "Время суток. Изменение*0"
        GroupBox7.Enabled = False
        spectrmds = "spectrmds=15"
        dmgblock = ""
        vote = "vote=1"
        frcrspwn = ""
        fraglimit = "fraglimit=0"
        timelimit = "timelimit=0"
        psw = ""
        nick = "Admin"
        ffire = "ffire=1.0"
        actret = "actret=0"
        GroupBox17.Enabled = False
        ' With GroupBox18 disabled, bat leaves out the anum fragment even though it is set here.
        GroupBox18.Enabled = False
        Button21.Enabled = False
        Button11.Enabled = False
        Button42.Enabled = False
        anum = "anum=10"
        GroupBox19.Text = ""
        GroupBox19.Enabled = False
        Prioritet()
        artrettime = ""
        TextBox25.Text = TextBox5.Text
        TextBox26.Text = TextBox7.Text
        TextBox27.Text = TextBox8.Text

        ' The tab page at index 1 starts disabled.
        TabControl1.GetControl(1).Enabled = False
        If (TextBox9.Text = "") = False Then
            If My.Computer.FileSystem.DirectoryExists(TextBox9.Text) Then MpRefresh()
            ' Creates the TextBox6 folder only when a path is given and the folder is missing.
            If (My.Computer.FileSystem.DirectoryExists(TextBox6.Text) = False And (TextBox6.Text = "") = False) Then If My.Computer.FileSystem.DirectoryExists(TextBox6.Text) = False Then My.Computer.FileSystem.CreateDirectory(TextBox6.Text)
            ' Drops the last four characters, so "x\game.ltx" becomes "x\game". If TextBox5 holds
            ' fewer than four characters, the length passed to Mid is negative and Mid throws.
            MestoPolojeniyaLTX = Microsoft.VisualBasic.Mid(TextBox5.Text, 1, Microsoft.VisualBasic.Len(TextBox5.Text) - 4)
            LoadAllLTX()
            LoadNastroiki()
            LoadKontrolerIni()
            TestServAndGame()
            ProfileLoad()
            ' Called last so the command line uses the values the loaders just set.
            bat()

        End If

        Dim sav As Object
        ' cpuUpLoad and gcpuUpLoad run while tab 2 is selected. The earlier selection is restored
        ' afterwards.
        sav = TabControl1.SelectedIndex
        TabControl1.SelectedIndex = 2
        cpuUpLoad()
        gcpuUpLoad()
        TabControl1.SelectedIndex = sav

        Cursor = Cursors.Default

    End Sub
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus. This flag, set further down, limits
        ' the setup to the first activation.
        If actives = 1 Then Exit Sub
        Dim coresCPU As Object = Environment.ProcessorCount
        If coresCPU >= 8 Then
            CheckBox45.Visible = True : CheckBox57.Visible = True
        Else
            CheckBox45.Visible = False : CheckBox57.Visible = False
            ' Each core count below 8 caps both values at 2^cores - 1, one bit per visible core
            ' checkbox. With 4 cores, values from 16 up become 15.
            If NumericUpDown22.Value >= 128 Then NumericUpDown22.Value = 127
            If NumericUpDown21.Value >= 128 Then NumericUpDown21.Value = 127
        End If
        If coresCPU >= 7 Then
            CheckBox44.Visible = True : CheckBox56.Visible = True
        Else
            CheckBox44.Visible = False : CheckBox56.Visible = False
            If NumericUpDown22.Value >= 64 Then NumericUpDown22.Value = 63
            If NumericUpDown21.Value >= 64 Then NumericUpDown21.Value = 63
        End If
        If coresCPU >= 6 Then
            CheckBox43.Visible = True : CheckBox55.Visible = True
        Else
            CheckBox43.Visible = False : CheckBox55.Visible = False
            If NumericUpDown22.Value >= 32 Then NumericUpDown22.Value = 31
            If NumericUpDown21.Value >= 32 Then NumericUpDown21.Value = 31
        End If
        If coresCPU >= 5 Then
            CheckBox42.Visible = True : CheckBox54.Visible = True
        Else
            CheckBox42.Visible = False : CheckBox54.Visible = False
            If NumericUpDown22.Value >= 16 Then NumericUpDown22.Value = 15
            If NumericUpDown21.Value >= 16 Then NumericUpDown21.Value = 15
        End If
        If coresCPU >= 4 Then
            CheckBox41.Visible = True : CheckBox53.Visible = True
        Else
            CheckBox41.Visible = False : CheckBox53.Visible = False
            If NumericUpDown22.Value >= 8 Then NumericUpDown22.Value = 7
            If NumericUpDown21.Value >= 8 Then NumericUpDown21.Value = 7
        End If
        If coresCPU >= 3 Then
            CheckBox40.Visible = True : CheckBox52.Visible = True
        Else
            CheckBox40.Visible = False : CheckBox52.Visible = False
            If NumericUpDown22.Value >= 4 Then NumericUpDown22.Value = 3
            If NumericUpDown21.Value >= 4 Then NumericUpDown21.Value = 3
        End If
        If coresCPU >= 2 Then
            CheckBox39.Visible = True : CheckBox51.Visible = True
        Else
            CheckBox39.Visible = False : CheckBox51.Visible = False
            If NumericUpDown22.Value >= 2 Then NumericUpDown22.Value = 1
            If NumericUpDown21.Value >= 2 Then NumericUpDown21.Value = 1
        End If
        If coresCPU >= 1 Then
            CheckBox38.Visible = True : CheckBox50.Visible = True
        Else
            CheckBox38.Visible = False : CheckBox50.Visible = False
        End If


        ' Setting actives here, before any further calls, stops later activations from repeating
        ' the clamping and the defaults.
        Started = 0 : actives = 1
        FormTestNewVersion()
        KeyEnter = ControlChars.CrLf : KeyPaste = Chr(22)
        ' When TextBox6 contains "screenshots", the folder before it becomes TextBox22. Example:
        ' "C:\Game\screenshots" gives InStr 9, length 7, so "C:\Game".
        If TextBox22.Text = "" And (TextBox6.Text = "") = False And InStr(LCase(TextBox6.Text), "screenshots") > 1 Then TextBox22.Text = Mid(TextBox6.Text, 1, InStr(LCase(TextBox6.Text), "screenshots") - 2)
        NastPoUmolchaniu()

    End Sub


    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' End stops the process at once, so settings must be saved before it.
        My.Settings.Save()
        End

    End Sub

    ''' <summary>
    ''' Builds the launch command in TextBox1. Inside server(...), fragments are separated by "/".
    ''' Optional fragments are added only when their control is enabled or their string is not
    ''' empty.
    ''' </summary>
    Public Sub bat()
        ' Falls back to the ComboBox5 choice when no fsgame file has been set.
        If fsgame = "" Then fsgame = ComboBox5.Text
        TextBox1.Text = "dedicated\xrEngine.exe -i " + sound + " -silent_error_mode -fsltx ..\" + fsgame + " -ltx ..\user.ltx"
        TextBox1.Text = TextBox1.Text & " -$sv_status"
        TextBox1.Text = TextBox1.Text & " -start server("
        ' The map version is looked up from MapInfo for the current map.
        TextBox1.Text = TextBox1.Text + map + "/" + serv2 + "/" + "ver=" + MapInfo(map, "ver") + "/"
        ' battleye already ends with "/", so the defaults give "battleye=1/estime=12:00/".
        TextBox1.Text = TextBox1.Text + battleye + timemap + "/"
        If TrackBar3.Enabled Then TextBox1.Text = TextBox1.Text + etimef + "/"
        TextBox1.Text = TextBox1.Text + internetserv + "/" + hname + "/" + timelimit + "/" + vote + "/" + maxplayers + "/" + warmup + "/"
        If NumericUpDown3.Enabled Then TextBox1.Text = TextBox1.Text + fraglimit + "/"
        If psw <> "" Then TextBox1.Text = TextBox1.Text + psw + "/"
        If GroupBox16.Enabled Then TextBox1.Text = TextBox1.Text + ffire + "/"
        If spectrmds <> "" Then TextBox1.Text = TextBox1.Text + spectrmds + "/"
        If dmgblock <> "" Then TextBox1.Text = TextBox1.Text + dmgblock + "/"
        If artrettime <> "" Then TextBox1.Text = TextBox1.Text + artrettime + "/"
        If frcrspwn <> "" Then TextBox1.Text = TextBox1.Text + frcrspwn + "/"
        If CheckBox24.Enabled Then TextBox1.Text = TextBox1.Text + actret + "/"
        If GroupBox18.Enabled Then TextBox1.Text = TextBox1.Text + anum + "/"
        ' portgs comes last and has no trailing slash, which is why portsv is written with a
        ' leading "/". With the defaults the server part ends "portgs=5446/portsv=5445)".
        TextBox1.Text = TextBox1.Text + portgs
        If portsv <> "" Then TextBox1.Text = TextBox1.Text + "/" + portsv
        TextBox1.Text = TextBox1.Text & ") client("
        ' The client part trims spaces from the host. With the defaults it reads
        ' "client(localhost/portcl=5447/Name=Admin)".
        TextBox1.Text = TextBox1.Text & LTrim(RTrim(localhost))
        If portcl <> "" Then TextBox1.Text = TextBox1.Text + "/" + portcl
        TextBox1.Text = TextBox1.Text + "/Name=" + nick + ")"
    End Sub

End Class
