''' <summary>
''' Configure > PSK Reporter: the reporter settings of MySettings; OK stores them.
''' </summary>
Public Class PSKReporterConfig
    Inherits Form

    ''' <summary>
    ''' Each field edits one Reporter_ setting, and New lays them out one per row.
    ''' </summary>
    Private ReadOnly cbEnable As New CheckBox With {.Name = "cbEnable", .Text = "Report stations heard", .AutoSize = True}
    Private ReadOnly txtCallsign As New TextBox With {.Name = "txtCallsign", .Dock = DockStyle.Fill}
    Private ReadOnly txtGrid As New TextBox With {.Name = "txtGrid", .Dock = DockStyle.Fill}
    Private ReadOnly txtAntenna As New TextBox With {.Name = "txtAntenna", .Dock = DockStyle.Fill}
    Private ReadOnly txtHost As New TextBox With {.Name = "txtHost", .Dock = DockStyle.Fill}
    Private ReadOnly txtPort As New TextBox With {.Name = "txtPort", .Dock = DockStyle.Fill}

    Public Sub New()
        ' No RowCount is set. Adding a control with an explicit row index grows the table to fit
        ' it.
        Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(6)}
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 90))
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        ' btnOK carries DialogResult.OK, so a click runs BtnOK_Click and then closes the dialog.
        ' Cancel closes it without storing anything.
        Dim btnOK As New Button With {.Name = "btnOK", .Text = "OK", .DialogResult = DialogResult.OK}
        Dim btnCancel As New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel}
        ' rows and captions pair up by index, giving eight rows with OK on row 6 and Cancel on row
        ' 7. The empty captions leave column 0 blank beside the check box and the buttons.
        Dim rows() As Control = {cbEnable, txtCallsign, txtGrid, txtAntenna, txtHost, txtPort, btnOK, btnCancel}
        Dim captions() As String = {"", "Callsign", "Grid", "Antenna", "Server", "Port", "", ""}
        For i As Integer = 0 To rows.Length - 1
            table.Controls.Add(New Label With {.Text = captions(i), .AutoSize = True}, 0, i)
            table.Controls.Add(rows(i), 1, i)
        Next
        Controls.Add(table)
        AcceptButton = btnOK
        CancelButton = btnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(340, 260)
        Text = "PSK Reporter"
        AddHandler btnOK.Click, AddressOf BtnOK_Click
    End Sub

    Private Sub PSKReporterConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every showing reloads from MySettings, so edits from a cancelled showing don't come
        ' back.
        BackColor = MySettings.BackgroundColor
        cbEnable.Checked = MySettings.Reporter_Enable
        txtCallsign.Text = MySettings.Reporter_Callsign
        txtGrid.Text = MySettings.Reproter_Grid
        txtAntenna.Text = MySettings.Reporter_Antenna
        txtHost.Text = MySettings.Reporter_Hostname
        ' The port stays text in both directions; nothing here checks that it is a number.
        txtPort.Text = MySettings.Reporter_Port
    End Sub

    ''' <summary>
    ''' The click handler runs before the button's DialogResult closes the form, so the values are
    ''' stored first.
    ''' </summary>
    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        MySettings.Reporter_Enable = cbEnable.Checked
        MySettings.Reporter_Callsign = txtCallsign.Text
        MySettings.Reproter_Grid = txtGrid.Text
        MySettings.Reporter_Antenna = txtAntenna.Text
        MySettings.Reporter_Hostname = txtHost.Text
        MySettings.Reporter_Port = txtPort.Text
    End Sub

End Class
