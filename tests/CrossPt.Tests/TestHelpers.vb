Imports System.Threading

' The forms share one X display, one settings file and the shared mouse hook: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user would: xdotool moves the pointer and presses keys, and the
''' current thread's message loop is pumped while the test waits for the result.
''' </summary>
Module TestHelpers

    ''' <summary>
    ''' Hook calls from the stand-in's thread are handed to this context, as Application.Run has it.
    ''' </summary>
    Public Sub UseFormsContext()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
    End Sub

    Public Sub XDo(ByVal args As String)
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' Pumps messages until done() holds or two seconds pass; returns done().
    ''' </summary>
    Public Function PumpUntil(ByVal done As Func(Of Boolean)) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until done() OrElse sw.ElapsedMilliseconds > 2000
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return done()
    End Function

    ''' <summary>
    ''' Forms stay subscribed to the shared hook until they are disposed, as in the program, where they
    ''' live until it ends; a test switches their events off before it closes them.
    ''' </summary>
    Public Sub Detach(ByVal ParamArray forms As frmMouseHook())
        For Each f As frmMouseHook In forms.Concat(Application.OpenForms.OfType(Of frmMouseHook)())
            f.GlobalMouseEventEnabled = False
        Next
    End Sub

    ''' <summary>
    ''' The settings file of this run, removed: the test command points the application data
    ''' folder (XDG_CONFIG_HOME) at a temporary one, so no user's settings are touched.
    ''' </summary>
    Public Function FreshSettingsFile() As String
        Dim dir As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Assert.False(String.IsNullOrEmpty(dir), "XDG_CONFIG_HOME must name a temporary folder (README)")
        Assert.StartsWith(dir, clsConfig.FileName)
        IO.File.Delete(clsConfig.FileName)
        Return clsConfig.FileName
    End Function

    ''' <summary>
    ''' Runs action, which shows a modal form; the first open form that found() picks is closed
    ''' once it shows, after whileOpen has run, and returned with its caption read.
    ''' </summary>
    Public Function CloseNextForm(ByVal found As Func(Of Form, Boolean), ByVal action As Action, _
                                  Optional ByVal whileOpen As Action = Nothing) As String
        Dim text As String = Nothing
        Using t As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(found)
                                   If f IsNot Nothing Then
                                       t.Stop()
                                       text = f.Text
                                       whileOpen?.Invoke()
                                       f.Close()
                                   End If
                               End Sub
            t.Start()
            action()
        End Using
        Return text
    End Function

    Public Function CloseNextMessageBox(ByVal action As Action) As String
        Return CloseNextForm(Function(f) f.GetType().Name.Contains("MessageBox"), action)
    End Function

End Module
