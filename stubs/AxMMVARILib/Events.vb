' Stand-in for the MMVARI ActiveX control's event arguments (AxMMVARILib); not the real library.
Namespace AxMMVARILib

    ''' <summary>Raised about every 100 ms while the engine is active: time to redraw the views.</summary>
    Public Class _DMMVARIEvents_OnDrawFFTEvent
        Inherits EventArgs
    End Class

    ''' <summary>Sound card or COM port error; nErrorCode 1 to 4.</summary>
    Public Class _DMMVARIEvents_OnErrorEvent
        Inherits EventArgs
        Public nErrorCode As Integer
        Public Sub New(nErrorCode As Integer)
            Me.nErrorCode = nErrorCode
        End Sub
    End Class

    ''' <summary>The main channel's mode changed; mIndex 0 to 10.</summary>
    Public Class _DMMVARIEvents_OnModeEvent
        Inherits EventArgs
        Public mIndex As Integer
        Public Sub New(mIndex As Integer)
            Me.mIndex = mIndex
        End Sub
    End Class

    ''' <summary>PTT changed: wTX 1 transmit, 0 receive.</summary>
    Public Class _DMMVARIEvents_OnPTTEvent
        Inherits EventArgs
        Public wTX As Integer
        Public Sub New(wTX As Integer)
            Me.wTX = wTX
        End Sub
    End Class

    ''' <summary>The main channel's receive carrier changed to wFreq (Hz).</summary>
    Public Class _DMMVARIEvents_OnRxCarrierEvent
        Inherits EventArgs
        Public wFreq As Integer
        Public Sub New(wFreq As Integer)
            Me.wFreq = wFreq
        End Sub
    End Class

    ''' <summary>A character was received: wChar its code, nIndex the channel (0 main, 1 to 8 sub channels).</summary>
    Public Class _DMMVARIEvents_OnRxCharEvent
        Inherits EventArgs
        Public wChar As Integer
        Public nIndex As Integer
        Public Sub New(wChar As Integer, nIndex As Integer)
            Me.wChar = wChar
            Me.nIndex = nIndex
        End Sub
    End Class

    ''' <summary>The transmit carrier changed to wFreq (Hz).</summary>
    Public Class _DMMVARIEvents_OnTxCarrierEvent
        Inherits EventArgs
        Public wFreq As Integer
        Public Sub New(wFreq As Integer)
            Me.wFreq = wFreq
        End Sub
    End Class

    ''' <summary>Left click released on a view at frequency wFreq (Hz).</summary>
    Public Class _DXMMVViewEvents_OnLMouseUpEvent
        Inherits EventArgs
        Public wFreq As Integer
        Public Sub New(wFreq As Integer)
            Me.wFreq = wFreq
        End Sub
    End Class

    ''' <summary>Right button pressed on a view at frequency wFreq (Hz).</summary>
    Public Class _DXMMVViewEvents_OnRMouseDownEvent
        Inherits EventArgs
        Public wFreq As Integer
        Public Sub New(wFreq As Integer)
            Me.wFreq = wFreq
        End Sub
    End Class

    ''' <summary>Left click released on the level meter; level is the squelch level picked.</summary>
    Public Class _DXMMVLvlEvents_OnLMouseUpEvent
        Inherits EventArgs
        Public level As Integer
        Public Sub New(level As Integer)
            Me.level = level
        End Sub
    End Class

End Namespace
