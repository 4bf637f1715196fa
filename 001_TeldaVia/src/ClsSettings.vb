' Holds the program's saved settings as public fields whose initializers serve as defaults, with
' reading handled by the inherited JsonSettings Load. The constructor points FileName at
' ConfigFile, blanks every macro slot, and loads the file only when it exists. If RequiresConvert
' is still True after that, it makes this instance the shared MySettings and runs ImportOldXML.
' Window placement for each form is kept in its own FormProps instance, and the FileName override
' simply stores the path in a private field.
Option Strict Off
Imports Microsoft.Win32
Imports System.Xml.Serialization
Imports nucs.JsonSettings
Imports System.ComponentModel
Imports System.Windows.Forms.Form
Imports System.IO
Imports System.Drawing

''' <summary>
''' Each public field is a persisted value; when no file exists, Load is skipped, so the initializer
''' values below are the ones in effect after construction.
''' </summary>
Public Class ClsSettings
    Inherits JsonSettings

    ''' <summary>
    ''' Backing store for the FileName override at the end of the class; it stays Nothing until the
    ''' constructor assigns ConfigFile.
    ''' </summary>
    Private _FileName As String

    'Properties
    Public RadioEnable As Boolean = False
    Public SoftwarePTT As Boolean = False
    Public HideRigControlBar As Boolean = True
    Public Radio_Num As Integer = 1

    Public RigFrequency As Double = 14150000
    Public RigMode As String = "USB"

    ''' <summary>
    ''' Starts True, so a first run without a file always takes the import branch in New; a loaded
    ''' file holding False skips it.
    ''' </summary>
    Public RequiresConvert As Boolean = True

    Public BackgroundColor As Color = SystemColors.Control

    Public DeviceIn As Integer = 0
    Public DeviceOut As Integer = 0
    Public DeviceInName As String = ""
    Public DevicOutName As String = ""
    Public DigitalGain As Integer = 16384
    Public InGain As Double = -1
    Public OutGain As Double = -1
    Public RTTYShift As Integer = 1
    Public RXBufferForeColor As Color = Color.Yellow
    Public RXBufferBackColor As Color = Color.Black
    Public TXBufferForeColor As Color = Color.LimeGreen
    Public TXBufferBackColor As Color = Color.Black
    Public RXBufferFont As Font = Control.DefaultFont
    Public TXBufferFont As Font = Control.DefaultFont
    Public TXBufferHeight As Integer = 100
    Public DefaultFont As Font = Control.DefaultFont
    Public WebAddress As String = ""
    Public CWID As String = ""
    Public EMail As String = ""
    Public P070 As String = ""
    Public EPC As String = ""
    Public VP As String = ""
    Public TenTen As String = ""
    Public Grid As String = "AA00AA"
    Public County As String = ""
    Public QTH As String = ""
    Public Firstname As String = ""
    Public Callsign As String = ""
    Public TFSKCOMPort As String = "NONE"
    Public WinKeyCOMPort As String = "NONE"
    Public ComPortDTR As Boolean = False
    Public ComPortRTS As Boolean = False
    Public AFCWidth As Integer = 50
    Public AFCLevel As Integer = 12
    Public CenterFreq As Integer = 1500
    Public FSKMark As Integer = 2125
    Public DigitalMode As Integer = 0 'were are we at
    Public DigitalSpeedPSK As Integer = 2 ' PSK = 0 150, 2 = 350 3 =  600
    Public DigitalSpeedRTTY As Integer = 0 'Value 0 RTTY22, 5 = 75, 4 = 100
    Public DigitalSpeedMFSK As Integer = 1 'Value 0 RTTY22, 5 = 75, 
    Public SquelchThreshold As Integer = 300
    Public RTTYDiddle As Integer = 0
    Public WFType As Integer = 1
    Public FFTType As Integer = 1
    Public NET As Boolean = False
    Public AFC As Boolean = False
    Public RXFreq As Integer = 1000
    Public TXFreq As Integer = 1000
    Public WFStart As Integer = 0
    Public WaterFallWidth As Integer = 3000
    Public WaterFallFont As Font = Control.DefaultFont
    Public FilterSelection As Integer = 0
    Public FreqCenter As Boolean = False
    Public HideGainPanel As Boolean = False
    Public FSKInvert As Boolean = False
    Public TopMost As Boolean = False


    Public ShowMacroMenu As Boolean = False
    Public MacroSelectedBank As Integer = 0
    Public MacroSelectedBank_sub As Integer = 1
    Public WaterFallRadioFreq As Boolean = False
    Public COMPort As String = "NONE"
    ''' <summary>
    ''' Ten bank names, indexes 0 to 9, the same count as the FormSubChannels entries below.
    ''' </summary>
    Public MacroBankNames() As String = {"Bank0", "Bank1", "Bank2", "Bank3", "Bank4", "Bank5", "Bank6", "Bank7", "Bank8", "Bank9"}
    ''' <summary>
    ''' The three AnchorFreq arrays each hold 15 values in the same position order, matching the 15
    ''' flags in BandbuttonsEnable; EnuFreq names the same three modes.
    ''' </summary>
    Public AnchorFreqPSK() As Double = {1.835, 3.58, 5.034, 7.07, 10.142, 14.07, 18.1, 21.07, 24.92, 28.12, 50.29, 144.144, 222.22, 432.2, 1296}
    Public AnchorFreqRTTY() As Double = {1.832, 3.59, 5.034, 7.04, 10.113, 14.081, 18.103, 21.035, 24.898, 28.081, 50.108, 144.109, 222.22, 421.1, 1296}
    Public AnchorFreqMFSK() As Double = {1.8385, 3.5825, 5.034, 7.0725, 10.141, 14.076, 18.103, 21.0865, 24.9215, 28.076, 50.0865, 144.1355, 222.22, 423.1355, 1296}
    ''' <summary>
    ''' VB array bounds are inclusive, so this is 2 by 100 slots: first index 0 or 1, second 0 to
    ''' 99, giving 200 strings that start as Nothing until New fills them.
    ''' </summary>
    Public MacroDef(1, 99) As String
    Public MacroUser1 As String = ""
    Public MacroUser2 As String = ""
    Public MacroUser3 As String = ""
    Public PowerOut As Integer = 100

    Public Enum ColorFormat
        NamedColor
        ARGBColor
    End Enum

    Public Enum EnuFreq
        PSK
        RTTY
        MFSK
    End Enum


    Public MainFormProps As New FormProps
    Public N3FJPConfigProps As New FormProps
    Public WaterfallProps As New FormProps
    Public MacroEditorProps As New FormProps
    Public SoundConfigProps As New FormProps
    Public PersonalProps As New FormProps
    Public N3FJPWorkProps As New FormProps
    Public RigSetupProps As New FormProps
    Public ModeQueryProps As New FormProps
    Public TextEditorProps As New FormProps
    ''' <summary>
    ''' Ten separate FormProps objects, so each entry keeps its own position and size rather than
    ''' sharing one instance.
    ''' </summary>
    Public FormSubChannels() As FormProps = {New FormProps, New FormProps, New FormProps, New FormProps, New FormProps, New FormProps, New FormProps, New FormProps, New FormProps, New FormProps}
    Public BandbuttonsEnable() As Boolean = {True, True, True, True, True, True, True, True, True, True, True, True, True, True, True}

    'Reporter
    Public Reporter_Hostname As String = "report.pskreporter.info"
    Public Reporter_Port As String = "4739"
    Public Reporter_Callsign As String = ""
    Public Reproter_Grid As String = ""
    ''' <summary>
    ''' ReadOnly fields take their values from Application when the instance is built and cannot be
    ''' assigned afterwards.
    ''' </summary>
    Public ReadOnly Reporter_ProgramID As String = Application.ProductName
    Public ReadOnly Reporter_ProgramVersion As String = Application.ProductVersion
    Public Reporter_Antenna As String = ""
    Public Reporter_Enable As Boolean = False

    'Autom QSO
    Public AutoCQInterval As Integer = 60
    Public AutoCQMacro As Integer = 0

    ''' <summary>
    ''' The FTP folder that holds version.txt (the newest version, e.g. 1.2.0.0) and TeldaVia.zip.
    ''' </summary>
    Public UpdateServer As String = "ftp://localhost/"

    Public TenxHost As String = "localhost"
    Public TenxPort As Integer = 8888

    ''' <summary>
    ''' The wk_ values are Bytes, so each holds 0 to 255; wk_sidetonefreq is the one Integer among
    ''' them, since its default of 800 would not fit a Byte.
    ''' </summary>
    Public wk_ratio As Byte = 50
    Public wk_weight As Byte = 50
    Public wk_comp As Byte = 0
    Public wk_leadin As Byte = 0
    Public wk_sample As Byte = 0
    Public wk_tail As Byte = 0
    Public wk_ltrspace As Byte = 0
    Public wk_farns As Byte = 0
    Public wk_extent As Byte = 0
    Public wk_stvolume As Byte = 4
    Public wk_keyermode As Byte = 1
    Public wk_paddlehange As Byte = 0
    Public wk_outputsetup As Byte = 1
    Public wk_swap As Byte = 0
    Public wk_autospace As Byte = 0
    Public wk_ctspace As Byte = 0
    Public wk_enableptt As Byte = 0
    Public wk_serialecho As Byte = 0
    Public wk_paddleecho As Byte = 0
    Public wk_paddlemute As Byte = 0
    Public wk_paddlewd As Byte = 1
    Public wk_so2rmode As Byte = 0
    Public wk_maxwpm As Byte = 25
    Public wk_minwpm As Byte = 0
    Public wk_speedpotlock As Byte = 0
    Public wk_sidetonefreq As Integer = 800
    Public wk_paddleonly As Byte = 0
    Public wk_rttyenable As Byte = 1
    Public wk_diddle As Byte = 0
    Public wk_fskmap As Byte = 0
    Public wk_autocrlf As Byte = 0
    Public wk_rttymon As Byte = 1
    Public wk_reverse As Byte = 0
    Public wk_autosndrcv As Byte = 0
    Public wk_ignorenonbaudot As Byte = 0
    Public wk_baudrate As Byte = 0
    Public wk_diddleis As Byte = 0
    Public wk_stopbits As Byte = 0
    Public wk_usos As Byte = 0

    Public TextEditFont As New Font("Arial", 8, FontStyle.Regular)
    Public TextEditForeColor As Color = Color.Black
    Public TextEditBackColor As Color = Color.White

    ''' <summary>
    ''' Order matters: the MacroDef blanking runs before Load so any loaded macros overwrite the
    ''' empty strings, and RequiresConvert is tested after Load so a saved False value is honoured.
    ''' </summary>
    Sub New()

        ' Load below is passed FileName, so the path must be set before it.
        Me.FileName = ConfigFile

        Dim xi As Integer
        ' Every MacroDef slot starts empty; Load then brings back the macros the file holds.
        For xi = 0 To 99
            MacroDef(0, xi) = ""
            MacroDef(1, xi) = ""
        Next

        ' With no file, Load is not called and every field keeps its declared default.
        If System.IO.File.Exists(ConfigFile) Then
            MyBase.Load(FileName)
        End If

        ' Conversion runs on first use and whenever the loaded file still holds True. ImportOldXML
        ' writes through MySettings, so that is this instance while it imports.
        If RequiresConvert Then
            MySettings = Me
            Call ImportOldXML()
        End If


    End Sub
    ''' <summary>
    ''' Per-form window placement: top and left default to 100, height and width to 0, and the
    ''' border to Sizable.
    ''' </summary>
    Public Class FormProps
        Public top As Integer = 100
        Public left As Integer = 100
        Public height As Integer = 0
        Public width As Integer = 0
        Public BorderStyle As FormBorderStyle = FormBorderStyle.Sizable
    End Class

    ''' <summary>
    ''' Overrides the base property with a plain get/set over _FileName and adds no checks.
    ''' </summary>
    Public Overrides Property FileName As String
        Get
            Return _FileName
        End Get
        Set(value As String)
            _FileName = value
        End Set
    End Property
End Class
