Imports AudioSwitcher.AudioApi.CoreAudio

''' <summary>
''' The sound card's capture and playback devices, by name and index, and their volumes.
''' </summary>
Public Class soundAPI

    ''' <summary>
    ''' Both device lists are taken once, when soundAPI is created. Devices added or removed later
    ''' aren't seen.
    ''' </summary>
    Private ReadOnly controller As New CoreAudioController
    Private ReadOnly devicesIn As List(Of CoreAudioDevice) = controller.GetCaptureDevices().ToList
    Private ReadOnly devicesOut As List(Of CoreAudioDevice) = controller.GetPlaybackDevices().ToList

    Public ReadOnly Property DeviceListIn As String()
        Get
            ' Names come out in list order, so an index into DeviceListIn is the same index the
            ' volume methods and InputDeviceIndex use.
            Return devicesIn.Select(Function(d) d.FullName).ToArray
        End Get
    End Property

    Public ReadOnly Property DeviceListOut As String()
        Get
            Return devicesOut.Select(Function(d) d.FullName).ToArray
        End Get
    End Property

    ''' <summary>
    ''' -1 when no device has that name.
    ''' </summary>
    Public Function InputDeviceIndex(name As String) As Integer
        ' FindIndex needs an exact, case-sensitive match of FullName and returns the first one.
        Return devicesIn.FindIndex(Function(d) d.FullName = name)
    End Function

    Public Function OutputDeviceIndex(name As String) As Integer
        ' This is the same lookup over the playback list, returning -1 when no name matches.
        Return devicesOut.FindIndex(Function(d) d.FullName = name)
    End Function

    Public Function GetDeviceInVolume(index As Integer) As Double
        ' index must lie within the capture list. A -1 from InputDeviceIndex makes the List
        ' indexer throw ArgumentOutOfRangeException.
        Return devicesIn(index).Volume
    End Function

    Public Sub SetDeviceInVolume(index As Integer, volume As Double)
        devicesIn(index).Volume = volume
    End Sub

    Public Function GetDeviceOutVolume(index As Integer) As Double
        Return devicesOut(index).Volume
    End Function

    Public Sub SetDeviceOutVolume(index As Integer, volume As Double)
        devicesOut(index).Volume = volume
    End Sub

End Class
