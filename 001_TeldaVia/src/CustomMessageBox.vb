''' <summary>
''' A topmost prompt window showing a caller-supplied message, title, background colour and icon,
''' with each of its four buttons shown or hidden by a flag; each button click stores its matching
''' DialogResult for the caller to read.
''' </summary>
Public Class CustomMessageBox
    Sub New(message As String, title As String, showOK As Boolean, showCancel As Boolean, ByVal showYes As Boolean, ByVal ShowNo As Boolean, bcolor As Color, _icon As Icon)

        ' This call is required by the designer.
        InitializeComponent()

        Me.Text = title
        BackColor = bcolor
        ' The icon is drawn from its native handle, so passing Nothing for _icon throws here.
        PictureBox1.Image = Drawing.Bitmap.FromHicon(_icon.Handle)
        Label1.Text = message
        btnCancel.Visible = showCancel
        btnNo.Visible = ShowNo
        btnYes.Visible = showYes
        btnOK.Visible = showOK
        ' Preset so that closing the window without a button reports Cancel.
        DialogResult = DialogResult.Cancel
        Me.TopMost = True

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        DialogResult = DialogResult.No
        Close()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        DialogResult = DialogResult.Yes
    End Sub

End Class
