Partial Public Class Form1
    Inherits Form

    Private Sub EnableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableToolStripMenuItem.Click
        RadioEnable = Not RadioEnable
    End Sub

    Private Sub HideRigControlBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideRigControlBarToolStripMenuItem.Click
        MySettings.HideRigControlBar = Not MySettings.HideRigControlBar
        HideRigControlBarToolStripMenuItem.Checked = MySettings.HideRigControlBar
        TableLayoutRadio.Visible = RadioEnable AndAlso Not MySettings.HideRigControlBar
    End Sub

    ''' <summary>
    ''' rigAPI polls on a pool thread; the rig bar is updated on the form's thread.
    ''' </summary>
    Private Sub OnFormThread(act As Action)
        If InvokeRequired Then
            BeginInvoke(act)
        Else
            act()
        End If
    End Sub

    Private Sub Rig_OnUpdate(status As rigapi.rigAPI.struRadioResults) Handles Rig.OnUpdate
        OnFormThread(Sub()
                         Dim mhz As Double = status.FreqA / 1000000
                         lblFreq.Text = mhz.ToString("0.000000")
                         lblMode.Text = status.ModeA
                         SplitState = status.SpliState
                         ' The setter passes a change on to the logger.
                         If RigAPIfreq <> mhz Then RigAPIfreq = mhz
                     End Sub)
    End Sub

    Private Sub Rig_OnBackend(mfr As String, model As String, version As String, status As String) Handles Rig.OnBackend
        OnFormThread(Sub() lblRig.Text = mfr & " " & model)
    End Sub

    ''' <summary>
    ''' A rig that could not be opened leaves the radio off.
    ''' </summary>
    Private Sub Rig_RigConnected(status As Boolean) Handles Rig.RigConnected
        OnFormThread(Sub()
                         lblRig.BackColor = If(status, Color.LightGreen, Color.LightSalmon)
                         If Not status AndAlso mRadioEnable Then RadioEnable = False
                     End Sub)
    End Sub

    ''' <summary>
    ''' Band buttons in the order of SetRadioButtons, the index of MySettings' anchor arrays.
    ''' </summary>
    Private Sub BandButton_Click(sender As Object, e As EventArgs) Handles btn160M.Click, btn80M.Click, btn60M.Click, btn40M.Click, btn30M.Click,
        btn20M.Click, btn17M.Click, btn15M.Click, btn12M.Click, btn10M.Click, btn6M.Click, btn2M.Click, btn125M.Click, btn70cm.Click
        Dim bands() As Button = {btn160M, btn80M, btn60M, btn40M, btn30M, btn20M, btn17M, btn15M, btn12M, btn10M, btn6M, btn2M, btn125M, btn70cm}
        Dim idx As Integer = Array.IndexOf(bands, sender)
        Dim anchor As Double
        Select Case ModeFamily()
            Case ClsSettings.EnuFreq.PSK
                anchor = MySettings.AnchorFreqPSK(idx)
            Case ClsSettings.EnuFreq.RTTY
                anchor = MySettings.AnchorFreqRTTY(idx)
            Case Else
                anchor = MySettings.AnchorFreqMFSK(idx)
        End Select
        Rig.SetFreq(anchor * 1000000, 0)
    End Sub

    ''' <summary>
    ''' The waterfall's mode family, grouped as its speed tables are.
    ''' </summary>
    Private Function ModeFamily() As ClsSettings.EnuFreq
        Select Case Wf.cboMode.SelectedIndex
            Case 1, 2, 7, 8, 9
                Return ClsSettings.EnuFreq.RTTY
            Case 3, 4
                Return ClsSettings.EnuFreq.MFSK
            Case Else
                Return ClsSettings.EnuFreq.PSK
        End Select
    End Function

    Private Sub BtnSplit_Click(sender As Object, e As EventArgs) Handles btnSplit.Click
        Rig.Split = Not Rig.Split
    End Sub

    Private Sub BtnSwap_Click(sender As Object, e As EventArgs) Handles btnSwap.Click
        Rig.VFOSWAP()
    End Sub

    ''' <summary>
    ''' "B>>A": A takes B.
    ''' </summary>
    Private Sub BtnAEQB_Click(sender As Object, e As EventArgs) Handles btnAEQB.Click
        Rig.VFOB2VFOA()
    End Sub

    ''' <summary>
    ''' "A>>B": B takes A.
    ''' </summary>
    Private Sub BtnBEQA_Click(sender As Object, e As EventArgs) Handles btnBEQA.Click
        Rig.VFOAA2VFOB()
    End Sub

End Class
