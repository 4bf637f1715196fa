Imports System.Runtime.InteropServices

''' <summary>
''' Hamlib 4's C interface as rigAPI calls it. The library is named by its Windows file; on Mono,
''' rigapi.dll.config maps it to libhamlib.so.4. C's long (token_t, pbwidth_t) is IntPtr, and
''' rmode_t is 64 bits wide, so the mode calls convert to and from RMode_t's 32 bits.
''' </summary>
Friend Module Hamlib

    Private Const HamlibDll As String = "libhamlib-4.dll"

    Public Enum split_t
        RIG_SPLIT_OFF = 0
        RIG_SPLIT_ON
    End Enum

    ''' <summary>
    ''' Hamlib's names of the RMode_t members, in the order Enum.GetValues yields them.
    ''' </summary>
    Public ReadOnly str_RMode_t() As String = {"NONE", "AM", "CW", "USB", "LSB", "RTTY", "FM", "WFM", "CWR", "RTTYR", "AMS",
        "PKTLSB", "PKTUSB", "PKTFM", "ECSSUSB", "ECSSLSB", "FAX", "SAM", "SAL", "SAH", "DSB", "FMN", "PKTAM", "P25",
        "D-STAR", "DPMR", "NXDN-VN", "NXDN-N", "DCR", "AMN", "PSK", "PSKR"}

    ''' <summary>
    ''' Icom model name to its default CI-V address (hex, no prefix), from icomradios.csv. Every
    ''' rigAPI reads the file again, so a model already in the table takes the new value.
    ''' </summary>
    Public ReadOnly IcomCIV As New CIVTable

    Public Class CIVTable
        Inherits Dictionary(Of String, String)

        Public Shadows Sub Add(model As String, address As String)
            Me(model) = address
        End Sub
    End Class

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_init(rig_model As Integer) As IntPtr
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_open(rig As IntPtr) As Integer
    End Function

    <DllImport(HamlibDll, EntryPoint:="rig_close", CallingConvention:=CallingConvention.Cdecl)>
    Private Function hamlib_close(rig As IntPtr) As Integer
    End Function

    <DllImport(HamlibDll, EntryPoint:="rig_cleanup", CallingConvention:=CallingConvention.Cdecl)>
    Private Function hamlib_cleanup(rig As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Hamlib 4.5 dereferences a NULL handle in rig_close, so a rig that was never opened, or was
    ''' already freed, is refused here with -RIG_EINVAL, as Hamlib documents for a NULL handle.
    ''' </summary>
    Public Function rig_close(rig As IntPtr) As Integer
        If rig = IntPtr.Zero Then Return -1
        Return hamlib_close(rig)
    End Function

    Public Function rig_cleanup(rig As IntPtr) As Integer
        If rig = IntPtr.Zero Then Return -1
        Return hamlib_cleanup(rig)
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Sub rig_set_debug(debug_level As Integer)
    End Sub

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_token_lookup(rig As IntPtr, name As String) As IntPtr
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_set_conf(rig As IntPtr, token As IntPtr, val As String) As Integer
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_set_freq(rig As IntPtr, vfo As UInteger, freq As Double) As Integer
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_get_freq(rig As IntPtr, vfo As UInteger, ByRef freq As Double) As Integer
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_get_vfo(rig As IntPtr, ByRef vfo As UInteger) As Integer
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_set_split_vfo(rig As IntPtr, rx_vfo As UInteger, split As split_t, tx_vfo As UInteger) As Integer
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_get_split_vfo(rig As IntPtr, rx_vfo As UInteger, ByRef split As split_t, ByRef tx_vfo As UInteger) As Integer
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_set_ptt(rig As IntPtr, vfo As UInteger, ptt As Integer) As Integer
    End Function

    <DllImport(HamlibDll, CallingConvention:=CallingConvention.Cdecl)>
    Public Function rig_get_ptt(rig As IntPtr, vfo As UInteger, ByRef ptt As Integer) As Integer
    End Function

    <DllImport(HamlibDll, EntryPoint:="rig_set_mode", CallingConvention:=CallingConvention.Cdecl)>
    Private Function hamlib_set_mode(rig As IntPtr, vfo As UInteger, mode As ULong, width As IntPtr) As Integer
    End Function

    <DllImport(HamlibDll, EntryPoint:="rig_get_mode", CallingConvention:=CallingConvention.Cdecl)>
    Private Function hamlib_get_mode(rig As IntPtr, vfo As UInteger, ByRef mode As ULong, ByRef width As IntPtr) As Integer
    End Function

    <DllImport(HamlibDll, EntryPoint:="rig_parse_mode", CallingConvention:=CallingConvention.Cdecl)>
    Private Function hamlib_parse_mode(s As String) As ULong
    End Function

    <DllImport(HamlibDll, EntryPoint:="rig_strrmode", CallingConvention:=CallingConvention.Cdecl)>
    Private Function hamlib_strrmode(mode As ULong) As IntPtr
    End Function

    <DllImport(HamlibDll, EntryPoint:="rig_get_info", CallingConvention:=CallingConvention.Cdecl)>
    Private Function hamlib_get_info(rig As IntPtr) As IntPtr
    End Function

    Public Function rig_set_mode(rig As IntPtr, vfo As UInteger, mode As rigAPI.RMode_t, width As Integer) As Integer
        Return hamlib_set_mode(rig, vfo, ToRmode(mode), New IntPtr(width))
    End Function

    Public Function rig_get_mode(rig As IntPtr, vfo As UInteger, ByRef mode As rigAPI.RMode_t, ByRef width As Short) As Integer
        Dim m As ULong
        Dim w As IntPtr
        rig_get_mode = hamlib_get_mode(rig, vfo, m, w)
        mode = FromRmode(m)
        width = CShort(w.ToInt64)
    End Function

    Public Function rig_parse_mode(s As String) As rigAPI.RMode_t
        Return FromRmode(hamlib_parse_mode(s))
    End Function

    Public Function rig_strrmode(mode As rigAPI.RMode_t) As IntPtr
        Return hamlib_strrmode(ToRmode(mode))
    End Function

    ''' <summary>
    ''' The text belongs to Hamlib, so it is copied and never freed here.
    ''' </summary>
    Public Function rig_get_info(rig As IntPtr) As String
        Return Marshal.PtrToStringAnsi(hamlib_get_info(rig))
    End Function

    ''' <summary>
    ''' Bit 31 (RIG_MODE_PSKR) is RMode_t's sign bit, so the bits are copied, not the value.
    ''' </summary>
    Private Function ToRmode(mode As rigAPI.RMode_t) As ULong
        Return BitConverter.ToUInt32(BitConverter.GetBytes(CInt(mode)), 0)
    End Function

    Private Function FromRmode(mode As ULong) As rigAPI.RMode_t
        Return CType(BitConverter.ToInt32(BitConverter.GetBytes(mode), 0), rigAPI.RMode_t)
    End Function

End Module
