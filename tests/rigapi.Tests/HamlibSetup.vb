Imports System.IO
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Lays the hamlib folders where rigAPI looks under Mono: "&lt;drive&gt;\hamlib" (drive being the
''' first two characters of the executable's path) with bin\rigctl.exe linked to Debian's rigctl
''' and the shipped icomradios.csv.
''' </summary>
Public Module HamlibSetup

    Public ReadOnly Drive As String = Application.ExecutablePath.Substring(0, 2)
    Public ReadOnly RigsFile As String = Drive & "/hamlib/rigs.txt"

    ''' <summary>
    ''' A rigAPI on Hamlib's Dummy rig (model 1) behind a "Network" port: Hamlib opens a TCP
    ''' connection to the port's address, so a listener on this machine stands there.
    ''' </summary>
    Public Function DummyRig(listener As Net.Sockets.TcpListener, appName As String) As rigapi.rigAPI
        LayHamlib()
        Dim r As New rigapi.rigAPI(appName)
        r.Rig_Model = 1
        r.Rig_Port = "Network"
        r.Rig_NetAddress = "127.0.0.1"
        r.Rig_NetPort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port.ToString
        Return r
    End Function

    Public Function StartListener() As Net.Sockets.TcpListener
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Return l
    End Function

    Public Sub LayHamlib()
        Directory.CreateDirectory(Drive & "/hamlib/bin")
        Link(Drive & "/hamlib/bin/rigctl.exe")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "icomradios.csv"), Drive & "/hamlib/icomradios.csv", True)
    End Sub

    ''' <summary>
    ''' Links target to Debian's rigctl, made anew each time.
    ''' </summary>
    Private Sub Link(target As String)
        Process.Start("ln", "-sf /usr/bin/rigctl """ & target & """").WaitForExit()
    End Sub

    ''' <summary>
    ''' Runs act while a WinForms timer on this thread hands each modal window that opens to
    ''' answer once (which closes it), and returns the texts of the message boxes it closed.
    ''' </summary>
    Public Function WithModals(act As Action, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not f.Modal OrElse answered.Contains(f) Then Continue For
                                   If answer IsNot Nothing AndAlso Not f.GetType.FullName.Contains("MessageBox") Then
                                       answered.Add(f)
                                       ' Answered from the message loop, not inside this tick: Mono
                                       ' skips a timer's ticks while its handler runs, so a message
                                       ' box the answer opens would never be closed.
                                       f.BeginInvoke(answer, f)
                                   Else
                                       seen.Add(MessageText(f))
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Mono's message box keeps its text in a private field.
    ''' </summary>
    Private Function MessageText(f As Form) As String
        Dim fi = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
    End Function

    ''' <summary>
    ''' Pumps messages until cond holds or the time is up.
    ''' </summary>
    Public Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim sw = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < ms
            If cond() Then Return True
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return cond()
    End Function
End Module
