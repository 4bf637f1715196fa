''' <summary>
''' File > Edit/Show Configuration: the settings file in a text window (MySettings' TextEditorProps,
''' TextEditFont, TextEditForeColor, TextEditBackColor). Save writes it back and reads it into
''' MySettings, so the change stays when the program saves on exit.
''' </summary>
Public Class TextEditor
    Inherits Form

    Private ReadOnly txtFile As New TextBox With {.Name = "txtFile", .Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .AcceptsReturn = True, .AcceptsTab = True}
    Private ReadOnly btnSave As New Button With {.Name = "btnSave", .Text = "Save", .Dock = DockStyle.Bottom}

    Public Sub New()
        Controls.Add(txtFile)
        Controls.Add(btnSave)
        ClientSize = New Size(640, 480)
        Text = ConfigFile
        AddHandler btnSave.Click, AddressOf BtnSave_Click
    End Sub

    Private Sub TextEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadFormPosition(Me, MySettings.TextEditorProps)
        txtFile.Font = MySettings.TextEditFont
        txtFile.ForeColor = MySettings.TextEditForeColor
        txtFile.BackColor = MySettings.TextEditBackColor
        MySettings.Save()
        txtFile.Text = IO.File.ReadAllText(ConfigFile)
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        IO.File.WriteAllText(ConfigFile, txtFile.Text)
        MySettings.Load(ConfigFile)
        Close()
    End Sub

    Private Sub TextEditor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MySettings.TextEditorProps = New ClsSettings.FormProps With {.top = Top, .left = Left, .width = Width, .height = Height}
    End Sub

End Class
