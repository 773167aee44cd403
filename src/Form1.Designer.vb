Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.TrackBar10 = New System.Windows.Forms.TrackBar
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.TrackBar9 = New System.Windows.Forms.TrackBar
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.TrackBar8 = New System.Windows.Forms.TrackBar
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.TrackBar7 = New System.Windows.Forms.TrackBar
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.TrackBar6 = New System.Windows.Forms.TrackBar
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TrackBar4 = New System.Windows.Forms.TrackBar
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button29 = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TrackBar3 = New System.Windows.Forms.TrackBar
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox50 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox51 = New System.Windows.Forms.GroupBox
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.TrackBar12 = New System.Windows.Forms.TrackBar
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.TrackBar11 = New System.Windows.Forms.TrackBar
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.CheckBox58 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.Button23 = New System.Windows.Forms.Button
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox49 = New System.Windows.Forms.GroupBox
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.GroupBox48 = New System.Windows.Forms.GroupBox
        Me.CheckBox50 = New System.Windows.Forms.CheckBox
        Me.CheckBox51 = New System.Windows.Forms.CheckBox
        Me.CheckBox52 = New System.Windows.Forms.CheckBox
        Me.CheckBox53 = New System.Windows.Forms.CheckBox
        Me.CheckBox54 = New System.Windows.Forms.CheckBox
        Me.CheckBox55 = New System.Windows.Forms.CheckBox
        Me.CheckBox56 = New System.Windows.Forms.CheckBox
        Me.CheckBox57 = New System.Windows.Forms.CheckBox
        Me.GroupBox46 = New System.Windows.Forms.GroupBox
        Me.CheckBox45 = New System.Windows.Forms.CheckBox
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.CheckBox44 = New System.Windows.Forms.CheckBox
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        Me.CheckBox43 = New System.Windows.Forms.CheckBox
        Me.CheckBox40 = New System.Windows.Forms.CheckBox
        Me.CheckBox42 = New System.Windows.Forms.CheckBox
        Me.CheckBox41 = New System.Windows.Forms.CheckBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox60 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox57 = New System.Windows.Forms.GroupBox
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.GroupBox56 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TrackBar5 = New System.Windows.Forms.TrackBar
        Me.GroupBox47 = New System.Windows.Forms.GroupBox
        Me.CheckBox49 = New System.Windows.Forms.CheckBox
        Me.CheckBox48 = New System.Windows.Forms.CheckBox
        Me.CheckBox47 = New System.Windows.Forms.CheckBox
        Me.CheckBox46 = New System.Windows.Forms.CheckBox
        Me.GroupBox42 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.GroupBox41 = New System.Windows.Forms.GroupBox
        Me.TrackBar15 = New System.Windows.Forms.TrackBar
        Me.GroupBox40 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DomainUpDown2 = New System.Windows.Forms.DomainUpDown
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown
        Me.GroupBox39 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.GroupBox38 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.TrackBar14 = New System.Windows.Forms.TrackBar
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.GroupBox35 = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Button41 = New System.Windows.Forms.Button
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.CheckBox62 = New System.Windows.Forms.CheckBox
        Me.GroupBox61 = New System.Windows.Forms.GroupBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.GroupBox59 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox43 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.GroupBox36 = New System.Windows.Forms.GroupBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Button22 = New System.Windows.Forms.Button
        Me.GroupBox37 = New System.Windows.Forms.GroupBox
        Me.TrackBar13 = New System.Windows.Forms.TrackBar
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox55 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.GroupBox54 = New System.Windows.Forms.GroupBox
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.GroupBox53 = New System.Windows.Forms.GroupBox
        Me.Button46 = New System.Windows.Forms.Button
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.Button34 = New System.Windows.Forms.Button
        Me.GroupBox33 = New System.Windows.Forms.GroupBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.GroupBox34 = New System.Windows.Forms.GroupBox
        Me.Button35 = New System.Windows.Forms.Button
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox62 = New System.Windows.Forms.GroupBox
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Button38 = New System.Windows.Forms.Button
        Me.GroupBox52 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox45 = New System.Windows.Forms.GroupBox
        Me.Button28 = New System.Windows.Forms.Button
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button26 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.GroupBox58 = New System.Windows.Forms.GroupBox
        Me.CheckBox61 = New System.Windows.Forms.CheckBox
        Me.CheckBox60 = New System.Windows.Forms.CheckBox
        Me.CheckBox59 = New System.Windows.Forms.CheckBox
        Me.GroupBox44 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Button21 = New System.Windows.Forms.Button
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Button36 = New System.Windows.Forms.Button
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown
        Me.Process1 = New System.Diagnostics.Process
        Me.Button37 = New System.Windows.Forms.Button
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        CType(Me.TrackBar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        CType(Me.TrackBar11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox41.SuspendLayout()
        CType(Me.TrackBar15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox24.SuspendLayout()
        CType(Me.TrackBar14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox35.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        CType(Me.TrackBar13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.GroupBox15)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox16)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.TabPage1.Controls.Add(Me.GroupBox13)
        Me.TabPage1.Controls.Add(Me.GroupBox12)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TextBox28)
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        '
        'TextBox28
        '
        resources.ApplyResources(Me.TextBox28, "TextBox28")
        Me.TextBox28.Name = "TextBox28"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TrackBar1)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 1
        resources.ApplyResources(Me.TrackBar1, "TrackBar1")
        Me.TrackBar1.Maximum = 32
        Me.TrackBar1.Minimum = 2
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Value = 18
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.TrackBar10)
        Me.GroupBox19.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabStop = False
        '
        'TrackBar10
        '
        Me.TrackBar10.LargeChange = 1
        resources.ApplyResources(Me.TrackBar10, "TrackBar10")
        Me.TrackBar10.Name = "TrackBar10"
        Me.TrackBar10.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.TrackBar9)
        Me.GroupBox18.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox18, "GroupBox18")
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.TabStop = False
        '
        'TrackBar9
        '
        Me.TrackBar9.LargeChange = 1
        resources.ApplyResources(Me.TrackBar9, "TrackBar9")
        Me.TrackBar9.Maximum = 100
        Me.TrackBar9.Minimum = 1
        Me.TrackBar9.Name = "TrackBar9"
        Me.TrackBar9.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar9.Value = 10
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.TrackBar8)
        Me.GroupBox17.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox17, "GroupBox17")
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabStop = False
        '
        'TrackBar8
        '
        Me.TrackBar8.LargeChange = 1
        resources.ApplyResources(Me.TrackBar8, "TrackBar8")
        Me.TrackBar8.Maximum = 600
        Me.TrackBar8.Name = "TrackBar8"
        Me.TrackBar8.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.TrackBar7)
        Me.GroupBox16.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        '
        'TrackBar7
        '
        resources.ApplyResources(Me.TrackBar7, "TrackBar7")
        Me.TrackBar7.Maximum = 20
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar7.Value = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TextBox3)
        Me.GroupBox14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox14, "GroupBox14")
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabStop = False
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox13.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox13, "GroupBox13")
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.TabStop = False
        '
        'NumericUpDown4
        '
        resources.ApplyResources(Me.NumericUpDown4, "NumericUpDown4")
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        '
        'NumericUpDown3
        '
        resources.ApplyResources(Me.NumericUpDown3, "NumericUpDown3")
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TrackBar6)
        Me.GroupBox12.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        '
        'TrackBar6
        '
        Me.TrackBar6.LargeChange = 1
        resources.ApplyResources(Me.TrackBar6, "TrackBar6")
        Me.TrackBar6.Maximum = 3600
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CheckBox19)
        Me.GroupBox11.Controls.Add(Me.CheckBox18)
        Me.GroupBox11.Controls.Add(Me.CheckBox17)
        Me.GroupBox11.Controls.Add(Me.CheckBox16)
        Me.GroupBox11.Controls.Add(Me.CheckBox15)
        Me.GroupBox11.Controls.Add(Me.CheckBox14)
        Me.GroupBox11.Controls.Add(Me.CheckBox13)
        Me.GroupBox11.Controls.Add(Me.CheckBox12)
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'CheckBox19
        '
        resources.ApplyResources(Me.CheckBox19, "CheckBox19")
        Me.CheckBox19.Checked = True
        Me.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        resources.ApplyResources(Me.CheckBox18, "CheckBox18")
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        resources.ApplyResources(Me.CheckBox17, "CheckBox17")
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        resources.ApplyResources(Me.CheckBox16, "CheckBox16")
        Me.CheckBox16.Checked = True
        Me.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        resources.ApplyResources(Me.CheckBox15, "CheckBox15")
        Me.CheckBox15.Checked = True
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        resources.ApplyResources(Me.CheckBox14, "CheckBox14")
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        resources.ApplyResources(Me.CheckBox13, "CheckBox13")
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        resources.ApplyResources(Me.CheckBox12, "CheckBox12")
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.Controls.Add(Me.NumericUpDown12)
        Me.GroupBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'NumericUpDown12
        '
        resources.ApplyResources(Me.NumericUpDown12, "NumericUpDown12")
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.NumericUpDown12.Name = "NumericUpDown12"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox2)
        Me.GroupBox9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBox11)
        Me.GroupBox8.Controls.Add(Me.CheckBox10)
        Me.GroupBox8.Controls.Add(Me.CheckBox9)
        Me.GroupBox8.Controls.Add(Me.CheckBox8)
        Me.GroupBox8.Controls.Add(Me.CheckBox7)
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'CheckBox11
        '
        resources.ApplyResources(Me.CheckBox11, "CheckBox11")
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        resources.ApplyResources(Me.CheckBox10, "CheckBox10")
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        resources.ApplyResources(Me.CheckBox9, "CheckBox9")
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        resources.ApplyResources(Me.CheckBox8, "CheckBox8")
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        resources.ApplyResources(Me.CheckBox7, "CheckBox7")
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TrackBar4)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'TrackBar4
        '
        Me.TrackBar4.LargeChange = 1
        resources.ApplyResources(Me.TrackBar4, "TrackBar4")
        Me.TrackBar4.Maximum = 180
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown11)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'NumericUpDown11
        '
        resources.ApplyResources(Me.NumericUpDown11, "NumericUpDown11")
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {2880, 0, 0, 0})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox24)
        Me.GroupBox4.Controls.Add(Me.CheckBox23)
        Me.GroupBox4.Controls.Add(Me.CheckBox22)
        Me.GroupBox4.Controls.Add(Me.CheckBox21)
        Me.GroupBox4.Controls.Add(Me.CheckBox20)
        Me.GroupBox4.Controls.Add(Me.CheckBox6)
        Me.GroupBox4.Controls.Add(Me.CheckBox5)
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.Controls.Add(Me.CheckBox3)
        Me.GroupBox4.Controls.Add(Me.CheckBox2)
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'CheckBox24
        '
        resources.ApplyResources(Me.CheckBox24, "CheckBox24")
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        resources.ApplyResources(Me.CheckBox23, "CheckBox23")
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        resources.ApplyResources(Me.CheckBox22, "CheckBox22")
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        resources.ApplyResources(Me.CheckBox21, "CheckBox21")
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        resources.ApplyResources(Me.CheckBox20, "CheckBox20")
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        resources.ApplyResources(Me.CheckBox6, "CheckBox6")
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button29)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Button29
        '
        resources.ApplyResources(Me.Button29, "Button29")
        Me.Button29.Name = "Button29"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.Name = "ComboBox1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TrackBar3)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'TrackBar3
        '
        Me.TrackBar3.LargeChange = 1
        resources.ApplyResources(Me.TrackBar3, "TrackBar3")
        Me.TrackBar3.Maximum = 100
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'NumericUpDown2
        '
        resources.ApplyResources(Me.NumericUpDown2, "NumericUpDown2")
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        '
        'NumericUpDown1
        '
        resources.ApplyResources(Me.NumericUpDown1, "NumericUpDown1")
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.GroupBox50)
        Me.TabPage2.Controls.Add(Me.GroupBox51)
        Me.TabPage2.Controls.Add(Me.Button9)
        Me.TabPage2.Controls.Add(Me.GroupBox31)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox30)
        Me.TabPage2.Controls.Add(Me.GroupBox29)
        Me.TabPage2.Controls.Add(Me.GroupBox28)
        Me.TabPage2.Controls.Add(Me.GroupBox26)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.Label19)
        Me.GroupBox50.Controls.Add(Me.NumericUpDown14)
        Me.GroupBox50.Controls.Add(Me.Label18)
        Me.GroupBox50.Controls.Add(Me.Label17)
        Me.GroupBox50.Controls.Add(Me.Label16)
        Me.GroupBox50.Controls.Add(Me.Label15)
        Me.GroupBox50.Controls.Add(Me.Button33)
        Me.GroupBox50.Controls.Add(Me.Button32)
        Me.GroupBox50.Controls.Add(Me.ComboBox4)
        Me.GroupBox50.Controls.Add(Me.NumericUpDown18)
        Me.GroupBox50.Controls.Add(Me.NumericUpDown16)
        Me.GroupBox50.Controls.Add(Me.NumericUpDown15)
        Me.GroupBox50.Controls.Add(Me.NumericUpDown13)
        resources.ApplyResources(Me.GroupBox50, "GroupBox50")
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.TabStop = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'NumericUpDown14
        '
        resources.ApplyResources(Me.NumericUpDown14, "NumericUpDown14")
        Me.NumericUpDown14.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown14.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown14.Name = "NumericUpDown14"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Button33
        '
        resources.ApplyResources(Me.Button33, "Button33")
        Me.Button33.Name = "Button33"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        resources.ApplyResources(Me.Button32, "Button32")
        Me.Button32.Name = "Button32"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.Name = "ComboBox4"
        '
        'NumericUpDown18
        '
        resources.ApplyResources(Me.NumericUpDown18, "NumericUpDown18")
        Me.NumericUpDown18.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown18.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown18.Name = "NumericUpDown18"
        '
        'NumericUpDown16
        '
        resources.ApplyResources(Me.NumericUpDown16, "NumericUpDown16")
        Me.NumericUpDown16.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown16.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown16.Name = "NumericUpDown16"
        '
        'NumericUpDown15
        '
        resources.ApplyResources(Me.NumericUpDown15, "NumericUpDown15")
        Me.NumericUpDown15.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NumericUpDown15.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown15.Name = "NumericUpDown15"
        '
        'NumericUpDown13
        '
        resources.ApplyResources(Me.NumericUpDown13, "NumericUpDown13")
        Me.NumericUpDown13.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown13.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown13.Name = "NumericUpDown13"
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.Button31)
        Me.GroupBox51.Controls.Add(Me.Button30)
        Me.GroupBox51.Controls.Add(Me.ListBox3)
        Me.GroupBox51.Controls.Add(Me.Button8)
        resources.ApplyResources(Me.GroupBox51, "GroupBox51")
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.TabStop = False
        '
        'Button31
        '
        resources.ApplyResources(Me.Button31, "Button31")
        Me.Button31.Name = "Button31"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        resources.ApplyResources(Me.Button30, "Button30")
        Me.Button30.Name = "Button30"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        resources.ApplyResources(Me.ListBox3, "ListBox3")
        Me.ListBox3.Name = "ListBox3"
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Olive
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.TrackBar12)
        Me.GroupBox31.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox31, "GroupBox31")
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.TabStop = False
        '
        'TrackBar12
        '
        Me.TrackBar12.LargeChange = 1
        resources.ApplyResources(Me.TrackBar12, "TrackBar12")
        Me.TrackBar12.Name = "TrackBar12"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.TrackBar11)
        Me.GroupBox30.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox30, "GroupBox30")
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.TabStop = False
        '
        'TrackBar11
        '
        Me.TrackBar11.BackColor = System.Drawing.SystemColors.Control
        Me.TrackBar11.LargeChange = 1
        resources.ApplyResources(Me.TrackBar11, "TrackBar11")
        Me.TrackBar11.Maximum = 30
        Me.TrackBar11.Name = "TrackBar11"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.CheckBox37)
        Me.GroupBox29.Controls.Add(Me.CheckBox58)
        Me.GroupBox29.Controls.Add(Me.CheckBox29)
        Me.GroupBox29.Controls.Add(Me.CheckBox28)
        Me.GroupBox29.Controls.Add(Me.CheckBox27)
        Me.GroupBox29.Controls.Add(Me.GroupBox27)
        Me.GroupBox29.Controls.Add(Me.CheckBox26)
        Me.GroupBox29.Controls.Add(Me.CheckBox25)
        resources.ApplyResources(Me.GroupBox29, "GroupBox29")
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.TabStop = False
        '
        'CheckBox37
        '
        resources.ApplyResources(Me.CheckBox37, "CheckBox37")
        Me.CheckBox37.Checked = My.MySettings.Default.KontrolerKillMap
        Me.CheckBox37.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "KontrolerKillMap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox58
        '
        resources.ApplyResources(Me.CheckBox58, "CheckBox58")
        Me.CheckBox58.Checked = My.MySettings.Default.MapControlerRefresh
        Me.CheckBox58.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox58.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "MapControlerRefresh", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        resources.ApplyResources(Me.CheckBox29, "CheckBox29")
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        resources.ApplyResources(Me.CheckBox28, "CheckBox28")
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        resources.ApplyResources(Me.CheckBox27, "CheckBox27")
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox27.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox27, "GroupBox27")
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.TabStop = False
        '
        'NumericUpDown5
        '
        resources.ApplyResources(Me.NumericUpDown5, "NumericUpDown5")
        Me.NumericUpDown5.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        '
        'CheckBox26
        '
        resources.ApplyResources(Me.CheckBox26, "CheckBox26")
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        resources.ApplyResources(Me.CheckBox25, "CheckBox25")
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.CheckedListBox1)
        resources.ApplyResources(Me.GroupBox28, "GroupBox28")
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.TabStop = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.Items.AddRange(New Object() {resources.GetString("CheckedListBox1.Items")})
        resources.ApplyResources(Me.CheckedListBox1, "CheckedListBox1")
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.ThreeDCheckBoxes = True
        '
        'GroupBox26
        '
        resources.ApplyResources(Me.GroupBox26, "GroupBox26")
        Me.GroupBox26.Controls.Add(Me.Button23)
        Me.GroupBox26.Controls.Add(Me.TextBox11)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.TabStop = False
        '
        'Button23
        '
        resources.ApplyResources(Me.Button23, "Button23")
        Me.Button23.ForeColor = System.Drawing.Color.Black
        Me.Button23.Name = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.GroupBox49)
        Me.TabPage3.Controls.Add(Me.GroupBox48)
        Me.TabPage3.Controls.Add(Me.GroupBox46)
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.Controls.Add(Me.GroupBox36)
        Me.TabPage3.Controls.Add(Me.GroupBox37)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.TrackBar2)
        resources.ApplyResources(Me.GroupBox49, "GroupBox49")
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.TabStop = False
        '
        'TrackBar2
        '
        Me.TrackBar2.AllowDrop = True
        Me.TrackBar2.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "PrioritetGame", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TrackBar2, "TrackBar2")
        Me.TrackBar2.Maximum = 4
        Me.TrackBar2.Minimum = 1
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Value = My.MySettings.Default.PrioritetGame
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.CheckBox50)
        Me.GroupBox48.Controls.Add(Me.CheckBox51)
        Me.GroupBox48.Controls.Add(Me.CheckBox52)
        Me.GroupBox48.Controls.Add(Me.CheckBox53)
        Me.GroupBox48.Controls.Add(Me.CheckBox54)
        Me.GroupBox48.Controls.Add(Me.CheckBox55)
        Me.GroupBox48.Controls.Add(Me.CheckBox56)
        Me.GroupBox48.Controls.Add(Me.CheckBox57)
        resources.ApplyResources(Me.GroupBox48, "GroupBox48")
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.TabStop = False
        '
        'CheckBox50
        '
        resources.ApplyResources(Me.CheckBox50, "CheckBox50")
        Me.CheckBox50.Checked = True
        Me.CheckBox50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.UseVisualStyleBackColor = True
        '
        'CheckBox51
        '
        resources.ApplyResources(Me.CheckBox51, "CheckBox51")
        Me.CheckBox51.Checked = True
        Me.CheckBox51.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'CheckBox52
        '
        resources.ApplyResources(Me.CheckBox52, "CheckBox52")
        Me.CheckBox52.Checked = True
        Me.CheckBox52.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.UseVisualStyleBackColor = True
        '
        'CheckBox53
        '
        resources.ApplyResources(Me.CheckBox53, "CheckBox53")
        Me.CheckBox53.Checked = True
        Me.CheckBox53.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.UseVisualStyleBackColor = True
        '
        'CheckBox54
        '
        resources.ApplyResources(Me.CheckBox54, "CheckBox54")
        Me.CheckBox54.Checked = True
        Me.CheckBox54.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.UseVisualStyleBackColor = True
        '
        'CheckBox55
        '
        resources.ApplyResources(Me.CheckBox55, "CheckBox55")
        Me.CheckBox55.Checked = True
        Me.CheckBox55.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.UseVisualStyleBackColor = True
        '
        'CheckBox56
        '
        resources.ApplyResources(Me.CheckBox56, "CheckBox56")
        Me.CheckBox56.Checked = True
        Me.CheckBox56.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.UseVisualStyleBackColor = True
        '
        'CheckBox57
        '
        resources.ApplyResources(Me.CheckBox57, "CheckBox57")
        Me.CheckBox57.Checked = True
        Me.CheckBox57.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.UseVisualStyleBackColor = True
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.CheckBox45)
        Me.GroupBox46.Controls.Add(Me.CheckBox38)
        Me.GroupBox46.Controls.Add(Me.CheckBox44)
        Me.GroupBox46.Controls.Add(Me.CheckBox39)
        Me.GroupBox46.Controls.Add(Me.CheckBox43)
        Me.GroupBox46.Controls.Add(Me.CheckBox40)
        Me.GroupBox46.Controls.Add(Me.CheckBox42)
        Me.GroupBox46.Controls.Add(Me.CheckBox41)
        resources.ApplyResources(Me.GroupBox46, "GroupBox46")
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.TabStop = False
        '
        'CheckBox45
        '
        resources.ApplyResources(Me.CheckBox45, "CheckBox45")
        Me.CheckBox45.Checked = True
        Me.CheckBox45.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        resources.ApplyResources(Me.CheckBox38, "CheckBox38")
        Me.CheckBox38.Checked = True
        Me.CheckBox38.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        resources.ApplyResources(Me.CheckBox44, "CheckBox44")
        Me.CheckBox44.Checked = True
        Me.CheckBox44.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        resources.ApplyResources(Me.CheckBox39, "CheckBox39")
        Me.CheckBox39.Checked = True
        Me.CheckBox39.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        resources.ApplyResources(Me.CheckBox43, "CheckBox43")
        Me.CheckBox43.Checked = True
        Me.CheckBox43.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        resources.ApplyResources(Me.CheckBox40, "CheckBox40")
        Me.CheckBox40.Checked = True
        Me.CheckBox40.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        resources.ApplyResources(Me.CheckBox42, "CheckBox42")
        Me.CheckBox42.Checked = True
        Me.CheckBox42.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        resources.ApplyResources(Me.CheckBox41, "CheckBox41")
        Me.CheckBox41.Checked = True
        Me.CheckBox41.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        resources.ApplyResources(Me.TabControl2, "TabControl2")
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.GroupBox60)
        Me.TabPage6.Controls.Add(Me.GroupBox57)
        Me.TabPage6.Controls.Add(Me.GroupBox56)
        Me.TabPage6.Controls.Add(Me.GroupBox47)
        Me.TabPage6.Controls.Add(Me.GroupBox42)
        Me.TabPage6.Controls.Add(Me.GroupBox41)
        Me.TabPage6.Controls.Add(Me.GroupBox40)
        Me.TabPage6.Controls.Add(Me.GroupBox39)
        Me.TabPage6.Controls.Add(Me.GroupBox21)
        Me.TabPage6.Controls.Add(Me.GroupBox35)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.NumericUpDown28)
        resources.ApplyResources(Me.GroupBox60, "GroupBox60")
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.TabStop = False
        '
        'NumericUpDown28
        '
        resources.ApplyResources(Me.NumericUpDown28, "NumericUpDown28")
        Me.NumericUpDown28.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.Button42)
        Me.GroupBox57.Controls.Add(Me.Button11)
        resources.ApplyResources(Me.GroupBox57, "GroupBox57")
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.TabStop = False
        '
        'Button42
        '
        resources.ApplyResources(Me.Button42, "Button42")
        Me.Button42.ForeColor = System.Drawing.Color.Red
        Me.Button42.Name = "Button42"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button11
        '
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.ForeColor = System.Drawing.Color.Blue
        Me.Button11.Name = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.Label27)
        Me.GroupBox56.Controls.Add(Me.TrackBar5)
        resources.ApplyResources(Me.GroupBox56, "GroupBox56")
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.TabStop = False
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'TrackBar5
        '
        resources.ApplyResources(Me.TrackBar5, "TrackBar5")
        Me.TrackBar5.Maximum = 60
        Me.TrackBar5.Name = "TrackBar5"
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.CheckBox49)
        Me.GroupBox47.Controls.Add(Me.CheckBox48)
        Me.GroupBox47.Controls.Add(Me.CheckBox47)
        Me.GroupBox47.Controls.Add(Me.CheckBox46)
        resources.ApplyResources(Me.GroupBox47, "GroupBox47")
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.TabStop = False
        '
        'CheckBox49
        '
        resources.ApplyResources(Me.CheckBox49, "CheckBox49")
        Me.CheckBox49.Checked = My.MySettings.Default.SaveScreens
        Me.CheckBox49.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox49.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SaveScreens", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.UseVisualStyleBackColor = True
        '
        'CheckBox48
        '
        resources.ApplyResources(Me.CheckBox48, "CheckBox48")
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.UseVisualStyleBackColor = True
        '
        'CheckBox47
        '
        resources.ApplyResources(Me.CheckBox47, "CheckBox47")
        Me.CheckBox47.Checked = My.MySettings.Default.AutoKillScreens
        Me.CheckBox47.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox47.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoKillScreens", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.UseVisualStyleBackColor = True
        '
        'CheckBox46
        '
        resources.ApplyResources(Me.CheckBox46, "CheckBox46")
        Me.CheckBox46.Checked = My.MySettings.Default.AutoKillLogs
        Me.CheckBox46.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox46.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoKillLogs", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.Label7)
        Me.GroupBox42.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox42.Controls.Add(Me.CheckBox36)
        resources.ApplyResources(Me.GroupBox42, "GroupBox42")
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'NumericUpDown10
        '
        resources.ApplyResources(Me.NumericUpDown10, "NumericUpDown10")
        Me.NumericUpDown10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox36
        '
        resources.ApplyResources(Me.CheckBox36, "CheckBox36")
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.TrackBar15)
        resources.ApplyResources(Me.GroupBox41, "GroupBox41")
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.TabStop = False
        '
        'TrackBar15
        '
        resources.ApplyResources(Me.TrackBar15, "TrackBar15")
        Me.TrackBar15.Maximum = 60
        Me.TrackBar15.Name = "TrackBar15"
        Me.TrackBar15.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar15.Value = 1
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.Label6)
        Me.GroupBox40.Controls.Add(Me.Label5)
        Me.GroupBox40.Controls.Add(Me.DomainUpDown2)
        Me.GroupBox40.Controls.Add(Me.DomainUpDown1)
        resources.ApplyResources(Me.GroupBox40, "GroupBox40")
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'DomainUpDown2
        '
        Me.DomainUpDown2.Items.Add(resources.GetString("DomainUpDown2.Items"))
        Me.DomainUpDown2.Items.Add(resources.GetString("DomainUpDown2.Items1"))
        Me.DomainUpDown2.Items.Add(resources.GetString("DomainUpDown2.Items2"))
        resources.ApplyResources(Me.DomainUpDown2, "DomainUpDown2")
        Me.DomainUpDown2.Name = "DomainUpDown2"
        Me.DomainUpDown2.ReadOnly = True
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Items.Add(resources.GetString("DomainUpDown1.Items"))
        Me.DomainUpDown1.Items.Add(resources.GetString("DomainUpDown1.Items1"))
        Me.DomainUpDown1.Items.Add(resources.GetString("DomainUpDown1.Items2"))
        resources.ApplyResources(Me.DomainUpDown1, "DomainUpDown1")
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.ReadOnly = True
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.Label4)
        Me.GroupBox39.Controls.Add(Me.Label3)
        Me.GroupBox39.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox39.Controls.Add(Me.NumericUpDown8)
        resources.ApplyResources(Me.GroupBox39, "GroupBox39")
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'NumericUpDown9
        '
        resources.ApplyResources(Me.NumericUpDown9, "NumericUpDown9")
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'NumericUpDown8
        '
        resources.ApplyResources(Me.NumericUpDown8, "NumericUpDown8")
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'GroupBox21
        '
        Me.GroupBox21.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox21.Controls.Add(Me.GroupBox38)
        Me.GroupBox21.Controls.Add(Me.GroupBox24)
        Me.GroupBox21.Controls.Add(Me.CheckBox35)
        resources.ApplyResources(Me.GroupBox21, "GroupBox21")
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.TabStop = False
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.Label2)
        Me.GroupBox38.Controls.Add(Me.NumericUpDown7)
        resources.ApplyResources(Me.GroupBox38, "GroupBox38")
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.DecimalPlaces = 1
        Me.NumericUpDown7.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        resources.ApplyResources(Me.NumericUpDown7, "NumericUpDown7")
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.TrackBar14)
        resources.ApplyResources(Me.GroupBox24, "GroupBox24")
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.TabStop = False
        '
        'TrackBar14
        '
        resources.ApplyResources(Me.TrackBar14, "TrackBar14")
        Me.TrackBar14.Maximum = 100
        Me.TrackBar14.Name = "TrackBar14"
        Me.TrackBar14.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar14.Value = 51
        '
        'CheckBox35
        '
        resources.ApplyResources(Me.CheckBox35, "CheckBox35")
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox35.Controls.Add(Me.Button5)
        Me.GroupBox35.Controls.Add(Me.Button20)
        Me.GroupBox35.Controls.Add(Me.Button19)
        Me.GroupBox35.Controls.Add(Me.Button18)
        Me.GroupBox35.Controls.Add(Me.Button17)
        Me.GroupBox35.Controls.Add(Me.Button16)
        Me.GroupBox35.Controls.Add(Me.Button12)
        Me.GroupBox35.Controls.Add(Me.Button15)
        Me.GroupBox35.Controls.Add(Me.Button14)
        Me.GroupBox35.Controls.Add(Me.Button13)
        Me.GroupBox35.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox35, "GroupBox35")
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.TabStop = False
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button20
        '
        resources.ApplyResources(Me.Button20, "Button20")
        Me.Button20.Name = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        resources.ApplyResources(Me.Button19, "Button19")
        Me.Button19.Name = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        resources.ApplyResources(Me.Button18, "Button18")
        Me.Button18.Name = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.Name = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        resources.ApplyResources(Me.Button16, "Button16")
        Me.Button16.Name = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button12
        '
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Name = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button15
        '
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.Name = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.Name = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.Name = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.Button41)
        Me.TabPage7.Controls.Add(Me.TextBox15)
        Me.TabPage7.Controls.Add(Me.ComboBox2)
        Me.TabPage7.Controls.Add(Me.TextBox14)
        Me.TabPage7.Controls.Add(Me.ListBox2)
        Me.TabPage7.Controls.Add(Me.NumericUpDown6)
        Me.TabPage7.Controls.Add(Me.TextBox4)
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.Name = "TabPage7"
        '
        'Button41
        '
        resources.ApplyResources(Me.Button41, "Button41")
        Me.Button41.ForeColor = System.Drawing.Color.Red
        Me.Button41.Name = "Button41"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        '
        'TextBox14
        '
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        '
        'ListBox2
        '
        resources.ApplyResources(Me.ListBox2, "ListBox2")
        Me.ListBox2.Name = "ListBox2"
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.DecimalPlaces = 3
        resources.ApplyResources(Me.NumericUpDown6, "NumericUpDown6")
        Me.NumericUpDown6.Name = "NumericUpDown6"
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage9.Controls.Add(Me.CheckBox62)
        Me.TabPage9.Controls.Add(Me.GroupBox61)
        Me.TabPage9.Controls.Add(Me.GroupBox59)
        Me.TabPage9.Controls.Add(Me.GroupBox43)
        resources.ApplyResources(Me.TabPage9, "TabPage9")
        Me.TabPage9.Name = "TabPage9"
        '
        'CheckBox62
        '
        resources.ApplyResources(Me.CheckBox62, "CheckBox62")
        Me.CheckBox62.Checked = My.MySettings.Default.restart
        Me.CheckBox62.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "restart", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.UseVisualStyleBackColor = True
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.TextBox24)
        resources.ApplyResources(Me.GroupBox61, "GroupBox61")
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.TabStop = False
        '
        'TextBox24
        '
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.Name = "TextBox24"
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.Label29)
        Me.GroupBox59.Controls.Add(Me.Label28)
        Me.GroupBox59.Controls.Add(Me.Label1)
        Me.GroupBox59.Controls.Add(Me.NumericUpDown23)
        Me.GroupBox59.Controls.Add(Me.NumericUpDown24)
        Me.GroupBox59.Controls.Add(Me.NumericUpDown27)
        resources.ApplyResources(Me.GroupBox59, "GroupBox59")
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.TabStop = False
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'NumericUpDown23
        '
        resources.ApplyResources(Me.NumericUpDown23, "NumericUpDown23")
        Me.NumericUpDown23.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Value = New Decimal(New Integer() {5445, 0, 0, 0})
        '
        'NumericUpDown24
        '
        resources.ApplyResources(Me.NumericUpDown24, "NumericUpDown24")
        Me.NumericUpDown24.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown24.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Value = New Decimal(New Integer() {5446, 0, 0, 0})
        '
        'NumericUpDown27
        '
        resources.ApplyResources(Me.NumericUpDown27, "NumericUpDown27")
        Me.NumericUpDown27.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Value = New Decimal(New Integer() {5447, 0, 0, 0})
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.Label9)
        Me.GroupBox43.Controls.Add(Me.Label8)
        Me.GroupBox43.Controls.Add(Me.TextBox18)
        Me.GroupBox43.Controls.Add(Me.TextBox17)
        resources.ApplyResources(Me.GroupBox43, "GroupBox43")
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.TabStop = False
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'TextBox18
        '
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        '
        'TextBox17
        '
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        '
        'GroupBox36
        '
        Me.GroupBox36.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox36.Controls.Add(Me.TextBox16)
        Me.GroupBox36.Controls.Add(Me.Button22)
        resources.ApplyResources(Me.GroupBox36, "GroupBox36")
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.TabStop = False
        '
        'TextBox16
        '
        Me.TextBox16.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "ChatColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox16.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ChatColorText", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.ForeColor = My.MySettings.Default.ChatColor
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Text = My.MySettings.Default.ChatColorText
        '
        'Button22
        '
        resources.ApplyResources(Me.Button22, "Button22")
        Me.Button22.Name = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.TrackBar13)
        resources.ApplyResources(Me.GroupBox37, "GroupBox37")
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.TabStop = False
        '
        'TrackBar13
        '
        Me.TrackBar13.AllowDrop = True
        Me.TrackBar13.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Prioritet", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TrackBar13, "TrackBar13")
        Me.TrackBar13.Maximum = 4
        Me.TrackBar13.Minimum = 1
        Me.TrackBar13.Name = "TrackBar13"
        Me.TrackBar13.Value = My.MySettings.Default.Prioritet
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.GroupBox55)
        Me.TabPage4.Controls.Add(Me.GroupBox54)
        Me.TabPage4.Controls.Add(Me.GroupBox53)
        Me.TabPage4.Controls.Add(Me.GroupBox33)
        Me.TabPage4.Controls.Add(Me.Button10)
        Me.TabPage4.Controls.Add(Me.PictureBox4)
        Me.TabPage4.Controls.Add(Me.TextBox12)
        Me.TabPage4.Controls.Add(Me.GroupBox34)
        Me.TabPage4.Controls.Add(Me.GroupBox32)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.Label25)
        Me.GroupBox55.Controls.Add(Me.Label24)
        Me.GroupBox55.Controls.Add(Me.Label23)
        Me.GroupBox55.Controls.Add(Me.TextBox19)
        resources.ApplyResources(Me.GroupBox55, "GroupBox55")
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.TabStop = False
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'TextBox19
        '
        Me.TextBox19.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.ListBox5)
        resources.ApplyResources(Me.GroupBox54, "GroupBox54")
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.TabStop = False
        '
        'ListBox5
        '
        Me.ListBox5.BackColor = System.Drawing.SystemColors.Info
        Me.ListBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListBox5.FormattingEnabled = True
        resources.ApplyResources(Me.ListBox5, "ListBox5")
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListBox5.TabStop = False
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.Button46)
        Me.GroupBox53.Controls.Add(Me.ListBox4)
        Me.GroupBox53.Controls.Add(Me.Button34)
        resources.ApplyResources(Me.GroupBox53, "GroupBox53")
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.TabStop = False
        '
        'Button46
        '
        resources.ApplyResources(Me.Button46, "Button46")
        Me.Button46.Name = "Button46"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'ListBox4
        '
        resources.ApplyResources(Me.ListBox4, "ListBox4")
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Name = "ListBox4"
        '
        'Button34
        '
        resources.ApplyResources(Me.Button34, "Button34")
        Me.Button34.Name = "Button34"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.ListBox1)
        Me.GroupBox33.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox33, "GroupBox33")
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.TabStop = False
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.Name = "ListBox1"
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Name = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'TextBox12
        '
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.Button35)
        Me.GroupBox34.Controls.Add(Me.CheckBox34)
        Me.GroupBox34.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox34, "GroupBox34")
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.TabStop = False
        '
        'Button35
        '
        Me.Button35.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button35, "Button35")
        Me.Button35.Name = "Button35"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        resources.ApplyResources(Me.CheckBox34, "CheckBox34")
        Me.CheckBox34.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.CheckBox34.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.CheckBox33)
        Me.GroupBox32.Controls.Add(Me.CheckBox32)
        Me.GroupBox32.Controls.Add(Me.CheckBox31)
        Me.GroupBox32.Controls.Add(Me.CheckBox30)
        Me.GroupBox32.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox32, "GroupBox32")
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.TabStop = False
        '
        'CheckBox33
        '
        resources.ApplyResources(Me.CheckBox33, "CheckBox33")
        Me.CheckBox33.Checked = My.MySettings.Default.ImageCheket
        Me.CheckBox33.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox33.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ImageCheket", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        resources.ApplyResources(Me.CheckBox32, "CheckBox32")
        Me.CheckBox32.Checked = My.MySettings.Default.ImageName
        Me.CheckBox32.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox32.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ImageName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        resources.ApplyResources(Me.CheckBox31, "CheckBox31")
        Me.CheckBox31.Checked = True
        Me.CheckBox31.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        resources.ApplyResources(Me.CheckBox30, "CheckBox30")
        Me.CheckBox30.Checked = True
        Me.CheckBox30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.GroupBox62)
        Me.TabPage5.Controls.Add(Me.Button38)
        Me.TabPage5.Controls.Add(Me.GroupBox52)
        Me.TabPage5.Controls.Add(Me.GroupBox45)
        Me.TabPage5.Controls.Add(Me.Button24)
        Me.TabPage5.Controls.Add(Me.GroupBox25)
        Me.TabPage5.Controls.Add(Me.GroupBox23)
        Me.TabPage5.Controls.Add(Me.GroupBox22)
        Me.TabPage5.Controls.Add(Me.GroupBox20)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.Button44)
        Me.GroupBox62.Controls.Add(Me.Button43)
        Me.GroupBox62.Controls.Add(Me.Button27)
        Me.GroupBox62.Controls.Add(Me.ComboBox5)
        resources.ApplyResources(Me.GroupBox62, "GroupBox62")
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.TabStop = False
        '
        'Button44
        '
        resources.ApplyResources(Me.Button44, "Button44")
        Me.Button44.Name = "Button44"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button43
        '
        resources.ApplyResources(Me.Button43, "Button43")
        Me.Button43.Name = "Button43"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button27
        '
        resources.ApplyResources(Me.Button27, "Button27")
        Me.Button27.Name = "Button27"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'ComboBox5
        '
        Me.ComboBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "fsgameText", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {resources.GetString("ComboBox5.Items")})
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Text = My.MySettings.Default.fsgameText
        '
        'Button38
        '
        resources.ApplyResources(Me.Button38, "Button38")
        Me.Button38.Name = "Button38"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.Label22)
        Me.GroupBox52.Controls.Add(Me.Label21)
        Me.GroupBox52.Controls.Add(Me.Label20)
        Me.GroupBox52.Controls.Add(Me.NumericUpDown20)
        Me.GroupBox52.Controls.Add(Me.NumericUpDown19)
        Me.GroupBox52.Controls.Add(Me.NumericUpDown17)
        resources.ApplyResources(Me.GroupBox52, "GroupBox52")
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.TabStop = False
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "MaxJPG", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.NumericUpDown20, "NumericUpDown20")
        Me.NumericUpDown20.Maximum = New Decimal(New Integer() {1449, 0, 0, 0})
        Me.NumericUpDown20.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.NumericUpDown20.Name = "NumericUpDown20"
        Me.NumericUpDown20.Value = My.MySettings.Default.MaxJPG
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "MaxLTX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.NumericUpDown19, "NumericUpDown19")
        Me.NumericUpDown19.Maximum = New Decimal(New Integer() {1449, 0, 0, 0})
        Me.NumericUpDown19.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Value = My.MySettings.Default.MaxLTX
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "MaxDMP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.NumericUpDown17, "NumericUpDown17")
        Me.NumericUpDown17.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown17.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Value = My.MySettings.Default.MaxDMP
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.Button28)
        Me.GroupBox45.Controls.Add(Me.ComboBox3)
        Me.GroupBox45.Controls.Add(Me.Label12)
        Me.GroupBox45.Controls.Add(Me.Label11)
        Me.GroupBox45.Controls.Add(Me.Button26)
        Me.GroupBox45.Controls.Add(Me.Label10)
        Me.GroupBox45.Controls.Add(Me.TextBox20)
        Me.GroupBox45.Controls.Add(Me.Button25)
        resources.ApplyResources(Me.GroupBox45, "GroupBox45")
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.TabStop = False
        '
        'Button28
        '
        resources.ApplyResources(Me.Button28, "Button28")
        Me.Button28.Name = "Button28"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Sorted = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Button26
        '
        resources.ApplyResources(Me.Button26, "Button26")
        Me.Button26.Name = "Button26"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'TextBox20
        '
        Me.TextBox20.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ProfileName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Text = My.MySettings.Default.ProfileName
        '
        'Button25
        '
        resources.ApplyResources(Me.Button25, "Button25")
        Me.Button25.Name = "Button25"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        resources.ApplyResources(Me.Button24, "Button24")
        Me.Button24.Name = "Button24"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.TextBox10)
        Me.GroupBox25.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox25, "GroupBox25")
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.TabStop = False
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.TextBox27)
        Me.GroupBox23.Controls.Add(Me.Button7)
        Me.GroupBox23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox23, "GroupBox23")
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.TabStop = False
        '
        'TextBox27
        '
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.TextBox27, "TextBox27")
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.TextBox26)
        Me.GroupBox22.Controls.Add(Me.Button6)
        Me.GroupBox22.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox22, "GroupBox22")
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.TabStop = False
        '
        'TextBox26
        '
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.TextBox26, "TextBox26")
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.TextBox25)
        Me.GroupBox20.Controls.Add(Me.Button4)
        Me.GroupBox20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox20, "GroupBox20")
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.TabStop = False
        '
        'TextBox25
        '
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.TextBox25, "TextBox25")
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.CheckBox61)
        Me.GroupBox58.Controls.Add(Me.CheckBox60)
        Me.GroupBox58.Controls.Add(Me.CheckBox59)
        resources.ApplyResources(Me.GroupBox58, "GroupBox58")
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.TabStop = False
        '
        'CheckBox61
        '
        resources.ApplyResources(Me.CheckBox61, "CheckBox61")
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.UseVisualStyleBackColor = True
        '
        'CheckBox60
        '
        resources.ApplyResources(Me.CheckBox60, "CheckBox60")
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.UseVisualStyleBackColor = True
        '
        'CheckBox59
        '
        resources.ApplyResources(Me.CheckBox59, "CheckBox59")
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.UseVisualStyleBackColor = True
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.Label26)
        Me.GroupBox44.Controls.Add(Me.Button21)
        resources.ApplyResources(Me.GroupBox44, "GroupBox44")
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.TabStop = False
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Button21
        '
        resources.ApplyResources(Me.Button21, "Button21")
        Me.Button21.Name = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox8.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "antichit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.TabStop = False
        Me.TextBox8.Text = My.MySettings.Default.antichit
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox7.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "kontroler", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.TabStop = False
        Me.TextBox7.Text = My.MySettings.Default.kontroler
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "StalkerBin", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.TabStop = False
        Me.TextBox5.Text = My.MySettings.Default.StalkerBin
        '
        'TextBox22
        '
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.TabStop = False
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "stalkermaps", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.TabStop = False
        Me.TextBox9.Text = My.MySettings.Default.stalkermaps
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SkreenShot", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.TabStop = False
        Me.TextBox6.Text = My.MySettings.Default.SkreenShot
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        resources.ApplyResources(Me.ImageList1, "ImageList1")
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.TabStop = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'Timer3
        '
        Me.Timer3.Interval = 3000
        '
        'Timer4
        '
        Me.Timer4.Interval = 60000
        '
        'TextBox21
        '
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.ForeColor = System.Drawing.SystemColors.Control
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.TabStop = False
        '
        'Button36
        '
        resources.ApplyResources(Me.Button36, "Button36")
        Me.Button36.Name = "Button36"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'TextBox23
        '
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.Name = "TextBox23"
        '
        'Timer5
        '
        Me.Timer5.Interval = 50
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericUpDown21.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "ProcServ", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.NumericUpDown21, "NumericUpDown21")
        Me.NumericUpDown21.ForeColor = System.Drawing.SystemColors.Control
        Me.NumericUpDown21.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown21.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.ReadOnly = True
        Me.NumericUpDown21.TabStop = False
        Me.NumericUpDown21.Value = My.MySettings.Default.ProcServ
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericUpDown22.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "ProcGame", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.NumericUpDown22, "NumericUpDown22")
        Me.NumericUpDown22.ForeColor = System.Drawing.SystemColors.Control
        Me.NumericUpDown22.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown22.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.ReadOnly = True
        Me.NumericUpDown22.TabStop = False
        Me.NumericUpDown22.Value = My.MySettings.Default.ProcGame
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'Button37
        '
        resources.ApplyResources(Me.Button37, "Button37")
        Me.Button37.Name = "Button37"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'NumericUpDown25
        '
        resources.ApplyResources(Me.NumericUpDown25, "NumericUpDown25")
        Me.NumericUpDown25.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown26
        '
        resources.ApplyResources(Me.NumericUpDown26, "NumericUpDown26")
        Me.NumericUpDown26.Name = "NumericUpDown26"
        '
        'Button39
        '
        resources.ApplyResources(Me.Button39, "Button39")
        Me.Button39.Name = "Button39"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button40
        '
        resources.ApplyResources(Me.Button40, "Button40")
        Me.Button40.Name = "Button40"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox58)
        Me.Controls.Add(Me.NumericUpDown25)
        Me.Controls.Add(Me.Button40)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.NumericUpDown26)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.GroupBox44)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.NumericUpDown22)
        Me.Controls.Add(Me.NumericUpDown21)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "Polojenie", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.Polojenie
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox50.PerformLayout()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        CType(Me.TrackBar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        CType(Me.TrackBar11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox60.ResumeLayout(False)
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox56.PerformLayout()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        CType(Me.TrackBar15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.TrackBar14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox35.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox61.ResumeLayout(False)
        Me.GroupBox61.PerformLayout()
        Me.GroupBox59.ResumeLayout(False)
        Me.GroupBox59.PerformLayout()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        CType(Me.TrackBar13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox58.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
