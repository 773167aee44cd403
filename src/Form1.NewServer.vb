' Button43's handler asks for a new LTX name and a serverappdata folder, then creates a profile
' folder under it, refreshes the LTX list, selects the new entry and passes the folder to
' NewProfServer.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        ' fsgame is cleared here and again at the end, so it is empty on every normal return,
        ' including early exits.
        fsgame = ""

        ' A cancelled InputBox returns an empty string, so cancel and a blank name both exit at
        ' the next check.
        Dim prov As Object = LTrim(RTrim(InputBox("Имя LTX файла")))

        If LTrim(RTrim(prov)) = "" Then
            Exit Sub
        End If

        ' For a name "srv", this looks for MestoPolojeniyaLTX\srv.ltx.
        If My.Computer.FileSystem.FileExists(MestoPolojeniyaLTX + "\" + LTrim(RTrim(prov)) + ".ltx") Then
            MsgBox("Такой файл уже существует. Укажите название не существующего файла")
            Exit Sub
        End If

        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "Укажите папку serverappdata"

        Dim fsGamePath As Object
        Dim Result = FolderBrowserDialog1.ShowDialog


        If Result = DialogResult.OK Then


            fsGamePath = FolderBrowserDialog1.SelectedPath

            ' A path containing "\serverappdata" anywhere, in any case, is kept as is; otherwise
            ' that subfolder is appended and created.
            If InStr(LCase(fsGamePath), "\serverappdata") = 0 Then
                ' The first character of the reversed string is the last character, so "D:\"
                ' becomes "D:\serverappdata" without a doubled backslash.
                If Mid(StrReverse(fsGamePath), 1, 1) = "\" Then
                    fsGamePath = fsGamePath + "serverappdata"
                Else
                    fsGamePath = fsGamePath + "\serverappdata"
                End If

                My.Computer.FileSystem.CreateDirectory(fsGamePath)

            End If


            If Mid(StrReverse(fsGamePath), 1, 1) = "\" Then
                fsGamePath = fsGamePath + prov
            Else
                fsGamePath = fsGamePath + "\" + prov
            End If

            ' An existing folder is not repopulated, but the list reload and NewProfServer still
            ' run.
            If Not My.Computer.FileSystem.DirectoryExists(fsGamePath) Then
                My.Computer.FileSystem.CreateDirectory(fsGamePath)
                NewFilesUser(fsGamePath + "\")
                NewFilesFsGame(prov, fsGamePath)
                My.Computer.FileSystem.CreateDirectory(fsGamePath + "\" + "screenshots")
            End If

            LoadAllLTX()

            ComboBox5.SelectedItem = prov + ".ltx"

            NewProfServer(fsGamePath)

            fsgame = ""
        End If

    End Sub
End Class
