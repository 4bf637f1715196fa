Imports System.IO
Imports TeldaVia

Public Class MacroTests

    Private Shared Function MacroButton(i As Integer) As Button
        ' Macro buttons carry their index in Tag; First throws if no button has that index.
        Return Main.TableMacroBurttons.Controls.OfType(Of Button).First(Function(b) CInt(b.Tag) = i)
    End Function

    Private Shared Sub Click(b As Button)
        ' Macro buttons act on mouse-up; a left button sends, while a right button opens the
        ' editor (see the bank test below).
        Raise(b, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
    End Sub

    Private Shared Sub AssertEchoed(text As String)
        ' Passes only once the text has been echoed into RX and the status is back to RX, giving
        ' 8000 to WaitFor; on failure the message dumps the buffer, status, mode and queue count.
        Assert.True(WaitFor(Function() Main.RXbuffer.Text.Contains(text) AndAlso Main.Wf.lblTXRXStatus.Text = "RX", 8000),
                    "RX: [" & Main.RXbuffer.Text & "] " & Main.Wf.lblTXRXStatus.Text & " mode " & Main.Wf.cboMode.Text & " queued " & Main.Wf.mm.wBufferCount)
    End Sub

    <Fact>
    Sub AMacroFromItsButtonMenuAndKeyGoesOutAndComesBack()
        OnUi(Sub()
                 StartProgram()
                 MySettings.Callsign = "N0CALL"
                 MySettings.MacroSelectedBank = 0
                 ' MacroDef(0, n) holds a button's caption and MacroDef(1, n) its macro text,
                 ' where n is the bank times ten plus the button: bank 0, button 0 gives 0, and
                 ' bank 3, button 4 gives 34.
                 MySettings.MacroDef(0, 0) = "CQ"
                 MySettings.MacroDef(1, 0) = "<TX>CQ de <MYCALL><RX>"
                 ' StartMacros rebuilds the button captions and the Macros menu from the settings
                 ' just set.
                 Main.StartMacros()
                 Assert.Equal("CQ", MacroButton(0).Text)
                 Assert.Equal("CQ", Main.mnuMacro1.Text)

                 Click(MacroButton(0))
                 ' <MYCALL> must be replaced by the callsign set above.
                 AssertEchoed("CQ de N0CALL")
                 Main.RXbuffer.Clear()
                 ' The Macros menu is shown only when the view asks for it.
                 Main.ShowMacroMenu = True
                 Main.mnuMacro1.PerformClick()
                 AssertEchoed("CQ de N0CALL")
                 Main.RXbuffer.Clear()
                 ' F1 on the main form runs the same macro 1.
                 Raise(Main, "OnKeyDown", New KeyEventArgs(Keys.F1))
                 AssertEchoed("CQ de N0CALL")
             End Sub)
    End Sub

    <Fact>
    Sub LogClearLogsToTheTenxLoggerAndEmptiesFieldsAndBuffersOnce()
        ' Binding to port 0 on loopback gets a free port, which is then given to the program as
        ' TenxPort.
        Using tenx As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 0))
            OnUi(Sub()
                     StartProgram()
                     MySettings.TenxHost = "127.0.0.1"
                     MySettings.TenxPort = CType(tenx.Client.LocalEndPoint, Net.IPEndPoint).Port
                     ' The menu toggles, so it is clicked only when the logger is off.
                     If Not Main.TenxLoggerActive Then Main.TenxLoggerToolStripMenuItem.PerformClick()
                     ' A callsign clicked in the RX text goes to the Tenx logger with the other fields.
                     Main.mnuSelectedText.Text = "K1ABC"
                     Main.mnuCTXPopupText.Show(Main.RXbuffer, 1, 1)
                     CType(Main.mnuCTXPopupText.Items("mnuFieldTXTENTRYCALL"), ToolStripMenuItem).PerformClick()
                     Main.mnuCTXPopupText.Close()
                     Assert.Equal("K1ABC", Main.Callsign)
                     Main.RXbuffer.Text = "old text"
                     ' Bank 0, button 1: the macro sends TU and then runs <LOGCLEAR>.
                     MySettings.MacroDef(1, 1) = "<TX>TU<LOGCLEAR><RX>"
                     MySettings.MacroSelectedBank = 0
                     Click(MacroButton(1))
                     Assert.True(WaitFor(Function() Main.Wf.lblTXRXStatus.Text = "RX" AndAlso Main.Callsign = "", 8000))
                     Assert.Equal("", Main.txtBuffer.Text)
                     Assert.DoesNotContain("old text", Main.RXbuffer.Text)
                     ' The Tenx logger is turned off again before leaving the UI thread.
                     Main.TenxLoggerToolStripMenuItem.PerformClick()
                 End Sub)
            Dim got As New List(Of String)
            Dim from As Net.IPEndPoint = Nothing
            ' Available counts only datagrams already received, so this reads what arrived without
            ' waiting for more.
            While tenx.Available > 0
                got.Add(Text.Encoding.ASCII.GetString(tenx.Receive(from)))
            End While
            ' Exactly three datagrams are expected: the fields with the call, then one LOG: and
            ' one CLEAR:, so the clear ran once.
            Assert.Equal(3, got.Count)
            Assert.StartsWith("CALL:K1ABC@NAME:@", got(0))
            Assert.Equal({"LOG:", "CLEAR:"}, got.Skip(1))
        End Using
    End Sub

    <Fact>
    Sub AMissingFileShowsItsErrorAndSendsNothing()
        OnUi(Sub()
                 StartProgram()
                 MySettings.MacroDef(1, 2) = "<FILE>/nonexistent/cw.txt"
                 MySettings.MacroSelectedBank = 0
                 ' The program's own CustomMessageBox is closed like a message box; its title is kept.
                 Assert.Equal({"File Error"}, WithModals(Sub() Click(MacroButton(2))))
                 Assert.Equal(0, Main.Wf.mm.wBufferCount)
             End Sub)
    End Sub

    <Fact>
    Sub TheEditorStoresAMacroAndItsBankNameAcrossARestart()
        OnUi(Sub()
                 StartProgram()
                 ' Selecting bank 3 makes MacroButton(4) stand for macro 34.
                 Main.cboBankNames.SelectedIndex = 3
                 ' A right-button mouse-up opens the macro editor for that button.
                 WithModals(Sub() Raise(MacroButton(4), "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0)),
                            Sub(f)
                                Find(Of TextBox)(f, "txtButton").Text = "73"
                                Find(Of TextBox)(f, "txtMacro").Text = "<TX>73 <CALL><RX>"
                                Find(Of TextBox)(f, "txtBank").Text = "Contest"
                                Find(Of Button)(f, "btnOK").PerformClick()
                            End Sub)
                 Assert.Equal("73", MacroButton(4).Text)
                 Assert.Equal("Contest", Main.cboBankNames.Items(3))
                 ' Restarting the program proves the macro, the caption and the bank name were
                 ' saved.
                 StartProgram()
                 Assert.Equal("<TX>73 <CALL><RX>", MySettings.MacroDef(1, 34))
                 Assert.Equal("Contest", MySettings.MacroBankNames(3))
                 Assert.Equal("73", MacroButton(4).Text)
             End Sub)
    End Sub

    <Fact>
    Sub BanksRenameTheButtonsAndExportImportBringsTheMacrosBack()
        OnUi(Sub()
                 StartProgram()
                 MySettings.MacroDef(0, 13) = "Bank1 B3"
                 MySettings.MacroDef(1, 13) = "text 13"
                 ' Selecting bank 1 must update MacroSelectedBank and rename the buttons, so that
                 ' button 3 shows MacroDef(0, 13).
                 Main.cboBankNames.SelectedIndex = 1
                 Assert.Equal(1, MySettings.MacroSelectedBank)
                 Assert.Equal("Bank1 B3", MacroButton(3).Text)

                 Dim file1 = Path.GetTempFileName()
                 Main.ExportMacros(file1)
                 MySettings.MacroDef(0, 13) = "changed"
                 MySettings.MacroBankNames(1) = "changed"
                 Main.ImportMacros(file1)
                 Assert.Equal("Bank1 B3", MySettings.MacroDef(0, 13))
                 Assert.Equal("text 13", MySettings.MacroDef(1, 13))
                 ' Only checks that import replaced "changed"; the exact bank name is not checked.
                 Assert.NotEqual("changed", MySettings.MacroBankNames(1))
             End Sub)
    End Sub

    <Fact>
    Sub AutoCqSendsEachIntervalAndStopsOnAKey()
        OnUi(Sub()
                 StartProgram()
                 MySettings.MacroDef(1, 5) = "<TX>AUTO CQ<RX>"
                 ' Auto CQ is set to send macro 5, which is MacroDef(1, 5).
                 MySettings.AutoCQMacro = 5
                 MySettings.AutoCQInterval = 2
                 Main.RXbuffer.Clear()
                 Main.ActivateAutoCQToolStripMenuItem.PerformClick()
                 Assert.True(Main.AutoCQEnable)
                 AssertEchoed("AUTO CQ")
                 Main.RXbuffer.Clear()
                 ' A second echo, after the buffer was cleared, shows that the macro repeats.
                 AssertEchoed("AUTO CQ")
                 ' Any key typed in txtBuffer must stop Auto CQ and its timer.
                 Raise(Main.txtBuffer, "OnKeyPress", New KeyPressEventArgs("x"c))
                 Assert.False(Main.AutoCQEnable)
                 Assert.False(Main.AutoCQTimer.Enabled)
             End Sub)
    End Sub

    <Fact>
    Sub ViewMenusChangeWhatTheyNameAndSurviveARestart()
        OnUi(Sub()
                 StartProgram()
                 ' Settings persist between tests, so each toggle is checked against whatever
                 ' state it started in.
                 Dim shown = MySettings.ShowMacroMenu
                 Main.ShowMacroMenuToolStripMenuItem.PerformClick()
                 Assert.Equal(Not shown, Main.mnuMacro.Visible)
                 Dim hidden = MySettings.HideGainPanel
                 Main.HideGainsPanelToolStripMenuItem.PerformClick()
                 Assert.Equal(hidden, Main.Wf.TableLayoutGain.Visible)
                 Main.HideUpperMacroBarToolStripMenuItem.PerformClick()
                 Assert.False(MacroButton(0).Visible)
                 ' Picks a colour different from the current one so that the change can be seen.
                 Dim color = If(Main.txtBuffer.ForeColor.ToArgb = Drawing.Color.Maroon.ToArgb, Drawing.Color.Navy, Drawing.Color.Maroon)
                 ' The right-click (WM_CONTEXTMENU) that opens the buffer menu on txtBuffer.
                 Dim at = Main.txtBuffer.PointToScreen(New Drawing.Point(5, 5))
                 ' The lParam packs the screen point with Y in the high 16 bits and X in the low:
                 ' a point at 300,200 gives 200 << 16 Or 300 = 13107500.
                 Dim m = Message.Create(Main.txtBuffer.Handle, &H7B, Main.txtBuffer.Handle, New IntPtr(at.Y << 16 Or at.X))
                 Raise(Main.txtBuffer, "WndProc", m)
                 WithModals(Sub() Main.ForegroundCOlorToolStripMenuItem1.PerformClick(), Sub(f) AnswerCommonDialog(f, Sub(d) CType(d, ColorDialog).Color = color))
                 Main.ContextMenuStrip1.Close()
                 Assert.Equal(color.ToArgb, Main.txtBuffer.ForeColor.ToArgb)
                 ' After a restart, both toggles and the colour must come back from the saved
                 ' settings.
                 StartProgram()
                 Assert.Equal(Not shown, MySettings.ShowMacroMenu)
                 Assert.Equal(Not hidden, MySettings.HideGainPanel)
                 Assert.Equal(color.ToArgb, Main.txtBuffer.ForeColor.ToArgb)
             End Sub)
    End Sub

    ''' <summary>
    ''' Mono's colour and font dialogs run in a form that holds the dialog; set it and press OK.
    ''' </summary>
    Private Shared Sub AnswerCommonDialog(f As Form, setIt As Action(Of CommonDialog))
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Reaches the dialog through the private "owner" field of the form that holds it, then
        ' invokes OnClick on its private okButton so that the dialog closes with OK.
        Dim dlg = CType(f.GetType.GetField("owner", flags).GetValue(f), CommonDialog)
        setIt(dlg)
        Raise(dlg.GetType.GetField("okButton", flags).GetValue(dlg), "OnClick")
    End Sub

End Class
