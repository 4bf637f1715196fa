''' <summary>
''' FrmRigSetup's band-button editor: one check box per band for MySettings.BandbuttonsEnable, in
''' its order; OK stores them.
''' </summary>
Public Class frmBandButtons
    Inherits Form

    ''' <summary>
    ''' Check box i reads and writes BandbuttonsEnable(i), so this order is the order of that array.
    ''' </summary>
    Private ReadOnly Bands() As String = {"160M", "80M", "60M", "40M", "30M", "20M", "17M", "15M", "12M", "10M", "6M", "2M", "1.25M", "70cm", "23cm"}
    Private ReadOnly checks As New List(Of CheckBox)

    Public Sub New()
        ' TopDown flow stacks the 15 check boxes and then OK and Cancel in one column.
        Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
        For i As Integer = 0 To Bands.Length - 1
            Dim cb As New CheckBox With {.Name = "cb" & Bands(i), .Text = Bands(i), .AutoSize = True}
            checks.Add(cb)
            flow.Controls.Add(cb)
        Next
        ' OK's DialogResult closes the dialog after BtnOK_Click has stored the checks. Cancel
        ' stores nothing.
        Dim btnOK As New Button With {.Name = "btnOK", .Text = "OK", .DialogResult = DialogResult.OK}
        Dim btnCancel As New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel}
        AddHandler btnOK.Click, AddressOf BtnOK_Click
        flow.Controls.AddRange({btnOK, btnCancel})
        Controls.Add(flow)
        AcceptButton = btnOK
        CancelButton = btnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(120, 520)
        Text = "Band Buttons"
    End Sub

    Private Sub frmBandButtons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = MySettings.BackgroundColor
        For i As Integer = 0 To checks.Count - 1
            ' Load reads the first checks.Count elements, so BandbuttonsEnable needs at least 15.
            checks(i).Checked = MySettings.BandbuttonsEnable(i)
        Next
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To checks.Count - 1
            ' Every check is written back by the same index it was read from.
            MySettings.BandbuttonsEnable(i) = checks(i).Checked
        Next
    End Sub

End Class
