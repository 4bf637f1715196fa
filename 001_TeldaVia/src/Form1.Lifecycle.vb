Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' The program is enabled here: the handlers that Load's settings would have fired act from
    ''' now on, and the rest of the start follows on Timer1.
    ''' </summary>
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        appenabled = True
        CboShift_SelectedIndexChanged(cboShift, EventArgs.Empty)
        StartMacros()
        ' The frequency and mode stored when the radio was last switched off.
        lblFreq.Text = (MySettings.RigFrequency / 1000000).ToString("0.000000")
        lblMode.Text = MySettings.RigMode
        HideRigControlBarToolStripMenuItem.Checked = MySettings.HideRigControlBar
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Once, 1.5 s after the window shows: the radio is opened when it was on at the last exit
    ''' and the user has not opened it since.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If MySettings.RadioEnable AndAlso Not Rig.Connected Then RadioEnable = True
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MySettings.MainFormProps = New ClsSettings.FormProps With {.top = Top, .left = Left, .width = Width, .height = Height}
        MySettings.WaterfallProps = New ClsSettings.FormProps With {.top = Wf.Top, .left = Wf.Left, .width = Wf.Width, .height = Wf.Height}
        MySettings.Save()
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Rig.Connected Then Rig.close()
        If N3FJPLog.Enabled Then N3FJPLog.Enabled = False
        If LoggerClient IsNot Nothing Then LoggerClient.Close()
        Wf.Close()
    End Sub

    Private Sub Watchdog_Tick(sender As Object, e As EventArgs) Handles Watchdog.Tick
        NetworkIsAvailable = My.Computer.Network.IsAvailable
    End Sub

    Private Sub ConfigureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigureToolStripMenuItem.Click
        Dim frm As New FrmRigSetup
        frm.ShowDialog(Me)
        ' The band-button editor may have switched bands on or off.
        If RadioEnable Then SetRadioButtons()
    End Sub

    Private Sub TenxLoggerClientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TenxLoggerClientToolStripMenuItem.Click
        Dim frm As New frmTenxConfig
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Logger Selection > Tenx logger: contacts and fields go over UDP to the host and port that
    ''' frmTenxConfig stores.
    ''' </summary>
    Private Sub TenxLoggerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TenxLoggerToolStripMenuItem.Click
        If LoggerClient Is Nothing Then LoggerClient = New Net.Sockets.UdpClient
        TenxLoggerActive = Not TenxLoggerActive
    End Sub

    Private Sub EditShowConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditShowConfigurationToolStripMenuItem.Click
        Dim frm As New TextEditor
        frm.ShowDialog(Me)
    End Sub

End Class
