' Stand-in for the MMVARI ActiveX views (AxXMMVView, AxXMMVLvl) as plain WinForms controls; not the real library.
Namespace AxMMVARILib

    ''' <summary>
    ''' What the engine and the views share: the designer's OcxState and BeginInit/EndInit, and a
    ''' plain background that is all they ever paint.
    ''' </summary>
    Public MustInherit Class MMControlBase
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>Kept only so the designer code compiles; Nothing is fine.</summary>
        Public Property OcxState As AxHost.State

        Protected Sub New()
            BackColor = Color.Black
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            MyBase.OnPaint(e)
        End Sub
    End Class

    ''' <summary>Waterfall, FFT or AFC view. Clicks report the frequency under the mouse.</summary>
    Public Class AxXMMVView
        Inherits MMControlBase

        Public Event OnLMouseUp(sender As Object, e As _DXMMVViewEvents_OnLMouseUpEvent)
        Public Event OnRMouseDown(sender As Object, e As _DXMMVViewEvents_OnRMouseDownEvent)

        ''' <summary>Frequency (Hz) at the left edge.</summary>
        Public Property wBaseFreq As Integer = 0
        ''' <summary>Frequency span (Hz) across the width.</summary>
        Public Property wWidthFreq As Integer = 3000
        ''' <summary>Marker frequency (Hz); 0 for none.</summary>
        Public Property wCursorFreq As Integer = 0
        ''' <summary>Radio frequency (Hz) for the scale; 0 for audio frequencies.</summary>
        Public Property dwFreqHz As Integer = 0

        Public Sub Draw(handle As Integer)
            Invalidate()
        End Sub

        Public Sub DrawSmallWater(handle As Integer, channel As Integer)
            Invalidate()
        End Sub

        Public Sub DrawFreqErr(handle As Integer)
            Invalidate()
        End Sub

        ''' <summary>The frequency under pixel column x: wBaseFreq + x * wWidthFreq / Width.</summary>
        Private Function FreqAt(x As Integer) As Integer
            Return wBaseFreq + CInt(CLng(x) * wWidthFreq \ Math.Max(Width, 1))
        End Function

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button = MouseButtons.Left Then RaiseEvent OnLMouseUp(Me, New _DXMMVViewEvents_OnLMouseUpEvent(FreqAt(e.X)))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Right Then RaiseEvent OnRMouseDown(Me, New _DXMMVViewEvents_OnRMouseDownEvent(FreqAt(e.X)))
        End Sub
    End Class

    ''' <summary>Level meter. A left click picks a squelch level from 0 (bottom) to 1000 (top).</summary>
    Public Class AxXMMVLvl
        Inherits MMControlBase

        Public Event OnLMouseUp(sender As Object, e As _DXMMVLvlEvents_OnLMouseUpEvent)

        Public Sub Draw(handle As Integer, Optional channel As Integer = 0)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button = MouseButtons.Left Then
                Dim h As Integer = Math.Max(Height, 1)
                Dim level As Integer = Math.Min(Math.Max((h - e.Y) * 1000 \ h, 0), 1000)
                RaiseEvent OnLMouseUp(Me, New _DXMMVLvlEvents_OnLMouseUpEvent(level))
            End If
        End Sub
    End Class

End Namespace
