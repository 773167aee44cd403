' Declares fixed-size Object tables shared across the form, builds designer components in the
' constructor, and releases them on disposal.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms

    Dim KonsolTD(300) As Object
    ''' <summary>
    ''' A bound of 300 gives 301 slots, indices 0 through 300.
    ''' </summary>
    Dim ConsolTDfile(300) As Object
    ''' <summary>
    ''' Holds 101 rows (0 to 100) by two columns (0 and 1).
    ''' </summary>
    Dim MapControler(100, 1) As Object
    Dim fultime(100) As Object

    ''' <summary>
    ''' Each Igrog array has 33 slots, indices 0 to 32.
    ''' </summary>
    Dim IgrogName(0 To 32) As Object
    Dim IgrogDead(0 To 32) As Object
    Dim IgrogEye(0 To 32) As Object
    Dim Igroghedshot(0 To 32) As Object
    Dim IgrogInRow(0 To 32) As Object
    Dim IgrogRival(0 To 32) As Object
    Dim IgrogSelf(0 To 32) As Object
    Dim IgrogKills(0 To 32) As Object
    Dim IgrogMoney(0 To 32) As Object
    Dim IgrogTimer(0 To 32) As Object
    Dim IgrogPing(0 To 32) As Object
    Dim IgrogIp(0 To 32) As Object
    Dim IgrogTeam(0 To 32) As Object
    Dim IgrogHesh(0 To 32) As Object
    Dim IgrogRang(0 To 32) As Object
    Dim IgrogTeamKills(0 To 32) As Object
    Dim IgrogArtefact(0 To 32) As Object
    ''' <summary>
    ''' Same 101-by-2 shape as MapControler.
    ''' </summary>
    Dim Comand(0 To 100, 1) As Object

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма (переопределяет метод Dispose) очищает список компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True and components exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally, so base disposal happens even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
