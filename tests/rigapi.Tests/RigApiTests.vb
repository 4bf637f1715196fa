Imports System.IO
Imports System.Windows.Forms
Imports Api = rigapi.rigAPI

''' <summary>
''' xUnit builds a new instance for each test, so each has its own listener, Dummy rig and settings
''' name, torn down in Dispose.
''' </summary>
Public Class RigApiTests
    Implements IDisposable

    ''' <summary>
    ''' Declared before rig because rig's initializer needs the listener's port, and field
    ''' initializers run in order.
    ''' </summary>
    Private ReadOnly listener As Net.Sockets.TcpListener = StartListener()
    ''' <summary>
    ''' Each test keeps its rig settings under a name of its own and deletes them at the end.
    ''' </summary>
    Private ReadOnly appName As String = "RigTest" & Guid.NewGuid.ToString("N")
    Private ReadOnly rig As Api = DummyRig(listener, appName)
    ''' <summary>
    ''' Rig events are put in thread-safe queues that the test thread drains.
    ''' </summary>
    Private ReadOnly updates As New Concurrent.ConcurrentQueue(Of Api.struRadioResults)
    Private ReadOnly connected As New Concurrent.ConcurrentQueue(Of Boolean)

    Public Sub New()
        ' Attached in the constructor, so connected records every RigConnected value from the
        ' first open or close on.
        AddHandler rig.OnUpdate, Sub(s) updates.Enqueue(s)
        AddHandler rig.RigConnected, Sub(s) connected.Enqueue(s)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes only an open rig, stops the listener, then deletes the HamLib_ settings section
        ' kept under this test's name.
        If rig.Connected Then rig.close()
        listener.Stop()
        DeleteSetting("HamLib_" & appName)
    End Sub

    ''' <summary>
    ''' Waits for a poll that comes after the call and hands it back.
    ''' </summary>
    Private Function NextPoll() As Api.struRadioResults
        Dim s As New Api.struRadioResults
        ' Drops polls queued before the call.
        While updates.TryDequeue(s)
        End While
        ' The first poll after draining may already have been under way when the call was made, so
        ' the second one is handed back; each wait fails after 4 s.
        Assert.True(WaitFor(Function() updates.TryDequeue(s), 4000), "no poll")
        Assert.True(WaitFor(Function() updates.TryDequeue(s), 4000), "no poll")
        Return s
    End Function

    <Fact>
    Sub NewWritesTheRigListWhenMissing()
        ' Deleting the rig list makes the constructor write it again.
        File.Delete(RigsFile)
        Dim r As New Api("RigTest" & Guid.NewGuid.ToString("N"))
        Assert.Contains("Dummy", File.ReadAllText(RigsFile))
    End Sub

    <Fact>
    Sub ConfigureShowsStoredSettingsAndStoresTheChosenIcom()
        ' A stored port the dialog has to show when it opens.
        rig.Rig_NetPort = "4599"
        Dim shown As String = ""
        Dim wholeModel As Integer = -1
        Using owner As New Form
            WithModals(Sub() rig.Configure(owner),
                       Sub(f)
                           ' Controls.Find searches nested containers too, as its second argument
                           ' is True.
                           Dim rigs = CType(f.Controls.Find("lstRigs", True)(0), ListBox)
                           shown = f.Controls.Find("cboPort", True)(0).Text & " " & f.Controls.Find("txtNetPort", True)(0).Text & " " & CStr(rigs.SelectedItem)
                           ' FindStringExact returns -1 when no item matches, so a cut name fails
                           ' the later check.
                           wholeModel = rigs.FindStringExact("Yaesu MARK-V Field FT-1000MP (1025)")
                           rigs.SelectedIndex = rigs.FindStringExact("Icom IC-7300 (3073)")
                           ' Read after choosing IC-7300, so the CI-V box shows the address filled
                           ' in for that model.
                           shown &= " civ=" & f.Controls.Find("txtCIV", True)(0).Text
                           CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                       End Sub)
        End Using
        ' Port, stored network port and selected rig as shown on opening, then the CI-V address
        ' after the choice.
        Assert.Equal("Network 4599 Hamlib Dummy (1) civ=94", shown)
        Assert.True(wholeModel >= 0, "a model name longer than 16 characters is cut")
        ' OK stores the chosen model's number, its name without the maker, its CI-V address, and
        ' marks it as an Icom.
        Assert.Equal(3073, rig.Rig_Model)
        Assert.Equal("IC-7300", rig.Rig_ModelName)
        Assert.Equal("94", rig.Rig_CIVAddress)
        Assert.True(rig.IsIcom)
    End Sub

    <Fact>
    Sub ConfigureCancelKeepsTheSettings()
        Using owner As New Form
            WithModals(Sub() rig.Configure(owner),
                       Sub(f)
                           Dim rigs = CType(f.Controls.Find("lstRigs", True)(0), ListBox)
                           rigs.SelectedIndex = rigs.FindStringExact("Icom IC-7300 (3073)")
                           CType(f.Controls.Find("btnCancel", True)(0), Button).PerformClick()
                       End Sub)
        End Using
        ' Cancel leaves the stored model and port as they were despite the new selection.
        Assert.Equal(1, rig.Rig_Model)
        Assert.Equal("Network", rig.Rig_Port)
    End Sub

    <Fact>
    Sub OpenReadsCapsConnectsAndPolls()
        Dim backend As String = ""
        Dim modes As New List(Of String)
        Dim vfos As New List(Of String)
        ' The backend event's first two arguments are joined with a slash, giving Hamlib/Dummy for
        ' this rig.
        AddHandler rig.OnBackend, Sub(m, model, v, st) backend = m & "/" & model
        AddHandler rig.OnModeList, Sub(l) modes.AddRange(l)
        AddHandler rig.OnVFOList, Sub(l) vfos.AddRange(l)

        ' open must return OK without any message box and raise RigConnected once, with True.
        Assert.Empty(WithModals(Sub() Assert.Equal(Api.RigError.OK, rig.open())))
        Assert.Equal("Hamlib/Dummy", backend)
        Assert.Contains("USB", modes)
        Assert.Contains("VFOA", vfos)
        Assert.Equal({True}, connected.ToArray)
        ' A poll after opening carries a frequency above zero, a mode from the reported list and
        ' split off.
        Dim s = NextPoll()
        Assert.True(s.FreqA > 0)
        Assert.Contains(s.ModeA, modes)
        Assert.Equal(1UI, s.VFO)
        Assert.False(s.SpliState)

        ' close raises RigConnected with False; after draining, no poll may arrive within 2.5 s.
        rig.close()
        Assert.Equal({True, False}, connected.ToArray)
        While updates.TryDequeue(s)
        End While
        Assert.False(WaitFor(Function() updates.TryDequeue(s), 2500))
    End Sub

    <Fact>
    Sub ARigThatCannotBeOpenedShowsTheErrorAndStaysClosed()
        ' The IC-7300 model on a serial device that does not exist fails in Hamlib's open, and the
        ' error box is caught.
        rig.Rig_Model = 3073
        rig.Rig_Port = "/dev/ttyNOTHERE"
        Dim ret As Api.RigError
        Dim msgs = WithModals(Sub() ret = rig.open())
        Assert.NotEqual(Api.RigError.OK, ret)
        Assert.Contains(msgs, Function(m) m.StartsWith("rig_open: error"))
        ' A failed open raises RigConnected only once, with False.
        Assert.Equal({False}, connected.ToArray)
        Assert.False(rig.Connected)
        ' Switching the radio off afterwards closes a handle that the failed open already freed.
        rig.close()
        Assert.Equal({False, False}, connected.ToArray)
    End Sub

    <Fact>
    Sub ClosingARigThatWasNeverOpenedOnlyReportsItClosed()
        ' Closing a rig that was never opened raises RigConnected once, with False, and nothing
        ' else.
        rig.close()
        Assert.Equal({False}, connected.ToArray)
    End Sub

    <Fact>
    Sub ASettingHamlibRefusesStopsTheOpen()
        ' On /dev/ttyS0 setting the serial speed fails, and open stops with that one message,
        ' leaving the rig closed.
        rig.Rig_Port = "/dev/ttyS0"
        Dim msgs = WithModals(Sub() Assert.NotEqual(Api.RigError.OK, rig.open()))
        Assert.Equal({"An error has occured setting the serial speed"}, msgs)
        Assert.False(rig.Connected)
    End Sub

    <Fact>
    Sub FrequencyModeAndSplitOfTheMainVfoReadBack()
        rig.open()
        NextPoll()
        ' Index 0 addresses the main VFO; the next poll must read back frequency, mode and split.
        rig.SetFreq(7070000, 0)
        rig.SetMode("LSB", 0)
        rig.Split = True
        Dim s = NextPoll()
        Assert.Equal(7070000L, s.FreqA)
        Assert.Equal("LSB", s.ModeA)
        Assert.True(s.SpliState)
        rig.Split = False
        Assert.False(NextPoll().SpliState)
    End Sub

    <Fact>
    Sub SubVfoReachesTheRigThroughTheVfoCopies()
        rig.open()
        NextPoll()
        rig.SetFreq(7070000, 0)
        rig.SetMode("LSB", 0)
        ' Values set on the sub VFO show on the main VFO only after a swap or copy.
        rig.SetFreq(14070000, 1)
        rig.SetMode("USB", 1)
        NextPoll()
        ' Swapping puts 14.070 USB on the main VFO.
        rig.VFOSWAP()
        Dim s = NextPoll()
        Assert.Equal(14070000L, s.FreqA)
        Assert.Equal("USB", s.ModeA)

        ' The swap put 7.070 LSB on the sub VFO; B to A brings it back to the main one.
        rig.VFOB2VFOA()
        s = NextPoll()
        Assert.Equal(7070000L, s.FreqA)
        Assert.Equal("LSB", s.ModeA)

        rig.SetFreq(21070000, 0)
        rig.SetMode("CW", 0)
        NextPoll()
        ' 21.070 CW is copied to B, A is moved to 3.580, and B to A must restore 21.070 CW.
        rig.VFOAA2VFOB()
        rig.SetFreq(3580000, 0)
        NextPoll()
        rig.VFOB2VFOA()
        s = NextPoll()
        Assert.Equal(21070000L, s.FreqA)
        Assert.Equal("CW", s.ModeA)
    End Sub

    <Fact>
    Sub PttIsSentAndKept()
        rig.open()
        NextPoll()
        ' Rig_TX reads back the value last set, as a Short.
        rig.Rig_TX = 1
        Assert.Equal(1S, rig.Rig_TX)
        ' The Dummy rig has no PTT of its own (PTT type None), so the poll keeps reporting RX.
        Assert.False(NextPoll().TXState)
        rig.Rig_TX = 0
        Assert.Equal(0S, rig.Rig_TX)
    End Sub

    <Fact>
    Sub AutoModesAsksTheRigWhichModesItTakes()
        ' Set before open, so the open probes the rig's modes and OnModeList fires once with the
        ' probed list.
        rig.Rig_AutoModes = True
        Dim lists As New List(Of List(Of String))
        AddHandler rig.OnModeList, Sub(l) lists.Add(New List(Of String)(l))
        rig.open()
        ' ProcessCaps leaves the list to GetModes, which probes every RMode_t on the rig.
        Assert.Single(lists)
        Assert.Contains("PKTUSB", lists(0))
        Assert.Contains("PSKR", lists(0))
        ' A probed mode is accepted by SetMode and read back on the next poll.
        rig.SetMode("PKTUSB", 0)
        Assert.Equal("PKTUSB", NextPoll().ModeA)
    End Sub

End Class
