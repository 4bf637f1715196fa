''' <summary>
''' Configure > WinKeyer: the keyer's port and the wk_ values of MySettings that
''' WinKeyWriteDefaults sends when the keyer opens; OK stores them.
''' </summary>
Public Class WinKeyerConfig
    Inherits Form

    Private ReadOnly cboPort As New ComboBox With {.Name = "cboPort", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 120}
    ''' <summary>
    ''' Each wk_ field of ClsSettings maps to its spinner, so Load and OK copy values by reflection
    ''' without naming any field.
    ''' </summary>
    Private ReadOnly values As New Dictionary(Of Reflection.FieldInfo, NumericUpDown)

    Public Sub New()
        Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Padding = New Padding(6)}
        flow.Controls.Add(New Label With {.Text = "Port", .Width = 120})
        flow.Controls.Add(cboPort)
        flow.SetFlowBreak(cboPort, True)
        ' GetFields returns public fields, and each one whose name starts with "wk_" gets a row.
        ' The label drops that prefix with Substring(3). Byte fields allow up to 255 and any other
        ' type up to 4000, and the minimum stays at the spinner's default of 0.
        For Each field In GetType(ClsSettings).GetFields().Where(Function(f) f.Name.StartsWith("wk_"))
            Dim nud As New NumericUpDown With {.Name = field.Name, .Width = 70, .Maximum = If(field.FieldType Is GetType(Byte), 255, 4000)}
            values.Add(field, nud)
            flow.Controls.Add(New Label With {.Text = field.Name.Substring(3), .Width = 120})
            flow.Controls.Add(nud)
            flow.SetFlowBreak(nud, True)
        Next
        Dim btnOK As New Button With {.Name = "btnOK", .Text = "OK", .DialogResult = DialogResult.OK}
        Dim btnCancel As New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel}
        AddHandler btnOK.Click, AddressOf BtnOK_Click
        flow.Controls.AddRange({btnOK, btnCancel})
        Controls.Add(flow)
        AcceptButton = btnOK
        CancelButton = btnCancel
        ClientSize = New Size(240, 560)
        Text = "WinKeyer"
    End Sub

    Private Sub WinKeyerConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = MySettings.BackgroundColor
        cboPort.Items.Add("NONE")
        ' "NONE" comes first, then ComPorts, the ports listed once when globalstuff was first
        ' used. If the stored port is not among the items, the drop-down list shows no selection.
        cboPort.Items.AddRange(ComPorts)
        cboPort.SelectedItem = MySettings.WinKeyCOMPort
        For Each pair In values
            ' NumericUpDown.Value is Decimal, so each field's value goes through CDec.
            pair.Value.Value = CDec(pair.Key.GetValue(MySettings))
        Next
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        ' With no selection, the stored port is kept unchanged.
        If cboPort.SelectedItem IsNot Nothing Then MySettings.WinKeyCOMPort = CStr(cboPort.SelectedItem)
        For Each pair In values
            ' Convert.ChangeType turns the spinner's Decimal back into the field's own type, such
            ' as Byte, before SetValue stores it.
            pair.Key.SetValue(MySettings, Convert.ChangeType(pair.Value.Value, pair.Key.FieldType))
        Next
    End Sub

End Class
