''' <summary>
''' Configure > Auto CQ: the seconds between calls and the macro slot sent (0 to 99, shown as bank,
''' button and name). OK stores MySettings.AutoCQInterval and MySettings.AutoCQMacro.
''' </summary>
Public Class AutoCQConfig
    Inherits Form

    ''' <summary>
    ''' Minimum 5 and Maximum 3600 are the bounds that Load clamps the saved interval to, because
    ''' assigning a Value outside them throws ArgumentOutOfRangeException.
    ''' </summary>
    Private ReadOnly nudInterval As New NumericUpDown With {.Name = "nudInterval", .Minimum = 5, .Maximum = 3600, .Dock = DockStyle.Fill}
    ''' <summary>
    ''' Items are added in slot order 0 to 99, so SelectedIndex is the MacroDef slot itself, and
    ''' DropDownList allows no typed value.
    ''' </summary>
    Private ReadOnly cboMacro As New ComboBox With {.Name = "cboMacro", .DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Fill}

    Public Sub New()
        Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 3, .Padding = New Padding(6)}
        table.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        table.Controls.Add(New Label With {.Text = "Interval (s)", .AutoSize = True}, 0, 0)
        table.Controls.Add(nudInterval, 1, 0)
        table.Controls.Add(New Label With {.Text = "Macro", .AutoSize = True}, 0, 1)
        table.Controls.Add(cboMacro, 1, 1)
        Dim btnOK As New Button With {.Name = "btnOK", .Text = "OK", .DialogResult = DialogResult.OK}
        Dim btnCancel As New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel}
        ' OK's DialogResult closes the dialog once this handler has stored the values; Cancel has
        ' no handler and stores nothing.
        AddHandler btnOK.Click, AddressOf BtnOK_Click
        Dim buttons As New FlowLayoutPanel With {.AutoSize = True, .Dock = DockStyle.Fill}
        buttons.Controls.AddRange({btnOK, btnCancel})
        table.Controls.Add(buttons, 1, 2)
        Controls.Add(table)
        AcceptButton = btnOK
        CancelButton = btnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(380, 110)
        Text = "Auto CQ"
    End Sub

    Private Sub AutoCQConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = MySettings.BackgroundColor
        ' A saved interval of 2 shows as 5, and 5000 shows as 3600.
        nudInterval.Value = Math.Min(Math.Max(MySettings.AutoCQInterval, 5), 3600)
        For slot As Integer = 0 To 99
            ' Slot 37 reads "bank 3, button 8: " plus its name: 37 \ 10 = 3, and 37 Mod 10 + 1 =
            ' 8.
            cboMacro.Items.Add("bank " & (slot \ 10).ToString & ", button " & (slot Mod 10 + 1).ToString & ": " & MySettings.MacroDef(0, slot))
        Next
        ' The clamp keeps the index within the 100 items just added, so a stray saved value cannot
        ' throw.
        cboMacro.SelectedIndex = Math.Min(Math.Max(MySettings.AutoCQMacro, 0), 99)
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        MySettings.AutoCQInterval = CInt(nudInterval.Value)
        ' Load always selects an index, so this is never -1.
        MySettings.AutoCQMacro = cboMacro.SelectedIndex
    End Sub

End Class
