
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
                                        ' An error in a handler that runs on its own, such as a timer's, is shown
                                        ' rather than ending the test run.
                                        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
                                        AddHandler Application.ThreadException, Sub(s, e) Console.Error.WriteLine(e.Exception)
                                        ' Each run starts as a first start, without the settings an earlier run saved.
                                        For Each p As Configuration.SettingsProperty In My.MySettings.Default.Properties
                                            My.MySettings.Default(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(CStr(p.DefaultValue))
                                        Next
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

    ''' <summary>Runs the function on the UI thread and returns its value.</summary>
    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    ''' <summary>Waits, with the UI thread running, until the condition holds; False after ten seconds.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until = Date.Now.AddSeconds(10)
        Do Until Run(condition)
            If Date.Now > until Then Return False
            Thread.Sleep(5)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Starts the action on the UI thread, then answers each modal dialog it opens in turn as a user
    ''' would, and waits for the action to end: a step "OK" clicks the dialog's button of that caption,
    ''' "text|OK" first types the text into the dialog's box.
    ''' </summary>
    Public Sub Answer(ByVal action As Action, ByVal ParamArray steps() As String)
        Dim seen = Run(Function() Application.OpenForms.Cast(Of Form)().ToList())
        Dim done = Main.BeginInvoke(action)
        For Each s In steps
            Dim dialog As Form = Nothing
            Assert.True(WaitFor(Function()
                                    dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(d) Not seen.Contains(d) AndAlso d.Visible)
                                    Return dialog IsNot Nothing
                                End Function), "no dialog for " + s)
            seen.Add(dialog)
            Dim parts = s.Split("|"c)
            Run(Sub()
                    If parts.Length > 1 Then Find(dialog, Function(c) TypeOf c Is TextBox).Text = parts(0)
                    CType(Find(dialog, Function(c) TypeOf c Is Button AndAlso c.Text.Replace("&", "") = parts.Last()), Button).PerformClick()
                End Sub)
        Next
        Main.EndInvoke(done)
    End Sub

    Private Function Find(ByVal parent As Control, ByVal match As Func(Of Control, Boolean)) As Control
        For Each c As Control In parent.Controls
            If match(c) Then Return c
            Dim inner = Find(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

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
        Dim d = Path.Combine(Path.GetTempPath(), "Wa6Test", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' A game folder laid out as the start command lays it: the sample maps and app-data folder of
    ''' stubs/game, the stand-ins and the controller's .ini in bin\, and fsgame.ltx naming the app-data
    ''' folder; in a folder of the given name, if one is given.
    ''' </summary>
    Public Function GameFolder(Optional ByVal parent As String = "") As (Game As String, Data As String)
        Dim here = AppDomain.CurrentDomain.BaseDirectory
        Dim game = Path.Combine(NewFolder(), parent, "game"), data = Path.Combine(game, "appdata")
        FileIO.FileSystem.CopyDirectory(Path.Combine(here, "game"), game)
        Directory.CreateDirectory(Path.Combine(game, "bin", "dedicated"))
        For Each f In {"xrEngine.exe", "dedicated/xrEngine.exe", "stalker_ccs.exe", "stalker_ccs.ini"}
            File.Copy(Path.Combine(here, Path.GetFileName(f)), Path.Combine(game, "bin", f))
        Next
        File.WriteAllText(Path.Combine(game, "fsgame.ltx"), "$app_data_root$ = true| false|" + data + "\" + vbCrLf)
        Return (game, data)
    End Function

    ''' <summary>
    ''' Runs the body while the program takes this test process for the running server and game, whose
    ''' window it can activate, so console commands go through the clipboard; the queue is empty before
    ''' and after.
    ''' </summary>
    Public Sub WhileServerRuns(ByVal body As Action)
        Try
            Assert.True(WaitFor(Function() Not Main.Timer5.Enabled))
            Run(Sub()
                    Form1.ProcessUser = Process.GetCurrentProcess().Id
                    Form1.ProcessGame = Form1.ProcessUser
                End Sub)
            body()
        Finally
            Assert.True(WaitFor(Function() Not Main.Timer5.Enabled))
            Run(Sub()
                    Form1.ProcessUser = 0
                    Form1.ProcessGame = 0
                End Sub)
        End Try
    End Sub

    ''' <summary>Runs the body with a live process of its own as the program's server.</summary>
    Public Sub WithServer(ByVal body As Action(Of Process))
        Dim server = Process.Start("sleep", "30")
        Try
            Run(Sub() Form1.ProcessUser = server.Id)
            body(server)
        Finally
            Run(Sub() Form1.ProcessUser = 0)
            server.Kill()
        End Try
    End Sub

    ''' <summary>Ends the stand-ins that run in the folder or below it.</summary>
    Public Sub KillUnder(ByVal folder As String)
        Process.Start("sh", "-c 'for p in $(pgrep -f ""xrEngine|stalker_ccs""); do case $(readlink /proc/$p/cwd) in " + folder + "*) kill $p;; esac; done'").WaitForExit()
    End Sub

    ''' <summary>An app-data folder of the test's own with its Screenshots folder, set as the program's.</summary>
    Public Function DataFolder() As String
        Dim data = NewFolder()
        Directory.CreateDirectory(Path.Combine(data, "Screenshots"))
        Run(Sub()
                Main.TextBox22.Text = data
                Main.TextBox6.Text = Path.Combine(data, "Screenshots")
            End Sub)
        Return data
    End Function

    ''' <summary>A map file as mp\ holds it: level_name and level_ver lines, CRLF, past 255 characters.</summary>
    Public Sub WriteMap(ByVal folder As String, ByVal name As String, ByVal ver As String)
        File.WriteAllText(Path.Combine(folder, name + ".ltx"), "level_name = " + name + vbCrLf + "level_ver = " + ver + vbCrLf + New String("-"c, 255) + vbCrLf)
    End Sub
End Module

Partial Module Ui
    ''' <summary>Picks the game folder with Button4, answering its folder dialog as a user would.</summary>
    Public Sub OpenGame(ByVal game As String)
        Run(Sub() Main.FolderBrowserDialog1.SelectedPath = game)
        Answer(Sub() Click(Main.Button4), "OK")
    End Sub
End Module
