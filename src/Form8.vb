''' <summary>
''' Window opened by Button46 of the online statistics; Button46 stays off while it is open.
''' </summary>
Public Class Form8

    Private Sub Form8_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.Button46.Enabled = True
    End Sub
End Class
