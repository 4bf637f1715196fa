' Hosts the spectrum and waterfall views, the level and AFC views, and the mode, speed, filter,
' width and gain controls for mm. Most properties push a value into mm or a control, save it to
' MySettings, and read MySettings again in their getters, so the settings object is the shared
' source of truth. Handlers do nothing until Shown sets appenabled; Shown then replays the saved
' settings through those properties in an order that matters, because width and filter are centred
' on the receive carrier restored just before them. Events from mm drive redrawing, carrier and
' PTT tracking and status text, and received characters are passed on through OnRXhar. The window
' is moved by dragging Label1 and resized by the form's own edge hit-testing in its mouse
' handlers.
Imports TeldaVia.ClsSettings

Imports System.Runtime.InteropServices

Public Class FrmWaterFall
    <Runtime.InteropServices.DllImportAttribute("kernel32.dll", EntryPoint:="CopyMemory", CharSet:=Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
    Public Shared Sub CopyMemory(ByVal destination As IntPtr, ByVal source As IntPtr, ByVal length As UInt32)
    End Sub
    ''' <summary>
    ''' The numeric values are what MySettings.FFTType stores. The FFTType setter maps each value to
    ''' view visibility and row heights, and TsbFFT_Click cycles BOTH, then FFT, then WATER, then
    ''' back to BOTH.
    ''' </summary>
    Enum EnuwfTYPE
        FFT = 2
        WATER = 1
        BOTH = 0
    End Enum

    ''' <summary>
    ''' Raised from the TXRX setter with the new state, so listeners follow each PTT change that mm
    ''' reports.
    ''' </summary>
    Public Event WFTX(state As Boolean)
    ''' <summary>
    ''' Passes on each received character with its channel index, unchanged from mm.OnRxChar.
    ''' </summary>
    Public Event OnRXhar(c As Integer, idx As Integer)
    ''' <summary>
    ''' Carries mm.strMode(0) at the moment mm reports a mode change.
    ''' </summary>
    Public Event OnMode(mode As String)

    ''' <summary>
    ''' Mirrors TXRX. MM_OnDrawFFT skips all drawing only while this is true and Form1.IsTinyFSK is
    ''' also true.
    ''' </summary>
    Dim TXState As Boolean = False ' Tx state, used to disable updates when in transmit

    ''' <summary>
    ''' drag is set by Label1 MouseDown and cleared on left MouseUp. maximized, while false, lets
    ''' MouseMove run the border logic.
    ''' </summary>
    Dim drag, maximized As Boolean
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, taken at MouseDown, so the form moves
    ''' with the cursor without jumping.
    ''' </summary>
    Dim mousex, mousey As Integer

    ''' <summary>
    ''' Set when MouseMove has to push the form back above its minimum size, and cleared only at the
    ''' end of StopResizer.
    ''' </summary>
    Dim on_MinimumSize As Boolean
    ''' <summary>
    ''' MouseMove enforces these limits, and a form at or below them is set 5 pixels larger.
    ''' </summary>
    Dim minimumWidth As Int16 = 350 '= 350
    Dim minimumHeight As Int16 = 26
    ''' <summary>
    ''' Edges do not count as resize borders within this many pixels of a corner, so corners are
    ''' detected separately.
    ''' </summary>
    Dim borderSpace As Int16 = 20 '= 20 how much distance from the corner in which dragging is allowed
    ''' <summary>
    ''' Width of the edge band, in pixels, that counts as a resize border.
    ''' </summary>
    Dim borderDiameter As Int16 = 3

    ''' <summary>
    ''' Hover flags are set by MouseMove hit-testing and copied into the moving flags on a left
    ''' MouseDown.
    ''' </summary>
    Dim onBorderRight As Boolean
    Dim onBorderLeft As Boolean
    Dim onBorderTop As Boolean
    Dim onBorderBottom As Boolean

    Dim onCornerTopRight As Boolean
    Dim onCornerTopLeft As Boolean
    Dim onCornerBottomRight As Boolean
    Dim onCornerBottomLeft As Boolean

    ''' <summary>
    ''' Latched at MouseDown. StartResizer acts on the first of these that is true, and StopResizer
    ''' clears them all.
    ''' </summary>
    Dim movingRight As Boolean
    Dim movingLeft As Boolean
    Dim movingTop As Boolean
    Dim movingBottom As Boolean

    Dim movingCornerTopRight As Boolean
    Dim movingCornerTopLeft As Boolean
    Dim movingCornerBottomRight As Boolean
    Dim movingCornerBottomLeft As Boolean

    ''' <summary>
    ''' Logger mode text built from the current mode and speed selections whenever either combo
    ''' changes.
    ''' </summary>
    Public Mode As String

    ''' <summary>
    ''' False until the form is shown, so control changes made while the form initialises do not
    ''' write back to mm or MySettings.
    ''' </summary>
    Dim appenabled As Boolean = False

    ''' <summary>
    ''' Indexed directly by the error code from mm.OnError.
    ''' </summary>
    Private ErrorStr() As String = {"", "Lost RX Sound", "Lost TX Sound", _
                                        "Failed to open the Sound Card", _
                                        "Failed to open the COM port"}
    ''' <summary>
    ''' Indexed directly by e.mIndex in MM_OnMode, which needs an index from 0 to 10 to pick one of
    ''' the eleven texts.
    ''' </summary>
    Private ModeStatus() As String = {"GMSK: For MCBS Languages", _
                                      "FSK: For VHF/UHF", _
                                      "FSK-W for VHF/UHF Satellite", _
                                      "BPSK: non compatible with MCBS Languages", _
                                      "BPSK: Compatiable with MCBS Languages", _
                                      "RTTY: Badout (LSB)", _
                                      "RTTY: Badout (USB)", _
                                      "MFSK (LSB) 16 Tone", _
                                      "MFSK (USB) 16 Tone", _
                                      "QPSK (LSB): Compatiable with MCBS Languages", _
                                      "QPSK (USB): Compatiable with MCBS Languages"}

    Dim mRTTYDemod As Integer = 0

    ''' <summary>
    ''' This setting is not saved. Zero shows IIR on the button and any other value shows FFT, and
    ''' the value is written to mm.bRTTYFFT(0). Load sets it to 0.
    ''' </summary>
    Public Property RTTYDemod As Integer
        Get
            Return mRTTYDemod
        End Get
        Set(value As Integer)
            mRTTYDemod = value
            mm.bRTTYFFT(0) = mRTTYDemod
            If mRTTYDemod = 0 Then
                btnRTTYDemod.Text = "IIR"
            Else
                btnRTTYDemod.Text = "FFT"
            End If
        End Set
    End Property

    Dim mFFTType As Integer = 0

    ''' <summary>
    ''' The getter reads MySettings each time, so a value set here is returned from the settings,
    ''' not from the field.
    ''' </summary>
    Public Property FFTType As EnuwfTYPE
        Get
            mFFTType = MySettings.FFTType
            Return mFFTType
        End Get
        Set(value As EnuwfTYPE)
            mFFTType = value
            Select Case value
                Case EnuwfTYPE.BOTH
                    mmv.Visible = True ' True  ' Waterfall
                    mmw.Visible = True ' True  ' FFT
                    Me.TableLayoutPanel1.RowStyles(2).Height = 60 'Waterfall 60%
                    Me.TableLayoutPanel1.RowStyles(3).Height = 40 ' FFT size 40%
                    tsbFFT.Text = "BOTH"
                Case EnuwfTYPE.FFT
                    mmv.Visible = False 'False  ' Waterfall
                    mmw.Visible = True 'True  ' FFT
                    Me.TableLayoutPanel1.RowStyles(2).Height = 0 'Waterfall 0%
                    Me.TableLayoutPanel1.RowStyles(3).Height = 100 ' FFT size 100%
                    tsbFFT.Text = "FFT"
                Case EnuwfTYPE.WATER
                    mmv.Visible = True  ' Waterfall
                    mmw.Visible = False  ' FFT
                    Me.TableLayoutPanel1.RowStyles(2).Height = 100 'Waterfall 100%
                    Me.TableLayoutPanel1.RowStyles(3).Height = 0 ' FFT size 0%
                    tsbFFT.Text = "WATER"
            End Select
            ' The settings must be updated before the next line, because the WaterFallMarker
            ' setter reads FFTType through the getter; in the other order the marker would be
            ' placed for the previous layout.
            MySettings.FFTType = mFFTType
            ' Setting the marker again moves the cursor marker onto whichever view is shown in the
            ' new layout.
            WaterFallMarker = mWaterFallMarker
        End Set
    End Property

    Dim mWFType As Integer 'WF type sq or db
    ''' <summary>
    ''' A value of 0 checks btnDB, and any other value checks btnSQ. The value goes unchanged to
    ''' mm.wFFTType and to MySettings.
    ''' </summary>
    Public Property WfType As Integer
        Get
            mWFType = MySettings.WFType
            Return mWFType
        End Get
        Set(value As Integer)
            mWFType = value

            mm.wFFTType = value
            If value = 0 Then
                btnDB.Checked = True
                btnSQ.Checked = False
            Else
                btnSQ.Checked = True
                btnDB.Checked = False
            End If
            MySettings.WFType = mWFType
        End Set
    End Property

    Dim mAFC As Boolean
    ''' <summary>
    ''' The getter reads MySettings, so BtnAFC_Click toggles against the saved value. The setter
    ''' writes the same flag to all 25 slots of mm.bAFC, 0 to 24, including the main channel and the
    ''' sub-channels.
    ''' </summary>
    Public Property AFC As Boolean
        Get
            mAFC = MySettings.AFC
            Return mAFC
        End Get
        Set(value As Boolean)
            mAFC = value
            btnAFC.Checked = mAFC
            For index As Integer = 0 To 24
                mm.bAFC(index) = mAFC
            Next
            MySettings.AFC = mAFC
        End Set
    End Property

    Dim mNET As Boolean
    ''' <summary>
    ''' Unlike the properties around it, the getter returns the field without reading MySettings, so
    ''' Shown must seed it from MySettings.NET.
    ''' </summary>
    Public Property NET As Boolean
        Get
            Return mNET
        End Get
        Set(value As Boolean)
            mNET = value
            btnNET.Checked = mNET
            mm.bNET = mNET
            MySettings.NET = mNET
        End Set
    End Property

    Dim mWaterFallMarker As Boolean

    ''' <summary>
    ''' When on, the cursor goes to mmw only in FFT-only layout and to mmv otherwise, at
    ''' MySettings.FSKMark. The view that is not used gets 0, and turning the marker off sets both
    ''' views to 0.
    ''' </summary>
    Public Property WaterFallMarker As Boolean
        Get
            Return mWaterFallMarker
        End Get
        Set(value As Boolean)
            mWaterFallMarker = value
            If value Then
                If FFTType = EnuwfTYPE.FFT Then
                    mmw.wCursorFreq() = MySettings.FSKMark ' FSK Shift ' RX(Center) Frequency
                    mmv.wCursorFreq() = 0
                ElseIf FFTType = EnuwfTYPE.BOTH Then
                    mmv.wCursorFreq() = MySettings.FSKMark ' FSK Shift ' RX(Center) Frequency
                    mmw.wCursorFreq() = 0
                Else
                    mmv.wCursorFreq() = MySettings.FSKMark ' FSK Shift ' RX(Center) Frequency
                    mmw.wCursorFreq() = 0
                End If

            Else
                mmv.wCursorFreq() = 0
                mmw.wCursorFreq() = 0
            End If
        End Set
    End Property

    Dim mFSKInvert As Boolean
    ''' <summary>
    ''' The getter reads MySettings, which is why Shown can use FSKInvert = FSKInvert to apply the
    ''' saved value through the setter.
    ''' </summary>
    Public Property FSKInvert As Boolean
        Get
            mFSKInvert = MySettings.FSKInvert
            Return mFSKInvert
        End Get
        Set(value As Boolean)
            mFSKInvert = value
            ' The keyer command is sent only when the keyer is active and its port name starts
            ' with COM, in any case. Inverted sends "~0" and normal sends "~1", before mm and the
            ' button are updated.
            If Form1.IsTinyFSK And MySettings.TFSKCOMPort.ToUpper.StartsWith("COM") Then
                If mFSKInvert = True Then
                    Form1.TinyFSK.Write("~0")
                Else
                    Form1.TinyFSK.Write("~1")
                End If
            End If
            mm.bCOMFSKINV = mFSKInvert
            tsBtnFSKINV.Checked = mFSKInvert
            MySettings.FSKInvert = mFSKInvert
        End Set
    End Property
    Dim mDigitalGain As Integer

    ''' <summary>
    ''' The getter caps a saved value above 100 at 100 and writes the capped value back. The setter
    ''' does not cap.
    ''' </summary>
    Property DigiGain As Integer
        Get
            mDigitalGain = MySettings.DigitalGain
            If mDigitalGain > 100 Then
                mDigitalGain = 100
                MySettings.DigitalGain = mDigitalGain
            End If
            Return mDigitalGain
        End Get
        Set(value As Integer)
            mDigitalGain = value
            MySettings.DigitalGain = mDigitalGain
            ' Scales 0 to 100 onto 0 to 32767: 100 * 327.67 = 32767, and 50 gives 16383.5 before
            ' conversion to the type of wModGain.
            mm.wModGain = value * 327.67
        End Set
    End Property
    Dim mInGain As Double
    ''' <summary>
    ''' A saved value of -1 makes the getter read the live device volume instead. The setter saves
    ''' the value and applies it to the device at once.
    ''' </summary>
    Property InGain As Double
        Get
            mInGain = MySettings.InGain
            If mInGain = -1 Then
                mInGain = Sound.GetDeviceInVolume(MySettings.DeviceIn)
            End If
            Return mInGain
        End Get
        Set(value As Double)
            mInGain = value
            MySettings.InGain = value
            Sound.SetDeviceInVolume(MySettings.DeviceIn, mInGain)
        End Set
    End Property

    Dim mOutGain As Double

    ''' <summary>
    ''' Same scheme as InGain, applied to the output device: -1 in the settings means read the
    ''' current device volume.
    ''' </summary>
    Property OutGain As Double
        Get
            mOutGain = MySettings.OutGain
            If mOutGain = -1 Then
                mOutGain = Sound.GetDeviceOutVolume(MySettings.DeviceOut)
            End If
            Return mOutGain
        End Get
        Set(value As Double)
            mOutGain = value
            MySettings.OutGain = value
            Sound.SetDeviceOutVolume(MySettings.DeviceOut, mOutGain)
        End Set
    End Property

    Dim mtxrx As Boolean

    ''' <summary>
    ''' Set only from mm_OnPTT in this form. It colours the label red for TX or lime for RX, keeps
    ''' TXState in step, and raises WFTX.
    ''' </summary>
    Property TXRX As Boolean
        Get
            Return mtxrx
        End Get
        Set(value As Boolean)
            mtxrx = value
            If mtxrx = True Then
                lblTXRXStatus.BackColor = Color.Red
                lblTXRXStatus.Text = "TX"
                TXState = True
            Else
                lblTXRXStatus.BackColor = Color.Lime
                lblTXRXStatus.Text = "RX"
                TXState = False
            End If
            RaiseEvent WFTX(value) 'TX state
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Turns on AFC for the main channel before any settings load. Shown later overwrites all
        ' slots from MySettings.AFC.
        mm.bAFC(0) = True
        ToolStrip1.Renderer = New clsToolStripRender()
    End Sub

    ''' <summary>
    ''' Runs before Shown, while appenabled is still false, so only direct mm and control settings
    ''' are made here and the combos are left for Shown.
    ''' </summary>
    Private Sub FrmWaterFall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ReadFormPosition(Me, MySettings.WaterfallProps)

        mm.wSQLevel(0) = MySettings.SquelchThreshold

        mm.bActive = True
        ' Sets mm.bRTTYFFT(0) to 0 and labels the button IIR on every start, whatever was used
        ' last time.
        RTTYDemod = 0
        lblMMVersion.Text = "MMVARI Version " + mm.strVersion
        tsFreqCenter.Checked = MySettings.FreqCenter
        Me.TopMost = MySettings.TopMost
        tsRA.Checked = MySettings.WaterFallRadioFreq

        mmv.Font = MySettings.WaterFallFont
        mmw.Font = MySettings.WaterFallFont

    End Sub

    ''' <summary>
    ''' Shows the current UTC date and time, refreshed at the timer's interval.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        lblDate.Text = Date.UtcNow.ToString("MMMM dd yyyy")
        lblTime.Text = Date.UtcNow.ToString("HH:mm:ss") + " UTC"
    End Sub

    ''' <summary>
    ''' Every view of this form and of the sub-channels draws from the same mm.dwHandle passed by
    ''' the event.
    ''' </summary>
    Private Sub MM_OnDrawFFT(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnDrawFFTEvent) Handles mm.OnDrawFFT
        If TXState = True And Form1.IsTinyFSK = True Then

        Else

            mmv.Draw(mm.dwHandle)
            mmw.Draw(mm.dwHandle)
            mmafc.DrawFreqErr(mm.dwHandle)
            mml.Draw(mm.dwHandle)

            Me.lblSNStatus.Text = "S/N=" + mm.wSN(0).ToString("D2") + " dB"
            ' Sub-channel form f corresponds to mm index f + 1, because index 0 is the main
            ' channel. Only forms marked in Form1.frmChannelEnable are updated, and a squelch flag
            ' of 1 turns the mode label orange.
            For f = 0 To 7
                If Form1.frmChannelEnable(f) = True Then
                    Form1.frmChannels(f).mmv.DrawSmallWater(mm.dwHandle, f + 1)
                    Form1.frmChannels(f).mml.Draw(mm.dwHandle, f + 1)
                    Form1.frmChannels(f).lblSignal.Text = "S/N=" + mm.wSN(f + 1).ToString + " dB"
                    Form1.frmChannels(f).lblFreq.Text = mm.wRxCarrier(f + 1).ToString + "Hz"

                    If mm.bSQ(f + 1) = 1 Then
                        Form1.frmChannels(f).lblMode.BackColor = Color.DarkOrange
                    Else
                        Form1.frmChannels(f).lblMode.BackColor = DefaultBackColor
                    End If

                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Shows the carrier as four digits, so 915 appears as "0915 HZ", and saves it as the receive
    ''' frequency for the next start.
    ''' </summary>
    Private Sub MM_OnRxCarrier(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnRxCarrierEvent) Handles mm.OnRxCarrier
        If appenabled Then
            lblFrequency.Text = e.wFreq.ToString("D4") + " HZ"
            MySettings.RXFreq = e.wFreq
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndex can be -1, for example after CboMode clears the list, so that case returns
    ''' before any tables are indexed. Mode indices 0, 5 and 6 use the PSK speed table; 1, 2, 7, 8
    ''' and 9 use RTTY; 3 and 4 use MFSK.
    ''' </summary>
    Private Sub CboSpeed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSpeed.SelectedIndexChanged
        If appenabled = True Then
            Dim idx As Integer = cboSpeed.SelectedIndex
            If idx < 0 Then Exit Sub
            macrospeed = cboSpeed.SelectedItem.ToString()
            Select Case cboMode.SelectedIndex
                Case 0, 5, 6
                    mm.dblSpeed(0) = dblpskspeeds(idx)
                    MySettings.DigitalSpeedPSK = idx
                Case 1, 2, 7, 8, 9
                    mm.dblSpeed(0) = dblrttyspeeds(idx)
                    MySettings.DigitalSpeedRTTY = idx
                    ' Saved RTTY speed indices 0, 1 and 2 send "~4", "~5" and "~7" to the keyer.
                    ' Other indices send nothing.
                    If Form1.IsTinyFSK And MySettings.TFSKCOMPort.ToUpper.StartsWith("COM") Then
                        Select Case MySettings.DigitalSpeedRTTY
                            Case 0
                                Form1.TinyFSK.Write("~4")
                            Case 1
                                Form1.TinyFSK.Write("~5")
                            Case 2
                                Form1.TinyFSK.Write("~7")
                        End Select
                    End If
                Case 3, 4
                    mm.dblSpeed(0) = dblmfskspeeds(idx)
                    MySettings.DigitalSpeedMFSK = idx

            End Select

            ' Sends the mode to the logger only when Form1 is enabled, the logger object exists
            ' and it is set to receive the mode.
            If Form1.appenabled And Not (Form1.N3FJPLog Is Nothing) Then

                Mode = GetN3FJPmode(cboMode.SelectedItem.ToString.ToUpper, cboSpeed.SelectedItem.ToString)

                If Form1.N3FJPEnable AndAlso Form1.N3FJPLog.SendMode Then
                    Form1.N3FJPLog.UpdateLogField(N3FJP.N3FJP.ClsN3FJP.EnuFields.CurrentMode, Mode)
                End If
            End If
        End If
    End Sub

    Private Sub BtnDB_Click(sender As Object, e As EventArgs) Handles btnDB.Click

        WfType = 0

    End Sub

    Private Sub BtnSQ_Click(sender As Object, e As EventArgs) Handles btnSQ.Click

        WfType = 1

    End Sub

    Private Sub BtnNET_Click(sender As Object, e As EventArgs) Handles btnNET.Click

        NET = Not NET

    End Sub

    Private Sub BtnAFC_Click(sender As Object, e As EventArgs) Handles btnAFC.Click

        AFC = Not AFC

    End Sub

    Private Sub Btn3K_Click(sender As Object, e As EventArgs)
        SetWidth(3000)
    End Sub

    Private Sub Btn2K_Click(sender As Object, e As EventArgs)
        SetWidth(2000)
    End Sub

    Private Sub Btn1K_Click(sender As Object, e As EventArgs)
        SetWidth(1000)
    End Sub

    Private Sub Btn05K_Click(sender As Object, e As EventArgs)
        SetWidth(500)
    End Sub
    ''' <summary>
    ''' Any width other than 500, 1000 or 2000 falls back to the full 0 to 3000 Hz view. The narrow
    ''' views are not clamped at the top: at 2000 Hz, a carrier at 2900 Hz shows 1900 to 3900 Hz.
    ''' </summary>
    Private Sub SetWidth(wd As Integer)

        Select Case wd
            Case 500, 1000, 2000
                ' The view starts half its width below the carrier, clamped at 0. At 2000 Hz a
                ' carrier at 1500 Hz shows 500 to 2500 Hz, and a carrier at 800 Hz shows 0 to 2000 Hz.
                Dim basefreq As Integer = mm.wRxCarrier(0) - wd \ 2
                If basefreq < 0 Then basefreq = 0
                mmv.wWidthFreq() = wd
                mmw.wWidthFreq() = wd
                mmv.wBaseFreq() = basefreq
                mmw.wBaseFreq() = basefreq
                ' Saves the width actually applied, so an unsupported request is saved as 3000.
                MySettings.WaterFallWidth = wd
            Case Else
                Dim fullWidth As Integer = 3000
                mmv.wWidthFreq() = fullWidth
                mmw.wWidthFreq() = fullWidth
                mmv.wBaseFreq() = 0
                mmw.wBaseFreq() = 0
                MySettings.WaterFallWidth = fullWidth
        End Select
    End Sub
    ''' <summary>
    ''' The passband is centred on the main carrier at the moment of selection and is not moved if
    ''' the carrier moves later. With a carrier at 1500 Hz, choice 2 gives 1250 to 1750 Hz. Indices
    ''' outside 0 to 4 change nothing.
    ''' </summary>
    Private Sub SetFilter(idx As Integer)

        Select Case idx
            Case 0
                mm.DeleteCustomFilter()
                lblFilterStatus.Text = "Filter: NONE"
                MySettings.FilterSelection = 0
            Case 1
                Dim loval As Double = mm.wRxCarrier(0) - 500
                Dim hival As Double = loval + 1000
                mm.CreateCustomFilterByKW(2, 128, loval, hival, 60)
                lblFilterStatus.Text = "Filter: 1000 Hz"
                MySettings.FilterSelection = 1
            Case 2
                Dim loval As Double = mm.wRxCarrier(0) - 250
                Dim hival As Double = loval + 500
                mm.CreateCustomFilterByKW(2, 128, loval, hival, 60)
                lblFilterStatus.Text = "Filter: 500 Hz"
                MySettings.FilterSelection = 2
            Case 3
                Dim loval As Double = mm.wRxCarrier(0) - 125
                Dim hival As Double = loval + 250
                mm.CreateCustomFilterByKW(2, 128, loval, hival, 60)
                lblFilterStatus.Text = "Filter: 250 Hz"
                MySettings.FilterSelection = 3
            Case 4
                Dim loval As Double = mm.wRxCarrier(0) - 75
                Dim hival As Double = loval + 150
                mm.CreateCustomFilterByKW(2, 128, loval, hival, 60)
                lblFilterStatus.Text = "Filter: 150 Hz"
                MySettings.FilterSelection = 4
        End Select

    End Sub

    ''' <summary>
    ''' Saves the clicked frequency in Form1.SelectedFreq for the channel menu items, then places
    ''' the menu by scaling the frequency to pixels across mmv. At 600 px and 3000 Hz, a click at
    ''' 1500 Hz gives x = 1500 * 0.2 + 5 = 305.
    ''' </summary>
    Private Sub MMV_OnRMouseDown(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnRMouseDownEvent) Handles mmv.OnRMouseDown, mmw.OnRMouseDown
        Dim x As Integer
        Dim y As Integer
        Form1.SelectedFreq = e.wFreq
        y = 30
        x = e.wFreq * (mmv.Width / mmv.wWidthFreq) + 5
        mnuCTXPopWF.Show(mmv, x, y)
    End Sub

    ''' <summary>
    ''' Setting cboSpeed.SelectedIndex inside each case fires CboSpeed_SelectedIndexChanged, which
    ''' reads the new mode index. The keyer flags are therefore set before it, so that case 8 can
    ''' send the speed command.
    ''' </summary>
    Private Sub CboMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMode.SelectedIndexChanged

        If appenabled = True Then
            cboSpeed.Items.Clear()


            Select Case cboMode.SelectedIndex
                Case 0, 5, 6
                    cboSpeed.Items.AddRange(pskspeeds)
                    macromode = "BPSK"
                    If Form1.IsTinyFSK Then Form1.IsTinyFSK = False
                    If Form1.IsWinKey Then Form1.IsWinKey = False
                    cboSpeed.SelectedIndex = MySettings.DigitalSpeedPSK
                    btnRTTYDemod.Visible = False
                    mm.bCOMFSK = False
                    tsBtnFSKINV.Visible = False
                Case 1, 2
                    cboSpeed.Items.AddRange(rttyspeeds)
                    If Form1.IsTinyFSK Then Form1.IsTinyFSK = False
                    If Form1.IsWinKey Then Form1.IsWinKey = False
                    macromode = "RTTY"
                    cboSpeed.SelectedIndex = MySettings.DigitalSpeedRTTY
                    btnRTTYDemod.Visible = True
                    mm.bCOMFSK = False
                    tsBtnFSKINV.Visible = True
                Case 3, 4
                    cboSpeed.Items.AddRange(mfskspeeds)
                    macromode = "MFSK"
                    If Form1.IsTinyFSK Then Form1.IsTinyFSK = False
                    If Form1.IsWinKey Then Form1.IsWinKey = False
                    cboSpeed.SelectedIndex = MySettings.DigitalSpeedMFSK
                    btnRTTYDemod.Visible = False
                    mm.bCOMFSK = False
                    tsBtnFSKINV.Visible = False
                Case 7
                    cboSpeed.Items.AddRange(rttyspeeds)
                    macromode = "RTTY"
                    If Form1.IsTinyFSK Then Form1.IsTinyFSK = False
                    If Form1.IsWinKey Then Form1.IsWinKey = False
                    cboSpeed.SelectedIndex = MySettings.DigitalSpeedRTTY
                    btnRTTYDemod.Visible = True
                    mm.bCOMFSK = True
                    tsBtnFSKINV.Visible = True
                Case 8
                    cboSpeed.Items.AddRange(rttyspeeds)
                    macromode = "RTTY"
                    If Form1.IsWinKey Then Form1.IsWinKey = False
                    ' Only mode 8 enables the COM keyer, and only mode 9 enables the other keyer
                    ' flag. Every other mode turns both off.
                    Form1.IsTinyFSK = True
                    cboSpeed.SelectedIndex = MySettings.DigitalSpeedRTTY
                    btnRTTYDemod.Visible = True
                    mm.bCOMFSK = True
                    tsBtnFSKINV.Visible = True
                Case 9
                    cboSpeed.Items.AddRange(rttyspeeds)
                    macromode = "RTTY"
                    If Form1.IsTinyFSK Then Form1.IsTinyFSK = False
                    Form1.IsWinKey = True
                    cboSpeed.SelectedIndex = MySettings.DigitalSpeedRTTY
                    btnRTTYDemod.Visible = True
                    mm.bCOMFSK = True
                    tsBtnFSKINV.Visible = False
                Case Else
                    Exit Sub
            End Select

            ' Modes 0 to 6 pass the combo text to mm as the mode name, and modes 7 to 9 use
            ' "rtty-L".
            If cboMode.SelectedIndex < 7 Then
                mm.strMode(0) = cboMode.SelectedItem
            ElseIf cboMode.SelectedIndex = 7 Or cboMode.SelectedIndex = 8 Or cboMode.SelectedIndex = 9 Then
                mm.strMode(0) = "rtty-L"
            Else
                mm.strMode(0) = "rtty-U"
            End If

            MySettings.DigitalMode = cboMode.SelectedIndex 'save mode
            ' A mode counts as LSB when its text contains L in any case, or is exactly FSK.
            ' MMV_OnLMouseUp uses this to choose the direction of the retune.
            isLsb = cboMode.SelectedItem.ToString.ToUpper.Contains("L") Or cboMode.SelectedItem.ToString.ToUpper = "FSK"

            If Form1.appenabled And Not Form1.N3FJPLog Is Nothing Then

                Mode = GetN3FJPmode(cboMode.SelectedItem.ToString.ToUpper, cboSpeed.SelectedItem.ToString)

                If Form1.N3FJPEnable AndAlso Form1.N3FJPLog.SendMode Then
                    Form1.N3FJPLog.UpdateLogField(N3FJP.N3FJP.ClsN3FJP.EnuFields.CurrentMode, Mode)
                End If
            End If
        End If

    End Sub

    Private Sub MM_OnRxChar(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnRxCharEvent) Handles mm.OnRxChar

        RaiseEvent OnRXhar(e.wChar, e.nIndex)
    End Sub


    ''' <summary>
    ''' Saves the form's bounds after every resize, just as a Label1 drag does when it ends.
    ''' </summary>
    Private Sub FrmWaterFall_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim waterfall As New ClsSettings.FormProps
        waterfall.top = Me.Top
        waterfall.left = Me.Left
        waterfall.width = Me.Width
        waterfall.height = Me.Height
        MySettings.WaterfallProps = waterfall

    End Sub
    Dim isLsb As Boolean

    ''' <summary>
    ''' The channel number comes from the menu item's Tag through late binding, so the Tag must hold
    ''' 0 to 7. This handler also sets mm.wFFTType to 1 without updating btnDB, btnSQ or the saved
    ''' WfType.
    ''' </summary>
    Private Sub MnuChannel1_Click(sender As Object, e As EventArgs) Handles mnuChannel1.Click, mnuChannel2.Click, mnuChannel3.Click, mnuChannel4.Click, mnuChannel5.Click, mnuChannel6.Click, mnuChannel7.Click, ToolStripMenuItem8.Click
        Dim channel As Integer = sender.tag
        Dim freq As Integer = Form1.SelectedFreq
        mm.wFFTType = 1
        ' The first click creates, names and shows the sub-channel form, owned by this form, and
        ' enables its receiver at mm index channel + 1. Later clicks only retune that carrier.
        If Form1.frmChannelEnable(channel) = False Then
            Form1.frmChannels(channel) = New FrmSubChannel
            mm.wRxCarrier(channel + 1) = freq
            ' Modes 7 and above become "rtty-L" on sub-channels, as they do on the main channel.
            If cboMode.SelectedIndex < 7 Then
                mm.strMode(channel + 1) = cboMode.SelectedItem
            Else
                mm.strMode(channel + 1) = "rtty-L"
            End If
            mm.bRxEnabled(channel + 1) = True
            Form1.frmChannels(channel).Text = "Channel - " + (channel + 1).ToString()
            Form1.frmChannels(channel).channel = channel
            Form1.frmChannelEnable(channel) = True
            Form1.frmChannels(channel).Name = "SubChannel" + (channel + 1).ToString
            Form1.frmChannels(channel).Show(Me)
            sender.checked = True
        Else
            mm.wRxCarrier(channel + 1) = freq
        End If

    End Sub


    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub Label1_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove
        If drag Then
            Me.Top = Cursor.Position.Y - mousey
            Me.Left = Cursor.Position.X - mousex
        End If
    End Sub

    ''' <summary>
    ''' Only a left-button release ends the drag and saves the new position.
    ''' </summary>
    Private Sub Label1_MouseUp(sender As Object, e As MouseEventArgs) Handles Label1.MouseUp
        If e.Button = MouseButtons.Left Then
            drag = False
            Dim waterfall As New ClsSettings.FormProps
            waterfall.top = Me.Top
            waterfall.left = Me.Left
            waterfall.width = Me.Width
            waterfall.height = Me.Height
            MySettings.WaterfallProps = waterfall
        End If
    End Sub

    ''' <summary>
    ''' A left-button release ends any resize. Any other button minimises the form.
    ''' </summary>
    Private Sub FrmWaterFall_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            StopResizer()
        Else
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    ''' <summary>
    ''' Runs on every MouseMove while the form is at its minimum size. Thread.Sleep holds the UI
    ''' thread for 300 ms before on_MinimumSize is cleared.
    ''' </summary>
    Private Sub StopResizer()
        movingRight = False
        movingLeft = False
        movingTop = False
        movingBottom = False
        movingCornerTopRight = False
        movingCornerTopLeft = False
        movingCornerBottomRight = False
        movingCornerBottomLeft = False
        Me.Cursor = Cursors.Default
        Threading.Thread.Sleep(300)
        on_MinimumSize = False
    End Sub

    ''' <summary>
    ''' Called on every MouseMove, so the form follows the cursor while a moving flag is latched,
    ''' and the opposite edge stays fixed. Left edge example: Left = 100, Width = 800 and cursor X =
    ''' 90 give Width 810 and Left 90, so the right edge stays at 900.
    ''' </summary>
    Private Sub StartResizer()
        If movingRight Then
            Me.Width = Cursor.Position.X - Me.Location.X
        ElseIf movingLeft Then
            Me.Width = Me.Width + Me.Location.X - Cursor.Position.X
            Me.Location = New Drawing.Point(Cursor.Position.X, Me.Location.Y)
        ElseIf movingTop Then
            Me.Height = Me.Height + Me.Location.Y - Cursor.Position.Y
            Me.Location = New Drawing.Point(Me.Location.X, Cursor.Position.Y)
        ElseIf movingBottom Then
            Me.Height = Cursor.Position.Y - Me.Location.Y
        ElseIf movingCornerTopRight Then
            Me.Width = Cursor.Position.X - Me.Location.X
            Me.Height = Me.Location.Y - Cursor.Position.Y + Me.Height
            Me.Location = New Drawing.Point(Me.Location.X, Cursor.Position.Y)
        ElseIf movingCornerTopLeft Then
            Me.Width = Me.Width + Me.Location.X - Cursor.Position.X
            Me.Location = New Drawing.Point(Cursor.Position.X, Me.Location.Y)
            Me.Height = Me.Height + Me.Location.Y - Cursor.Position.Y
            Me.Location = New Drawing.Point(Me.Location.X, Cursor.Position.Y)
        ElseIf movingCornerBottomRight Then
            Me.Size = New Drawing.Size(Cursor.Position.X - Me.Location.X, Cursor.Position.Y - Me.Location.Y)
        ElseIf movingCornerBottomLeft Then
            Me.Width = Me.Width + Me.Location.X - Cursor.Position.X
            Me.Height = Cursor.Position.Y - Me.Location.Y
            Me.Location = New Drawing.Point(Cursor.Position.X, Me.Location.Y)
        End If

    End Sub

    ''' <summary>
    ''' Each move first enforces the minimum size, then either ends or continues the resize, and
    ''' finally hit-tests the cursor to set the hover cursor and flags. Cursor.Position and Location
    ''' are both screen coordinates here.
    ''' </summary>
    Private Sub FrmWaterFall_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If Not maximized Then
            ' Check the bounds
            If Me.Width <= minimumWidth Then
                Me.Width = minimumWidth + 5
                on_MinimumSize = True
            End If
            If Me.Height <= minimumHeight Then
                Me.Height = minimumHeight + 5
                on_MinimumSize = True
            End If

            ' Now we check if the program is still on borders even if the sizes are ok
            If on_MinimumSize Then
                StopResizer()
            Else
                StartResizer()
            End If
            ' Check borders 
            If Cursor.Position.X > Me.Location.X + Me.Width - borderDiameter And Cursor.Position.Y > Me.Location.Y + borderSpace And Cursor.Position.Y < Me.Location.Y + Me.Height - borderSpace Then
                ' With Left = 100 and Width = 800, the right band is X = 898 and above, between
                ' Top + 20 and Top + Height - 20. The other three edges follow the same pattern.
                Me.Cursor = Cursors.SizeWE
                onBorderRight = True
            ElseIf Cursor.Position.X < Me.Location.X + borderDiameter And Cursor.Position.Y > Me.Location.Y + borderSpace And Cursor.Position.Y < Me.Location.Y + Me.Height - borderSpace Then
                Me.Cursor = Cursors.SizeWE
                onBorderLeft = True
            ElseIf Cursor.Position.Y < Me.Location.Y + borderDiameter And Cursor.Position.X > Me.Location.X + borderSpace And Cursor.Position.X < Me.Location.X + Me.Width - borderSpace Then
                Me.Cursor = Cursors.SizeNS
                onBorderTop = True
            ElseIf Cursor.Position.Y > Me.Location.Y + Me.Height - borderDiameter And Cursor.Position.X > Me.Location.X + borderSpace And Cursor.Position.X < Me.Location.X + Me.Width - borderSpace Then
                Me.Cursor = Cursors.SizeNS
                onBorderBottom = True
            ElseIf Cursor.Position.X = Me.Location.X + Me.Width - 1 And Cursor.Position.Y = Me.Location.Y Then
                Me.Cursor = Cursors.SizeNESW
                onCornerTopRight = True
            ElseIf Cursor.Position.X = Me.Location.X And Cursor.Position.Y = Me.Location.Y Then
                Me.Cursor = Cursors.SizeNWSE
                onCornerTopLeft = True
            ElseIf Cursor.Position.X = Me.Location.X + Me.Width - 1 And Cursor.Position.Y = Me.Location.Y + Me.Height - 1 Then
                Me.Cursor = Cursors.SizeNWSE
                onCornerBottomRight = True
            ElseIf Cursor.Position.X = Me.Location.X And Cursor.Position.Y = Me.Location.Y + Me.Height - 1 Then
                Me.Cursor = Cursors.SizeNESW
                onCornerBottomLeft = True
            Else
                ' Hover flags are cleared only in this branch, when the cursor is away from all
                ' edges and corners.
                onBorderRight = False
                onBorderLeft = False
                onBorderTop = False
                onBorderBottom = False
                onCornerTopRight = False
                onCornerTopLeft = False
                onCornerBottomRight = False
                onCornerBottomLeft = False
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' A left press copies each hover flag into its moving flag. Other buttons leave the moving
    ''' flags as they were.
    ''' </summary>
    Private Sub FrmWaterFall_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

        If e.Button = MouseButtons.Left Then
            If onBorderRight Then
                movingRight = True
            Else
                movingRight = False
            End If
            If onBorderLeft Then
                movingLeft = True
            Else
                movingLeft = False
            End If
            If onBorderTop Then
                movingTop = True
            Else
                movingTop = False
            End If
            If onBorderBottom Then
                movingBottom = True
            Else
                movingBottom = False
            End If

            If onCornerTopRight Then
                movingCornerTopRight = True
            Else
                movingCornerTopRight = False
            End If
            If onCornerTopLeft Then
                movingCornerTopLeft = True
            Else
                movingCornerTopLeft = False
            End If
            If onCornerBottomRight Then
                movingCornerBottomRight = True
            Else
                movingCornerBottomRight = False
            End If
            If onCornerBottomLeft Then
                movingCornerBottomLeft = True
            Else
                movingCornerBottomLeft = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes 1 to mm.SetTX while the label shows RX, and 2 while it shows TX. The label itself
    ''' changes only when mm answers with OnPTT.
    ''' </summary>
    Private Sub LblTXRXStatus_Click(sender As Object, e As EventArgs) Handles lblTXRXStatus.Click
        If TXRX = False Then
            mm.SetTX(1)
        Else
            mm.SetTX(2)
        End If
    End Sub

    Private Sub TsFreqCenter_Click(sender As Object, e As EventArgs) Handles tsFreqCenter.Click
        MySettings.FreqCenter = Not MySettings.FreqCenter
        tsFreqCenter.Checked = MySettings.FreqCenter

    End Sub

    ''' <summary>
    ''' When FreqCenter is on, retunes the radio so the clicked signal lands on
    ''' MySettings.CenterFreq. On USB with center 1500, a click at 1200 and dial 14,070,000 Hz,
    ''' offset = 300 and the new dial is 14,069,700 Hz, so 14,071,200 Hz now sounds at 1500 Hz.
    ''' </summary>
    Private Sub MMV_OnLMouseUp(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnLMouseUpEvent) Handles mmv.OnLMouseUp, mmw.OnLMouseUp
        If MySettings.FreqCenter = True Then
            Dim offset As Integer = MySettings.CenterFreq - e.wFreq
            Dim dialHz As Double
            Dim frequency As Double

            ' The dial is read in MHz from the logger if it is enabled, otherwise from
            ' Form1.lblFreq if the radio is enabled. If neither is enabled, dialHz stays 0 and no
            ' frequency is sent, but the carrier still moves.
            If Form1.N3FJPEnable Then
                dialHz = Double.Parse(Form1.N3FJPLog.GetFrequency()) * 1000000
            ElseIf Form1.RadioEnable Then
                dialHz = Double.Parse(Form1.lblFreq.Text) * 1000000
            End If
            If isLsb = True Then
                frequency = dialHz + offset
            Else
                frequency = dialHz - offset
            End If

            Dim CurrentMode As String = Form1.N3FJPLog?.GetMode()
            Dim mhzText As String = (frequency / 1000000).ToString

            If Form1.N3FJPEnable Then
                Form1.N3FJPLog.UpdateFrequency(mhzText)
            ElseIf Form1.RadioEnable Then
                Form1.Rig.SetFreq(frequency, 0)
            End If

            ' The receive carrier goes to the centre frequency, where the retuned signal is
            ' expected to appear.
            mm.wRxCarrier(0) = MySettings.CenterFreq
        End If
    End Sub

    ''' <summary>
    ''' appenabled is set first so that the mode assignment runs its handler in full, filling the
    ''' speed list and pushing mode and speed into mm. A saved mode index past the end of the list
    ''' is clamped to the last item.
    ''' </summary>
    Private Sub FrmWaterFall_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        appenabled = True
        If MySettings.DigitalMode <= cboMode.Items.Count - 1 Then
            cboMode.SelectedIndex = MySettings.DigitalMode
        Else
            cboMode.SelectedIndex = cboMode.Items.Count - 1
        End If

        cboMode.SelectedIndex = Math.Min(MySettings.DigitalMode, cboMode.Items.Count - 1)
        ' The carriers must be restored before SetWidth and the filter selection, since both
        ' centre on wRxCarrier(0).
        mm.wTxCarrier = MySettings.TXFreq
        mm.wRxCarrier(0) = MySettings.RXFreq
        WfType = MySettings.WFType
        FFTType = MySettings.FFTType
        NET = MySettings.NET
        AFC = MySettings.AFC
        FSKInvert = FSKInvert
        mmv.wWidthFreq = MySettings.WaterFallWidth
        mmw.wWidthFreq = MySettings.WaterFallWidth
        SetWidth(MySettings.WaterFallWidth)
        ' Assigning the index fires cboFilter_SelectedIndexChanged, which builds the filter around
        ' the carrier restored above.
        cboFilter.SelectedIndex = MySettings.FilterSelection
        Select Case MySettings.WaterFallWidth
            Case 3000
                cboBandWidth.SelectedIndex = 0
            Case 2000
                cboBandWidth.SelectedIndex = 1
            Case 1000
                cboBandWidth.SelectedIndex = 2
            Case 500
                cboBandWidth.SelectedIndex = 3
        End Select
        ' Set the gain sliders
        If (InGain >= InputGain.MinValue) And (InGain <= InputGain.MaxValue) Then
            InputGain.Value = InGain
        Else
            InputGain.Value = (InputGain.MinValue + InputGain.MaxValue) \ 2
        End If

        If (OutGain >= OutputGain.MinValue) And (OutGain <= OutputGain.MaxValue) Then
            OutputGain.Value = OutGain
        Else
            OutputGain.Value = (OutputGain.MinValue + OutputGain.MaxValue) \ 2
        End If

        ' Each slider takes the saved or device value when it is inside the slider's range, and
        ' the midpoint otherwise; a range of 0 to 100 gives 50.
        If (DigiGain >= DigitalGain.MinValue) And (DigiGain <= DigitalGain.MaxValue) Then
            DigitalGain.Value = DigiGain
        Else
            DigitalGain.Value = (DigitalGain.MinValue + DigitalGain.MaxValue) \ 2
        End If
        ' Hands the saved gain-panel visibility to Form1.
        Form1.HideGain = MySettings.HideGainPanel
    End Sub

    Private Sub BtnRTTYDemod_Click(sender As Object, e As EventArgs) Handles btnRTTYDemod.Click
        If RTTYDemod = 0 Then
            RTTYDemod = 1
        Else
            RTTYDemod = 0
        End If

    End Sub

    ''' <summary>
    ''' Saves the transmit carrier only after the form is shown, so that start-up values do not
    ''' overwrite the saved one.
    ''' </summary>
    Private Sub MM_OnTxCarrier(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnTxCarrierEvent) Handles mm.OnTxCarrier
        If appenabled Then
            MySettings.TXFreq = e.wFreq
        End If
    End Sub

    ''' <summary>
    ''' Whenever the form's font changes, the toolbar and combos are set back to
    ''' MySettings.DefaultFont instead of inheriting the new font.
    ''' </summary>
    Private Sub FrmWaterFall_FontChanged(sender As Object, e As EventArgs) Handles MyBase.FontChanged
        ToolStrip1.Font = MySettings.DefaultFont
        cboMode.Font = MySettings.DefaultFont
        cboSpeed.Font = MySettings.DefaultFont
        cboFilter.Font = MySettings.DefaultFont
        cboBandWidth.Font = MySettings.DefaultFont
    End Sub


    ''' <summary>
    ''' Converts the dial label from MHz to Hz, so "14.070" becomes 14,070,000, and passes it to
    ''' both views. The Integer limits this to dials up to 2147.483647 MHz. When off, both views get
    ''' 0.
    ''' </summary>
    Private Sub TsRA_Click(sender As Object, e As EventArgs) Handles tsRA.Click

        tsRA.Checked = Not tsRA.Checked
        MySettings.WaterFallRadioFreq = tsRA.Checked
        If MySettings.WaterFallRadioFreq = True And Form1.RadioEnable Then
            Dim dialHz As Integer = CDbl(Form1.lblFreq.Text) * 1000000
            mmv.dwFreqHz() = dialHz
            mmw.dwFreqHz() = dialHz
        Else
            mmv.dwFreqHz() = 0
            mmw.dwFreqHz() = 0

        End If
    End Sub

    Private Sub TsbFFT_Click(sender As Object, e As EventArgs) Handles tsbFFT.Click
        If FFTType = EnuwfTYPE.BOTH Then
            FFTType = EnuwfTYPE.FFT
        ElseIf FFTType = EnuwfTYPE.FFT Then
            FFTType = EnuwfTYPE.WATER
        ElseIf FFTType = EnuwfTYPE.WATER Then
            FFTType = EnuwfTYPE.BOTH
        End If
    End Sub


    Private Sub MM_OnError(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnErrorEvent) Handles mm.OnError
        UpdateStatus(ErrorStr(e.nErrorCode))
    End Sub

    ''' <summary>
    ''' Each message stays until the next StatusTimer tick, which disables the timer and clears the
    ''' label.
    ''' </summary>
    Private Sub UpdateStatus(status As String)
        lblStatus.Text = status
        StatusTimer.Enabled = True
    End Sub

    Private Sub StatusTimer_Tick(sender As Object, e As EventArgs) Handles StatusTimer.Tick
        StatusTimer.Enabled = False
        lblStatus.Text = ""
    End Sub
    ''' <summary>
    ''' Re-raises the mode name and shows the description that matches mm's mode index.
    ''' </summary>
    Private Sub MM_OnMode(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnModeEvent) Handles mm.OnMode
        RaiseEvent OnMode(mm.strMode(0))
        UpdateStatus(ModeStatus(e.mIndex))
    End Sub

    Private Sub TsbMarker_Click(sender As Object, e As EventArgs) Handles tsbMarker.Click
        tsbMarker.Checked = Not tsbMarker.Checked
        WaterFallMarker = tsbMarker.Checked
    End Sub

    Private Sub TsBtnFSKINV_Click(sender As Object, e As EventArgs) Handles tsBtnFSKINV.Click

        FSKInvert = Not FSKInvert

    End Sub

    ''' <summary>
    ''' Saves the squelch level set with the mouse on mml. Load copies the saved value into
    ''' mm.wSQLevel(0).
    ''' </summary>
    Private Sub MML_OnLMouseUp(sender As Object, e As AxMMVARILib._DXMMVLvlEvents_OnLMouseUpEvent) Handles mml.OnLMouseUp

        MySettings.SquelchThreshold = e.level
    End Sub

    ''' <summary>
    ''' Slider changes apply only after Shown, so start-up layout does not write gains back to the
    ''' settings or the devices.
    ''' </summary>
    Private Sub DigitalGain_ValueChanged(sender As Object, e As EventArgs) Handles DigitalGain.ValueChanged
        If appenabled Then
            DigiGain = DigitalGain.Value
        End If
    End Sub

    ''' <summary>
    ''' Escape does the same as the abort button: it empties mm's send buffer and clears its
    ''' transmit flag.
    ''' </summary>
    Private Sub FRMWaterFall_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            mm.wBufferCount = 0
            mm.bTX = False
        End If
    End Sub

    Private Sub InputGain_ValueChanged(sender As Object, e As EventArgs) Handles InputGain.ValueChanged
        If appenabled Then
            InGain = InputGain.Value
        End If
    End Sub

    Private Sub OutputGain_ValueChanged(sender As Object, e As EventArgs) Handles OutputGain.ValueChanged
        If appenabled Then
            OutGain = OutputGain.Value()
        End If
    End Sub

    Private Sub TsBtnAbort_Click(sender As Object, e As EventArgs) Handles tsBtnAbort.Click
        mm.wBufferCount = 0
        mm.bTX = False
    End Sub

    ''' <summary>
    ''' The chosen font is saved and applied to both views. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub ToolStripButton1Font_Click(sender As Object, e As EventArgs) Handles ToolStripButton1Font.Click
        Dim wfont As New FontDialog
        wfont.Font = MySettings.WaterFallFont

        If wfont.ShowDialog = DialogResult.OK Then
            MySettings.WaterFallFont = wfont.Font()
            mmw.Font = wfont.Font
            mmv.Font = wfont.Font
        End If
    End Sub

    ''' <summary>
    ''' Bounds and all settings are saved only when the close is not started by the user. A user
    ''' close is allowed to go ahead without saving here.
    ''' </summary>
    Private Sub FrmWaterFall_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.UserClosing Then
            Dim waterfall As New ClsSettings.FormProps
            waterfall.top = Me.Top
            waterfall.left = Me.Left
            waterfall.width = Me.Width
            waterfall.height = Me.Height
            MySettings.WaterfallProps = waterfall
            MySettings.Save()
        Else
            e.Cancel = False
        End If

    End Sub

    Private Sub cboFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilter.SelectedIndexChanged
        Dim idx As Integer = cboFilter.SelectedIndex
        SetFilter(idx)
    End Sub

    ''' <summary>
    ''' Indices 0 to 3 map to 3000, 2000, 1000 and 500 Hz, and any other index, including -1, maps
    ''' to 3000.
    ''' </summary>
    Private Sub CboBandWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBandWidth.SelectedIndexChanged
        Select Case cboBandWidth.SelectedIndex
            Case 0
                SetWidth(3000)
            Case 1
                SetWidth(2000)
            Case 2
                SetWidth(1000)
            Case 3
                SetWidth(500)
            Case Else
                SetWidth(3000)
        End Select

    End Sub

    ''' <summary>
    ''' A wTX of 0 means RX and 1 means TX. Any other value leaves the state unchanged.
    ''' </summary>
    Private Sub mm_OnPTT(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnPTTEvent) Handles mm.OnPTT
        Select Case e.wTX
            Case 0
                TXRX = False
            Case 1
                TXRX = True
            Case Else
                ' Reserved
        End Select
    End Sub

    ''' <summary>
    ''' Codes 3 and 4 call mm.SetTX(2), as clicking the TX label does. Code 5 sends the saved CW ID,
    ''' and code 8 removes the last queued character but never takes the count below 0. Every other
    ''' code is queued as a character.
    ''' </summary>
    Public Sub Queue_Char(c As UShort)
        Select Case c
            Case 3, 4
                mm.SetTX(2)
            Case 5
                mm.SendCWID(MySettings.CWID)
            Case 8 ' Backspace allows us to reuse the last character
                If mm.wBufferCount > 0 Then mm.wBufferCount -= 1
            Case Else
                mm.SendChar(c)
        End Select

    End Sub

    ''' <summary>
    ''' Passes the value through to mm unchanged, so callers use the same codes as
    ''' LblTXRXStatus_Click.
    ''' </summary>
    Public Sub SetTX(b As Int16)
        mm.SetTX(b)
    End Sub

End Class
