' Wraps a Hamlib rig handle for a Windows Forms application. Link settings are kept in the
' registry under "HamLib_" plus the application name, and open() turns them into Hamlib
' configuration tokens before calling rig_open. Before each open, rigctl.exe dumps the chosen
' model's capabilities, which ProcessCaps parses into the mode and VFO lists raised as events.
' After a successful open, a one-second timer runs poll on a pool thread; poll reads frequency,
' mode, VFO, split and PTT and raises OnUpdate. The constructor must run first, since it stores
' the application name used in every settings key and loads the rig list.
Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Timers
Public Class rigAPI

    'Definitions
    Structure struRadioResults
        Dim FreqA As Int64       ' freq in Hz
        Dim FreqB As Int64       ' freq in Hz
        Dim ModeA As String ' radio mode of operation
        Dim ModeB As String ' radio mode of operation
        Dim TXState As Boolean  ' true if transmitting
        Dim SpliState As Boolean ' true if split active
        ''' <summary>
        ''' Holds the code from rig_get_vfo, which VFO2String's table can name.
        ''' </summary>
        Dim VFO As UInt32    ' vfo
    End Structure

    ''' <summary>
    ''' Each mode occupies a single bit, so values can be combined as a mask; bit 20 is not
    ''' assigned. 1I &lt;&lt; 31 sets the sign bit, so RIG_MODE_PSKR is Integer.MinValue, a negative
    ''' number.
    ''' </summary>
    Public Enum RMode_t
        RIG_MODE_NONE = 0            '!< None 
        RIG_MODE_AM = 1 << 0          '!< AM 
        RIG_MODE_CW = 1 << 1         '!< CW 
        RIG_MODE_USB = 1 << 2         '!< USB 
        RIG_MODE_LSB = 1 << 3         '!< LSB 
        RIG_MODE_RTTY = 1 << 4        '!< RTTY 
        RIG_MODE_FM = 1 << 5          '!< FM 
        RIG_MODE_WFM = 1 << 6         '!< Broadcast WFM 
        RIG_MODE_CWR = 1 << 7         '!< CW reverse 
        RIG_MODE_RTTYR = 1 << 8       '!< RTTY reverse 
        RIG_MODE_AMS = 1 << 9         '!< Args mode 
        RIG_MODE_PKTLSB = 1 << 10     '!< Packet/Digi LSB 
        RIG_MODE_PKTUSB = 1 << 11     '!< Packet/Digi USB 
        RIG_MODE_PKTFM = 1 << 12      '!< Packet/Digi FM 
        RIG_MODE_ECSSUSB = 1 << 13    '!< Exalted Carrier Single Sideband USB 
        RIG_MODE_ECSSLSB = 1 << 14    '!< Exalted Carrier Single Sideband LSB 
        RIG_MODE_FAX = 1 << 15        '!< Facsimile mode 
        RIG_MODE_SAM = 1 << 16        '!< Synchronous AM double sideband 
        RIG_MODE_SAL = 1 << 17        '!< Synchronous AM lower sideband 
        RIG_MODE_SAH = 1 << 18        '!< Synchronous AM upper (higher) sideband 
        RIG_MODE_DSB = 1 << 19        '!< Double sideband suppressed carrier 
        RIG_MODE_FMN = 1 << 21        '!< FM narrow 
        RIG_MODE_PKTAM = 1 << 22      '!< Packet/Digi AM 
        RIG_MODE_P25 = 1 << 23        '!< APCO Project 25 
        RIG_MODE_DSTAR = 1 << 24      '!< Ultra narrow non-CW for WinDSTAR 
        RIG_MODE_DPMR = 1 << 25       '!< Digital Private Mobile Radio
        RIG_MODE_NXDNVN = 1 << 26     '!< Icom NXDN Vioce + Data
        RIG_MODE_NXDN_N = 1 << 27     '!< Icom NXDN Data only (Narrow)
        RIG_MODE_DCR = 1 << 28        '!< Icom DCR Digital Coded Squelch
        RIG_MODE_AMN = 1 << 29        '!< Analog AM Narrow
        RIG_MODE_PSK = 1 << 30        '!< PSK keying
        RIG_MODE_PSKR = (1I << 31)    '!< PSK keying reverse
    End Enum

    ''' <summary>
    ''' Values count up from 0 in declaration order. GetErrorMessage matches the absolute value of a
    ''' Hamlib status against them.
    ''' </summary>
    Public Enum RigError
        OK
        '!< Command completed successfully 
        InvalidParameter
        '!< Invalid parameter 
        InvalidConfiguration
        '!< Invalid configuration (serial,..) 
        MemoryShortage
        '!< Memory shortage 
        NotImplemented
        '!< Function not implemented, but
        '!< will be 
        Timeout
        '!< Communication timed out 
        IO
        '!< IO error, including open failed 
        Internal
        '!< Internal Hamlib error, huh! 
        Protocol
        '!< Protocol error 
        CommandRejected
        '!< Command rejected by the rig 
        ArgTruncated
        '!< Command performed, but arg truncated 
        FunctionNotAvailable
        '!< Function not available 
        VFONotTargetable
        '!< VFO not targetable 
        BusError
        '!< Error talking on the bus 
        BusBusy
        '!< Collision on the bus 
        InvalidRigHandle
        '!< NULL Rig handle or any invalid
        '! pointer parameter in get arg 
        InvalidVFO
        '!< Invalid VFO 
        ArgumentDomain
        '!< Argument out of domain of func 

    End Enum

    ''' <summary>
    ''' One row of rigs.txt, parsed by PopulateRigDefs and handed to the Config dialog.
    ''' </summary>
    Public Structure rigdef
        Dim rignumber As Integer
        Dim manufacture As String
        Dim model As String
        Dim version As String
        Dim status As String
    End Structure
    ''' <summary>
    ''' Carries the settings to and from the Config dialog in Configure; every field is text except
    ''' AutoModes and isIcom.
    ''' </summary>
    Public Structure SerialDef
        Dim ComPort As String
        Dim Speed As String
        Dim databits As String
        Dim Parity As String
        Dim StopBits As String
        Dim Handshake As String
        Dim DTRState As String
        Dim RTState As String
        Dim WriteDelay As String
        Dim Pacing As String
        Dim RigManuf As String
        Dim RigModel As String
        Dim RigID As String
        Dim CIVAddress As String
        Dim NetAddress As String
        Dim NetPort As String
        Dim AutoModes As Boolean
        Dim isIcom As Boolean
    End Structure
    ''' <summary>
    ''' These are the first two characters of the executable path, e.g. "D:" for "D:\Tools\app.exe".
    ''' The hamlib folder holding rigctl.exe, rigs.txt and icomradios.csv is looked for at the root
    ''' of that drive.
    ''' </summary>
    Private drive As String = Application.ExecutablePath.Substring(0, 2)
    ''' <summary>
    ''' Fires every 1000 ms on a pool thread and calls poll. Start() starts it after a successful
    ''' open, and close() stops it.
    ''' </summary>
    Private polltimer As New Timers.Timer(1000)
    ''' <summary>
    ''' Ticks every 10 ms only while open() blocks in rig_open; each tick adds one to OpenCtr.
    ''' </summary>
    Private WithEvents OpenTimer As New Timers.Timer(10)
    ''' <summary>
    ''' Holds key/value pairs from the last rigctl capability dump. The first occurrence of a key is
    ''' kept.
    ''' </summary>
    Private RigCaps As New Dictionary(Of String, String)()
    ''' <summary>
    ''' Held for every Hamlib call on the handle, so poll's pool thread and the caller's thread never
    ''' use it at once, and close() never frees it under a poll.
    ''' </summary>
    Private ReadOnly hamlibLock As New Object

    'Events
    Public Event RigConnected(status As Boolean)
    Public Event OnBackend(mfr As String, model As String, version As String, status As String)
    Public Event OnVFOList(vfos As List(Of String))
    Public Event OnModeList(modes As List(Of String))
    Public Event OnPoll()
    Public Event OnUpdate(status As struRadioResults)

    'Properties
    Private rig_index As Integer

    ''' <summary>
    ''' Holds the VFO names from the capability dump's VFO_list, raised through OnVFOList.
    ''' </summary>
    Private vfo As New List(Of String)
    ''' <summary>
    ''' modes and modes_t are parallel lists: the name at index i belongs to the mode value at index
    ''' i. ProcessCaps fills them, or GetModes does when AutoModes is on.
    ''' </summary>
    Private modes As New List(Of String)
    Private modes_t As New List(Of RMode_t)
    ''' <summary>
    ''' Reused in open() for both token names and the values sent with them.
    ''' </summary>
    Private token As String = ""
    Private OpenCtr As Integer = 0
    Private AppName As String = ""
    Private rigdefs As New List(Of rigdef)
    Private RCaps() As String

    ''' <summary>
    ''' Native handle from rig_init. It is zero after close() or after a failed rig_open.
    ''' </summary>
    Dim RIG_P As IntPtr
    ''' <summary>
    ''' Holds the last Hamlib status. Any call overwrites it, including calls from poll's pool
    ''' thread.
    ''' </summary>
    Private RIG_RESULT As RigError
    ''' <summary>
    ''' Set by open() and close(). fstate, not this flag, is what gates poll.
    ''' </summary>
    Public Connected As Boolean

    Private fNetAddress As String = "127.0.0.1"
    Private fNetPort As String = "4523"
    Private fAutoModes As Boolean = False
    Private fCIVaddress As String = ""
    Private fRigDelay As String = "15"
    Private fRigPacing As String = "0"
    Private fRigRetry As String = "3"
    Private fRigTimeOut As String = "5000"
    Private fRigSerialSpeed As String = "9600"
    Private fRigPort As String = ""
    Private fRigDataBits As String = "8"
    Private fRigStopBits As String = "1"
    Private fRigSerialParity As String = "None"
    Private fRigHandshake As String = "None"
    Private fRigRTSState As String = "Unset"
    Private fRigDTRState As String = "Unset"
    ''' <summary>
    ''' Refreshed by every poll and by the setter.
    ''' </summary>
    Private fRigFrequency_Main As Double
    ''' <summary>
    ''' Only the setter writes this, so it holds the last value sent rather than what the rig
    ''' reports.
    ''' </summary>
    Private fRigFrequency_Sub As Double
    Private fRigMode_Main As RMode_t
    Private fRigMode_Sub As RMode_t
    Private fRigModel As Integer = 1
    Private fRigName As String = "Hamlib"
    Private fRigModelName As String = "Dummy"
    ''' <summary>
    ''' True only between a successful rig_open and close(); poll returns at once while it is false.
    ''' </summary>
    Private fstate As Boolean = False
    Private fmodelist As String
    Private ftx As Int16
    Private fsplit As Boolean
    ''' <summary>
    ''' Both VFO fields are filled ByRef by poll's rig_get_vfo and rig_get_split_vfo calls.
    ''' </summary>
    Private frxvfo As UInt32
    Private ftxvfo As UInt32
    Private fapiversion As String
    Private fisIcom As Boolean = False


    Public Property IsIcom As Boolean
        Get
            Return fisIcom
        End Get
        Set(value As Boolean)
            fisIcom = value
        End Set
    End Property

    Public Property Rig_NetAddress As String
        Get
            ' Each read goes back to the registry with the cached field as the default, so a
            ' stored value wins. Unlike the serial getters below, an empty stored string is
            ' accepted as is.
            fNetAddress = GetSetting("HamLib_" & AppName, "RigSettings", "NetAddress", fNetAddress)
            Return fNetAddress
        End Get
        Set(value As String)
            fNetAddress = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "NetAddress", fNetAddress)
        End Set
    End Property
    Public Property Rig_NetPort As String
        Get
            fNetPort = GetSetting("HamLib_" & AppName, "RigSettings", "NetPort", fNetPort)
            Return fNetPort
        End Get
        Set(value As String)
            fNetPort = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "NetPort", fNetPort)
        End Set
    End Property

    Public Property Rig_AutoModes As Boolean
        Get
            ' GetSetting returns text, which is converted to Boolean on assignment. A stored
            ' "True" or "False" round-trips; any other text throws InvalidCastException.
            fAutoModes = GetSetting("HamLib_" & AppName, "RigSettings", "AutoModes", fAutoModes)
            Return fAutoModes
        End Get
        Set(value As Boolean)
            fAutoModes = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "AutoModes", fAutoModes)
        End Set
    End Property

    Public Property Rig_CIVAddress As String
        Get
            fCIVaddress = GetSetting("HamLib_" & AppName, "RigSettings", "CIVAddress", fCIVaddress)
            Return fCIVaddress
        End Get
        Set(value As String)
            fCIVaddress = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "CIVAddress", fCIVaddress)
        End Set
    End Property

    Public Property Rig_Delay As String
        Get
            ' An empty stored value is ignored and the cached field is kept. A blank entry
            ' therefore falls back to the last known value, which starts as "15".
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "Delay", fRigDelay)
            If s <> "" Then
                fRigDelay = s
            End If
            Return fRigDelay
        End Get
        Set(value As String)
            fRigDelay = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "Delay", fRigDelay)
        End Set
    End Property

    Public Property Rig_Pacing As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "Pacing", fRigPacing)
            If s <> "" Then
                fRigPacing = s
            End If
            Return fRigPacing
        End Get
        Set(value As String)
            fRigPacing = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "Pacing", fRigPacing)
        End Set
    End Property

    Public Property Rig_Retry As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "Retry", fRigRetry)
            If s <> "" Then
                fRigRetry = s
            End If
            Return fRigRetry
        End Get
        Set(value As String)
            fRigRetry = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "Retry", fRigRetry)
        End Set
    End Property

    Public Property Rig_Timeout As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "TimeOut", fRigTimeOut)
            If s <> "" Then
                fRigTimeOut = s
            End If
            Return fRigTimeOut
        End Get
        Set(value As String)
            fRigTimeOut = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "TimeOut", fRigTimeOut)
        End Set
    End Property

    Public Property Rig_SerialSpeed As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "SerialSpeed", fRigSerialSpeed)
            If s <> "" Then
                fRigSerialSpeed = s
            End If
            Return fRigSerialSpeed
        End Get

        Set(value As String)
            fRigSerialSpeed = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "SerialSpeed", fRigSerialSpeed)
        End Set
    End Property

    Public Property Rig_Port As String
        Get
            ' The value "Network" makes open() build the pathname from Rig_NetAddress and
            ' Rig_NetPort and skip every serial setting.
            fRigPort = GetSetting("HamLib_" & AppName, "RigSettings", "COMPort", fRigPort)
            Return fRigPort
        End Get
        Set(value As String)
            fRigPort = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "COMPort", fRigPort)
        End Set
    End Property

    Public Property Rig_DataBits As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "DataBits", fRigDataBits)
            If s <> "" Then
                fRigDataBits = s
            End If
            Return fRigDataBits
        End Get
        Set(value As String)
            fRigDataBits = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "DataBits", fRigDataBits)
        End Set
    End Property

    Public Property Rig_Stopbits As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "StopBits", fRigStopBits)
            If s <> "" Then
                fRigStopBits = s
            End If
            Return fRigStopBits
        End Get
        Set(value As String)
            fRigStopBits = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "StopBits", fRigStopBits)
        End Set
    End Property

    Public Property Rig_Parity As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "Parity", fRigSerialParity)
            If s <> "" Then
                fRigSerialParity = s
            End If
            Return fRigSerialParity
        End Get
        Set(value As String)
            fRigSerialParity = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "Parity", fRigSerialParity)
        End Set
    End Property

    Public Property Rig_Handshake As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "Handshake", fRigHandshake)
            If s <> "" Then
                fRigHandshake = s
            End If
            Return fRigHandshake
        End Get
        Set(value As String)
            fRigHandshake = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "Handshake", fRigHandshake)
        End Set
    End Property

    Public Property Rig_RTSState As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "RTSState", fRigRTSState)
            If s <> "" Then
                fRigRTSState = s
            End If
            Return fRigRTSState
        End Get
        Set(value As String)
            fRigRTSState = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "RTSState", fRigRTSState)

        End Set
    End Property

    Public Property Rig_DTRState As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "DTRState", fRigDTRState)
            If s <> "" Then
                fRigDTRState = s
            End If

            Return fRigDTRState
        End Get
        Set(value As String)
            fRigDTRState = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "DTRState", fRigDTRState)

        End Set
    End Property


    Public Property Rig_Frequency_Main As Double
        Get
            Return fRigFrequency_Main
        End Get
        Set(value As Double)
            fRigFrequency_Main = value
            Dim msg As String
            Dim ret As Integer
            SyncLock hamlibLock
                ' VFO code &H4000000 is the one VFO2String names MAIN. The cached value is set
                ' before the call and kept even when the rig refuses it; the next poll replaces it
                ' with what the rig reports.
                ret = rig_set_freq(RIG_P, &H4000000, fRigFrequency_Main)
            End SyncLock
            If ret <> 0 Then
                msg = GetErrorMessage(ret)
                System.Windows.Forms.MessageBox.Show(msg)
            End If
        End Set
    End Property
    Public Property Rig_Frequency_Sub As Double
        Get
            Return fRigFrequency_Sub
        End Get
        Set(value As Double)
            fRigFrequency_Sub = value
            Dim msg As String

            Dim ret As Integer
            SyncLock hamlibLock
                ' &H2000000 is SUB in VFO2String's table. On failure the error text is shown in a
                ' message box on the caller's thread.
                ret = rig_set_freq(RIG_P, &H2000000, fRigFrequency_Sub)
            End SyncLock
            If ret <> 0 Then
                msg = GetErrorMessage(ret)
                System.Windows.Forms.MessageBox.Show(msg)
            End If


        End Set
    End Property
    Public Property Rig_Mode_Main As RMode_t
        Get
            Return fRigMode_Main
        End Get
        Set(value As RMode_t)
            fRigMode_Main = value
            Dim ret As Integer
            SyncLock hamlibLock
                ret = rig_set_mode(RIG_P, &H4000000, fRigMode_Main, 0)
            End SyncLock
            If ret <> 0 Then
                Dim msg = GetErrorMessage(ret)
                System.Windows.Forms.MessageBox.Show(msg)
            End If
        End Set
    End Property
    Public Property Rig_Mode_Sub As RMode_t
        Get
            Return fRigMode_Sub
        End Get
        Set(value As RMode_t)
            fRigMode_Sub = value
            Dim ret As Integer
            SyncLock hamlibLock
                ret = rig_set_mode(RIG_P, &H2000000, fRigMode_Sub, 0)
            End SyncLock
            If ret <> 0 Then
                Dim msg = GetErrorMessage(ret)
                System.Windows.Forms.MessageBox.Show(msg)
            End If

        End Set
    End Property
    Public Property Rig_Model As Integer
        Get
            ' CInt throws if the registry holds non-numeric text. When nothing is stored, the
            ' default of 1 is used.
            fRigModel = CInt(GetSetting("HamLib_" & AppName, "RigSettings", "RigID", fRigModel.ToString))
            Return fRigModel
        End Get
        Set(value As Integer)
            fRigModel = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "RigID", fRigModel.ToString)
        End Set
    End Property

    Public Property Rig_Name As String
        Get
            Dim s = GetSetting("HamLib_" & AppName, "RigSettings", "RigManuf", fRigName)
            If s <> "" Then
                fRigName = s
            End If
            Return fRigName
        End Get
        Set(value As String)
            fRigName = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "RigManuf", fRigName)

        End Set
    End Property

    Public Property Rig_ModelName As String
        Get
            fRigModelName = GetSetting("HamLib_" & AppName, "RigSettings", "RigModelName", fRigModelName)

            Return fRigModelName
        End Get
        Set(value As String)
            fRigModelName = value
            SaveSetting("HamLib_" & AppName, "RigSettings", "RigModelName", fRigModelName)
        End Set
    End Property

    Public ReadOnly Property Rig_State As Boolean
        Get
            Return fstate
        End Get
    End Property

    Public ReadOnly Property Rig_ModeList As String
        Get
            Return fmodelist
        End Get

    End Property

    Public Property Rig_TX As Int16
        Get
            Return ftx
        End Get
        Set(value As Int16)
            ftx = value
            SyncLock hamlibLock
                ' The returned status is not examined. ftx is changed only here; poll reports the
                ' rig's PTT only through OnUpdate's TXState.
                rig_set_ptt(RIG_P, &H4000000, ftx)
            End SyncLock
        End Set
    End Property

    Public Property Split As Boolean
        Get
            Return fsplit
        End Get
        Set(value As Boolean)
            fsplit = value

            SyncLock hamlibLock
                ' RXVFO comes from the last poll, and both the letter codes (1, 2) and the
                ' MAIN/SUB codes are accepted. With RXVFO still 0, as before the first poll,
                ' neither branch runs and only fsplit changes; the next poll overwrites fsplit
                ' from the rig.
                If (RXVFO = &H1) Or (RXVFO = &H4000000) Then
                    If value = True Then
                        rig_set_split_vfo(RIG_P, &H4000000, split_t.RIG_SPLIT_ON, &H2000000)
                    Else
                        rig_set_split_vfo(RIG_P, &H4000000, split_t.RIG_SPLIT_OFF, &H4000000)
                    End If

                ElseIf (RXVFO = &H2) Or (RXVFO = &H2000000) Then
                    If value = True Then
                        rig_set_split_vfo(RIG_P, &H2000000, split_t.RIG_SPLIT_ON, &H4000000)
                    Else
                        rig_set_split_vfo(RIG_P, &H2000000, split_t.RIG_SPLIT_OFF, &H2)
                    End If

                End If
            End SyncLock
        End Set
    End Property

    Public ReadOnly Property RXVFO As UInt32
        Get
            Return frxvfo
        End Get
    End Property
    Public ReadOnly Property TXVFO As UInt32
        Get
            Return ftxvfo
        End Get
    End Property
    Public ReadOnly Property API_Version As String
        Get
            Return fapiversion
        End Get
    End Property

    ''' <summary>
    ''' Finds which modes the rig accepts. It sets each RMode_t on MAIN under the lock, keeps those
    ''' that return OK, then restores the mode read first, so the rig's mode really changes during
    ''' the probe. Only the last status, that of the restore, is left in RIG_RESULT.
    ''' </summary>
    Public Sub GetModes()

        Dim val As RMode_t
        Dim width As Int16
        SyncLock hamlibLock
            RIG_RESULT = rig_get_mode(RIG_P, &H4000000, val, width)
            modes.Clear()
            modes_t.Clear()
            ' Enum.GetValues returns values in unsigned order, which here matches declaration
            ' order from NONE to PSKR. The index i lines up with str_RMode_t only while that array
            ' lists names in the same order.
            Dim vals As Array = System.Enum.GetValues(GetType(RMode_t))
            Dim i As Integer = 0
            For Each md As RMode_t In vals
                RIG_RESULT = rig_set_mode(RIG_P, &H4000000, md, 0)
                If RIG_RESULT = RigError.OK Then
                    modes.Add(str_RMode_t(i))
                    modes_t.Add(md)
                End If
                i += 1
            Next
            'restore current mode   
            RIG_RESULT = rig_set_mode(RIG_P, &H4000000, val, 0)
        End SyncLock
        RaiseEvent OnModeList(modes)
    End Sub

    ''' <summary>
    ''' Looks a mode up in modes_t and returns the name at the same index in modes. NONE returns
    ''' Nothing. A mode absent from modes_t gives index -1, and modes(-1) throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Function rig_strrmode1(mode As RMode_t) As String
        Dim i As Integer

        If mode = RMode_t.RIG_MODE_NONE Then

            Exit Function
        End If

        i = modes_t.IndexOf(mode)
        Return modes(i)
    End Function
    ''' <summary>
    ''' fstate is cleared and the poll timer stopped before the handle is closed, so later ticks
    ''' return at once; a tick already in poll finishes its calls before the handle is closed.
    ''' Exceptions are swallowed and RigConnected(False) is raised in every case.
    ''' </summary>
    Sub close()

        Try
            fstate = False

            polltimer.Stop()
            SyncLock hamlibLock
                rig_close(RIG_P)
                rig_cleanup(RIG_P)
                RIG_P = IntPtr.Zero
            End SyncLock
            Connected = False
        Catch ex As Exception
            fstate = False
        End Try

        RaiseEvent RigConnected(False)

    End Sub
    ''' <summary>
    ''' Runs rigctl with "-m &lt;model&gt; -u", e.g. "-m 1 -u" for model 1, and passes its standard
    ''' output to ProcessCaps. The output is read to the end before WaitForExit, so the child never
    ''' blocks on a full pipe.
    ''' </summary>
    Private Sub DumpCaps()
        ' The executable's drive, as in PopulateRigDefs.
        Dim exe = drive & "\hamlib\bin\rigctl.exe"
        Dim args = "-m " & Rig_Model.ToString & " -u"
        Dim pi As New ProcessStartInfo
        Dim p As New Process           ' Executes the file.
        pi.Arguments = args
        pi.FileName = exe
        pi.RedirectStandardOutput = True
        pi.UseShellExecute = False
        pi.WindowStyle = ProcessWindowStyle.Hidden
        p.StartInfo = pi
        p.Start()
        Dim output = p.StandardOutput.ReadToEnd
        p.WaitForExit()
        p.Dispose()
        ProcessCaps(output)

    End Sub
    ''' <summary>
    ''' Steps run in a fixed order: capabilities are dumped, a fresh handle is made, configuration
    ''' tokens are set, then rig_open is called. Each token is looked up by name with
    ''' rig_token_lookup and set with rig_set_conf. The first refused setting shows a message box
    ''' and returns its code without opening.
    ''' </summary>
    Function open() As RigError

        DumpCaps()
        ' A handle left by an open that stopped at a refused setting is freed before the next one
        ' is made. It is kept until then, so calls made in between get Hamlib's error.
        If Not fstate Then rig_cleanup(RIG_P)
        RIG_P = rig_init(Rig_Model)

        rig_set_debug(3)

        token = "rig_pathname"
        Dim tok_val = rig_token_lookup(RIG_P, token)
        If Rig_Port = "Network" Then
            token = Rig_NetAddress & ":" & Rig_NetPort
        Else
            token = Rig_Port
        End If
        RIG_RESULT = rig_set_conf(RIG_P, tok_val, token)
        If RIG_RESULT <> RigError.OK Then
            'error condition
            System.Windows.Forms.MessageBox.Show("An error has occured setting the rig pathname")
            Return RIG_RESULT
        End If
        If Rig_Port <> "Network" Then
            ' The CIV address is sent only for a serial Icom rig with a non-empty address; And
            ' evaluates both sides. The text gets a 0x prefix, so a stored "94" is sent as "0x94".
            If Rig_CIVAddress <> "" And IsIcom = True Then
                token = "civaddr"
                tok_val = rig_token_lookup(RIG_P, token)
                token = "0x" & Rig_CIVAddress
                RIG_RESULT = rig_set_conf(RIG_P, tok_val, token)
                If RIG_RESULT <> RigError.OK Then
                    'error condition
                    System.Windows.Forms.MessageBox.Show("An error has occured setting the CIV address")
                    Return RIG_RESULT
                End If
            End If
            token = "serial_speed"
            tok_val = rig_token_lookup(RIG_P, token)
            RIG_RESULT = rig_set_conf(RIG_P, tok_val, Rig_SerialSpeed)
            If RIG_RESULT <> RigError.OK Then
                'error condition
                System.Windows.Forms.MessageBox.Show("An error has occured setting the serial speed")
                Return RIG_RESULT
            End If

            token = "timeout"
            RIG_RESULT = rig_set_conf(RIG_P, rig_token_lookup(RIG_P, token), "500")
            If RIG_RESULT <> RigError.OK Then
                'error condition
                System.Windows.Forms.MessageBox.Show("An error has occured setting the timeout")
                Return RIG_RESULT
            End If

            token = "retry"
            RIG_RESULT = rig_set_conf(RIG_P, rig_token_lookup(RIG_P, token), Rig_Retry)
            If RIG_RESULT <> RigError.OK Then
                'error condition
                System.Windows.Forms.MessageBox.Show("An error has occured setting the retry count")
                Return RIG_RESULT
            End If

            token = "post_write_delay"
            RIG_RESULT = rig_set_conf(RIG_P, rig_token_lookup(RIG_P, token), Rig_Delay)
            If RIG_RESULT <> RigError.OK Then
                'error condition
                System.Windows.Forms.MessageBox.Show("An error has occured setting the write delay")
                Return RIG_RESULT
            End If

            token = "write_delay"
            RIG_RESULT = rig_set_conf(RIG_P, rig_token_lookup(RIG_P, token), Rig_Pacing)
            If RIG_RESULT <> RigError.OK Then
                'error condition
                System.Windows.Forms.MessageBox.Show("An error has occured setting the pacing")

                Return RIG_RESULT
            End If
        End If

        ' rig_open blocks this thread while OpenTimer keeps counting, so OpenCtr measures roughly
        ' how long the open took. Above 250 ticks, about 2.5 s, the result is forced to Timeout
        ' even if rig_open returned OK, and the failure path below closes the handle.
        OpenCtr = 0
        OpenTimer.Enabled = True
        RIG_RESULT = rig_open(RIG_P)
        OpenTimer.Enabled = False
        If OpenCtr > 250 Then
            RIG_RESULT = RigError.Timeout
        End If
        If RIG_RESULT = RigError.OK Then
            fstate = True

            If Rig_AutoModes Then
                ' ProcessCaps leaves both mode lists empty when AutoModes is on, so GetModes fills
                ' them here by probing the open rig.
                GetModes()
            End If

        Else
            fstate = False
            ' On failure the handle is closed and freed before returning, and dropped so that a
            ' later close() does not free it again.
            rig_close(RIG_P)
            rig_cleanup(RIG_P)
            RIG_P = IntPtr.Zero
            System.Windows.Forms.MessageBox.Show("rig_open: error =  " & RIG_RESULT.ToString & Chr(10) & GetErrorMessage(RIG_RESULT))
        End If

        If RIG_RESULT = RigError.OK Then
            Connected = True
            RaiseEvent RigConnected(True)
            ' Polling starts only after RigConnected(True) has been raised.
            Start()
        Else
            Connected = False
            RaiseEvent RigConnected(False)

        End If

        Return RIG_RESULT
    End Function

    Sub Start()
        ' radio status poll
        polltimer.Start()


    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread, because System.Timers.Timer raises Elapsed there. OnUpdate
    ''' handlers that touch Windows Forms controls must marshal back to the UI thread.
    ''' </summary>
    Private Sub poll(sender As Object, e As ElapsedEventArgs)
        Dim frequency As Double
        Dim mode As RMode_t
        Dim width As Int16
        Dim split As split_t
        Dim ptt As Int32

        Dim rigres As struRadioResults
        rigres = New struRadioResults()

        If Not fstate Then
            Return
        End If

        ' VFO 1 is VFOA (see VFO2String). Only the A-side fields of rigres are filled; FreqB and
        ' ModeB keep their defaults. Each call overwrites RIG_RESULT, so only the PTT call's
        ' status is kept. close() may have run since the check above.
        SyncLock hamlibLock
            If Not fstate Then Return
            RIG_RESULT = rig_get_freq(RIG_P, 1, frequency)
            RIG_RESULT = rig_get_mode(RIG_P, 1, mode, width)
            RIG_RESULT = rig_get_vfo(RIG_P, frxvfo)
            RIG_RESULT = rig_get_split_vfo(RIG_P, 1, split, ftxvfo)
            RIG_RESULT = rig_get_ptt(RIG_P, 1, ptt)
        End SyncLock
        fRigFrequency_Main = frequency
        fRigMode_Main = mode
        ' If the rig reports a mode missing from modes_t, ModeToString throws and OnUpdate is not
        ' raised for this tick.
        rigres.ModeA = ModeToString(mode)
        rigres.FreqA = frequency
        rigres.VFO = frxvfo
        ' Any split value other than RIG_SPLIT_OFF counts as split on.
        If split = split_t.RIG_SPLIT_OFF Then
            fsplit = False
        Else
            fsplit = True
        End If
        rigres.SpliState = fsplit
        ' Any non-zero PTT value means transmitting.
        rigres.TXState = (ptt <> 0)

        RaiseEvent OnUpdate(rigres)

    End Sub

    Function ModeToString(ByVal mode As RMode_t) As String
        Return rig_strrmode1(mode)
    End Function

    ''' <summary>
    ''' Reverse of rig_strrmode1. The name must match an entry of modes exactly, case included, or
    ''' modes_t(-1) throws.
    ''' </summary>
    Private Function rig_rmodestr1(mode As String) As RMode_t
        Dim i As Integer

        i = modes.IndexOf(mode)
        Return modes_t(i)
    End Function
    ''' <summary>
    ''' AppName is stored first because every settings key is built from it. The poll handler is
    ''' attached here, but the timer stays stopped until open() succeeds. PopulateRigDefs throws if
    ''' icomradios.csv cannot be read, so the hamlib folder must exist before construction.
    ''' </summary>
    Sub New(_appname As String)
        AppName = _appname
        AddHandler polltimer.Elapsed, New ElapsedEventHandler(AddressOf poll)
        polltimer.Stop()
        PopulateRigDefs()
        fstate = False

    End Sub

    Function GetErrorMessage(val As RigError) As String
        Dim msg As String
        msg = "OK"

        ' Hamlib reports errors as negative numbers, so the absolute value is matched against
        ' RigError. For example, -5 becomes 5 (Timeout) and gives "communication timed out". Zero
        ' and any value outside 1 to 17 keep "OK".
        Select Case Math.Abs(CInt(val))
        Case RigError.InvalidParameter
            msg = "invalid parameter"
        Case RigError.InvalidConfiguration
            msg = " invalid configuration (serial,..)"
        Case RigError.MemoryShortage
            msg = "memory shortage"
        Case RigError.NotImplemented
            msg = "function not implemented, but will be"
        Case RigError.FunctionNotAvailable
            msg = "Function not available"
        Case RigError.Timeout
            msg = "communication timed out"

        Case RigError.IO
            msg = "IO error, including open failed"

        Case RigError.Internal
            msg = "Internal hamlib error, huh!"

        Case RigError.Protocol
            msg = "Protocol error"

        Case RigError.CommandRejected
            msg = "Command rejected by the rig"

        Case RigError.ArgTruncated
            msg = "Command performed, but arg truncated"

        Case RigError.VFONotTargetable
            msg = "VFO not targetable"

        Case RigError.BusError
            msg = "Error talking on the bus"

        Case RigError.BusBusy
            msg = "Collision on the bus"

        Case RigError.InvalidRigHandle
            msg = "NULL RIG handle or any invalid pointer parameter in get arg"

        Case RigError.InvalidVFO
            msg = "Invalid VFO"

        Case RigError.ArgumentDomain
            msg = "Argument out of domain of func"

        End Select

        Return msg
    End Function

    ''' <summary>
    ''' Loads the Icom CIV table and the list of rigs offered by Configure. rigs.txt is generated
    ''' once from rigctl -l and then reused, so deleting it makes the next construction rebuild it.
    ''' </summary>
    Private Sub PopulateRigDefs()

        Dim rigdata() As String
        Dim rigdefdata() As String

        Dim defFileName As String = drive & "\hamlib\rigs.txt"
        Dim icomdefs As String = drive & "\hamlib\icomradios.csv"
        Dim exe = drive & "\hamlib\bin\rigctl.exe"

        ' build from rigctl if not there
        If Not System.IO.File.Exists(defFileName) Then
            Dim p As New Process           ' Executes the file.
            Dim pi As New ProcessStartInfo    ' Stores information about how to execute a file.
            pi.FileName = exe
            pi.Arguments = "-l > " & defFileName
            ' Standard output is captured and written to defFileName after the process exits.
            pi.RedirectStandardOutput = True
            pi.UseShellExecute = False
            pi.WindowStyle = ProcessWindowStyle.Hidden   ' Makes the window hidden.
            p.StartInfo = pi                   ' Grab the file.
            p.Start()
            Dim output As String = p.StandardOutput.ReadToEnd
            p.WaitForExit()
            File.WriteAllText(defFileName, output)
        End If

        rigdata = System.IO.File.ReadAllLines(icomdefs)

        For Each line In rigdata
            Dim recs = line.Split(",")
            ' The first field is the key and the third field the value. A line with fewer than
            ' three comma-separated fields throws IndexOutOfRangeException.
            IcomCIV.Add(recs(0), recs(2))
        Next

        rigdefdata = System.IO.File.ReadAllLines(defFileName)


        For Each line In rigdefdata
            ' Lines containing "Rig #" are treated as headers. Every other line is read as fixed
            ' columns: characters 0–7 number, 8–30 manufacturer, 31–54 model, 55–70 version, and
            ' status from 71 on. A line shorter than 71 characters, including a blank one, makes
            ' Substring throw.
            If Not line.Contains("Rig #") Then
                Dim rd As New rigdef
                rd.rignumber = Integer.Parse(line.Substring(0, 8).Trim)
                rd.manufacture = line.Substring(8, 23).Trim
                rd.model = line.Substring(31, 24).Trim
                rd.version = line.Substring(55, 16).Trim
                rd.status = line.Substring(71).Trim
                rigdefs.Add(rd)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies the stored settings into a SerialDef, lets the Config dialog edit it, then writes
    ''' every field back through the property setters, each of which saves to the registry except
    ''' IsIcom, which is kept only in memory. isIcom is not filled in on the way in. CInt on RigID
    ''' throws if the dialog returns non-numeric text.
    ''' </summary>
    Sub Configure(f As Control)
        Dim d As New Config(rigdefs, f)
        Dim sDef As New SerialDef
        Dim defc As SerialDef
        sDef.ComPort = Rig_Port
        sDef.databits = Rig_DataBits
        sDef.DTRState = Rig_DTRState
        sDef.Handshake = Rig_Handshake
        sDef.Pacing = Rig_Pacing
        sDef.Parity = Rig_Parity
        sDef.RigManuf = Rig_Name
        sDef.RigModel = Rig_ModelName
        sDef.RigID = Rig_Model.ToString
        sDef.RTState = Rig_RTSState
        sDef.Speed = Rig_SerialSpeed
        sDef.StopBits = Rig_Stopbits
        sDef.WriteDelay = Rig_Delay
        sDef.AutoModes = Rig_AutoModes
        sDef.CIVAddress = Rig_CIVAddress
        sDef.NetAddress = Rig_NetAddress
        sDef.NetPort = Rig_NetPort

        defc = d.execute(sDef)

        Rig_Port = defc.ComPort
        Rig_DataBits = defc.databits
        Rig_DTRState = defc.DTRState
        Rig_Handshake = defc.Handshake
        Rig_Pacing = defc.Pacing
        Rig_Parity = defc.Parity
        Rig_Name = defc.RigManuf
        Rig_ModelName = defc.RigModel
        Rig_Model = CInt(defc.RigID)
        Rig_RTSState = defc.RTState
        Rig_SerialSpeed = defc.Speed
        Rig_Stopbits = defc.StopBits
        Rig_Delay = defc.WriteDelay
        Rig_AutoModes = defc.AutoModes
        Rig_CIVAddress = defc.CIVAddress
        Rig_NetAddress = defc.NetAddress
        Rig_NetPort = defc.NetPort
        IsIcom = defc.isIcom

    End Sub

    ''' <summary>
    ''' Parses the rigctl capability dump into RigCaps and rebuilds the mode and VFO lists. Each
    ''' line is split on colons, and spaces in the text before the first colon become underscores,
    ''' so "Model name: X" is stored as key Model_name with value X. Only the text between the first
    ''' and second colon is kept as the value.
    ''' </summary>
    Private Sub ProcessCaps(ByVal msg As String)
        Dim x As String
        Dim m As String
        Dim mfr As String
        Dim v As String
        Dim s As String


        ' Carriage returns are dropped so Windows line endings split cleanly on line feeds.
        x = msg.Replace(Chr(13), "")
        RigCaps.Clear()
        modes.Clear()
        modes_t.Clear()
        vfo.Clear()
        RCaps = x.Split(Chr(10))

        For i As Integer = 0 To RCaps.Length - 1
            Dim res() As String = RCaps(i).Replace(Chr(10), "").Split(":")
            If res.Count > 1 Then
                Dim key As String = res(0).Replace(" ", "_").Trim
                Dim val As String = res(1).Trim
                If Not RigCaps.ContainsKey(key) Then
                    RigCaps.Add(key, val)
                End If
            End If
        Next

        ' These four keys and VFO_list, plus Mode_list when AutoModes is off, must be present. A
        ' missing one throws KeyNotFoundException and stops open() before any handle is made.
        m = RigCaps("Model_name").Trim
        mfr = RigCaps("Mfg_name").Trim
        v = RigCaps("Backend_version").Trim
        s = RigCaps("Backend_status").Trim

        RaiseEvent OnBackend(mfr, m, v, s)

        If Not Rig_AutoModes Then
            ' Mode names are split on single spaces, e.g. "AM CW USB" gives three entries, and two
            ' spaces in a row yield an empty entry. Each name is converted with rig_parse_mode
            ' into modes_t at the same index.
            modes.AddRange(RigCaps("Mode_list").Trim.Split(" "))
            For Each item In modes
                Dim md As RMode_t = rig_parse_mode(item)
                modes_t.Add(md)
            Next
            RaiseEvent OnModeList(modes)
        End If
        vfo.AddRange(RigCaps("VFO_list").Trim.Split(" "))
        RaiseEvent OnVFOList(vfo)
    End Sub

    ''' <summary>
    ''' Names the Hamlib VFO codes used in this class. Any unlisted value, including combined bits,
    ''' returns "NONE".
    ''' </summary>
    Private Function VFO2String(_vfo As Long) As String

        Select Case _vfo
            Case 0
                Return "NONE"
            Case 1
                Return "VFOA"
            Case 2
                Return "VFOB"
            Case 3
                Return "VFOC"
            Case &H2000000
                Return "SUB"
            Case &H4000000
                Return "MAIN"
            Case &H8000000
                Return "VFO"
            Case &H10000000
                Return "MEM"
            Case &H20000000

                Return "CURRENT"
            Case &H40000000
                Return "TXFLAG"
            Case Else
                Return "NONE"
        End Select

    End Function

    ''' <summary>
    ''' vfo 0 selects the main side; any other number selects sub.
    ''' </summary>
    Sub SetFreq(freq As Double, vfo As Integer)

        If vfo = 0 Then
            Rig_Frequency_Main = freq
        Else
            Rig_Frequency_Sub = freq
        End If
    End Sub

    ''' <summary>
    ''' The name is resolved before any rig call, so an unknown name throws and nothing is sent.
    ''' </summary>
    Sub SetMode(mode As String, vfo As Integer)
        Dim m = rig_rmodestr1(mode)
        If vfo = 0 Then
            Rig_Mode_Main = m
        Else
            Rig_Mode_Sub = m
        End If
    End Sub
    ''' <summary>
    ''' Main values come from the last poll, while sub values are only what this class last set,
    ''' since poll never reads the sub side. Each of the four writes is its own locked call, so a
    ''' poll can run between them.
    ''' </summary>
    Sub VFOSWAP()
        Dim f = Rig_Frequency_Main
        Dim md = Rig_Mode_Main
        Dim f2 = Rig_Frequency_Sub
        Dim md2 = Rig_Mode_Sub
        Rig_Frequency_Main = f2
        Rig_Mode_Main = md2
        Rig_Frequency_Sub = f
        Rig_Mode_Sub = md
    End Sub

    ''' <summary>
    ''' Copies the cached main frequency and mode, as of the last poll or setter, onto sub.
    ''' </summary>
    Sub VFOAA2VFOB()
        Rig_Frequency_Sub = Rig_Frequency_Main
        Rig_Mode_Sub = Rig_Mode_Main
    End Sub
    Sub VFOB2VFOA()
        Rig_Frequency_Main = Rig_Frequency_Sub
        Rig_Mode_Main = Rig_Mode_Sub

    End Sub
    Private Function RigGetInfo(_rig As IntPtr) As String

        Return rig_get_info(_rig)

    End Function

    ''' <summary>
    ''' Returns the raw capability lines from the last DumpCaps, with carriage returns removed. The
    ''' result is Nothing before the first open.
    ''' </summary>
    Function GetRigCaps() As String()

        Return RCaps

    End Function
    ''' <summary>
    ''' open() reads the count after rig_open returns; resetting OpenCtr to 0 there before each open
    ''' keeps counts from earlier opens from adding up.
    ''' </summary>
    Private Sub OpenTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles OpenTimer.Elapsed
        'open rig timer
        OpenCtr += 1
    End Sub
    ''' <summary>
    ''' Converts the name "USB" to a mode with rig_parse_mode, then reads rig_strrmode's native ANSI
    ''' string with Marshal.PtrToStringAnsi, starting one byte past the returned pointer.
    ''' </summary>
    Sub Test_Mode2String()
        Dim m = "USB"
        Dim md = rig_parse_mode(m)
        Dim x As IntPtr = rig_strrmode(md)
        Dim y = Marshal.PtrToStringAnsi(x + 1, 64)


    End Sub

End Class
