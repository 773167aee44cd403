' Shows the image whose path is in `Form1.ListImage` and lays out the picture and two buttons from
' the window's outer size. The layout runs on activation and on every resize, and each pass
' reloads the image. The buttons step `Form1.ScreenIndex` down or up and ask `Form1.LoadSkreen` to
' show the next picture. Closing resets the viewer state on `Form1`.
Imports System.Drawing.Imaging
Imports System.Math
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32.Registry

Public Class Form2
    ''' <summary>
    ''' Pixels subtracted from the outer height to place the buttons above the window's bottom edge.
    ''' </summary>
    Dim cit As Object
    ''' <summary>
    ''' Pixels subtracted from the outer width to size the picture box.
    ''' </summary>
    Dim formSit As Object
    Private Sub Form2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        cit = 38              'разница в высоте
        formSit = 16          'разница по ширине
        SizeFromClientSize(Size)

        ' `CheckBox33` on `Form1` chooses between keeping the image's aspect ratio (Zoom) and
        ' filling the box (Stretch).
        If Form1.CheckBox33.Checked = True Then
            PictureBox1.BackgroundImageLayout = ImageLayout.Zoom
        Else
            PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
        End If


        Button1.Height = 40              'позиция кнопок
        Button2.Height = 40
        PictureBox1.Left = 0
        PictureBox1.Top = 0
        ' With an 800×600 window, the picture is 784 wide and 600−40−40 = 520 tall.
        PictureBox1.Width = Me.Size.Width - formSit
        PictureBox1.Height = Me.Size.Height - 40 - Button1.Height
        Button1.Left = 0
        Button2.Left = (Me.Size.Width - 2) / 2

        ' For a 600-high window the buttons sit at (600−38)−40 = 522, just below the 520-high
        ' picture.
        Button1.Top = (Me.Size.Height - cit) - Button1.Height
        Button2.Top = (Me.Size.Height - cit) - Button1.Height

        Button1.Left = 0
        ' This replaces the earlier `Button2.Left`, so the two buttons split the picture width.
        ' With width 784, each button is 392 wide and `Button2` starts at 392.
        Button2.Left = PictureBox1.Width / 2
        Button1.Width = PictureBox1.Width / 2                  'ширина кнопок
        Button2.Width = PictureBox1.Width / 2


        picLoad()
    End Sub

    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Unchecks `CheckBox34`, stops `Timer1` and empties `ListBox1` on `Form1`.
        Form1.CheckBox34.Checked = False
        Form1.Timer1.Enabled = False
        Form1.ListBox1.Items.Clear()
        ' Disposing releases the picture shown, if one was.
        If PictureBox1.BackgroundImage IsNot Nothing Then PictureBox1.BackgroundImage.Dispose()
        ' The form is hidden and disabled here; the close itself is not cancelled.
        Me.Visible = False
        Me.Enabled = False
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Repeats the activation layout so the picture and buttons follow the new size, then redraws
    ''' the image.
    ''' </summary>
    Private Sub Form2_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Form1.CheckBox33.Checked = True Then
            PictureBox1.BackgroundImageLayout = ImageLayout.Zoom
        Else
            PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
        End If

        Button1.Height = 40              'позиция кнопок
        Button2.Height = 40
        PictureBox1.Left = 0
        PictureBox1.Top = 0
        PictureBox1.Width = Me.Size.Width - formSit
        PictureBox1.Height = Me.Size.Height - 40 - Button1.Height
        Button1.Left = 0
        Button2.Left = (Me.Size.Width - 2) / 2

        Button1.Top = (Me.Size.Height - cit) - Button1.Height
        Button2.Top = (Me.Size.Height - cit) - Button1.Height

        Button1.Left = 0
        Button2.Left = PictureBox1.Width / 2
        Button1.Width = PictureBox1.Width / 2                  'ширина кнопок
        Button2.Width = PictureBox1.Width / 2


        picLoad()

    End Sub
    Sub picLoad()

        ' The layout mode is set again here because `picLoad` is also called without a resize.
        If Form1.CheckBox33.Checked = True Then
            PictureBox1.BackgroundImageLayout = ImageLayout.Zoom
        Else
            PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
        End If

        ' A missing file leaves the previous picture and title unchanged.
        If My.Computer.FileSystem.FileExists(Form1.ListImage) = False Then Exit Sub

        If Form1.CheckBox32.Checked = True Then
            ' `CheckBox32` shows the file name as the title, minus its last four characters. For
            ' example, "shot_01.jpg" becomes "shot_01".
            Me.Text = Mid(My.Computer.FileSystem.GetName(Form1.ListImage), 1, (Len(My.Computer.FileSystem.GetName(Form1.ListImage)) - 4))
        Else
            Me.Text = ""
        End If


        Dim newImg As Image

        ' Read through the file system rather than Image.FromFile, whose path does not go through
        ' the file system's mapping of backslashes under Mono.
        newImg = Image.FromStream(New IO.MemoryStream(My.Computer.FileSystem.ReadAllBytes(Form1.ListImage)))
        ' The picture shown before is released.
        If PictureBox1.BackgroundImage IsNot Nothing Then PictureBox1.BackgroundImage.Dispose()
        PictureBox1.BackgroundImage = newImg

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The index is only stepped here; bounds and the actual loading are left to
        ' `Form1.LoadSkreen`.
        Form1.ScreenIndex = Form1.ScreenIndex - 1
        Form1.LoadSkreen()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.ScreenIndex = Form1.ScreenIndex + 1
        Form1.LoadSkreen()
    End Sub
End Class
