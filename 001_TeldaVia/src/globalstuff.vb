Imports System.IO

''' <summary>
''' What the program's windows share: the settings, the sound devices, the data files and the
''' speed tables of the waterfall's modes.
''' </summary>
Public Module globalstuff

    Public MySettings As ClsSettings
    Public Sound As soundAPI

    ''' <summary>
    ''' The data folder under the user's application data, and the folder of the program's former
    ''' name that Form1.New moves to it.
    ''' </summary>
    Public ReadOnly DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ProductName)
    Public ReadOnly DataFolderold As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "CALNEBEX")
    Public ReadOnly ConfigFile As String = Path.Combine(DataFolder, "Settings.json")
    ''' <summary>
    ''' The XML profile of older versions, read once by ImportOldXML.
    ''' </summary>
    Public ReadOnly MyConfigFile As String = Path.Combine(DataFolder, "Config.xml")

    Public ComPorts() As String = IO.Ports.SerialPort.GetPortNames()

    ''' <summary>
    ''' The shift in Hz of each of cboShift's items.
    ''' </summary>
    Public ReadOnly rttyshift() As Double = {85, 170, 185, 200, 425, 450, 850}

    ''' <summary>
    ''' The texts of cboSpeed for each mode family, and the engine's speeds in the same order.
    ''' </summary>
    Public ReadOnly pskspeeds() As String = {"31", "63", "125", "250"}
    Public ReadOnly dblpskspeeds() As Double = {31.25, 62.5, 125, 250}
    Public ReadOnly rttyspeeds() As String = {"45", "50", "75", "100"}
    Public ReadOnly dblrttyspeeds() As Double = {45.45, 50, 75, 100}
    Public ReadOnly mfskspeeds() As String = {"8", "16"}
    Public ReadOnly dblmfskspeeds() As Double = {7.8125, 15.625}

    ''' <summary>
    ''' What the &lt;MODE&gt; and &lt;SPEED&gt; macros send.
    ''' </summary>
    Public macromode As String = ""
    Public macrospeed As String = ""

    Public LocalReportInfo As PSKReporterNET.LocalInfo

    Public Delegate Sub fielddelegate()

    ''' <summary>
    ''' Fills the station details the reporter sends from MySettings.
    ''' </summary>
    Public Sub PopulateReporterLocalInfo()
        LocalReportInfo.Callsign = MySettings.Reporter_Callsign
        LocalReportInfo.Grid = MySettings.Reproter_Grid
        LocalReportInfo.Antenna = MySettings.Reporter_Antenna
        LocalReportInfo.ProgramID = MySettings.Reporter_ProgramID
        LocalReportInfo.ProgramVersion = MySettings.Reporter_ProgramVersion
    End Sub

End Module
