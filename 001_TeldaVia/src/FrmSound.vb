''' <summary>
''' Lets the user choose sound input and output devices, serial ports and signal settings. Current
''' values are loaded from MySettings when the form opens and written back only when Accept passes
''' its checks. The Leave handlers check the center frequency and waterfall start as the user tabs
''' out, and Accept checks again because leaving a box does not stop the dialog from closing.
''' Accepting also moves Form1's waterfall view to the new start, and any close stores the form's
''' position.
''' </summary>
Public Class FrmSound

    Private Sub FrmSound_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadFormPosition(Me, MySettings.SoundConfigProps)

        cboDeviceIn.Items.Clear()
        cboDeviceIn.Items.AddRange(Sound.DeviceListIn)
        ' A device is preselected by its saved name, but only when the saved index still falls
        ' inside the current list; otherwise the box starts with nothing selected.
        If Sound.DeviceListIn.Count > 0 And MySettings.DeviceIn < Sound.DeviceListIn.Count Then
            cboDeviceIn.SelectedItem = MySettings.DeviceInName
        Else
            cboDeviceIn.SelectedIndex = -1
        End If

        cboDeviceOut.Items.Clear()
        cboDeviceOut.Items.AddRange(Sound.DeviceListOut)
        If Sound.DeviceListOut.Count > 0 And MySettings.DeviceOut < Sound.DeviceListOut.Count Then
            cboDeviceOut.SelectedItem = MySettings.DevicOutName
        Else
            cboDeviceOut.SelectedIndex = -1
        End If

        cboComport.Items.AddRange(ComPorts)
        cboTFSKPort.Items.AddRange(ComPorts)
        cboWinPskPort.Items.AddRange(ComPorts)
        ' NONE is inserted after the port names are added so that it sits first, and only the main
        ' port box also gets the EXTFSK and EXTFSK64 entries at the end.
        cboComport.Items.Insert(0, "NONE")
        cboTFSKPort.Items.Insert(0, "NONE")
        cboWinPskPort.Items.Insert(0, "NONE")
        cboComport.Items.Add("EXTFSK")
        cboComport.Items.Add("EXTFSK64")
        cboComport.SelectedItem = MySettings.COMPort
        cboTFSKPort.SelectedItem = MySettings.TFSKCOMPort
        cboWinPskPort.SelectedItem = MySettings.WinKeyCOMPort

        cbDTR.Checked = MySettings.ComPortDTR
        cbRTS.Checked = MySettings.ComPortRTS
        AFCLevel.Value = MySettings.AFCLevel
        AFCWidth.Value = MySettings.AFCWidth
        txtCenterFreq.Text = MySettings.CenterFreq.ToString
        PowerOutput.Value = MySettings.PowerOut
        ' Zero means letters diddle and any other stored value means break, while Accept writes
        ' back only 0 or 1.
        If MySettings.RTTYDiddle = 0 Then
            rbDiddleLtrs.Checked = True
        Else
            rbDiddleBrk.Checked = True
        End If

        txtWFStart.Text = MySettings.WFStart.ToString
        txtFSKMark.Text = MySettings.FSKMark.ToString

    End Sub

    Private Sub BtnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        ' Nothing is saved, and the dialog does not return OK, until the three frequency boxes are
        ' numbers and the center frequency lies between 300 and 2500, as its Leave check asks.
        If Not CenterFreqInRange() OrElse Not IsNumeric(txtWFStart.Text) OrElse Not IsNumeric(txtFSKMark.Text) Then
            MessageBox.Show("Center frequency (300 to 2500), waterfall start and FSK mark must be integer values")
            ' Setting None keeps the dialog open so the user can correct the values.
            DialogResult = DialogResult.None
            Return
        End If
        MySettings.ComPortDTR = cbDTR.Checked
        MySettings.ComPortRTS = cbRTS.Checked
        MySettings.COMPort = cboComport.SelectedItem
        MySettings.TFSKCOMPort = cboTFSKPort.SelectedItem
        MySettings.WinKeyCOMPort = cboWinPskPort.SelectedItem
        MySettings.DeviceInName = cboDeviceIn.SelectedItem
        MySettings.DevicOutName = cboDeviceOut.SelectedItem
        ' Both the name and the index are kept, so an empty box stores index -1.
        MySettings.DeviceIn = cboDeviceIn.SelectedIndex
        MySettings.DeviceOut = cboDeviceOut.SelectedIndex
        MySettings.AFCLevel = AFCLevel.Value
        MySettings.AFCWidth = AFCWidth.Value
        MySettings.CenterFreq = CInt(txtCenterFreq.Text)
        MySettings.FSKMark = CInt(txtFSKMark.Text)
        MySettings.PowerOut = PowerOutput.Value
        If rbDiddleLtrs.Checked Then
            MySettings.RTTYDiddle = 0
        Else
            MySettings.RTTYDiddle = 1
        End If

        Dim wfStart As Integer = 0

        ' A negative entry is taken as its magnitude, so -200 becomes 200.
        wfStart = Math.Abs(CInt(txtWFStart.Text))
        MySettings.WFStart = wfStart
        ' A start of zero leaves the waterfall's base and width unchanged.
        If MySettings.WFStart > 0 Then
            ' The width is cut so the view ends no higher than 3000 Hz: with a start of 400 and a
            ' width of 2800, the limit is 2600 and the width becomes 2600.
            Dim maxWidth As Integer = 3000 - wfStart
            If Form1.Wf.mmv.wWidthFreq > maxWidth Then Form1.Wf.mmv.wWidthFreq = maxWidth
            Form1.Wf.mmv.wBaseFreq = wfStart
        End If

    End Sub

    Private Sub FrmSound_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs on every close, including a cancelled one, so the position is saved even when the
        ' settings are not.
        Dim pos As New ClsSettings.FormProps With {
            .top = Me.Top,
            .left = Me.Left,
            .width = Me.Width,
            .height = Me.Height
        }

        MySettings.SoundConfigProps = pos
    End Sub

    Private Function CenterFreqInRange() As Boolean
        ' AndAlso skips CInt on non-numeric text, where it would throw. CInt rounds fractions, so
        ' 299.6 becomes 300 and passes.
        Return IsNumeric(txtCenterFreq.Text) AndAlso CInt(txtCenterFreq.Text) >= 300 AndAlso CInt(txtCenterFreq.Text) <= 2500
    End Function

    Private Sub TxtCenterFreq_Leave(sender As Object, e As EventArgs) Handles txtCenterFreq.Leave
        If Not CenterFreqInRange() Then
            MessageBox.Show("Frequency must be an integer value between 300 and 2500")
            ' Focus returns to the box, but Accept can still be pressed, and it repeats the check.
            txtCenterFreq.Focus()
        End If
    End Sub

    Private Sub TxtWFStart_Leave(sender As Object, e As EventArgs) Handles txtWFStart.Leave
        Dim startValid As Boolean = False
        If IsNumeric(txtWFStart.Text) Then
            ' The magnitude is compared, so values from -500 through 500 pass here.
            If Math.Abs(CInt(txtWFStart.Text)) > 500 Then
                startValid = False
            Else
                startValid = True
            End If
        Else
            startValid = False
        End If
        If startValid = False Then
            MessageBox.Show(Me, "Waterfall start frequency must be a numerical integer value between 0 and 500 Hz")
            txtWFStart.Focus()
        End If
    End Sub

End Class
