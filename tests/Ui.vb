Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's main window, the default instance My.Forms.Form1, on one UI thread for all
''' tests, as the program starts it, and lays out the folders the tests work on.
''' </summary>
Public Module Ui
    Private form As Form1

    Public ReadOnly Property Main As Form1
        Get
            If form Is Nothing Then
                Dim shown As New ManualResetEvent(False)
                Dim t As New Thread(Sub()
                                        My.MySettings.Default.Reset()
                                        form = My.MyProject.Forms.Form1
                                        form.Show()
                                        shown.Set()
                                        Application.Run()
                                    End Sub)
                t.IsBackground = True
                t.SetApartmentState(ApartmentState.STA)
                t.Start()
                shown.WaitOne()
                ' The first activation runs the program's setup; tests start after it.
                Run(Sub() Raise(form, "OnActivated"))
            End If
            Return form
        End Get
    End Property

    ''' <summary>Runs the action on the UI thread and waits for it.</summary>
    Public Sub Run(ByVal action As Action)
        Main.Invoke(action)
    End Sub

    ''' <summary>Raises a control's event as a user would, through its protected On… method.</summary>
    Public Sub Raise(ByVal control As Object, ByVal method As String)
        control.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks a button, whichever tab shows it.</summary>
    Public Sub Click(ByVal button As Control)
        Raise(button, "OnClick")
    End Sub

    ''' <summary>A new empty folder of the test's own.</summary>
    Public Function NewFolder() As String
        Dim d = Path.Combine(Path.GetTempPath(), "wa6test", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>A map file as mp\ holds it: level_name and level_ver lines, CRLF, past 255 characters.</summary>
    Public Sub WriteMap(ByVal folder As String, ByVal name As String, ByVal ver As String)
        File.WriteAllText(Path.Combine(folder, name + ".ltx"), "level_name = " + name + vbCrLf + "level_ver = " + ver + vbCrLf + New String("-"c, 255) + vbCrLf)
    End Sub
End Module
