Imports TeldaVia

''' <summary>
''' Drives the waterfall window's controls and checks the decoder engine, the waterfall view and the
''' settings each one changes.
''' </summary>
Public Class WaterfallTests

    <Fact>
    Sub WaterfallControlsChangeTheEngineAndTheSettings()
        OnUi(Sub()
                 StartProgram()
                 Dim wf = Main.Wf
                 ' The mode is picked with the keyboard and the box left with Return.
                 wf.cboMode.SelectedIndex = 0
                 ' Focus lets the key presses reach the combo box; Down moves from index 0 to 1
                 ' and Return commits it, which is rtty-L and stored as mode 1.
                 wf.cboMode.Focus()
                 PressKey(Keys.Down)
                 PressKey(Keys.Return)
                 Assert.Equal("rtty-L", wf.mm.strMode(0))
                 Assert.Equal(1, MySettings.DigitalMode)
                 ' Speed index 2 is 75 baud in the engine, while the setting stores the index 2.
                 wf.cboSpeed.SelectedIndex = 2
                 Assert.Equal(75.0, wf.mm.dblSpeed(0))
                 Assert.Equal(2, MySettings.DigitalSpeedRTTY)

                 ' AFC is read before the click, so the check holds from either starting state,
                 ' and engine and setting must both flip.
                 Dim afc = MySettings.AFC
                 wf.btnAFC.PerformClick()
                 Assert.Equal(Not afc, wf.mm.bAFC(0))
                 Assert.Equal(Not afc, MySettings.AFC)
                 ' NET's old value is read from the engine, and the setting must end as its
                 ' opposite.
                 Dim net = wf.mm.bNET
                 wf.btnNET.PerformClick()
                 Assert.Equal(Not net, MySettings.NET)
                 ' The dB button sets FFT type 0 in both the engine and WFType, checked as a fixed
                 ' value rather than a toggle.
                 wf.btnDB.PerformClick()
                 Assert.Equal(0, wf.mm.wFFTType)
                 Assert.Equal(0, MySettings.WFType)
                 wf.tsBtnFSKINV.PerformClick()
                 Assert.Equal(MySettings.FSKInvert, wf.mm.bCOMFSKINV)
                 wf.btnRTTYDemod.PerformClick()
                 Assert.Equal(1, wf.mm.bRTTYFFT(0))
                 ' The view button cycles BOTH, FFT, WATER.
                 Dim views = {FrmWaterFall.EnuwfTYPE.BOTH, FrmWaterFall.EnuwfTYPE.FFT, FrmWaterFall.EnuwfTYPE.WATER}
                 ' The current view's place in the cycle; one click must give the next, so FFT
                 ' goes to WATER and WATER wraps to BOTH, as (2 + 1) Mod 3 = 0.
                 Dim before = Array.IndexOf(views, CType(MySettings.FFTType, FrmWaterFall.EnuwfTYPE))
                 wf.tsbFFT.PerformClick()
                 Assert.Equal(CInt(views((before + 1) Mod 3)), MySettings.FFTType)
                 ' The waterfall control is hidden only in the FFT view.
                 Assert.Equal(views((before + 1) Mod 3) <> FrmWaterFall.EnuwfTYPE.FFT, wf.mmv.Visible)
                 ' Bandwidth index 2 is a 1000 Hz span whose base is the receive carrier minus
                 ' 500, floored at 0: a 1500 Hz carrier gives base 1000, a 300 Hz one gives 0.
                 wf.cboBandWidth.SelectedIndex = 2
                 Assert.Equal(1000, wf.mmv.wWidthFreq)
                 Assert.Equal(Math.Max(wf.mm.wRxCarrier(0) - 500, 0), wf.mmv.wBaseFreq)
                 Assert.Equal(1000, MySettings.WaterFallWidth)
                 wf.cboFilter.SelectedIndex = 2
                 Assert.Equal(2, MySettings.FilterSelection)
                 ' The engine's modulation gain is the slider value times 327.67, so 100 gives
                 ' 32767; the setting keeps the slider value.
                 wf.DigitalGain.Value = 50
                 Assert.Equal(CInt(50 * 327.67), wf.mm.wModGain)
                 Assert.Equal(50, MySettings.DigitalGain)
                 wf.InputGain.Value = 30
                 ' The input gain slider sets the input device's volume through Sound.
                 Assert.Equal(30.0, Sound.GetDeviceInVolume(MySettings.DeviceIn))
             End Sub)
    End Sub

    <Fact>
    Sub ASubChannelOpenedAtTheTxCarrierShowsTheTextSent()
        OnUi(Sub()
                 StartProgram()
                 Dim wf = Main.Wf
                 wf.cboBandWidth.SelectedIndex = 0
                 Dim tx = wf.mm.wTxCarrier
                 ' A right click on the waterfall at a frequency, then a channel from its menu.
                 Dim open = Sub(freq As Integer, item As ToolStripMenuItem)
                                ' Turns a frequency into a pixel as (freq - base) * width / span:
                                ' with base 1000, span 1000 and a 500 pixel control, 1500 Hz is x
                                ' = 250. The right button brings up the channel menu.
                                Raise(wf.mmv, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, CInt((freq - wf.mmv.wBaseFreq) * wf.mmv.Width / wf.mmv.wWidthFreq), 10, 0))
                                item.PerformClick()
                            End Sub
                 open(tx, wf.mnuChannel1)
                 ' Pixel rounding leaves the selected frequency within 10 Hz of the TX carrier.
                 Assert.InRange(Main.SelectedFreq, tx - 10, tx + 10)
                 Assert.True(Main.frmChannels(0).Visible)
                 ' The first sub channel decodes on engine channel 1 at the selected frequency.
                 Assert.Equal(Main.SelectedFreq, wf.mm.wRxCarrier(1))
                 ' A second channel 500 Hz above the TX carrier, which must not see the text sent.
                 open(tx + 500, wf.mnuChannel2)
                 ' Cleared so only the echo of what is sent shows in the main window.
                 Main.RXbuffer.Clear()
                 Raise(Main.txtBuffer, "OnKeyPress", New KeyPressEventArgs("K"c))
                 Main.TXToolStripMenuItem.PerformClick()
                 Assert.True(WaitFor(Function() wf.lblTXRXStatus.Text = "TX"))
                 Main.RXToolStripMenuItem.PerformClick()
                 Assert.True(WaitFor(Function() wf.lblTXRXStatus.Text = "RX"))
                 ' Text sent at the TX carrier shows in the channel opened there and in the main
                 ' receive text, but not in the one 500 Hz off.
                 Assert.Equal("K", Main.frmChannels(0).RXbuffer.Text)
                 Assert.Equal("", Main.frmChannels(1).RXbuffer.Text)
                 Assert.Equal("K", Main.RXbuffer.Text)
                 Main.frmChannels(0).Close()
                 Main.frmChannels(1).Close()
                 ' Closing a channel form clears its enable flag.
                 Assert.False(Main.frmChannelEnable(0))
             End Sub)
    End Sub

    <Fact>
    Sub TypedTextTxRxAndAbortReachTheEngine()
        OnUi(Sub()
                 StartProgram()
                 Dim wf = Main.Wf
                 ' Each key press queues one character in the engine, so "CQ" gives a count of 2.
                 For Each c In "CQ"
                     Raise(Main.txtBuffer, "OnKeyPress", New KeyPressEventArgs(c))
                 Next
                 Assert.Equal(2, wf.mm.wBufferCount)
                 Main.TXToolStripMenuItem.PerformClick()
                 Assert.True(WaitFor(Function() wf.lblTXRXStatus.Text = "TX"))
                 Main.RXToolStripMenuItem.PerformClick()
                 Assert.True(WaitFor(Function() wf.lblTXRXStatus.Text = "RX"))
                 ' Back in RX after sending, the engine buffer is empty.
                 Assert.Equal(0, wf.mm.wBufferCount)

                 Raise(Main.txtBuffer, "OnKeyPress", New KeyPressEventArgs("X"c))
                 Main.TXToolStripMenuItem.PerformClick()
                 ' Abort right after TX empties the buffer and drops TX at once, without waiting.
                 Main.AbortToolStripMenuItem.PerformClick()
                 Assert.Equal(0, wf.mm.wBufferCount)
                 Assert.False(wf.mm.bTX)
             End Sub)
    End Sub

End Class
