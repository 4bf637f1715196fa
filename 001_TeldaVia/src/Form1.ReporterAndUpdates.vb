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

    ''' <summary>
    ''' Reads the newest version from the update server and shows mnuUpdate when it is newer than
    ''' this one.
    ''' </summary>
    Private Sub CheckForUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        Try
            NewVersion = ftp.ReadText(MySettings.UpdateServer & "version.txt").Trim.Split("."c)
        Catch ex As Exception
            MessageBox.Show(Me, "The update server cannot be reached: " & ex.Message)
            Return
        End Try
        CurrentVersion = My.Application.Info.Version.ToString.Split("."c)
        mnuUpdate.Visible = CheckVersion(NewVersion, CurrentVersion)
        If Not mnuUpdate.Visible Then MessageBox.Show(Me, "This is the newest version.")
    End Sub

    Private Sub MnuUpdate_Click(sender As Object, e As EventArgs) Handles mnuUpdate.Click
        Dim target As String = IO.Path.Combine(DataFolder, "TeldaVia-" & String.Join(".", NewVersion) & ".zip")
        Try
            ftp.Download(MySettings.UpdateServer & "TeldaVia.zip", target)
            MessageBox.Show(Me, "The update is saved as " & target)
        Catch ex As Exception
            MessageBox.Show(Me, "The update could not be fetched: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Disabled while the keyer is open (IsWinKey), so its port cannot change in use.
    ''' </summary>
    Private Sub WinKeyerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WinKeyerToolStripMenuItem.Click
        Dim frm As New WinKeyerConfig
        frm.ShowDialog(Me)
    End Sub

End Class
