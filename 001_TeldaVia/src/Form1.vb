' Declares the main window's controls and the state the form keeps: a transmit-buffer panel with
' its text box and log, clear and abort buttons, menu items, a watchdog and an auto-CQ timer, plus
' private fields for WinKeyer command bytes, auto-CQ settings, version numbers, radio modes and
' the selected frequency. The controls are declared WithEvents, so any handler bound to them with
' Handles follows the control instance currently stored in the field.
Imports System.Threading
Imports N3FJP
Imports nucs.JsonSettings
Imports rigapi
Imports PSKReporterNET
Imports IconRoutines
Imports System.Security.Cryptography
Imports AudioSwitcher.AudioApi.CoreAudio
Imports System.IO.Ports

Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Net.Sockets


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' event handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents pnlTxBuffer As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtBuffer As System.Windows.Forms.RichTextBox
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents HideGainsPanelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeveloperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomaticDupeCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManulaDupeCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideRigControlBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may touch controls
    ''' directly but blocks the window while it runs.
    ''' </summary>
    Friend WithEvents Watchdog As System.Windows.Forms.Timer
    Friend WithEvents NetworkStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PSKReporterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblReporterStatus As System.Windows.Forms.Label
    Friend WithEvents PSKReporterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WinKeyerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAutoCqTime As System.Windows.Forms.Label
    Friend WithEvents AutoCQTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActivateAutoCQToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoCQToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWinkey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditShowConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TenxLoggerClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Dim ManUpdate As frmManDup

    Dim rc As ResizeableControl



    ''' <summary>
    ''' Public so other classes can read and set it, and it starts at zero until assigned.
    ''' </summary>
    Public SelectedFreq As Integer



    Dim RadioModes() As String

    Dim wk_command As Byte            'winkey command byte
    Dim wk_return As Byte             'winkey returned parameter
    Dim wk_iscommandmode As Boolean    'winkey in command mode?


    'WinKey Stuff

    Dim mAutoCQTimeOut As Integer
    ''' <summary>
    ''' Both auto-CQ fields start at their language defaults, a zero timeout and disabled, until
    ''' set.
    ''' </summary>
    Dim mAutoCQEnable As Boolean

    Dim _opname As String
    Dim _rstr As String
    Dim _opstate As String

    Dim pgm As N3FJP.N3FJP.ClsN3FJP.EnuContestName


    Dim i_newversion As Integer
    Dim i_currentversion As Integer

    ''' <summary>
    ''' These arrays stay Nothing until assigned, so indexing them before then would throw.
    ''' </summary>
    Dim NewVersion() As String
    Dim CurrentVersion() As String

    Dim sf As String
    Dim lf As String

    Public FJPWork As N3FJPPwork


    Dim IsCTRLPressued As Boolean

    Dim mRadioEnable As Boolean








    Dim msplitstate As Boolean


    Dim MouseInFreq As Boolean



End Class
