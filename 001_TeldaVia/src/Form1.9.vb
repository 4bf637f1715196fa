Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Configure > PSK Reporter: reporting stops, and starts again with the new settings when it
    ''' is enabled, the way the network watch starts it.
    ''' </summary>
    Private Sub PSKReporterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PSKReporterToolStripMenuItem.Click
        Dim frm As New PSKReporterConfig
        If frm.ShowDialog(Me) <> DialogResult.OK Then Return
        If PSKReproter.isActive Then PSKReproter.Close()
        PopulateReporterLocalInfo()
        NetworkIsAvailable = My.Computer.Network.IsAvailable
    End Sub

    Private Sub PSKReproter_Active(state As Boolean) Handles PSKReproter.Active
        ' Its icon is greyed while reporting is off.
        OnFormThread(Sub() lblReporterStatus.Enabled = state)
    End Sub

    ''' <summary>
    ''' RX-text menu > PSK Reporter: the word under the mouse as a station heard on the dial
    ''' frequency plus the receive carrier, in the waterfall's mode.
    ''' </summary>
    Private Sub PSKReporterToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PSKReporterToolStripMenuItem1.Click
        Dim dial As Double = If(RadioEnable, CDbl(lblFreq.Text) * 1000000, MySettings.RigFrequency)
        Dim mode As String = GetN3FJPmode(Wf.cboMode.SelectedItem.ToString.ToUpper, Wf.cboSpeed.SelectedItem.ToString)
        PSKReproter.ReportStation(mnuSelectedText.Text, CLng(dial) + Wf.mm.wRxCarrier(0), mode)
    End Sub

End Class
