''' <summary>
''' The N3FJP work window; MySettings.N3FJPWorkProps keeps its place.
''' </summary>
Public Class N3FJPPwork
    Inherits Form

    Private Sub N3FJPPwork_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadFormPosition(Me, MySettings.N3FJPWorkProps)
    End Sub

    Private Sub N3FJPPwork_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MySettings.N3FJPWorkProps = New ClsSettings.FormProps With {.top = Top, .left = Left, .width = Width, .height = Height}
    End Sub
End Class
