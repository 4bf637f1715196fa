Imports TeldaVia

''' <summary>
''' Runs the main window's radio control against Hamlib's Dummy rig over a loopback TCP port, and
''' checks that a rig whose port cannot be opened leaves the radio off.
''' </summary>
Public Class RadioTests

    ''' <summary>
    ''' Points the program's rig at Hamlib model 1 on a "Network" port at the listener's loopback
    ''' address, with Rig_AutoModes off, and is called before the radio is enabled so the open uses
    ''' these settings.
    ''' </summary>
    Private Shared Sub UseDummyRig(listener As Net.Sockets.TcpListener)
        Main.Rig.Rig_Model = 1
        Main.Rig.Rig_Port = "Network"
        Main.Rig.Rig_NetAddress = "127.0.0.1"
        Main.Rig.Rig_NetPort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port.ToString
        Main.Rig.Rig_AutoModes = False
    End Sub

    <Fact>
    Sub EnablingOpensTheRigAndTheBarFollowsIt()
        ' The listener is created outside OnUi and stopped after it, so it stays up for the whole
        ' UI run.
        Dim listener = StartListener()
        OnUi(Sub()
                 StartProgram()
                 UseDummyRig(listener)
                 ' Mode index 0 is the mode whose band buttons use the PSK anchors, so the 40M and
                 ' 20M buttons land on the two anchors set next, in MHz: index 3 is 7.07 and index
                 ' 5 is 14.07.
                 Main.Wf.cboMode.SelectedIndex = 0
                 MySettings.AnchorFreqPSK(3) = 7.07
                 MySettings.AnchorFreqPSK(5) = 14.07
                 ' The same menu item toggles the radio: this click turns it on and the one near
                 ' the end turns it off.
                 Main.EnableToolStripMenuItem.PerformClick()
                 Assert.True(Main.RadioEnable, "radio off: " & Main.lblRig.Text)
                 ' The Dummy rig starts at 145 MHz and the label shows MHz with six decimals;
                 ' WaitFor pumps messages because the label only changes once the rig has been
                 ' read.
                 Assert.True(WaitFor(Function() Main.lblRig.Text = "Hamlib Dummy" AndAlso Main.lblFreq.Text = "145.000000"), Main.lblRig.Text & " " & Main.lblFreq.Text)

                 Raise(Main.btn20M, "OnClick")
                 Assert.True(WaitFor(Function() Main.lblFreq.Text = "14.070000"), Main.lblFreq.Text)
                 ' Split on is shown by the button turning red.
                 Raise(Main.btnSplit, "OnClick")
                 Assert.True(WaitFor(Function() Main.btnSplit.ForeColor = System.Drawing.Color.Red))
                 ' Copies A (14.070) into B before the 40M button moves A to 7.070, so copying B
                 ' back to A restores 14.070.
                 Raise(Main.btnBEQA, "OnClick")
                 Raise(Main.btn40M, "OnClick")
                 Assert.True(WaitFor(Function() Main.lblFreq.Text = "7.070000"), Main.lblFreq.Text)
                 Raise(Main.btnAEQB, "OnClick")
                 Assert.True(WaitFor(Function() Main.lblFreq.Text = "14.070000"), Main.lblFreq.Text)

                 ' An anchor changed and a band switched off in Radio Control > Configure.
                 WithModals(Sub() Main.ConfigureToolStripMenuItem.PerformClick(),
                            Sub(f)
                                ' The setup window's btnBandButtons opens a second modal, answered
                                ' by the Else branch from the message loop; PerformClick returns
                                ' only after that window closes, so Button1 is pressed after the
                                ' band dialog is done.
                                If f.Name = "FrmRigSetup" Then
                                    ' Moves the 40 m PSK anchor from 7.070 to 7.074, which the
                                    ' next 40M click must reach.
                                    Find(Of TextBox)(f, "PSK40").Text = "7.074"
                                    Find(Of Button)(f, "btnBandButtons").PerformClick()
                                    Find(Of Button)(f, "Button1").PerformClick()
                                Else
                                    ' Unchecking 60 m hides its button on the main window.
                                    Find(Of CheckBox)(f, "cb60M").Checked = False
                                    Find(Of CheckBox)(f, "cb40M").Checked = True
                                    Find(Of Button)(f, "btnOK").PerformClick()
                                End If
                            End Sub)
                 Assert.False(Main.btn60M.Visible)
                 Raise(Main.btn40M, "OnClick")
                 Assert.True(WaitFor(Function() Main.lblFreq.Text = "7.074000"), Main.lblFreq.Text)
                 ' B still holds 14.070 from A>>B, so Swap brings it to A.
                 Raise(Main.btnSwap, "OnClick")
                 Assert.True(WaitFor(Function() Main.lblFreq.Text = "14.070000"), Main.lblFreq.Text)

                 ' The centre click moves the rig by the offset of the clicked signal from the
                 ' centre (USB: 1800 Hz clicked, 1500 Hz centre, 300 Hz up); RA shows it on the scale.
                 MySettings.FreqCenter = True
                 MySettings.CenterFreq = 1500
                 ' The left-button handler is private, so it is called by reflection with the
                 ' waterfall control as sender and an event whose argument is 1800.
                 Main.Wf.GetType.GetMethod("MMV_OnLMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                     Invoke(Main.Wf, {Main.Wf.mmv, New AxMMVARILib._DXMMVViewEvents_OnLMouseUpEvent(1800)})
                 Assert.True(WaitFor(Function() Main.lblFreq.Text = "14.070300"), Main.lblFreq.Text)
                 ' The rig moved instead of the decoder, so the receive carrier stays on the 1500
                 ' Hz centre.
                 Assert.Equal(1500, Main.Wf.mm.wRxCarrier(0))
                 ' tsRA toggles WaterFallRadioFreq; the extra click when it is already on means
                 ' the next click always leaves it on, and the scale then carries the rig
                 ' frequency in Hz.
                 If MySettings.WaterFallRadioFreq Then Main.Wf.tsRA.PerformClick()
                 Main.Wf.tsRA.PerformClick()
                 Assert.Equal(14070300, Main.Wf.mmv.dwFreqHz)

                 ' With software PTT the TX and RX menu items key the rig, which Rig_TX reads
                 ' back.
                 MySettings.SoftwarePTT = True
                 Main.TXToolStripMenuItem.PerformClick()
                 Assert.True(WaitFor(Function() Main.Rig.Rig_TX = 1))
                 Main.RXToolStripMenuItem.PerformClick()
                 Assert.True(WaitFor(Function() Main.Rig.Rig_TX = 0))

                 Main.EnableToolStripMenuItem.PerformClick()
                 Assert.False(Main.Rig.Connected)
                 ' After disabling, the last rig frequency is kept in the settings in Hz, so
                 ' 14.070300 MHz becomes 14070300.
                 Assert.Equal(14070300.0, MySettings.RigFrequency)
             End Sub)
        listener.Stop()
    End Sub

    <Fact>
    Sub ARigThatCannotBeOpenedShowsTheErrorAndStaysOff()
        OnUi(Sub()
                 StartProgram()
                 ' Model 3073 on a serial device that does not exist, so Hamlib's open fails.
                 Main.Rig.Rig_Model = 3073
                 Main.Rig.Rig_Port = "/dev/ttyNOTHERE"
                 ' With no answer given, WithModals closes every modal and returns its text, so
                 ' the error box is caught rather than blocking.
                 Dim msgs = WithModals(Sub() Main.EnableToolStripMenuItem.PerformClick())
                 Assert.Contains(msgs, Function(m) m.StartsWith("rig_open: error"))
                 Assert.False(Main.RadioEnable)
                 ' The failed open leaves both the radio flag and the menu check cleared.
                 Assert.False(Main.EnableToolStripMenuItem.Checked)
             End Sub)
    End Sub

End Class
