' Builds a command string on the clipboard from whichever value editor is enabled (a number box, a
' list of options, or a free text box) and mirrors the clipboard into TextBox15 after each change.
' ComboLoad fills the list from a slash-separated set of raw tokens, shown as words, and
' oprdelitel sets the number box's precision. PoUmolchaniu then puts a default value into the
' enabled editors, so the list must already be loaded for its words to be selectable. Each change
' handler turns the shown word back into its token and writes Koomandskons followed by the value.
' A separate colour picker writes a colour code to TextBox16 and the clipboard.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Which branch runs depends on the enabled state of NumericUpDown6, ComboBox2 and TextBox14,
    ''' and combinations not listed here change nothing. The tokens -1, 1, 0, on and off are turned
    ''' into the list's words (on and off are compared without case), and any other value is passed
    ''' to the list unchanged.
    ''' </summary>
    Public Sub PoUmolchaniu(ByVal a)

        If (NumericUpDown6.Enabled = True) And (ComboBox2.Enabled = False) And (TextBox14.Enabled = False) Then
            ' Val reads the leading number, and the box is set only when that number lies within
            ' its range, so an out-of-range default leaves the box as it was.
            If Val(a) >= NumericUpDown6.Minimum And Val(a) <= NumericUpDown6.Maximum Then
                NumericUpDown6.Value = Val(a)
            End If
            If InStr(LTrim(RTrim(a)), " ") = 0 Then Exit Sub
        Else
        End If
        If (NumericUpDown6.Enabled = False) And (ComboBox2.Enabled = False) And (TextBox14.Enabled = True) Then
            TextBox14.Text = a
        Else
        End If
        If (NumericUpDown6.Enabled = False) And (ComboBox2.Enabled = True) And (TextBox14.Enabled = False) Then
            Dim DobavlOut
            DobavlOut = a
            If DobavlOut = "" Then Exit Sub
            If LTrim(RTrim(UCase(a))) = UCase("-1") Then
                DobavlOut = "Всегда"
            End If
            If LTrim(RTrim(UCase(a))) = UCase("1") Then
                DobavlOut = "Включить"
            End If
            If LTrim(RTrim(UCase(a))) = UCase("0") Then
                DobavlOut = "Выключить"
            End If
            If LTrim(RTrim(UCase(a))) = UCase("on") Then
                DobavlOut = "Да"
            End If
            If LTrim(RTrim(UCase(a))) = UCase("off") Then
                DobavlOut = "Нет"
            End If
            If DobavlOut <> "" Then
                ComboBox2.SelectedItem = DobavlOut
            End If
        Else
        End If
        ' With the number box and the list both enabled, this branch sets only the list's
        ' selection and leaves the number box as it was.
        If (NumericUpDown6.Enabled = True) And (ComboBox2.Enabled = True) And (TextBox14.Enabled = False) Then
            Dim PerdPoslSlovo, DobavlOut, Dobavl
            Dobavl = LTrim(RTrim(a))
            If Dobavl = "" Then Exit Sub
            ' Takes everything after the first space, so "5 on" gives "on" and then "Да". With no
            ' space the whole value is taken.
            PerdPoslSlovo = LTrim(RTrim(Mid(Dobavl, InStr(Dobavl, " ") + 1, Len(Dobavl))))
            DobavlOut = PerdPoslSlovo
            If LTrim(RTrim(PerdPoslSlovo)) = "-1" Then
                DobavlOut = "Всегда"
            End If
            If LTrim(RTrim(PerdPoslSlovo)) = "1" Then
                DobavlOut = "Включить"
            End If
            If LTrim(RTrim(PerdPoslSlovo)) = "0" Then
                DobavlOut = "Выключить"
            End If
            If LTrim(RTrim(UCase(PerdPoslSlovo))) = UCase("on") Then
                DobavlOut = "Да"
            End If
            If LTrim(RTrim(UCase(PerdPoslSlovo))) = UCase("off") Then
                DobavlOut = "Нет"
            End If
            If DobavlOut <> "" Then
                ComboBox2.SelectedItem = DobavlOut
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Expects at least one "/" in a, so "on/off" gives the items "Да" and "Нет". The first token
    ''' is cut off before the loop, and each pass drops everything up to the next "/" and adds the
    ''' token before the following one. The text after the last "/" is added after the loop.
    ''' Matching here is case-sensitive, so "ON" stays as it is. Selecting index 0 at the end raises
    ''' ComboBox2_SelectedIndexChanged, which writes the clipboard.
    ''' </summary>
    Sub ComboLoad(ByVal a)
        Dim Handle, PerdSl, SlovOutCombo
        Handle = a
        ComboBox2.Items.Clear()
        PerdSl = Mid(a, 1, InStr(a, "/") - 1)
        If PerdSl = "-1" Then
            PerdSl = "Всегда"
        Else
        End If
        If PerdSl = "1" Then
            PerdSl = "Включить"
        Else
        End If
        If PerdSl = "0" Then
            PerdSl = "Выключить"
        Else
        End If
        If PerdSl = "on" Then
            PerdSl = "Да"
        Else
        End If
        If PerdSl = "off" Then
            PerdSl = "Нет"
        Else
        End If
        ComboBox2.Items.Add(PerdSl)
        ' Trace for "0/1/-1": the first pass leaves "1/-1" and adds "Включить". The second pass
        ' leaves "-1", which has no "/", so the loop ends and "Всегда" is added below.
        Do
            SlovOutCombo = Mid(Handle, InStr(Handle, "/") + 1, Len(Handle))
            Handle = SlovOutCombo
            If InStr(SlovOutCombo, "/") = 0 Then
                Exit Do
            Else
            End If
            PerdSl = Mid(SlovOutCombo, 1, InStr(Handle, "/") - 1)
            If PerdSl = "-1" Then
                PerdSl = "Всегда"
            Else
            End If
            If PerdSl = "1" Then
                PerdSl = "Включить"
            Else
            End If
            If PerdSl = "0" Then
                PerdSl = "Выключить"
            Else
            End If
            If PerdSl = "on" Then
                PerdSl = "Да"
            Else
            End If
            If PerdSl = "off" Then
                PerdSl = "Нет"
            Else
            End If
            ComboBox2.Items.Add(PerdSl)
        Loop
        PerdSl = Mid(SlovOutCombo, 1, Len(SlovOutCombo))
        If PerdSl = "-1" Then
            PerdSl = "Всегда"
        Else
        End If
        If PerdSl = "1" Then
            PerdSl = "Включить"
        Else
        End If
        If PerdSl = "0" Then
            PerdSl = "Выключить"
        Else
        End If
        If PerdSl = "on" Then
            PerdSl = "Да"
        Else
        End If
        If PerdSl = "off" Then
            PerdSl = "Нет"
        Else
        End If
        ComboBox2.Items.Add(PerdSl)
        ComboBox2.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Str puts a space before a non-negative number but not before a minus sign, so Probel keeps
    ''' exactly one space either way: 5 gives Koomandskons + " 5" and -2 gives Koomandskons + " -2".
    ''' </summary>
    Private Sub NumericUpDown6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown6.ValueChanged
        Dim Probel
        If NumericUpDown6.Value < 0 Then
            Probel = " "
        Else
            Probel = ""
        End If
        If NumericUpDown6.Enabled = True Then My.Computer.Clipboard.SetText(Koomandskons + Probel + Str(NumericUpDown6.Value))
        ' When the list is enabled as well, the list's handler replaces the plain number on the
        ' clipboard with "number,option".
        If (ComboBox2.Enabled = True) And (NumericUpDown6.Enabled = True) Then ComboBox2_SelectedIndexChanged(ComboBox2, EventArgs.Empty)
        ' TextBox15 shows what ended up on the clipboard, after the list's handler may have
        ' overwritten it.
        TextBox15.Text = My.Computer.Clipboard.GetText
    End Sub

    ''' <summary>
    ''' Turns the selected word back into its token (Всегда to -1, Включить to 1, Выключить to 0, Да
    ''' to on, Нет to off), and any other item is used as it is. When the number box is also
    ''' enabled, the second block overwrites the first, so value 3 with Да gives Koomandskons + "
    ''' 3,on".
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim A, B, Probel
        If NumericUpDown6.Value < 0 Then
            Probel = " "
        Else
            Probel = ""
        End If
        If ComboBox2.Enabled = True Then
            A = ComboBox2.Items(ComboBox2.SelectedIndex)
            B = ComboBox2.Items(ComboBox2.SelectedIndex)
            If A = "Всегда" Then
                B = "-1"
            End If
            If A = "Включить" Then
                B = "1"
            End If
            If A = "Выключить" Then
                B = "0"
            End If
            If A = "Да" Then
                B = "on"
            End If
            If A = "Нет" Then
                B = "off"
            End If
            My.Computer.Clipboard.SetText(Koomandskons + " " + B)
        End If
        If (ComboBox2.Enabled = True) And (NumericUpDown6.Enabled = True) Then
            A = ComboBox2.Items(ComboBox2.SelectedIndex)
            B = ComboBox2.Items(ComboBox2.SelectedIndex)
            If A = "Всегда" Then
                B = "-1"
            End If
            If A = "Включить" Then
                B = "1"
            End If
            If A = "Выключить" Then
                B = "0"
            End If
            If A = "Да" Then
                B = "on"
            End If
            If A = "Нет" Then
                B = "off"
            End If
            My.Computer.Clipboard.SetText(Koomandskons + Probel + Str(NumericUpDown6.Value) + "," + B)
        End If
        TextBox15.Text = My.Computer.Clipboard.GetText
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        ' Runs after each keystroke, so the clipboard follows the current text, and an empty box
        ' gives Koomandskons + " ".
        My.Computer.Clipboard.SetText(Koomandskons + " " + TextBox14.Text)
        TextBox15.Text = My.Computer.Clipboard.GetText
    End Sub


    ''' <summary>
    ''' Precision follows the digits after the first "." in d: "0.25" gives 2 decimal places with a
    ''' step of 0.01, and a value with no "." gives whole steps of 1. With no digits or more than
    ''' four digits after the point, no case matches and the box keeps its current settings.
    ''' </summary>
    Public Sub oprdelitel(ByVal d)

        If InStr(d, ".") = 0 Then
            NumericUpDown6.DecimalPlaces = 0
            NumericUpDown6.Increment = 1
            Exit Sub
        End If
        Select Case Len(Mid(d, InStr(d, ".") + 1, Len(d)))
            Case 1
                NumericUpDown6.DecimalPlaces = 1
                NumericUpDown6.Increment = 0.1
            Case 2
                NumericUpDown6.DecimalPlaces = 2
                NumericUpDown6.Increment = 0.01
            Case 3
                NumericUpDown6.DecimalPlaces = 3
                NumericUpDown6.Increment = 0.001
            Case 4
                NumericUpDown6.DecimalPlaces = 4
                NumericUpDown6.Increment = 0.0001
        End Select
    End Sub



    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        ' Empty text is skipped, leaving the clipboard unchanged. Button22_Click sets this box's
        ' text, so its codes also reach the clipboard here.
        If TextBox16.Text <> "" Then My.Computer.Clipboard.SetText(TextBox16.Text)
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click


        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim B, R, G
            R = ColorDialog1.Color.R
            G = ColorDialog1.Color.G
            B = ColorDialog1.Color.B
            TextBox16.ForeColor = ColorDialog1.Color
            ' LTrim removes the space Str puts before each component, so R=10, G=200, B=30 gives
            ' "%c[1,10,200,30]".
            TextBox16.Text = "%c[1," + LTrim(Str(R)) + "," + LTrim(Str(G)) + "," + LTrim(Str(B)) + "]"
            ' Seven exact colours are replaced by their names, and any other shade, even one step
            ' off, keeps the numeric form.
            If R = 255 And G = 0 And B = 0 Then TextBox16.Text = "%c[red]"
            If R = 0 And G = 255 And B = 0 Then TextBox16.Text = "%c[green]"
            If R = 0 And G = 0 And B = 255 Then TextBox16.Text = "%c[blue]"
            If R = 255 And G = 255 And B = 0 Then TextBox16.Text = "%c[yellow]"
            If R = 0 And G = 0 And B = 0 Then TextBox16.Text = "%c[black]"
            If R = 255 And G = 255 And B = 255 Then TextBox16.Text = "%c[white]"
            If R = 128 And G = 128 And B = 128 Then TextBox16.Text = "%c[gray]"
            My.Computer.Clipboard.SetText(TextBox16.Text)
        End If

    End Sub
End Class
