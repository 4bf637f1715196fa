''' <summary>
''' Shows a dialog listing the given mode strings and, on button click, puts the selected one in
''' newMode and closes with OK. On load it restores the placement saved on the last close and
''' applies the default font and background colour.
''' </summary>
Public Class modeQuery
    'creates a very simple window for using mode buttons

#Disable Warning IDE1006 ' Naming Styles
    Public newMode As String
#Enable Warning IDE1006 ' Naming Styles

    Public Sub New(modelist() As String)
        InitializeComponent()
        cboModes.Items.AddRange(modelist)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' newMode stays Nothing if nothing was selected.
        newMode = cboModes.SelectedItem
        ' On a modal form this closes the dialog, so callers read newMode after ShowDialog returns
        ' OK.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub ModeQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim P As ClsSettings.FormProps
        If MySettings.ModeQueryProps IsNot Nothing Then
            P = MySettings.ModeQueryProps
            ' A zero width means no bounds were saved, so the default placement stays.
            If P.width <> 0 Then     'only set S if necessary
                Me.Top = P.top
                Me.Left = P.left
                ' Size is restored only for sizable borders.
                If Me.FormBorderStyle = FormBorderStyle.Sizable Then
                    Me.Height = P.height
                    Me.Width = P.width
                End If
            End If
        End If
        Font = MySettings.DefaultFont
        BackColor = MySettings.BackgroundColor
    End Sub

    Private Sub modeQuery_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dim P As New ClsSettings.FormProps
        P.top = Top
        P.BorderStyle = FormBorderStyle
        P.height = Height
        P.left = Left
        P.width = Width
        ' Saved on every close, whatever the result.
        MySettings.ModeQueryProps = P
    End Sub
End Class
