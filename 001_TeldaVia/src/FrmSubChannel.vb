''' <summary>
''' A sub-channel window: the small waterfall and level of engine channel channel + 1 and the text
''' received on it.
''' </summary>
Public Class FrmSubChannel

    ''' <summary>
    ''' The sub-channel index, 0 to 7, of Form1.frmChannels.
    ''' </summary>
    Public channel As Integer

    Private Sub FrmSubChannel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadFormPosition(Me, MySettings.FormSubChannels(channel))
        RXbuffer.Font = MySettings.RXBufferFont
        RXbuffer.ForeColor = MySettings.RXBufferForeColor
        RXbuffer.BackColor = MySettings.RXBufferBackColor
    End Sub

    ''' <summary>
    ''' Closing frees the channel: the engine stops receiving on it and a right click on the
    ''' waterfall opens it anew.
    ''' </summary>
    Private Sub FrmSubChannel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MySettings.FormSubChannels(channel) = New ClsSettings.FormProps With {.top = Top, .left = Left, .width = Width, .height = Height}
        Form1.frmChannelEnable(channel) = False
        Form1.Wf.mm.set_bRxEnabled(channel + 1, False)
    End Sub

End Class
