Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports TeldaVia

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread for all tests, with its settings in a folder of the
''' test run, and starts it as the program does (My.Forms.Form1, shown).
''' </summary>
Public Module ProgramSetup

    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "TeldaViaTests" & Process.GetCurrentProcess.Id))
        Dim t As New Thread(Sub()
                                For Each a In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs act on the UI thread and hands back its failure.
    ''' </summary>
    Public Sub OnUi(act As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             act()
                         Catch ex As Exception
                             err = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Public ReadOnly Property Main As Form1
        Get
            Return Global.TeldaVia.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>
    ''' Closes a running program, optionally drops its settings, and starts it anew; answer gets the
    ''' dialogs that open during the start. Call on the UI thread.
    ''' </summary>
    Public Sub StartProgram(Optional fresh As Boolean = False, Optional answer As Action(Of Form) = Nothing)
        LayHamlib()
        StopProgram()
        If fresh AndAlso Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        If fresh Then
            ' A first start asks for the callsign; tests that don't care give one.
            Directory.CreateDirectory(DataFolder)
        End If
        WithModals(Sub()
                       Main.Show()
                       ' Started: enabled, and Timer1's once-only start work done.
                       WaitFor(Function() Main.appenabled AndAlso Not Main.Timer1.Enabled, 4000)
                   End Sub, If(answer, AddressOf EnterCallsign))
    End Sub

    Public Sub StopProgram()
        If Global.TeldaVia.My.MyProject.Forms.m_Form1 IsNot Nothing Then
            Dim closing = Global.TeldaVia.My.MyProject.Forms.Form1
            closing.Close()
            ' Form1 does not dispose its components, so its timers (the 30 s network watch among
            ' them) would tick on in the closed form; the program ends with it, a test run does not.
            CType(GetType(Form1).GetField("components", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(closing), IDisposable).Dispose()
            Global.TeldaVia.My.MyProject.Forms.Form1 = Nothing
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Answers the Personal dialog of a first start with a callsign.
    ''' </summary>
    Public Sub EnterCallsign(f As Form)
        If f.Name = "frmPersonal" Then
            Dim call1 = f.Controls.Find("txtCallsign", True)(0)
            call1.Text = "N0CALL"
            Raise(call1, "OnLeave")
            f.Close()
        End If
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as the user's action would.
    ''' </summary>
    Public Sub Raise(c As Object, method As String, ParamArray args() As Object)
        Dim m = c.GetType.GetMethods(BindingFlags.NonPublic Or BindingFlags.Instance).First(Function(x) x.Name = method AndAlso x.GetParameters.Length = Math.Max(args.Length, 1))
        m.Invoke(c, If(args.Length = 0, {EventArgs.Empty}, args))
    End Sub

    ''' <summary>
    ''' Presses a key as the keyboard does: WM_KEYDOWN and WM_KEYUP are posted to the focused window
    ''' through Mono's XplatUI and go through the message loop.
    ''' </summary>
    Public Sub PressKey(k As Keys)
        Dim xplat = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim focused = xplat.GetMethod("GetFocus", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
        Dim post = xplat.GetMethods(BindingFlags.NonPublic Or BindingFlags.Static).First(Function(m) m.Name = "PostMessage" AndAlso m.GetParameters.Length = 4)
        For Each msg In {&H100, &H101}
            post.Invoke(Nothing, {focused, [Enum].ToObject(post.GetParameters()(1).ParameterType, msg), New IntPtr(k), IntPtr.Zero})
        Next
        Application.DoEvents()
    End Sub

    Public Function Find(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

End Module
