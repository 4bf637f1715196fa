''' <summary>
''' Lets the user resize a control by dragging its top edge, as the TX buffer panel below Form1's
''' RX buffer is; its table row sizes to it.
''' </summary>
Public Class ResizeableControl

    Private Const EdgeSize As Integer = 4
    Private WithEvents ctl As Control
    Private dragging As Boolean
    Private startY As Integer
    Private startHeight As Integer

    Public Sub New(control As Control)
        ctl = control
    End Sub

    Private Sub ctl_MouseDown(sender As Object, e As MouseEventArgs) Handles ctl.MouseDown
        If e.Button = MouseButtons.Left AndAlso e.Y <= EdgeSize Then
            dragging = True
            startY = Cursor.Position.Y
            startHeight = ctl.Height
        End If
    End Sub

    Private Sub ctl_MouseMove(sender As Object, e As MouseEventArgs) Handles ctl.MouseMove
        If dragging Then
            ' Dragging up makes the control taller.
            ctl.Height = Math.Max(EdgeSize * 4, startHeight + startY - Cursor.Position.Y)
        Else
            ctl.Cursor = If(e.Y <= EdgeSize, Cursors.SizeNS, Cursors.Default)
        End If
    End Sub

    Private Sub ctl_MouseUp(sender As Object, e As MouseEventArgs) Handles ctl.MouseUp
        dragging = False
    End Sub

End Class
