Imports TeldaVia

''' <summary>
''' Checks the WinKeyer dialog's stored values and what happens when the keyer or TinyFSK port
''' cannot be opened.
''' </summary>
Public Class WinKeyerTests

    <Fact>
    Sub TheWinKeyerDialogStoresPortAndKeyerValues()
        OnUi(Sub()
                 StartProgram()
                 ' Set before the dialog opens, so the wk_weight box must show 50.
                 MySettings.wk_weight = 50
                 Dim shown As Decimal
                 WithModals(Sub() Main.WinKeyerToolStripMenuItem.PerformClick(),
                            Sub(f)
                                shown = Find(Of NumericUpDown)(f, "wk_weight").Value
                                Find(Of NumericUpDown)(f, "wk_weight").Value = 60
                                Find(Of NumericUpDown)(f, "wk_sidetonefreq").Value = 700
                                Find(Of NumericUpDown)(f, "wk_baudrate").Value = 1
                                ' With port NONE, saving stores the values without opening a port.
                                Find(Of ComboBox)(f, "cboPort").SelectedItem = "NONE"
                                Find(Of Button)(f, "btnOK").PerformClick()
                            End Sub)
                 Assert.Equal(50D, shown)
                 ' Weight and baud rate are stored as bytes, the sidetone frequency as an integer.
                 Assert.Equal(CByte(60), MySettings.wk_weight)
                 Assert.Equal(700, MySettings.wk_sidetonefreq)
                 Assert.Equal(CByte(1), MySettings.wk_baudrate)
                 Assert.Equal("NONE", MySettings.WinKeyCOMPort)
             End Sub)
    End Sub

    <Fact>
    Sub AKeyerPortThatCannotBeOpenedLeavesTheKeyerOff()
        OnUi(Sub()
                 StartProgram()
                 Dim wf = Main.Wf
                 ' Both ports name a COM port that cannot be opened, so switching to mode 8 or 9
                 ' shows one message box and leaves TinyFSK or WinKey off.
                 MySettings.TFSKCOMPort = "COM99"
                 MySettings.WinKeyCOMPort = "COM99"
                 Assert.Single(WithModals(Sub() wf.cboMode.SelectedIndex = 8))
                 Assert.False(Main.IsTinyFSK)
                 ' Aborts after the failed switch, before a sub channel is opened in that mode.
                 Main.AbortToolStripMenuItem.PerformClick()
                 ' A sub channel opened in a keyed FSK mode decodes RTTY.
                 wf.mnuChannel1.PerformClick()
                 ' Engine channel 1 is the sub channel just opened.
                 Assert.Equal("rtty-L", wf.mm.strMode(1))
                 Main.frmChannels(0).Close()
                 Assert.Single(WithModals(Sub() wf.cboMode.SelectedIndex = 9))
                 Assert.False(Main.IsWinKey)
                 ' Returns to mode 0 and resets both ports to NONE so the settings left behind
                 ' name no missing port.
                 wf.cboMode.SelectedIndex = 0
                 MySettings.TFSKCOMPort = "NONE"
                 MySettings.WinKeyCOMPort = "NONE"
             End Sub)
    End Sub

End Class
