' Stand-in for the gTrackBar slider control: a plain WinForms TrackBar inside a UserControl; not the
' real library. Value, MinValue, MaxValue and ValueChanged work; the look-and-feel properties are kept
' but have no effect.
Namespace gTrackBar

    Public Class gTrackBar
        Inherits UserControl

        Public Enum eValueBox
            RightAdjust
        End Enum

        Public Enum eShape
            Rect
            Circle
        End Enum

        Public Enum eValueDivisor
            Unit
            Div1
        End Enum

        ''' <summary>
        ''' Raised whenever Value changes, whether set from code or moved by the user.
        ''' </summary>
        Public Event ValueChanged(sender As Object, e As EventArgs)

        Private WithEvents Bar As New TrackBar
        Private _minValue As Integer = 0
        Private _maxValue As Integer = 10
        Private _value As Integer = 0
        Private _syncing As Boolean

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Bar.AutoSize = False
            Bar.TickStyle = TickStyle.None
            Bar.Dock = DockStyle.Fill
            Controls.Add(Bar)
            SyncBar()
        End Sub

        Public Property MinValue As Integer
            Get
                Return _minValue
            End Get
            Set(value As Integer)
                _minValue = value
                If _maxValue < _minValue Then _maxValue = _minValue
                SetValue(_value)
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return _maxValue
            End Get
            Set(value As Integer)
                _maxValue = value
                If _minValue > _maxValue Then _minValue = _maxValue
                SetValue(_value)
            End Set
        End Property

        ''' <summary>
        ''' The slider position, clamped to MinValue..MaxValue.
        ''' </summary>
        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                SetValue(value)
            End Set
        End Property

        ' Kept for the designer; no effect.
        Public Property Label As String
        Public Property LabelFont As Font
        Public Property LabelPadding As Padding
        Public Property LabelShow As Boolean
        Public Property SliderWidthHigh As Single
        Public Property SliderWidthLow As Single
        Public Property TickThickness As Single
        Public Property TickWidth As Integer
        Public Property ValueAdjusted As Single
        Public Property ValueBox As eValueBox
        Public Property ValueBoxShape As eShape
        Public Property ValueBoxSize As Size
        Public Property ValueDivisor As eValueDivisor
        Public Property ValueStrFormat As String

        Private Sub SetValue(newValue As Integer)
            newValue = Math.Max(_minValue, Math.Min(_maxValue, newValue))
            Dim changed As Boolean = newValue <> _value
            _value = newValue
            SyncBar()
            If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub SyncBar()
            _syncing = True
            Bar.SetRange(_minValue, _maxValue)
            Bar.Value = _value
            _syncing = False
        End Sub

        Private Sub Bar_ValueChanged(sender As Object, e As EventArgs) Handles Bar.ValueChanged
            If Not _syncing Then SetValue(Bar.Value)
        End Sub
    End Class
End Namespace
