''' <summary>
''' Edits the Tenx host and port kept in MySettings: loading fills the boxes from settings, and OK
''' writes both back only after the port parses, then closes with OK.
''' </summary>
Public Class frmTenxConfig
    Private Sub frmTenxConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = MySettings.BackgroundColor
        Font = MySettings.DefaultFont

        edHost.Text = MySettings.TenxHost
        edPort.Text = MySettings.TenxPort.ToString

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim port As Integer
        ' Accepted ports are 1 to 65535; "0" or "70000" shows the message and returns before
        ' anything is saved.
        If Not Integer.TryParse(edPort.Text, port) OrElse port < 1 OrElse port > 65535 Then
            MessageBox.Show("Port numebrmust be an integer value")
            Return
        End If
        MySettings.TenxHost = edHost.Text
        MySettings.TenxPort = port
        DialogResult = DialogResult.OK
    End Sub
End Class
