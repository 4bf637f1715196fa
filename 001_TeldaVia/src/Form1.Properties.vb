' Holds the form's public properties: each setter stores its value in a backing field and mirrors
' it onto a label, a menu check or the saved settings. RadioEnable drives the radio side, showing
' band buttons, updating waterfall controls and opening or closing the CAT link through EnableCAT.
' NetworkIsAvailable shows or hides the network warning and can start the reporter. AutoCQEnable
' starts or stops the auto-CQ timer.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports TeldaVia.globalstuff

Partial Public Class Form1
    Inherits Form

    Public WithEvents Rig As New rigapi.rigAPI(Application.ProductName)
    Public WithEvents PSKReproter As PSKReporterNET.clsPSKReporter


    Public WithEvents TinyFSK As SerialPort
    Public WithEvents WinKey As SerialPort
    Private WithEvents LoggerClient As UdpClient
    Public Property Callsign As String
        Get
            Return _CallSign
        End Get
        Set(value As String)
            _CallSign = value
            lblCallsign.Text = _CallSign
        End Set
    End Property

    Public Property N3FJPVisibleFields As List(Of String)
        Get
            Return mN3FJPVisibleFields
        End Get
        Set(value As List(Of String))
            mN3FJPVisibleFields = value
        End Set
    End Property

    Public Property AutoCQTimeOut As Integer
        Get
            Return mAutoCQTimeOut
        End Get
        Set(value As Integer)
            mAutoCQTimeOut = value
        End Set
    End Property


    ''' <summary>
    ''' Enabling resets AutoCQTimeOut to 1 and turns the label yellow. Disabling shows "00" but
    ''' leaves AutoCQTimeOut unchanged. The timer and the menu check always follow the new value.
    ''' </summary>
    Public Property AutoCQEnable As Boolean
        Get
            Return mAutoCQEnable
        End Get
        Set(value As Boolean)
            mAutoCQEnable = value
            If value Then
                lblAutoCqTime.BackColor = Color.Yellow
                AutoCQTimeOut = 1
            Else
                lblAutoCqTime.BackColor = Color.LightSteelBlue
                lblAutoCqTime.Text = "00"
            End If
            AutoCQTimer.Enabled = value
            ActivateAutoCQToolStripMenuItem.Checked = value

        End Set
    End Property
    Public Property OpName As String
        Get
            Return _opname
        End Get
        Set(value As String)
            _opname = value
            lblName.Text = _opname
        End Set
    End Property

    Public Property RSTR As String
        Get
            Return _rstr
        End Get
        Set(value As String)
            _rstr = value
            lblRST.Text = _rstr
        End Set
    End Property

    ''' <summary>
    ''' OPState and opSerialNum both write lblSpcNum, so the label shows whichever was set last.
    ''' </summary>
    Public Property OPState As String
        Get
            Return _opstate
        End Get
        Set(value As String)
            _opstate = value
            lblSpcNum.Text = _opstate
        End Set
    End Property

    Public Property opSerialNum As String
        Get
            Return _opSerialNum
        End Get
        Set(value As String)
            _opSerialNum = value
            lblSpcNum.Text = value
        End Set
    End Property

    Public WithEvents N3FJPLog As New N3FJP.N3FJP.ClsN3FJP(Application.ProductName)

    Public WithEvents Wf As FrmWaterFall

    ''' <summary>
    ''' The getter re-reads MySettings.RadioEnable on every call, so the saved setting wins over the
    ''' backing field. Wf must already exist before this setter runs.
    ''' </summary>
    Public Property RadioEnable As Boolean
        Get
            mRadioEnable = MySettings.RadioEnable

            Return mRadioEnable
        End Get
        Set(value As Boolean)
            mRadioEnable = value
            MySettings.RadioEnable = value
            EnableToolStripMenuItem.Checked = value
            If value Then
                SetRadioButtons()
            Else
                MySettings.FreqCenter = False
                Wf.tsFreqCenter.Checked = MySettings.FreqCenter
            End If
            TableLayoutRadio.Visible = value
            Wf.tsFreqCenter.Enabled = value
            ' When the radio is disabled, the current mode and frequency are stored from the
            ' labels. lblFreq holds MHz and must parse as a number, so "14.074" becomes 14074000
            ' Hz. The waterfall's radio-frequency link is then cleared.
            If mRadioEnable = False Then
                MySettings.RigMode = lblMode.Text
                MySettings.RigFrequency = CDbl(lblFreq.Text) * 1000000
                MySettings.WaterFallRadioFreq = False
                Wf.tsRA.Checked = False
                Wf.mmv.dwFreqHz = 0
                Wf.mmw.dwFreqHz = 0
            End If
            Wf.tsRA.Enabled = mRadioEnable
            ' CAT is opened or closed last, after the settings and the waterfall controls have
            ' been updated.
            EnableCAT(mRadioEnable)
        End Set
    End Property

    Public Property NetworkIsAvailable As Boolean
        Get
            Return _NetworkIsAvailable
        End Get
        Set(value As Boolean)

            _NetworkIsAvailable = value


            ' The red status indicator is visible only while the network is unavailable.
            NetworkStatus.Visible = Not value
            NetworkStatus.ForeColor = Color.Red

            ' And does not short-circuit and shares precedence with AndAlso, so
            ' PSKReproter.isActive is read on every set, even when value is False. PSKReproter
            ' must therefore be assigned first.
            If value AndAlso MySettings.Reporter_Enable = True And PSKReproter.isActive = False Then
                ' The reporter is initialized only when the network is up, reporting is enabled
                ' and it is not already active. Its LastStatus is shown only when Initilized
                ' returns True.
                If PSKReproter.Initilized(MySettings.Reporter_Hostname, MySettings.Reporter_Port) Then

                    MessageBox.Show(Me, PSKReproter.LastStatus)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Settings indices 0 through 13 map in order from the 160 m button to the 70 cm button.
    ''' </summary>
    Private Sub SetRadioButtons()
        btn160M.Visible = MySettings.BandbuttonsEnable(0)
        btn80M.Visible = MySettings.BandbuttonsEnable(1)
        btn60M.Visible = MySettings.BandbuttonsEnable(2)
        btn40M.Visible = MySettings.BandbuttonsEnable(3)
        btn30M.Visible = MySettings.BandbuttonsEnable(4)
        btn20M.Visible = MySettings.BandbuttonsEnable(5)
        btn17M.Visible = MySettings.BandbuttonsEnable(6)
        btn15M.Visible = MySettings.BandbuttonsEnable(7)
        btn12M.Visible = MySettings.BandbuttonsEnable(8)
        btn10M.Visible = MySettings.BandbuttonsEnable(9)
        btn6M.Visible = MySettings.BandbuttonsEnable(10)
        btn2M.Visible = MySettings.BandbuttonsEnable(11)
        btn125M.Visible = MySettings.BandbuttonsEnable(12)
        btn70cm.Visible = MySettings.BandbuttonsEnable(13)

    End Sub

    Private Sub EnableCAT(state As Boolean)
        If state = True Then
            ' The rig object is created with the form; should it be missing, the first enable
            ' creates it. Later open and close calls reuse it.
            If Rig Is Nothing Then Rig = New rigapi.rigAPI(Application.ProductName)
            Rig.open()
        Else
            ' On disable, a missing Rig is skipped rather than created.
            Rig?.close()
        End If
    End Sub

End Class
