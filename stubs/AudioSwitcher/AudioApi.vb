' Stand-in for AudioSwitcher.AudioApi: one fixed capture and one fixed playback device whose volume
' is kept in memory; not the real library and no Windows audio behind it.
Namespace AudioSwitcher.AudioApi

    Public Enum DeviceType
        Playback
        Capture
        All
    End Enum
End Namespace

Namespace AudioSwitcher.AudioApi.CoreAudio

    ''' <summary>
    ''' Lists the stand-in devices. Every controller hands out the same two device instances for the
    ''' life of the process, so a volume set through one is read back through another.
    ''' </summary>
    Public Class CoreAudioController

        Private Shared ReadOnly Devices As New List(Of CoreAudioDevice) From {
            New CoreAudioDevice("Stand-in Capture", DeviceType.Capture),
            New CoreAudioDevice("Stand-in Playback", DeviceType.Playback)}

        Public Function GetPlaybackDevices() As IEnumerable(Of CoreAudioDevice)
            Return Devices.Where(Function(d) d.DeviceType = DeviceType.Playback).ToList()
        End Function

        Public Function GetCaptureDevices() As IEnumerable(Of CoreAudioDevice)
            Return Devices.Where(Function(d) d.DeviceType = DeviceType.Capture).ToList()
        End Function
    End Class

    Public Class CoreAudioDevice

        Private ReadOnly _fullName As String
        Private ReadOnly _deviceType As DeviceType
        Private _volume As Double = 50

        Friend Sub New(fullName As String, deviceType As DeviceType)
            _fullName = fullName
            _deviceType = deviceType
        End Sub

        Public ReadOnly Property FullName As String
            Get
                Return _fullName
            End Get
        End Property

        Public ReadOnly Property DeviceType As DeviceType
            Get
                Return _deviceType
            End Get
        End Property

        ''' <summary>
        ''' Volume from 0 to 100; values outside are clamped. Starts at 50.
        ''' </summary>
        Public Property Volume As Double
            Get
                Return _volume
            End Get
            Set(value As Double)
                _volume = Math.Max(0, Math.Min(100, value))
            End Set
        End Property
    End Class
End Namespace
