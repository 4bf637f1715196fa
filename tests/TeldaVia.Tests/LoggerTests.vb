Imports System.IO
Imports TeldaVia

''' <summary>
''' Form1 and ClsN3FJP against the stand-in N3FJP logger of stubs/, run on a free port.
''' </summary>
Public Class LoggerTests
    Implements IDisposable

    ''' <summary>
    ''' The logger program, run as a separate process for each test instance and killed in Dispose.
    ''' </summary>
    Private ReadOnly logger As Process
    ''' <summary>
    ''' Collects every line the logger writes to standard output. Output events arrive on another
    ''' thread, so both writing and reading hold its lock.
    ''' </summary>
    Private ReadOnly heard As New Text.StringBuilder
    Private ReadOnly port As Integer

    Public Sub New()
        Dim l = StartListener()
        ' The port is taken from the listener StartListener returns, and the listener is stopped
        ' so that the logger process can bind that port.
        port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/N3FJPLogger/bin/Debug/net48/N3FJPLogger.exe"))
        ' The built logger is run under mono with the port and WAE as arguments; standard output
        ' is redirected so that its lines reach heard.
        logger = New Process With {.StartInfo = New ProcessStartInfo("mono", """" & exe & """ " & port & " WAE") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler logger.OutputDataReceived, Sub(s, e)
                                                  SyncLock heard
                                                      heard.AppendLine(e.Data)
                                                  End SyncLock
                                              End Sub
        logger.Start()
        logger.BeginOutputReadLine()
        ' A fixed pause gives the logger time to start listening before a test connects.
        Threading.Thread.Sleep(1500)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Turning N3FJP off through its menu leaves no live connection for the next test's
        ' StartProgram; the click is made on the UI thread like every other form access.
        OnUi(Sub() If Main.N3FJPLog.Enabled Then Main.N3FJPToolStripMenuItem.PerformClick())
        If Not logger.HasExited Then logger.Kill()
    End Sub

    Private Sub AssertLoggerGot(text As String)
        ' heard is never cleared, so a match can come from any earlier output of the same test,
        ' not only the latest send.
        Assert.True(WaitFor(Function()
                                SyncLock heard
                                    Return heard.ToString.Contains(text)
                                End SyncLock
                            End Function), "the logger did not get " & text)
    End Sub

    Private Shared Sub SendField(word As String, field As String)
        Main.mnuSelectedText.Text = word
        Main.mnuCTXPopupText.Show(Main.RXbuffer, 1, 1)
        ' The item name is "mnuField" plus the field, so for example "TXTENTRYCALL" clicks
        ' mnuFieldTXTENTRYCALL.
        CType(Main.mnuCTXPopupText.Items("mnuField" & field), ToolStripMenuItem).PerformClick()
        Main.mnuCTXPopupText.Close()
    End Sub

    ''' <summary>
    ''' A left click on the RX text at a character, as the user's mouse does.
    ''' </summary>
    Private Shared Sub ClickRxText(index As Integer)
        Dim p = Main.RXbuffer.GetPositionFromCharIndex(index)
        ' The 1,2 pixel offset puts the click inside the character cell rather than on its
        ' top-left edge; the same args serve both down and up.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, p.X + 1, p.Y + 2, 0)
        Raise(Main.RXbuffer, "OnMouseDown", e)
        Raise(Main.RXbuffer, "OnMouseUp", e)
    End Sub

    <Fact>
    Sub ConnectSendFieldsLogAndCheckDupes()
        OnUi(Sub()
                 StartProgram()
                 Main.N3FJPLog.Host = "127.0.0.1"
                 Main.N3FJPLog.Port = port
                 Main.N3FJPToolStripMenuItem.PerformClick()
                 ' The first contact number is expected to read "001" once the connection is up.
                 Assert.True(WaitFor(Function() Main.btnLog.Visible AndAlso Main.lblSerialNumber.Text = "001"), "serial " & Main.lblSerialNumber.Text)
                 Assert.True(WaitFor(Function() Main.N3FJPVisibleFields.Contains("TXTENTRYCALL")))

                 ' With ShowPreviouslyWorked on, sending a call also triggers a log search,
                 ' asserted as SEARCHLOG.
                 Main.N3FJPLog.ShowPreviouslyWorked = True
                 SendField("K1ABC", "TXTENTRYCALL")
                 AssertLoggerGot("<CONTROL>TXTENTRYCALL</CONTROL><VALUE>K1ABC</VALUE>")
                 AssertLoggerGot("<SEARCHLOG><FIELD>CALL</FIELD><VALUE>K1ABC</VALUE>")
                 Main.N3FJPLog.ShowPreviouslyWorked = False
                 AssertLoggerGot("<CONTROL>TXTENTRYRSTS</CONTROL><VALUE>599</VALUE>")
                 SendField("Bob", "TXTENTRYNAMER")
                 AssertLoggerGot("<CONTROL>TXTENTRYNAMER</CONTROL><VALUE>Bob</VALUE>")
                 ' A clicked word, whole from the first letter of the buffer and clicked on its own first letter; a county of one to three words.
                 Main.RXbuffer.Text = "W9XYZ Prince George County de"
                 ClickRxText(2)
                 Assert.Equal("W9XYZ", Main.mnuSelectedText.Text)
                 Main.mnuCTXPopupText.Close()
                 ' Index 6 is the P of "Prince": "W9XYZ" takes 0 to 4 and the space takes 5.
                 ClickRxText(6)
                 Assert.Equal("Prince", Main.mnuSelectedText.Text)
                 Main.mnuCTXPopupText.Close()
                 ClickRxText(8)
                 Assert.True(Main.SendToCounty.Available)
                 ' SendToCounty1 to SendToCounty3 send one, two and three words starting at the
                 ' clicked word.
                 Main.SendToCounty1.PerformClick()
                 AssertLoggerGot("<CONTROL>TXTENTRYCOUNTYR</CONTROL><VALUE>Prince</VALUE>")
                 Main.SendToCounty2.PerformClick()
                 AssertLoggerGot("<CONTROL>TXTENTRYCOUNTYR</CONTROL><VALUE>Prince George</VALUE>")
                 Main.SendToCounty3.PerformClick()
                 AssertLoggerGot("<CONTROL>TXTENTRYCOUNTYR</CONTROL><VALUE>Prince George County</VALUE>")
                 Main.mnuCTXPopupText.Close()

                 Main.btnLog.PerformClick()
                 AssertLoggerGot("<ACTION><VALUE>ENTER</VALUE>")
                 ' Logging is expected to advance the serial to "002" and clear the program's
                 ' Callsign.
                 Assert.True(WaitFor(Function() Main.lblSerialNumber.Text = "002"), "serial " & Main.lblSerialNumber.Text)
                 Assert.Equal("", Main.Callsign)

                 Main.ManulaDupeCheckToolStripMenuItem.PerformClick()
                 ' Turns on automatic dupe checking, which opens frmManDup; K1ABC was logged
                 ' above, so it must be reported as DUPE.
                 Main.AutomaticDupeCheckToolStripMenuItem.PerformClick()
                 SendField("K1ABC", "TXTENTRYCALL")
                 Dim dupes = Application.OpenForms.OfType(Of frmManDup).First
                 Assert.True(WaitFor(Function() dupes.rtb.Text.Contains("K1ABC: DUPE")), "dupes: " & dupes.rtb.Text)
                 dupes.Close()
                 Main.AutomaticDupeCheckToolStripMenuItem.PerformClick()

                 Main.mnuQTCText.Text = "1234 DL1ABC 599"
                 Main.mnuQTCHeader.PerformClick()
                 AssertLoggerGot("<QTCHEADER><VALUE>1234 DL1ABC 599</VALUE>")
                 Main.LogQTC3ToolStripMenuItem.PerformClick()
                 AssertLoggerGot("<LOGQTC><INDEX>3</INDEX><RESENT>TRUE</RESENT><VALUE>1234 DL1ABC 599</VALUE>")

                 ' The waterfall's mode and speed go to the logger when it is to be told.
                 Main.N3FJPLog.SendMode = True
                 Main.Wf.cboMode.SelectedIndex = 3
                 AssertLoggerGot("<CHANGEMODE><VALUE>MFSK")
                 Main.N3FJPLog.SendMode = False

                 Main.N3FJPToolStripMenuItem.PerformClick()
                 Assert.False(Main.N3FJPLog.Enabled)
                 Assert.False(Main.btnLog.Visible)
             End Sub)
    End Sub

    <Fact>
    Sub ALoggerThatIsNotRunningOrStopsIsShownOff()
        OnUi(Sub()
                 StartProgram()
                 Main.N3FJPLog.Host = "127.0.0.1"
                 ' No listener is expected on port + 1, so the connect fails and the menu and Log
                 ' button are shown off.
                 Main.N3FJPLog.Port = port + 1
                 Main.N3FJPToolStripMenuItem.PerformClick()
                 Assert.False(Main.N3FJPToolStripMenuItem.Checked)
                 Assert.False(Main.btnLog.Visible)

                 ' Still enabled, so the next click disables and the one after connects.
                 Main.N3FJPToolStripMenuItem.PerformClick()
                 Main.N3FJPLog.Port = port
                 Main.N3FJPToolStripMenuItem.PerformClick()
                 Assert.True(WaitFor(Function() Main.btnLog.Visible))
                 ' Killing the logger mid-session must be noticed: the menu item is unchecked, the
                 ' buttons are hidden, and the title returns to its plain text.
                 logger.Kill()
                 Assert.True(WaitFor(Function() Not Main.N3FJPToolStripMenuItem.Checked AndAlso Not Main.btnLog.Visible AndAlso Not Main.btnClear.Visible))
                 Assert.Equal("CALNEBEX Digital Engine", Main.Text)
             End Sub)
    End Sub

End Class
