Imports TeldaVia

Public Class DialogTests

    <Fact>
    Sub SoundDialogListsDevicesAndAcceptGoesToTheEngine()
        ' OnUi runs the whole test on the one UI thread that owns every form, and rethrows any
        ' exception raised there, so a failed assert inside the lambda fails this test.
        OnUi(Sub()
                 ' StartProgram closes any running Form1 and shows a new one; without fresh the
                 ' stored settings stay, and a first-start Personal dialog is answered with
                 ' N0CALL.
                 StartProgram()
                 Dim listed As String = ""
                 ' The first lambda opens the dialog from the menu; the second works the form that
                 ' opens, and the returned msgs are checked against the expected refusal text
                 ' below.
                 Dim msgs = WithModals(Sub() Main.SoundToolStripMenuItem.PerformClick(),
                            Sub(f)
                                Dim devIn = Find(Of ComboBox)(f, "cboDeviceIn")
                                listed = String.Join(",", devIn.Items.Cast(Of String))
                                devIn.SelectedIndex = 0
                                Find(Of ComboBox)(f, "cboDeviceOut").SelectedIndex = 0
                                ' With no COM port but DTR checked, the test still expects
                                ' ComPortDTR to be stored and bPTTLines(1) to be 1 in the engine.
                                Find(Of ComboBox)(f, "cboComport").SelectedItem = "NONE"
                                Find(Of CheckBox)(f, "cbDTR").Checked = True
                                Dim table = Find(Of TableLayoutPanel)(f, "TableLayoutPanel2")
                                Dim caption = table.Controls.OfType(Of Label).First(Function(l) l.Text = "AFC Level")
                                ' The AFC Level input is reached by its place in the layout: the
                                ' cell in column 0 one row below the caption's row (caption in row
                                ' 4 gives cell 0,5). CObj makes Value late-bound, so the control's
                                ' type need not be named here.
                                CObj(table.GetControlFromPosition(0, table.GetRow(caption) + 1)).Value = 30
                                ' An empty FSK mark makes the first Accept refused with the one
                                ' message asserted below; the dialog stays open, so the second
                                ' Accept with 2125 is the one that stores.
                                Find(Of TextBox)(f, "txtFSKMark").Text = ""
                                Find(Of Button)(f, "btnAccept").PerformClick()
                                Find(Of TextBox)(f, "txtFSKMark").Text = "2125"
                                Find(Of Button)(f, "btnAccept").PerformClick()
                            End Sub)
                 ' Exactly one message is expected, so the second Accept must pass without showing
                 ' any.
                 Assert.Equal({"Center frequency (300 to 2500), waterfall start and FSK mark must be integer values"}, msgs)
                 Assert.Equal(2125, MySettings.FSKMark)
                 Assert.Equal("Stand-in Capture", listed)
                 Assert.Equal("Stand-in Capture", MySettings.DeviceInName)
                 Assert.True(MySettings.ComPortDTR)
                 ' Both device combos were set to index 0, and the engine's sound ID is expected
                 ' to read "0,0".
                 Assert.Equal("0,0", Main.Wf.mm.strSoundID)
                 Assert.Equal(1, Main.Wf.mm.bPTTLines(1))
                 ' The AFC value of 30 must reach both the saved setting and the engine's
                 ' wAFCLevel.
                 Assert.Equal(30, MySettings.AFCLevel)
                 Assert.Equal(30, Main.Wf.mm.wAFCLevel)
             End Sub)
    End Sub

    <Fact>
    Sub TenxDialogRefusesANonNumericPortAndStoresAGoodOne()
        OnUi(Sub()
                 StartProgram()
                 ' Preset host and port so the dialog's initial text and an unchanged port after a
                 ' refusal can be checked.
                 MySettings.TenxHost = "localhost"
                 MySettings.TenxPort = 8888
                 Dim shownHost As String = ""
                 Dim portAfterRefusal As Integer
                 Dim msgs = WithModals(Sub() Main.TenxLoggerClientToolStripMenuItem.PerformClick(),
                                       Sub(f)
                                           shownHost = Find(Of TextBox)(f, "edHost").Text
                                           Find(Of TextBox)(f, "edPort").Text = "abc"
                                           Find(Of Button)(f, "btnOK").PerformClick()
                                           ' Read while the dialog is still open: a refused OK
                                           ' must leave the stored port at 8888.
                                           portAfterRefusal = MySettings.TenxPort
                                           Find(Of TextBox)(f, "edPort").Text = "9999"
                                           Find(Of Button)(f, "btnOK").PerformClick()
                                       End Sub)
                 Assert.Equal("localhost", shownHost)
                 Assert.Equal(8888, portAfterRefusal)
                 ' The message is compared character for character with the dialog's own text.
                 Assert.Equal({"Port numebrmust be an integer value"}, msgs)
                 Assert.Equal(9999, MySettings.TenxPort)
             End Sub)
    End Sub

    <Fact>
    Sub RigSetupRefusesAnAnchorOver450MHzAndStoresBandsAndAnchors()
        OnUi(Sub()
                 StartProgram()
                 Dim shown As String = ""
                 Dim afterRefusal As String = Nothing
                 Dim msgs = WithModals(Sub() Main.ConfigureToolStripMenuItem.PerformClick(),
                                       Sub(f)
                                           ' The handler is given each form that opens: the rig
                                           ' setup form, and in the Else branch every other form,
                                           ' which here is the one btnBandButtons opens with the
                                           ' cb60M box.
                                           If f.Name = "FrmRigSetup" Then
                                               Dim psk30 = Find(Of TextBox)(f, "PSK30")
                                               ' The box's initial text is expected to show the
                                               ' stored PSK30 anchor, 10.142.
                                               shown = psk30.Text
                                               psk30.Text = "abc"
                                               ' Invoking OnLeave runs the box's check as leaving
                                               ' it would; "abc" gives the first message and "500"
                                               ' the second.
                                               Raise(psk30, "OnLeave")
                                               psk30.Text = "500"
                                               Raise(psk30, "OnLeave")
                                               ' An empty text after the refusal of 500 shows that
                                               ' a refused value clears the box.
                                               afterRefusal = psk30.Text
                                               psk30.Text = "10.141"
                                               Dim psk23 = Find(Of TextBox)(f, "PSK23")
                                               psk23.Text = "abc"
                                               Raise(psk23, "OnLeave")
                                               ' Only three messages are expected in all, so 1296.5
                                               ' on PSK23 passes and is stored at index 14,
                                               ' although 500 was refused on PSK30.
                                               psk23.Text = "1296.5"
                                               Raise(psk23, "OnLeave")
                                               Find(Of Button)(f, "btnBandButtons").PerformClick()
                                               ' Button1 ends the setup; the asserts then expect
                                               ' PSK30 stored at AnchorFreqPSK(4) and PSK23 at
                                               ' AnchorFreqPSK(14).
                                               Find(Of Button)(f, "Button1").PerformClick()
                                           Else
                                               Find(Of CheckBox)(f, "cb60M").Checked = False
                                               Find(Of Button)(f, "btnOK").PerformClick()
                                           End If
                                       End Sub)
                 Assert.Equal("10.142", shown)
                 Assert.Equal("", afterRefusal)
                 Assert.Equal({"Frequency value must be a decimal number < 450 Mhz", "Frequency value must be a decimal number < 450 Mhz", "Frequency value must be a decimal number < 450 Mhz"}, msgs)
                 Assert.Equal(10.141, MySettings.AnchorFreqPSK(4))
                 Assert.Equal(1296.5, MySettings.AnchorFreqPSK(14))
                 ' cb60M is expected to map to BandbuttonsEnable(2); index 3 must stay true, so
                 ' only that one band changes.
                 Assert.False(MySettings.BandbuttonsEnable(2))
                 Assert.True(MySettings.BandbuttonsEnable(3))
             End Sub)
    End Sub

    <Fact>
    Sub RigSetupKeepsAnAnchorShownWithTheLocalDecimalComma()
        OnUi(Sub()
                 StartProgram()
                 ' PSK20 is expected to map to AnchorFreqPSK(5).
                 MySettings.AnchorFreqPSK(5) = 14.07
                 Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                 ' Thread culture persists on the shared UI thread, so the Finally must restore
                 ' it, or later tests would parse numbers with a decimal comma.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                 Try
                     Dim shown As String = ""
                     Dim msgs = WithModals(Sub() Main.ConfigureToolStripMenuItem.PerformClick(),
                                           Sub(f)
                                               Dim psk20 = Find(Of TextBox)(f, "PSK20")
                                               ' Leaving the box unedited under de-DE must accept
                                               ' its own display "14,07": no message, and the
                                               ' stored value still 14.07.
                                               Raise(psk20, "OnLeave")
                                               shown = psk20.Text
                                               Find(Of Button)(f, "Button1").PerformClick()
                                           End Sub)
                     Assert.Empty(msgs)
                     Assert.Equal("14,07", shown)
                     Assert.Equal(14.07, MySettings.AnchorFreqPSK(5))
                 Finally
                     Threading.Thread.CurrentThread.CurrentCulture = culture
                 End Try
             End Sub)
    End Sub

    <Fact>
    Sub PersonalAndN3fjpDialogsShowAndStoreTheirValues()
        OnUi(Sub()
                 StartProgram()
                 MySettings.Callsign = "N0CALL"
                 Dim shownCall As String = ""
                 WithModals(Sub() Main.PersonalToolStripMenuItem.PerformClick(),
                            Sub(f)
                                shownCall = Find(Of TextBox)(f, "txtCallsign").Text
                                Dim qth = Find(Of TextBox)(f, "txtQTH")
                                qth.Text = "Springfield"
                                ' OnLeave is what stores the QTH; the form is then simply closed,
                                ' with no OK pressed.
                                Raise(qth, "OnLeave")
                                f.Close()
                            End Sub)
                 Assert.Equal("N0CALL", shownCall)
                 Assert.Equal("Springfield", MySettings.QTH)
                 Dim cramped As String = ""
                 ' AutoTab starts False, so a refused OK that wrongly stored the checked box would
                 ' show up as True.
                 Main.N3FJPLog.AutoTab = False
                 Dim autoTabAfterRefusal As Boolean = True
                 Dim msgs = WithModals(Sub() Main.mnuN3FJPConfig.PerformClick(),
                            Sub(f)
                                For Each name In {"txtPort", "btnOK", "btnCancel", "udDelay"}
                                    Dim c = Find(Of Control)(f, name)
                                    ' Each control's bounds are taken to screen coordinates
                                    ' through its own parent and back into form client
                                    ' coordinates, so controls inside nested panels are measured
                                    ' too; for example, a 60-pixel-wide box at 5,5 in a panel at
                                    ' 10,300 lands at 15,305, and it is flagged if that lies
                                    ' outside the client area.
                                    Dim r = f.RectangleToClient(c.Parent.RectangleToScreen(c.Bounds))
                                    If c.Width < 30 OrElse Not f.ClientRectangle.Contains(r) Then cramped &= name & " "
                                Next
                                Find(Of CheckBox)(f, "cbAutoTab").Checked = True
                                ' An empty port gives a message of its own; its text differs from
                                ' the one in the Tenx dialog test.
                                Find(Of TextBox)(f, "txtPort").Text = ""
                                Find(Of Button)(f, "btnOK").PerformClick()
                                autoTabAfterRefusal = Main.N3FJPLog.AutoTab
                                Find(Of TextBox)(f, "txtPort").Text = "1234"
                                Find(Of Button)(f, "btnOK").PerformClick()
                            End Sub)
                 Assert.Equal({"Port number must be an integer value"}, msgs)
                 Assert.False(autoTabAfterRefusal)
                 Assert.Equal("", cramped)
                 Assert.Equal(1234, Main.N3FJPLog.Port)
                 Assert.True(Main.N3FJPLog.AutoTab)
             End Sub)
    End Sub

End Class
