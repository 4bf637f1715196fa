' A settings dialog that copies the N3FJP connection and display options from Form1.N3FJPLog, plus
' a few shared options from globalstuff.MySettings, into its controls when it loads, and writes
' them back only when OK is clicked. The window bounds saved to N3FJPConfigProps on close are the
' ones ReadFormPosition restores on the next load.
Imports Cliver

Public Class FrmN3FJPCocnfig

    Private Sub FrmN3FJPCocnfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Module1.ReadFormPosition(Me, globalstuff.MySettings.N3FJPConfigProps)
        txtHost.Text = Form1.N3FJPLog.Host
        txtPort.Text = CStr(Form1.N3FJPLog.Port)
        cbAutoTab.Checked = Form1.N3FJPLog.AutoTab
        cbSendMode.Checked = Form1.N3FJPLog.SendMode
        cbTXRX.Checked = Form1.N3FJPLog.CATTransmit
        cbTopMost.Checked = globalstuff.MySettings.TopMost
        cbWaterRadioFreq.Checked = globalstuff.MySettings.WaterFallRadioFreq
        cbPrevWork.Checked = Form1.N3FJPLog.ShowPreviouslyWorked
        cbCallReadBack.Checked = Form1.N3FJPLog.CallSignReadback
        cbDebug.Checked = Form1.N3FJPLog.ShowDebug
        ' The stored Delay must lie within the up-down control's Minimum and Maximum, otherwise
        ' this assignment throws.
        udDelay.Value = Form1.N3FJPLog.Delay
        cbHideRigBar.Checked = globalstuff.MySettings.HideRigControlBar
        cbDupe.Checked = Form1.N3FJPLog.HighlightDupe


        Me.Icon = IconRoutines.HostIcon
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Nothing is saved, and the dialog does not return OK, until the port is a whole number.
        Dim port As Integer
        If Not Integer.TryParse(txtPort.Text, port) Then
            MessageBox.Show("Port number must be an integer value")
            DialogResult = DialogResult.None
            Return
        End If
        ' Every option is written back only after the port check passes, so a bad port leaves all
        ' settings unchanged.
        Form1.N3FJPLog.Host = txtHost.Text
        Form1.N3FJPLog.Port = port
        Form1.N3FJPLog.AutoTab = cbAutoTab.Checked
        Form1.N3FJPLog.SendMode = cbSendMode.Checked
        Form1.N3FJPLog.CATTransmit = cbTXRX.Checked
        Form1.N3FJPLog.CallSignReadback = cbCallReadBack.Checked
        globalstuff.MySettings.TopMost = cbTopMost.Checked
        globalstuff.MySettings.WaterFallRadioFreq = cbWaterRadioFreq.Checked
        globalstuff.MySettings.HideRigControlBar = cbHideRigBar.Checked
        Form1.N3FJPLog.ShowPreviouslyWorked = cbPrevWork.Checked
        Form1.N3FJPLog.ShowDebug = cbDebug.Checked
        ' CInt rounds the Decimal half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        Form1.N3FJPLog.Delay = CInt(udDelay.Value)
        Form1.N3FJPLog.HighlightDupe = cbDupe.Checked
    End Sub

    Private Sub FrmN3FJPCocnfig_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The bounds are saved however the dialog closes, even on Cancel.
        Dim formprops As ClsSettings.FormProps = New ClsSettings.FormProps
        formprops.top = Me.Top
        formprops.left = Me.Left
        formprops.width = Me.Width
        formprops.height = Me.Height
        globalstuff.MySettings.N3FJPConfigProps = formprops
    End Sub
End Class
