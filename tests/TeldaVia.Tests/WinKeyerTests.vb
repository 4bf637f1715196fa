Imports TeldaVia

Public Class WinKeyerTests

    <Fact>
    Sub TheWinKeyerDialogStoresPortAndKeyerValues()
        OnUi(Sub()
                 StartProgram()
                 MySettings.wk_weight = 50
                 Dim shown As Decimal
                 WithModals(Sub() Main.WinKeyerToolStripMenuItem.PerformClick(),
                            Sub(f)
                                shown = Find(Of NumericUpDown)(f, "wk_weight").Value
                                Find(Of NumericUpDown)(f, "wk_weight").Value = 60
                                Find(Of NumericUpDown)(f, "wk_sidetonefreq").Value = 700
                                Find(Of NumericUpDown)(f, "wk_baudrate").Value = 1
                                Find(Of ComboBox)(f, "cboPort").SelectedItem = "NONE"
                                Find(Of Button)(f, "btnOK").PerformClick()
                            End Sub)
                 Assert.Equal(50D, shown)
                 Assert.Equal(CByte(60), MySettings.wk_weight)
                 Assert.Equal(700, MySettings.wk_sidetonefreq)
                 Assert.Equal(CByte(1), MySettings.wk_baudrate)
                 Assert.Equal("NONE", MySettings.WinKeyCOMPort)
             End Sub)
    End Sub

End Class
