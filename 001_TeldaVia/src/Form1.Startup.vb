' Builds and configures the main window: the constructor prepares the data folder and settings,
' adds twenty macro buttons and creates the waterfall form, and the Load handler applies saved
' fonts, colours, ports and waterfall limits before calling Setsound to pass the audio devices and
' PTT lines to Wf.mm. Several properties are two-way switches: setting them updates a backing
' field, the matching menu check and often a MySettings value, and some getters re-read the
' setting or the N3FJP logger instead of trusting the field. The TinyFSK and WinKey properties
' open or close their serial ports when they are set. For WinKey, the echo test, host open and
' default writes must run in that order on the open port. Transmit state, abort, sub-channels,
' shift changes and macro clicks are all sent to Wf and Wf.mm.
Imports rigapi
Imports System.IO
Imports System.Net

Imports PSKReporterNET
Imports Cliver
Imports AudioSwitcher.AudioApi.CoreAudio
Imports AudioSwitcher.AudioApi

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim isSending As Boolean = False
    Dim ftp As New FTPclient
    ''' <summary>
    ''' Eight slots, indexed 0 to 7; a slot turns True the first time MnuChannel1_Click opens that
    ''' sub-channel window.
    ''' </summary>
    Friend frmChannelEnable(7) As Boolean
    Friend frmChannels(7) As FrmSubChannel
    ''' <summary>
    ''' Twenty buttons: tags 0 to 9 are the F-key row, and tags 10 to 19 are the Shift-F row that
    ''' reads from the sub bank.
    ''' </summary>
    Dim MacroButtons(19) As Button
    Dim MenuMacros(19) As ToolStripMenuItem
    Dim CurrentSerialNumber As String = "000"

    Dim mnuCTXItems() As String = {"mnuSelectedText", "ToolStripSeparator10", "SendToCounty", "ToolStripSeparator11", "SendToClipboardToolStripMenuItem", "ToolStripSeparator8", "mnuLogContact", "PSKReporterToolStripMenuItem1"}
    Private _CallSign As String = ""

    Private RigFreq_n1 As Double = 0
    Private RigMode_n1 As String = ""

    'Macro varibles
    Private ClearRXBuffer As Boolean = False
    Private ClearTXbuffer As Boolean = False
    Private MacroLogContact As Boolean = False
    Private MacroClcearFields As Boolean = False

    'winkey nvolitles
    Private wk_majorversion As Integer = 0
    Private wk_minorversion As Integer = 0
    Private wk_chiptype As Integer = 0
    Private wk_chipname As String = ""

    Private mN3FJPVisibleFields As New List(Of String)

    Private rsts As String = "599"

    'Log contact field properties
    Private opTenTen As String = ""
    Private opVP As String = ""
    Private opEPC As String = ""
    Private op070 As String = ""
    Private _opSerialNum As String = ""
    Private opcounty As String = ""
    Private opGrid As String = ""
    Private opClass As String = ""
    Private opSection As String = ""
    Private opCheck As String = ""
    Private opZone As String = ""


    Private ProcessingMacro As Boolean = False
    Private currWord() As String = {" ", " ", " "}

    Private mSerialNumber As Boolean = False
    Friend appenabled As Boolean = False

    Dim FirstRun As Boolean = True

    Dim TXState As Boolean = False
    Dim rigfreq As Double = 0
    Dim RigMode As String = ""


    Private _NetworkIsAvailable As Boolean = False

    ''' <summary>
    ''' The setter sends the new frequency to the N3FJP logger before storing it, but only when both
    ''' the logger and its band/mode update option are on.
    ''' </summary>
    Public Property RigAPIfreq As Double
        Get
            Return mRigAPIFreq
        End Get
        Set(value As Double)
            If N3FJPEnable = True And N3FJPLog.UpdateBandMode = True Then
                N3FJPLog.UpdateFrequency(value.ToString)

            End If
            mRigAPIFreq = value
        End Set
    End Property
    Private mRigAPIFreq As Double = 0
    Public Property TenxLoggerActive As Boolean
        Get
            Return mTenxLoggerActive
        End Get
        Set(value As Boolean)
            mTenxLoggerActive = value
            TenxLoggerToolStripMenuItem.Checked = mTenxLoggerActive

        End Set
    End Property
    Private mTenxLoggerActive As Boolean = False


    Private fN3FJPEnable As Boolean = False
    ''' <summary>
    ''' The getter copies N3FJPLog.Enabled into the field on every read, so the field is only a
    ''' cache and the logger's own flag decides the result.
    ''' </summary>
    Public Property N3FJPEnable As Boolean
        Get
            fN3FJPEnable = N3FJPLog.Enabled
            Return fN3FJPEnable
        End Get
        Set(value As Boolean)
            fN3FJPEnable = value
            N3FJPToolStripMenuItem.Checked = fN3FJPEnable
            N3FJPLog.Enabled = fN3FJPEnable

            ' Only switching the logger off changes the layout; switching it on leaves these
            ' controls as they were. The radio row is hidden and the split and VFO buttons shown
            ' only when radio control is also off.
            If value = False Then
                Wf.tsFreqCenter.Enabled = False
                lblSerialNumber.Visible = False
                btnClear.Visible = False
                btnLog.Visible = False

                RadioControlToolStripMenuItem.Enabled = True
                If RadioEnable = False Then
                    TableLayoutRadio.Visible = False
                    btnSplit.Visible = True
                    btnSwap.Visible = True
                    btnAEQB.Visible = True
                    btnBEQA.Visible = True

                End If

            End If


        End Set
    End Property


    ''' <summary>
    ''' Setting this to True also asks the logger for the next serial number, so turning it on more
    ''' than once requests a number each time.
    ''' </summary>
    Public Property SerialNumber As Boolean
        Get
            Return mSerialNumber

        End Get
        Set(value As Boolean)
            mSerialNumber = value
            lblSerialNumber.Visible = mSerialNumber

            If value Then N3FJPLog.GetNextSerialNumber()

        End Set
    End Property

    Private mShowMacroMenu As Boolean = False
    ''' <summary>
    ''' The getter re-reads MySettings on each access, so a value stored in settings elsewhere wins
    ''' over the last value written here.
    ''' </summary>
    Public Property ShowMacroMenu As Boolean
        Get
            mShowMacroMenu = MySettings.ShowMacroMenu
            Return mShowMacroMenu
        End Get
        Set(value As Boolean)
            mShowMacroMenu = value
            MySettings.ShowMacroMenu = mShowMacroMenu
            mnuMacro.Visible = mShowMacroMenu
            ShowMacroMenuToolStripMenuItem.Checked = mShowMacroMenu
        End Set
    End Property


    Private mShowTXWindow As Boolean = True
    ''' <summary>
    ''' The menu item is checked when the window is hidden, so its check state is always the inverse
    ''' of the property.
    ''' </summary>
    Public Property ShowTXWindow
        Get
            Return mShowTXWindow
        End Get
        Set(value)
            mShowTXWindow = value
            pnlTxBuffer.Visible = mShowTXWindow
            HideTXWindowToolStripMenuItem.Checked = Not mShowTXWindow

        End Set
    End Property
    Public Property SplitState As Boolean
        Get
            Return msplitstate
        End Get
        Set(value As Boolean)

            msplitstate = value
            If msplitstate = True Then
                btnSplit.ForeColor = Color.Red
            Else
                btnSplit.ForeColor = Color.Black

            End If

        End Set
    End Property

    Private mIsTinyFSK As Boolean = False
    Public Property IsTinyFSK As Boolean
        Get
            Return mIsTinyFSK
        End Get
        Set(value As Boolean)
            ' The flag is stored before the port is touched; only an exception below resets it to
            ' False.
            mIsTinyFSK = value
            Try
                ' The port is opened only for a name starting with COM, so "NONE" and the EXTFSK
                ' entries from Form1_Load go to the close branch.
                If value = True And MySettings.TFSKCOMPort.ToUpper.StartsWith("COM") Then


                    TinyFSK = New IO.Ports.SerialPort(MySettings.TFSKCOMPort, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
                    TinyFSK.DtrEnable = True
                    TinyFSK.RtsEnable = False
                    TinyFSK.Handshake = IO.Ports.Handshake.XOnXOff
                    ' After opening, the code waits half a second before the first write, which
                    ' gives the device time to settle after DTR is raised.
                    TinyFSK.Open()
                    System.Threading.Thread.Sleep(500)
                    TinyFSK.Write("~?")
                Else

                    If TinyFSK IsNot Nothing Then
                        TinyFSK.Close()
                        TinyFSK.Dispose()
                    End If

                    ' If no real COM port is set, the waterfall mode falls back to "rtty-L", so
                    ' RTTY goes through the sound path instead.
                    If Not MySettings.TFSKCOMPort.ToUpper.StartsWith("COM") Then
                        Wf.cboMode.SelectedItem = "rtty-L"
                    End If

                End If

            Catch ex As Exception
                mIsTinyFSK = False
                MessageBox.Show(ex.Message)
            End Try
        End Set
    End Property

    Private mIsWinKey As Boolean = False
    Public Property IsWinKey As Boolean
        Get
            Return mIsWinKey
        End Get
        Set(value As Boolean)
            mIsWinKey = value
            ' Unlike the TinyFSK setter, this test does not upper-case the port name, so only a
            ' name that begins with "COM" in upper case opens the port.
            If value = True And MySettings.WinKeyCOMPort.StartsWith("COM") Then
                Try
                    WinKey = New IO.Ports.SerialPort(MySettings.WinKeyCOMPort, 1200, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)

                    WinKey.DtrEnable = True
                    WinKey.RtsEnable = False
                    WinKey.Handshake = IO.Ports.Handshake.XOnXOff
                    WinKey.Open()
                    System.Threading.Thread.Sleep(500)

                    ' AndAlso skips the host-open command if the echo test fails, so the version
                    ' fields are only read from a keyer that answered the echo.
                    If WinKeyTest() AndAlso WinKeyOpen() Then
                        ' Defaults are sent and the WinKey menu is shown only for firmware 31 or
                        ' higher; e.g. a reply of 31 shows "WK3 31.00", and a reply of 23 shows
                        ' the update message instead.
                        If wk_majorversion >= 31 Then

                            WinKeyWriteDefaults()
                            mnuWinkey.Text = wk_chipname & wk_majorversion.ToString & "." & wk_minorversion.ToString("00")
                            mnuWinkey.Visible = True
                        Else
                            Dim msg As String = "Winkey firmware version is " & wk_majorversion.ToString & " and FSK is not supportd with this device.  Please update the firmware."
                            MessageBox.Show(Me, msg)
                        End If

                    Else
                        ' On a failed echo or open, the host-close command is still sent before
                        ' disposing, so the keyer is released from host mode.
                        MessageBox.Show("An error has occured with the communications path to your WinKeyer device.")
                        WinKeyClose()
                        WinKey.Dispose()
                        mIsWinKey = False
                    End If

                Catch ex As Exception
                    mIsWinKey = False
                    MessageBox.Show(ex.Message)
                End Try


            Else

                ' Both buffers are emptied before the close command, so no queued bytes are sent
                ' after the keyer has left host mode.
                If WinKey IsNot Nothing AndAlso WinKey.IsOpen Then
                    WinKey.DiscardInBuffer()
                    WinKey.DiscardOutBuffer()
                    WinKeyClose()
                    WinKey.Dispose()
                End If
                mnuWinkey.Visible = False

                If Not MySettings.WinKeyCOMPort.ToUpper.StartsWith("COM") Then
                    Wf.cboMode.SelectedItem = "rtty-L"
                End If


            End If

            ' The WinKeyer settings menu is locked while the keyer is switched on, so its port and
            ' options cannot be changed under an open connection.
            WinKeyerToolStripMenuItem.Enabled = Not value

        End Set
    End Property

    ''' <summary>
    ''' Echo test (admin command 0, 4): the keyer sends the byte back.
    ''' </summary>
    Private Function WinKeyTest() As Boolean
        Try
            ' Stale input is discarded first, so the single byte read below can only be the echo
            ' of 0x55. Any reply other than 0x55 returns False, and a timeout after one second
            ' does the same.
            WinKey.DiscardInBuffer()
            WinKey.ReadTimeout = 1000
            WinKey.Write(New Byte() {&H0, &H4, &H55}, 0, 3)
            Return WinKey.ReadByte() = &H55
        Catch ex As TimeoutException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Host open (admin command 0, 2): the keyer answers with its firmware version, e.g. 31.
    ''' </summary>
    Private Function WinKeyOpen() As Boolean
        Try
            WinKey.DiscardInBuffer()
            WinKey.ReadTimeout = 1000
            WinKey.Write(New Byte() {&H0, &H2}, 0, 2)
            ' One byte is read as the version number. The minor version is fixed at 0, and the
            ' chip type is the tens digit, e.g. 31 \ 10 = 3, which gives the name "WK3 ".
            wk_majorversion = WinKey.ReadByte()
            wk_minorversion = 0
            wk_chiptype = wk_majorversion \ 10
            wk_chipname = "WK" & wk_chiptype.ToString & " "
            Return True
        Catch ex As TimeoutException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Host close (admin command 0, 3), then the port is closed.
    ''' </summary>
    Private Sub WinKeyClose()
        ' Checking IsOpen keeps the close command from being written to a port that is already
        ' closed, which would throw.
        If WinKey.IsOpen Then
            WinKey.Write(New Byte() {&H0, &H3}, 0, 2)
            WinKey.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sends two configuration messages in turn: the output-setup byte pair, then the four-byte
    ''' admin setup. Each is followed by a half-second pause before anything else is written.
    ''' </summary>
    Private Sub WinKeyWriteDefaults()

        Dim buff(1) As Byte
        buff(0) = &H9 '9 - Set Winkey outut
        buff(1) = 0

        ' The PTT flag is ORed with the output-setup value, e.g. PTT on and wk_outputsetup 1 give
        ' 0x01 Or 0x0A = 0x0B. A wk_outputsetup outside 0 to 3 adds no bits.
        If MySettings.wk_enableptt <> 0 Then buff(1) = buff(1) Or &H1 'Enable PTT output

        Select Case MySettings.wk_outputsetup
            Case 0
                buff(1) = buff(1) Or &H8

            Case 1
                buff(1) = buff(1) Or &HA

            Case 2
                buff(1) = buff(1) Or &H4

            Case 3
                buff(1) = buff(1) Or &H5


        End Select
        WinKey.Write(buff, 0, 2)
        System.Threading.Thread.Sleep(500)


        Dim buff2(3) As Byte
        buff2(0) = &H0    'declare admin mode
        buff2(1) = &H13   '(19)10011 host set up mode Baudot

        'get setup bits
        buff2(2) = 0
        buff2(3) = 0


        ' Each nonzero setting sets one high bit of the third byte, and wk_baudrate is ORed into
        ' the low bits. E.g. rttyenable and diddle on with baudrate 1 give 0x80 Or 0x40 Or 0x01 =
        ' 0xC1. A baudrate above 3 would overlap the flag at 0x04.
        If MySettings.wk_rttyenable <> 0 Then buff2(2) = buff2(2) Or &H80
        If MySettings.wk_diddle <> 0 Then buff2(2) = buff2(2) Or &H40
        If MySettings.wk_fskmap <> 0 Then buff2(2) = buff2(2) Or &H20
        If MySettings.wk_autocrlf <> 0 Then buff2(2) = buff2(2) Or &H10
        If MySettings.wk_rttymon <> 0 Then buff2(2) = buff2(2) Or &H8
        If MySettings.wk_reverse <> 0 Then buff2(2) = buff2(2) Or &H4
        buff2(2) = buff2(2) Or MySettings.wk_baudrate

        ' The fourth byte is built the same way: three flags in the upper bits, with wk_usos ORed
        ' in unmasked, so a wk_usos of 4 or more would overlap the 0x04 flag.
        If MySettings.wk_ignorenonbaudot <> 0 Then buff2(3) = buff2(3) Or &H20
        If MySettings.wk_stopbits <> 0 Then buff2(3) = buff2(3) Or &H8
        If MySettings.wk_diddleis <> 0 Then buff2(3) = buff2(3) Or &H4
        buff2(3) = buff2(3) Or MySettings.wk_usos

        WinKey.Write(buff2, 0, 4)

        System.Threading.Thread.Sleep(500)


    End Sub


    Private mN3FJPStatus As Boolean = False
    Public Property N3FJPStatus As Boolean
        Get
            Return mN3FJPStatus

        End Get
        Set(value As Boolean)

            mN3FJPStatus = value
            N3FJPToolStripMenuItem.Checked = mN3FJPStatus
            btnLog.Visible = mN3FJPStatus
            btnClear.Visible = mN3FJPStatus


            ' Turning the status off restores the window title. Turning it on goes through the
            ' SerialNumber setter, which requests a new serial number when the log uses one.
            If Not mN3FJPStatus Then
                Me.Text = "CALNEBEX Digital Engine"
            Else
                SerialNumber = N3FJPLog.HasSerialNumber
            End If

        End Set
    End Property

    Private mHideGain As Boolean = False
    Public Property HideGain As Boolean
        Get
            mHideGain = MySettings.HideGainPanel
            Return mHideGain

        End Get
        Set(value As Boolean)
            mHideGain = value
            HideGainsPanelToolStripMenuItem.Checked = mHideGain
            MySettings.HideGainPanel = mHideGain
            Wf.TableLayoutGain.Visible = Not mHideGain

        End Set
    End Property


    Public Sub New()


        ' The old data folder is moved only when the new one does not exist yet, so an existing
        ' new folder is never overwritten; then the folder is created if it is still missing.
        If Directory.Exists(DataFolderold) And Not Directory.Exists(DataFolder) Then
            Directory.Move(DataFolderold, DataFolder)
        End If

        If Not Directory.Exists(DataFolder) Then Directory.CreateDirectory(DataFolder)

        ' Settings must be loaded before InitializeComponent, because the designer code and later
        ' steps read MySettings. The convert flag is cleared after the import, so the XML import
        ' runs only once.
        MySettings = nucs.JsonSettings.JsonSettings.Load(Of ClsSettings)("<DEFAULT>")
        If MySettings.RequiresConvert Then
            ImportOldXML()
        End If
        MySettings.RequiresConvert = False

        InitializeComponent()

        PSKReproter = New clsPSKReporter
        LocalReportInfo = New LocalInfo
        PopulateReporterLocalInfo()

        NetworkIsAvailable = My.Computer.Network.IsAvailable
        Sound = New soundAPI
        ' The first loop places the F1 to F10 buttons in row 0 and the second loop places the
        ' Shift-F buttons in row 1. Both start at column 1, and each button's Tag is its index
        ' into MacroButtons.
        For i As Integer = 0 To 9

            MacroButtons(i) = New Button With {.Tag = i, .UseVisualStyleBackColor = True, .Dock = DockStyle.Fill}
            ToolTip1.SetToolTip(MacroButtons(i), "F" & (i + 1).ToString & ":  Right click to edit")
            AddHandler MacroButtons(i).MouseUp, AddressOf MacroButton_MouseUp
            TableMacroBurttons.Controls.Add(MacroButtons(i), i + 1, 0)


            MenuMacros(i) = New ToolStripMenuItem

        Next
        For i As Integer = 0 To 9

            MacroButtons(i + 10) = New Button With {.Tag = i + 10, .UseVisualStyleBackColor = True, .Dock = DockStyle.Fill}
            ToolTip1.SetToolTip(MacroButtons(i + 10), "Shift-F" & (i + 1).ToString & ":  Right click to edit")
            AddHandler MacroButtons(i + 10).MouseUp, AddressOf MacroButton_MouseUp
            TableMacroBurttons.Controls.Add(MacroButtons(i + 10), i + 1, 1)
            MenuMacros(i + 10) = New ToolStripMenuItem

        Next

        ' The menu items made in the loops are replaced here by the designer's menu items, so
        ' MenuMacros(n) is the same menu entry as macro n.
        MenuMacros(0) = mnuMacro1
        MenuMacros(1) = mnuMacro2
        MenuMacros(2) = mnuMacro3
        MenuMacros(3) = mnuMacro4
        MenuMacros(4) = mnuMacro5
        MenuMacros(5) = mnuMacro6
        MenuMacros(6) = mnuMacro7
        MenuMacros(7) = mnuMacro8
        MenuMacros(8) = mnuMacro9
        MenuMacros(9) = mnuMacro10
        MenuMacros(10) = mnuMacro11
        MenuMacros(11) = mnuMacro12
        MenuMacros(12) = mnuMacro13
        MenuMacros(13) = mnuMacro14
        MenuMacros(14) = mnuMacro15
        MenuMacros(15) = mnuMacro16
        MenuMacros(16) = mnuMacro17
        MenuMacros(17) = mnuMacro18
        MenuMacros(18) = mnuMacro19
        MenuMacros(19) = mnuMacro20


        mnuMain.Renderer = New clsMenuRenderer
        cboShift.SelectedIndex = 1
        Me.Icon = Cliver.IconRoutines.HostIcon
        ' With no callsign saved, the personal-details dialog opens modally before the window is
        ' shown, so the user enters one on first start.
        If MySettings.Callsign = "" Then
            Dim personalForm As New FrmPersonal
            personalForm.ShowDialog()

        End If
        Dim args() As String

        args = Environment.GetCommandLineArgs()

        ' Only the first argument is checked; "-debug" in any letter case shows the developer
        ' menu.
        If args.Count > 1 AndAlso args(1).ToLower = "-debug" Then
            DeveloperToolStripMenuItem.Visible = True
        End If

        ' Wf is created last and is shown only in Form1_Load. Load and Setsound both use it, so it
        ' must exist before the form loads.
        Wf = New FrmWaterFall


    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SoundToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoundToolStripMenuItem.Click
        Dim objsound As New FrmSound
        Dim res As DialogResult = objsound.ShowDialog(Me)
        If res = Windows.Forms.DialogResult.OK Then Setsound()

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try


            rc = New ResizeableControl(pnlTxBuffer)
            ServicePointManager.Expect100Continue = True
            ' Forces TLS 1.2 for every HttpWebRequest-style connection made through
            ' ServicePointManager in this process.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            ReadFormPosition(Me, MySettings.MainFormProps)

            mnuMain.Font = MySettings.DefaultFont

            RXbuffer.Font = MySettings.RXBufferFont

            txtBuffer.Font = MySettings.TXBufferFont
            RXbuffer.ForeColor = MySettings.RXBufferForeColor
            txtBuffer.ForeColor = MySettings.TXBufferForeColor
            RXbuffer.BackColor = MySettings.RXBufferBackColor
            txtBuffer.BackColor = MySettings.TXBufferBackColor

            cboShift.SelectedIndex = MySettings.RTTYShift
            cboBankNames.Items.AddRange(MySettings.MacroBankNames)
            cboBankNames_sub.Items.AddRange(MySettings.MacroBankNames)
            ' The valid port names are the currently present COM ports plus NONE, EXTFSK and
            ' EXTFSK64. Any saved port not in this list, e.g. an unplugged COM7, is reset to
            ' "NONE", so later StartsWith("COM") tests do not try to open it.
            Dim cports As New List(Of String)
            cports.AddRange(ComPorts)
            cports.Add("NONE")
            cports.Add("EXTFSK")
            cports.Add("EXTFSK64")


            Dim portIndex As Integer = cports.IndexOf(MySettings.COMPort)
            If portIndex < 0 Then MySettings.COMPort = "NONE"

            portIndex = cports.IndexOf(MySettings.TFSKCOMPort)

            If portIndex < 0 Then MySettings.TFSKCOMPort = "NONE"

            portIndex = cports.IndexOf(MySettings.WinKeyCOMPort)
            If portIndex < 0 Then MySettings.WinKeyCOMPort = "NONE"

            Me.TopMost = MySettings.TopMost
            mnuTopMost.Checked = MySettings.TopMost
            ShowMacroMenu = MySettings.ShowMacroMenu

            ' The waterfall width is limited so the base plus the width stays within 3000 Hz, e.g.
            ' a start of 500 caps a 3000 width at 2500. A start of 0 or less keeps the defaults.
            If MySettings.WFStart > 0 Then

                Dim waterfallStart As Integer = MySettings.WFStart
                Dim maxWidth As Integer = 3000 - waterfallStart

                If Wf.mmv.wWidthFreq > maxWidth Then Wf.mmv.wWidthFreq = maxWidth
                Wf.mmv.wBaseFreq = waterfallStart

            End If

            txtBuffer.Height = MySettings.TXBufferHeight
            Wf.tsRA.Checked = False
            Wf.tsRA.Enabled = False

            Wf.mmv.dwFreqHz = 0
            Wf.mmw.dwFreqHz = 0
            Wf.Show()


            ' Sound is set up after Wf is shown, and Setsound writes into Wf.mm, so this call must
            ' stay after Wf exists.
            Setsound()

        Catch ex As Exception
            MessageBox.Show("An error has occured: " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub Setsound()
        ' An empty device name is filled from the saved index. If that index is out of range,
        ' index 0 is stored and used instead.
        If MySettings.DeviceInName = "" Then
            Try
                MySettings.DeviceInName = Sound.DeviceListIn(MySettings.DeviceIn)
            Catch ex As Exception
                MySettings.DeviceIn = 0
                MySettings.DeviceInName = Sound.DeviceListIn(MySettings.DeviceIn)
            End Try

        End If

        If MySettings.DevicOutName = "" Then
            Try
                MySettings.DevicOutName = Sound.DeviceListOut(MySettings.DeviceOut)
            Catch ex As Exception
                MySettings.DeviceOut = 0
                MySettings.DevicOutName = Sound.DeviceListOut(MySettings.DeviceOut)
            End Try

        End If

        ' Devices are looked up by name, not by the saved index, so a device still finds its name
        ' after the device list changes order; the pair is joined as "in,out", e.g. "2,0".
        Dim indevice As String = Sound.InputDeviceIndex(MySettings.DeviceInName).ToString
        Dim outdevice As String = Sound.OutputDeviceIndex(MySettings.DevicOutName).ToString


        ' Math.Abs turns -1, which is what VB gives for True, into 1, so each PTT line flag is 0
        ' or 1.
        Dim rtsLine As Integer = CType(MySettings.ComPortRTS, Integer)
        Dim dtrLine As Integer = CType(MySettings.ComPortDTR, Integer)
        Dim SoundID As String = indevice & "," & outdevice

        Wf.mm.strSoundID = SoundID
        Wf.mm.strPTTPort = MySettings.COMPort
        Wf.mm.set_bPTTLines(0, Math.Abs(rtsLine))
        Wf.mm.set_bPTTLines(1, Math.Abs(dtrLine))
        Wf.mm.wAFCLevel = CType(MySettings.AFCLevel, Short)
        Wf.mm.wAFCWidth = CType(MySettings.AFCWidth, Short)
        Wf.mm.bCOMFSKINV = MySettings.FSKInvert
        Wf.mm.wDiddleRTTY = CType(MySettings.RTTYDiddle, Short)

    End Sub

    Private Sub MnuChannel1_Click(sender As Object, e As EventArgs)

        ' The channel number comes from the menu item's Tag. Wf.mm slots are one higher than the
        ' array index, so array slot 0 drives Wf.mm slot 1; Wf.mm slot 0 is the one
        ' CboShift_SelectedIndexChanged sets.
        Dim Channel As Integer = sender.tag
        Dim ChFrequency As Integer = SelectedFreq
        Wf.mm.wFFTType = 1

        ' The first click creates, tunes and shows the window and ticks the menu item. Later
        ' clicks only move that channel's carrier to the frequency now selected.
        If frmChannelEnable(Channel) = False Then
            frmChannels(Channel) = New FrmSubChannel

            Wf.mm.set_wRxCarrier(Channel + 1, ChFrequency)


            ' Mode index 7 is not copied to the sub-channel; "rtty-L" is used in its place.
            If Wf.cboMode.SelectedIndex <> 7 Then
                Wf.mm.set_strMode(Channel + 1, Wf.cboMode.SelectedItem)
            Else
                Wf.mm.set_strMode(Channel + 1, "rtty-L")
            End If

            Wf.mm.set_bRxEnabled(Channel + 1, True)
            frmChannels(Channel).Text = "Channel - " & (Channel + 1).ToString
            frmChannels(Channel).channel = Channel
            frmChannelEnable(Channel) = True
            frmChannels(Channel).Name = "SubChannel" & (Channel + 1).ToString

            frmChannels(Channel).Show(Me)
            sender.checked = True

        Else
            Wf.mm.set_wRxCarrier(Channel + 1, ChFrequency)

        End If

    End Sub

    Private Sub TXRX(state As Boolean)
        If state = True Then
            ' Wf.SetTX takes 1 for transmit and 2 for receive, and TXState records the state last
            ' requested here.
            Wf.SetTX(1)
        Else
            Wf.SetTX(2)
        End If

        TXState = state

    End Sub
    Private Sub TXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TXToolStripMenuItem.Click
        TXRX(True)
    End Sub

    Private Sub RXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RXToolStripMenuItem.Click
        TXRX(False)

    End Sub


    Private Sub AbortToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbortToolStripMenuItem.Click
        Abort()
    End Sub

    Private Sub Abort()
        If AutoCQEnable Then AutoCQEnable = False
        ' The abort goes to the first active path only: TinyFSK is checked first, then WinKey,
        ' otherwise the sound-card buffer count is cleared and transmit is switched off.
        If IsTinyFSK Then
            TinyFSK.Write("\")
        ElseIf IsWinKey Then
            WinKey.Write(New Byte() {10}, 0, 1)
        Else
            Wf.mm.wBufferCount = 0

            Wf.mm.bTX = False
        End If
        AutoCQEnable = False

    End Sub

    Private Sub CboShift_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShift.SelectedIndexChanged
        ' Nothing happens until appenabled is set, so setting the index in the constructor and in
        ' Load does not touch Wf before it is ready. The same rttyshift entry sets receive slot 0
        ' and the transmit shift.
        If appenabled = True Then
            Wf.lblShift.Text = CType(cboShift.SelectedItem, String)
            Wf.mm.set_dblRxShift(0, rttyshift(cboShift.SelectedIndex))
            Wf.mm.dblTxShift = rttyshift(cboShift.SelectedIndex)
            MySettings.RTTYShift = cboShift.SelectedIndex
        End If
    End Sub

    Private Sub CheckMenuItem(mnu As ToolStripMenuItem, checked_item As ToolStripMenuItem)


        ' Only ToolStripMenuItem entries are visited, so separators are skipped. Only the item
        ' whose Name matches is checked and stores its Tag as the selected bank; if no name
        ' matches, all items are unchecked and the bank stays as it was.
        For Each check_item As ToolStripItem In mnu.DropDownItems
            If TypeOf check_item Is ToolStripMenuItem Then
                Dim mnuitem As ToolStripMenuItem = TryCast(check_item, ToolStripMenuItem)
                mnuitem.Checked = (mnuitem.Name = checked_item.Name)
                If mnuitem.Checked Then

                    MySettings.MacroSelectedBank = CType(mnuitem.Tag, Integer)


                End If
            End If
        Next
    End Sub

    Private Sub MacroButton_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim bt As Button = sender
        Dim btnidx As Integer = bt.Tag
        Dim ButtonText As String
        Dim MacroText As String
        ' MacroDef row 0 holds the button caption and row 1 the macro text, and the column is bank
        ' * 10 + key. E.g. main bank 2, tag 3 gives column 23; sub bank 1, tag 13 gives 1 * 10 + 3
        ' = 13.
        If btnidx < 10 Then
            ButtonText = MySettings.MacroDef(0, MySettings.MacroSelectedBank * 10 + btnidx)
            MacroText = MySettings.MacroDef(1, MySettings.MacroSelectedBank * 10 + btnidx)
        Else
            ButtonText = MySettings.MacroDef(0, MySettings.MacroSelectedBank_sub * 10 + btnidx - 10)
            MacroText = MySettings.MacroDef(1, MySettings.MacroSelectedBank_sub * 10 + btnidx - 10)

        End If


        If e.Button = Windows.Forms.MouseButtons.Right Then
            MacroEditor.MacroText = MacroText
            MacroEditor.ButtonText = ButtonText
            MacroEditor.ButtonTag = bt.Tag
            MacroEditor.SelectedBank = MySettings.MacroSelectedBank.ToString
            Dim dret As DialogResult = MacroEditor.ShowDialog
            ' After OK, caption and text are read again from MySettings, so the button shows what
            ' is stored there now.
            If dret = Windows.Forms.DialogResult.OK Then
                If btnidx < 10 Then
                    ButtonText = MySettings.MacroDef(0, MySettings.MacroSelectedBank * 10 + btnidx)
                    MacroText = MySettings.MacroDef(1, MySettings.MacroSelectedBank * 10 + btnidx)
                Else
                    ButtonText = MySettings.MacroDef(0, MySettings.MacroSelectedBank_sub * 10 + btnidx - 10)
                    MacroText = MySettings.MacroDef(1, MySettings.MacroSelectedBank_sub * 10 + btnidx - 10)
                End If

                bt.Text = ButtonText

                ' Both bank lists are reloaded from MySettings.MacroBankNames, and their selected
                ' indices are saved first and restored afterwards.
                Dim i As Integer = cboBankNames.SelectedIndex
                Dim s As Integer = cboBankNames_sub.SelectedIndex
                cboBankNames.Items.Clear()
                cboBankNames_sub.Items.Clear()
                cboBankNames.Items.AddRange(MySettings.MacroBankNames)
                cboBankNames_sub.Items.AddRange(MySettings.MacroBankNames)

                cboBankNames.SelectedIndex = i
                cboBankNames_sub.SelectedIndex = s
            End If
        Else

            ' Any button other than the right one runs the macro. Auto CQ is stopped first, so the
            ' macro is not mixed with the auto CQ loop.
            If AutoCQEnable Then AutoCQEnable = False
            CompileMacro(MacroText)

        End If
    End Sub


End Class
