''' <summary>
''' The macro dialog of a right click on a macro button: the button's name, its macro text and the
''' name of its bank. OK stores them in MySettings (MacroDef slot bank * 10 + button, and
''' MacroBankNames).
''' </summary>
Public Class MacroEditor
    Inherits Form

    ''' <summary>
    ''' The caller sets MacroText and ButtonText before showing the dialog, and Load copies them
    ''' into the text boxes; OK writes the boxes' text to MySettings, not back into these fields.
    ''' </summary>
    Public MacroText As String
    Public ButtonText As String
    ''' <summary>
    ''' The button, 0 to 9 in the main bank and 10 to 19 in the sub bank.
    ''' </summary>
    Public ButtonTag As Integer
    ''' <summary>
    ''' The main bank; a sub-bank button uses MySettings.MacroSelectedBank_sub.
    ''' </summary>
    Public SelectedBank As String

    ''' <summary>
    ''' These controls are built here in code, and New places them in the table.
    ''' </summary>
    Private ReadOnly txtButton As New TextBox With {.Name = "txtButton", .Dock = DockStyle.Fill}
    Private ReadOnly txtBank As New TextBox With {.Name = "txtBank", .Dock = DockStyle.Fill}
    Private ReadOnly txtMacro As New TextBox With {.Name = "txtMacro", .Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}
    Private ReadOnly btnOK As New Button With {.Name = "btnOK", .Text = "OK"}
    Private ReadOnly btnCancel As New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        ' There are five rows: button name, bank name, macro text, tag help and buttons. Only the
        ' macro row is Percent 100, so it takes all the height the auto-sized rows leave. Column 0
        ' is a fixed 90 pixels for the captions.
        Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 5, .Padding = New Padding(6)}
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 90))
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        table.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        table.Controls.Add(New Label With {.Text = "Button", .AutoSize = True}, 0, 0)
        table.Controls.Add(txtButton, 1, 0)
        table.Controls.Add(New Label With {.Text = "Bank name", .AutoSize = True}, 0, 1)
        table.Controls.Add(txtBank, 1, 1)
        table.Controls.Add(New Label With {.Text = "Macro", .AutoSize = True}, 0, 2)
        table.Controls.Add(txtMacro, 1, 2)
        ' MaximumSize of 400 by 0 makes this auto-sized label wrap at 400 pixels and grow in
        ' height as needed.
        table.Controls.Add(New Label With {.AutoSize = True, .MaximumSize = New Size(400, 0), .Text = "<TX> <RX> <RXCLEAR> <CALL> <NAME> <RST> <MYRST> <MYCALL> <MYNAME> <MYQTH> <MYCOUNTY> <MYGRID> <MYTENTEN> <MYVP> <MYEPC> <MY070> <MYEMAIL> <MYWEB> <SERIAL#> <USER1..3> <EOL> <TIME> <DATE> <DATETIME> <DATETIME_UTC> <CWID> <LOG> <LOGCLEAR> <MODE> <SPEED> <PWD> <RXBCLR> <TXBCLR> <FILE>path"}, 1, 3)
        Dim buttons As New FlowLayoutPanel With {.AutoSize = True, .Dock = DockStyle.Fill}
        buttons.Controls.AddRange({btnOK, btnCancel})
        table.Controls.Add(buttons, 1, 4)
        Controls.Add(table)
        ' txtMacro has AcceptsReturn set, so Enter there inserts a line break; in the other boxes
        ' it clicks OK.
        AcceptButton = btnOK
        CancelButton = btnCancel
        ClientSize = New Size(520, 360)
        Text = "Macro Editor"
        ' btnOK has no DialogResult of its own, so the dialog closes on OK only when BtnOK_Click
        ' sets one.
        AddHandler btnOK.Click, AddressOf BtnOK_Click
    End Sub

    ''' <summary>
    ''' Buttons 0 to 9 take their bank from SelectedBank converted by CInt; buttons 10 to 19 take
    ''' MySettings.MacroSelectedBank_sub.
    ''' </summary>
    Private ReadOnly Property Bank As Integer
        Get
            Return If(ButtonTag < 10, CInt(SelectedBank), MySettings.MacroSelectedBank_sub)
        End Get
    End Property

    Private Sub MacroEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadFormPosition(Me, MySettings.MacroEditorProps)
        txtButton.Text = ButtonText
        txtMacro.Text = MacroText
        txtBank.Text = MySettings.MacroBankNames(Bank)
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        ' Mod 10 folds a sub-bank tag onto 0 to 9. For example, tag 13 with sub bank 2 gives 2 *
        ' 10 + 3 = 23, and tag 4 with SelectedBank "1" gives 14. Row 0 of MacroDef holds the
        ' caption and row 1 holds the macro text.
        Dim slot As Integer = Bank * 10 + ButtonTag Mod 10
        MySettings.MacroDef(0, slot) = txtButton.Text
        MySettings.MacroDef(1, slot) = txtMacro.Text
        ' The name belongs to the whole bank, so renaming it here renames it for every button of
        ' that bank.
        MySettings.MacroBankNames(Bank) = txtBank.Text
        ' Setting DialogResult closes the modal dialog with OK. Cancel closes it without writing
        ' anything to MySettings.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub MacroEditor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The position is saved on every close, OK or Cancel, and ReadFormPosition restores it at
        ' the next Load.
        MySettings.MacroEditorProps = New ClsSettings.FormProps With {.top = Top, .left = Left, .width = Width, .height = Height}
    End Sub

End Class
