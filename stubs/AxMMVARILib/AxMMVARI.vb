' Stand-in for the MMVARI sound-card modem engine (AxMMVARI); not the real library. It keeps what is
' set and loops transmitted text back as received text, so the program runs without a radio.
Namespace AxMMVARILib

    ''' <summary>
    ''' One engine value per channel (0 the main receiver, 1 to 8 the sub channels; 25 slots), read
    ''' and written as mm.prop(i).
    ''' </summary>
    Public Class ChannelValues(Of T)
        Private ReadOnly mValues(AxMMVARI.ChannelCount - 1) As T
        Private ReadOnly mChanged As Action(Of Integer, T)

        Friend Sub New(initial As T, Optional changed As Action(Of Integer, T) = Nothing)
            For i As Integer = 0 To mValues.Length - 1
                mValues(i) = initial
            Next
            mChanged = changed
        End Sub

        Default Public Property Item(i As Integer) As T
            Get
                Return mValues(i)
            End Get
            Set(value As T)
                mValues(i) = value
                If mChanged IsNot Nothing Then mChanged(i, value)
            End Set
        End Property
    End Class

    ''' <summary>The modem engine. Hidden on the form; it only keeps state and raises events.</summary>
    Public Class AxMMVARI
        Inherits MMControlBase

        Friend Const ChannelCount As Integer = 25

        ''' <summary>Mode name to OnMode index (the order of the program's ModeStatus list).</summary>
        Private Shared ReadOnly ModeIndex As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
            {"gmsk", 0}, {"fsk", 1}, {"fsk-w", 2}, {"bpsk", 3}, {"rtty-L", 5}, {"rtty-U", 6},
            {"mfsk-L", 7}, {"mfsk-U", 8}, {"qpsk-L", 9}, {"qpsk-U", 10}, {"TINYFSK", 5}, {"WinKey", 5}}

        Public Event OnDrawFFT(sender As Object, e As _DMMVARIEvents_OnDrawFFTEvent)
        Public Event OnError(sender As Object, e As _DMMVARIEvents_OnErrorEvent)
        Public Event OnMode(sender As Object, e As _DMMVARIEvents_OnModeEvent)
        Public Event OnPTT(sender As Object, e As _DMMVARIEvents_OnPTTEvent)
        Public Event OnRxCarrier(sender As Object, e As _DMMVARIEvents_OnRxCarrierEvent)
        Public Event OnRxChar(sender As Object, e As _DMMVARIEvents_OnRxCharEvent)
        Public Event OnTxCarrier(sender As Object, e As _DMMVARIEvents_OnTxCarrierEvent)

        Private ReadOnly mTxQueue As New List(Of Integer)
        Private WithEvents TxTimer As New Timer With {.Interval = 10}
        Private WithEvents FFTTimer As New Timer With {.Interval = 100}
        Private mTX As Boolean
        Private mStopAsked As Boolean
        Private mTxCarrier As Integer = 1000
        Private mCustomFilter As Double()

        ' Per-channel values.
        Public ReadOnly Property wRxCarrier As New ChannelValues(Of Integer)(1000, AddressOf RxCarrierChanged)
        Public ReadOnly Property strMode As New ChannelValues(Of String)("bpsk", AddressOf ModeChanged)
        Public ReadOnly Property bRxEnabled As New ChannelValues(Of Boolean)(False)
        Public ReadOnly Property bPTTLines As New ChannelValues(Of Integer)(0)
        Public ReadOnly Property dblRxShift As New ChannelValues(Of Double)(170.0)
        Public ReadOnly Property wSQLevel As New ChannelValues(Of Integer)(300)
        Public ReadOnly Property bAFC As New ChannelValues(Of Boolean)(False)
        Public ReadOnly Property bRTTYFFT As New ChannelValues(Of Integer)(0)
        Public ReadOnly Property dblSpeed As New ChannelValues(Of Double)(31.25)
        ''' <summary>Signal to noise in dB.</summary>
        Public ReadOnly Property wSN As New ChannelValues(Of Integer)(0)
        ''' <summary>1 while the channel's squelch is open.</summary>
        Public ReadOnly Property bSQ As New ChannelValues(Of Integer)(0)

        Public Sub set_wRxCarrier(i As Integer, v As Integer)
            wRxCarrier(i) = v
        End Sub

        Public Sub set_strMode(i As Integer, v As String)
            strMode(i) = v
        End Sub

        Public Sub set_bRxEnabled(i As Integer, v As Boolean)
            bRxEnabled(i) = v
        End Sub

        Public Sub set_bPTTLines(i As Integer, v As Integer)
            bPTTLines(i) = v
        End Sub

        Public Sub set_dblRxShift(i As Integer, v As Double)
            dblRxShift(i) = v
        End Sub

        Private Sub RxCarrierChanged(i As Integer, v As Integer)
            If i = 0 Then RaiseEvent OnRxCarrier(Me, New _DMMVARIEvents_OnRxCarrierEvent(v))
        End Sub

        Private Sub ModeChanged(i As Integer, v As String)
            If i <> 0 Then Return
            Dim idx As Integer
            If v Is Nothing OrElse Not ModeIndex.TryGetValue(v, idx) Then idx = 3
            RaiseEvent OnMode(Me, New _DMMVARIEvents_OnModeEvent(idx))
        End Sub

        ' Plain values.
        Public Property wAFCLevel As Integer = 12
        Public Property wAFCWidth As Integer = 50
        Public Property wDiddleRTTY As Integer = 0
        Public Property wFFTType As Integer = 0
        Public Property wModGain As Integer = 16384
        Public Property dblTxShift As Double = 170.0
        Public Property strSoundID As String = "-1"
        Public Property strPTTPort As String = "NONE"
        Public Property bNET As Boolean
        Public Property bCOMFSK As Boolean
        Public Property bCOMFSKINV As Boolean
        Public ReadOnly Property strVersion As String = "0.0 (stand-in)"
        ''' <summary>Handed to the views' Draw calls; any non-zero number.</summary>
        Public ReadOnly Property dwHandle As Integer = 1

        ''' <summary>Setting it raises OnTxCarrier.</summary>
        Public Property wTxCarrier As Integer
            Get
                Return mTxCarrier
            End Get
            Set(value As Integer)
                mTxCarrier = value
                RaiseEvent OnTxCarrier(Me, New _DMMVARIEvents_OnTxCarrierEvent(value))
            End Set
        End Property

        ''' <summary>While True, OnDrawFFT is raised about every 100 ms.</summary>
        Public Property bActive As Boolean
            Get
                Return FFTTimer.Enabled
            End Get
            Set(value As Boolean)
                FFTTimer.Enabled = value
            End Set
        End Property

        ''' <summary>True while transmitting. Setting False stops at once; True is SetTX(1).</summary>
        Public Property bTX As Boolean
            Get
                Return mTX
            End Get
            Set(value As Boolean)
                If value Then SetTX(1) Else StopTX()
            End Set
        End Property

        ''' <summary>Characters queued and not yet sent. Setting n keeps only the first n (0 empties).</summary>
        Public Property wBufferCount As Integer
            Get
                Return mTxQueue.Count
            End Get
            Set(value As Integer)
                value = Math.Max(value, 0)
                If value < mTxQueue.Count Then mTxQueue.RemoveRange(value, mTxQueue.Count - value)
            End Set
        End Property

        Public Sub SendChar(c As Integer)
            mTxQueue.Add(c)
        End Sub

        Public Sub SendCWID(text As String)
            For Each ch As Char In text
                mTxQueue.Add(AscW(ch))
            Next
        End Sub

        ''' <summary>1 starts transmitting; 2 returns to receive once the queue is sent.</summary>
        Public Sub SetTX(tx As Integer)
            Select Case tx
                Case 1
                    mStopAsked = False
                    If Not mTX Then
                        mTX = True
                        TxTimer.Start()
                        RaiseEvent OnPTT(Me, New _DMMVARIEvents_OnPTTEvent(1))
                    End If
                Case 2
                    If mTX Then mStopAsked = True
            End Select
        End Sub

        Public Sub CreateCustomFilterByKW(type As Integer, tap As Integer, lowFreq As Double, highFreq As Double, att As Double)
            mCustomFilter = {type, tap, lowFreq, highFreq, att}
        End Sub

        Public Sub DeleteCustomFilter()
            mCustomFilter = Nothing
        End Sub

        Private Sub StopTX()
            TxTimer.Stop()
            mStopAsked = False
            If mTX Then
                mTX = False
                RaiseEvent OnPTT(Me, New _DMMVARIEvents_OnPTTEvent(0))
            End If
        End Sub

        ''' <summary>
        ''' Sends one queued character, which comes back through OnRxChar on channel 0 and on each
        ''' sub channel (1 to 8) whose receiver is on and whose carrier is within the signal's
        ''' width (100 Hz) of the TX carrier.
        ''' </summary>
        Private Sub TxTimer_Tick(sender As Object, e As EventArgs) Handles TxTimer.Tick
            If mTxQueue.Count > 0 Then
                Dim c As Integer = mTxQueue(0)
                mTxQueue.RemoveAt(0)
                RaiseEvent OnRxChar(Me, New _DMMVARIEvents_OnRxCharEvent(c, 0))
                For ch As Integer = 1 To 8
                    If bRxEnabled(ch) AndAlso Math.Abs(wRxCarrier(ch) - mTxCarrier) <= 100 Then
                        RaiseEvent OnRxChar(Me, New _DMMVARIEvents_OnRxCharEvent(c, ch))
                    End If
                Next
            ElseIf mStopAsked Then
                StopTX()
            End If
        End Sub

        Private Sub FFTTimer_Tick(sender As Object, e As EventArgs) Handles FFTTimer.Tick
            RaiseEvent OnDrawFFT(Me, New _DMMVARIEvents_OnDrawFFTEvent())
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                TxTimer.Dispose()
                FFTTimer.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
