Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMacrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMacrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditShowConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CocnfigureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuN3FJPConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoCQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackGroundColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultFontSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMacroMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTopMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.PSKReporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WinKeyerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RTTYSpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboShift = New System.Windows.Forms.ToolStripComboBox()
        Me.ResyncWaterfallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.HideTXWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.HideUpperMacroBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideLowerMacroBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideGainsPanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActivateAutoCQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMacro11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMacro20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoggerSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TenxLoggerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.N3FJPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideRigControlBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevisionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeveloperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManulaDupeCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticDupeCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NetworkStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWinkey = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableMain = New System.Windows.Forms.TableLayoutPanel()
        Me.RXbuffer = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FontToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForegroundCOlorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundColorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableMacroBurttons = New System.Windows.Forms.TableLayoutPanel()
        Me.cboBankNames = New System.Windows.Forms.ComboBox()
        Me.cboBankNames_sub = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.lblCallsign = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRST = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSpcNum = New System.Windows.Forms.Label()
        Me.lblReporterStatus = New System.Windows.Forms.Label()
        Me.lblAutoCqTime = New System.Windows.Forms.Label()
        Me.pnlTxBuffer = New System.Windows.Forms.TableLayoutPanel()
        Me.txtBuffer = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutRadio = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFreq = New System.Windows.Forms.Label()
        Me.btnSplit = New System.Windows.Forms.Button()
        Me.btnAEQB = New System.Windows.Forms.Button()
        Me.btnSwap = New System.Windows.Forms.Button()
        Me.btnBEQA = New System.Windows.Forms.Button()
        Me.btn17M = New System.Windows.Forms.Button()
        Me.btn70cm = New System.Windows.Forms.Button()
        Me.btn125M = New System.Windows.Forms.Button()
        Me.btn20M = New System.Windows.Forms.Button()
        Me.btn30M = New System.Windows.Forms.Button()
        Me.btn2M = New System.Windows.Forms.Button()
        Me.btn6M = New System.Windows.Forms.Button()
        Me.btn40M = New System.Windows.Forms.Button()
        Me.btn60M = New System.Windows.Forms.Button()
        Me.btn10M = New System.Windows.Forms.Button()
        Me.btn12M = New System.Windows.Forms.Button()
        Me.btn80M = New System.Windows.Forms.Button()
        Me.btn160M = New System.Windows.Forms.Button()
        Me.btn15M = New System.Windows.Forms.Button()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblRig = New System.Windows.Forms.Label()
        Me.mnuCTXPopupText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectedText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SendToCounty = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCounty1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCounty2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCounty3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SendToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.PSKReporterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuQTC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuQTCText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuQTCHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendQTC = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogResentQTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTG2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FieldTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Watchdog = New System.Windows.Forms.Timer(Me.components)
        Me.AutoCQTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TenxLoggerClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain.SuspendLayout()
        Me.TableMain.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TableMacroBurttons.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlTxBuffer.SuspendLayout()
        Me.TableLayoutRadio.SuspendLayout()
        Me.mnuCTXPopupText.SuspendLayout()
        Me.mnuQTC.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CocnfigureToolStripMenuItem, Me.ControlToolStripMenuItem, Me.mnuMacro, Me.LoggerSelectionToolStripMenuItem, Me.RadioControlToolStripMenuItem, Me.HelpToolStripMenuItem, Me.mnuUpdate, Me.DeveloperToolStripMenuItem, Me.NetworkStatus, Me.mnuWinkey})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(998, 24)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportMacrosToolStripMenuItem, Me.ExportMacrosToolStripMenuItem, Me.ToolStripMenuItem4, Me.EditShowConfigurationToolStripMenuItem, Me.ToolStripMenuItem9, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ImportMacrosToolStripMenuItem
        '
        Me.ImportMacrosToolStripMenuItem.Image = My.Resources.Resources.edit_redo1
        Me.ImportMacrosToolStripMenuItem.Name = "ImportMacrosToolStripMenuItem"
        Me.ImportMacrosToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ImportMacrosToolStripMenuItem.Text = "Import Macros"
        '
        'ExportMacrosToolStripMenuItem
        '
        Me.ExportMacrosToolStripMenuItem.Image = My.Resources.Resources.edit_undo
        Me.ExportMacrosToolStripMenuItem.Name = "ExportMacrosToolStripMenuItem"
        Me.ExportMacrosToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ExportMacrosToolStripMenuItem.Text = "Export Macros"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(202, 6)
        '
        'EditShowConfigurationToolStripMenuItem
        '
        Me.EditShowConfigurationToolStripMenuItem.Image = My.Resources.Resources.kedit
        Me.EditShowConfigurationToolStripMenuItem.Name = "EditShowConfigurationToolStripMenuItem"
        Me.EditShowConfigurationToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EditShowConfigurationToolStripMenuItem.Text = "Edit/Show Configuration"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(202, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.application_exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'CocnfigureToolStripMenuItem
        '
        Me.CocnfigureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoundToolStripMenuItem, Me.mnuN3FJPConfig, Me.AutoCQToolStripMenuItem, Me.TenxLoggerClientToolStripMenuItem, Me.mnuBackGroundColor, Me.PersonalToolStripMenuItem, Me.DefaultFontSelectionToolStripMenuItem, Me.ShowMacroMenuToolStripMenuItem, Me.mnuTopMost, Me.PSKReporterToolStripMenuItem, Me.WinKeyerToolStripMenuItem})
        Me.CocnfigureToolStripMenuItem.Name = "CocnfigureToolStripMenuItem"
        Me.CocnfigureToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.CocnfigureToolStripMenuItem.Text = "Configure"
        '
        'SoundToolStripMenuItem
        '
        Me.SoundToolStripMenuItem.Image = My.Resources.Resources.audio_input_microphone
        Me.SoundToolStripMenuItem.Name = "SoundToolStripMenuItem"
        Me.SoundToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SoundToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SoundToolStripMenuItem.Text = "Sound"
        '
        'mnuN3FJPConfig
        '
        Me.mnuN3FJPConfig.Image = My.Resources.Resources.emblem_web
        Me.mnuN3FJPConfig.Name = "mnuN3FJPConfig"
        Me.mnuN3FJPConfig.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuN3FJPConfig.Size = New System.Drawing.Size(226, 22)
        Me.mnuN3FJPConfig.Text = "N3FJP"
        '
        'AutoCQToolStripMenuItem
        '
        Me.AutoCQToolStripMenuItem.Image = My.Resources.Resources.AutoCQToolStripMenuItem_Image
        Me.AutoCQToolStripMenuItem.Name = "AutoCQToolStripMenuItem"
        Me.AutoCQToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.AutoCQToolStripMenuItem.Text = "Auto CQ"
        '
        'mnuBackGroundColor
        '
        Me.mnuBackGroundColor.Image = My.Resources.Resources.gnome_stock_mail_snd
        Me.mnuBackGroundColor.Name = "mnuBackGroundColor"
        Me.mnuBackGroundColor.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuBackGroundColor.Size = New System.Drawing.Size(226, 22)
        Me.mnuBackGroundColor.Text = "BackGroundColor"
        '
        'PersonalToolStripMenuItem
        '
        Me.PersonalToolStripMenuItem.Image = My.Resources.Resources.face_cool
        Me.PersonalToolStripMenuItem.Name = "PersonalToolStripMenuItem"
        Me.PersonalToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PersonalToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.PersonalToolStripMenuItem.Text = "Personal"
        '
        'DefaultFontSelectionToolStripMenuItem
        '
        Me.DefaultFontSelectionToolStripMenuItem.Image = My.Resources.Resources.fonts
        Me.DefaultFontSelectionToolStripMenuItem.Name = "DefaultFontSelectionToolStripMenuItem"
        Me.DefaultFontSelectionToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.DefaultFontSelectionToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.DefaultFontSelectionToolStripMenuItem.Text = "Default Font Selection"
        '
        'ShowMacroMenuToolStripMenuItem
        '
        Me.ShowMacroMenuToolStripMenuItem.Name = "ShowMacroMenuToolStripMenuItem"
        Me.ShowMacroMenuToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.ShowMacroMenuToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.ShowMacroMenuToolStripMenuItem.Text = "Show Macro Menu"
        '
        'mnuTopMost
        '
        Me.mnuTopMost.CheckOnClick = True
        Me.mnuTopMost.Name = "mnuTopMost"
        Me.mnuTopMost.Size = New System.Drawing.Size(226, 22)
        Me.mnuTopMost.Text = "Top Most Forms"
        '
        'PSKReporterToolStripMenuItem
        '
        Me.PSKReporterToolStripMenuItem.Image = My.Resources.Resources.netshell_1115_32x32_4
        Me.PSKReporterToolStripMenuItem.Name = "PSKReporterToolStripMenuItem"
        Me.PSKReporterToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.PSKReporterToolStripMenuItem.Text = "PSK Reporter"
        '
        'WinKeyerToolStripMenuItem
        '
        Me.WinKeyerToolStripMenuItem.Image = My.Resources.Resources.WinKey
        Me.WinKeyerToolStripMenuItem.Name = "WinKeyerToolStripMenuItem"
        Me.WinKeyerToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.WinKeyerToolStripMenuItem.Text = "WinKeyer"
        '
        'ControlToolStripMenuItem
        '
        Me.ControlToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TXToolStripMenuItem, Me.RXToolStripMenuItem, Me.AbortToolStripMenuItem, Me.ToolStripMenuItem1, Me.RTTYSpeedToolStripMenuItem, Me.ResyncWaterfallToolStripMenuItem, Me.ToolStripMenuItem5, Me.HideTXWindowToolStripMenuItem, Me.ToolStripMenuItem7, Me.HideUpperMacroBarToolStripMenuItem, Me.HideLowerMacroBarToolStripMenuItem, Me.HideGainsPanelToolStripMenuItem, Me.ToolStripMenuItem8, Me.ActivateAutoCQToolStripMenuItem})
        Me.ControlToolStripMenuItem.Name = "ControlToolStripMenuItem"
        Me.ControlToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ControlToolStripMenuItem.Text = "Control"
        '
        'TXToolStripMenuItem
        '
        Me.TXToolStripMenuItem.Image = My.Resources.Resources.emblem_colors_red
        Me.TXToolStripMenuItem.Name = "TXToolStripMenuItem"
        Me.TXToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TXToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.TXToolStripMenuItem.Text = "TX"
        '
        'RXToolStripMenuItem
        '
        Me.RXToolStripMenuItem.Image = My.Resources.Resources.emblem_colors_green
        Me.RXToolStripMenuItem.Name = "RXToolStripMenuItem"
        Me.RXToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RXToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.RXToolStripMenuItem.Text = "RX"
        '
        'AbortToolStripMenuItem
        '
        Me.AbortToolStripMenuItem.Image = My.Resources.Resources._error
        Me.AbortToolStripMenuItem.Name = "AbortToolStripMenuItem"
        Me.AbortToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AbortToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.AbortToolStripMenuItem.Text = "Abort"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(265, 6)
        '
        'RTTYSpeedToolStripMenuItem
        '
        Me.RTTYSpeedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboShift})
        Me.RTTYSpeedToolStripMenuItem.Name = "RTTYSpeedToolStripMenuItem"
        Me.RTTYSpeedToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.RTTYSpeedToolStripMenuItem.Text = "RTTY Shift"
        '
        'cboShift
        '
        Me.cboShift.Items.AddRange(New Object() {"85 Hz", "170 Hz", "185 Hz", "200 hz", "425 hz", "450 hz", "850 hz"})
        Me.cboShift.Name = "cboShift"
        Me.cboShift.Size = New System.Drawing.Size(121, 23)
        '
        'ResyncWaterfallToolStripMenuItem
        '
        Me.ResyncWaterfallToolStripMenuItem.Image = My.Resources.Resources.reload
        Me.ResyncWaterfallToolStripMenuItem.Name = "ResyncWaterfallToolStripMenuItem"
        Me.ResyncWaterfallToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.ResyncWaterfallToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ResyncWaterfallToolStripMenuItem.Text = "Resync Waterfall"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(265, 6)
        '
        'HideTXWindowToolStripMenuItem
        '
        Me.HideTXWindowToolStripMenuItem.Name = "HideTXWindowToolStripMenuItem"
        Me.HideTXWindowToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.HideTXWindowToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.HideTXWindowToolStripMenuItem.Text = "Hide TX Window"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(265, 6)
        '
        'HideUpperMacroBarToolStripMenuItem
        '
        Me.HideUpperMacroBarToolStripMenuItem.Name = "HideUpperMacroBarToolStripMenuItem"
        Me.HideUpperMacroBarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.HideUpperMacroBarToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.HideUpperMacroBarToolStripMenuItem.Text = "Hide Upper Macro Bar"
        '
        'HideLowerMacroBarToolStripMenuItem
        '
        Me.HideLowerMacroBarToolStripMenuItem.Name = "HideLowerMacroBarToolStripMenuItem"
        Me.HideLowerMacroBarToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.HideLowerMacroBarToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.HideLowerMacroBarToolStripMenuItem.Text = "Hide Lower Macro Bar"
        '
        'HideGainsPanelToolStripMenuItem
        '
        Me.HideGainsPanelToolStripMenuItem.Name = "HideGainsPanelToolStripMenuItem"
        Me.HideGainsPanelToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.HideGainsPanelToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.HideGainsPanelToolStripMenuItem.Text = "Hide Gains Panel"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(265, 6)
        '
        'ActivateAutoCQToolStripMenuItem
        '
        Me.ActivateAutoCQToolStripMenuItem.Image = My.Resources.Resources.AutoCQToolStripMenuItem_Image
        Me.ActivateAutoCQToolStripMenuItem.Name = "ActivateAutoCQToolStripMenuItem"
        Me.ActivateAutoCQToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ActivateAutoCQToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ActivateAutoCQToolStripMenuItem.Text = "Activate AutoCQ"
        '
        'mnuMacro
        '
        Me.mnuMacro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMacro1, Me.mnuMacro2, Me.mnuMacro3, Me.mnuMacro4, Me.mnuMacro5, Me.mnuMacro6, Me.mnuMacro7, Me.mnuMacro8, Me.mnuMacro9, Me.mnuMacro10, Me.ToolStripMenuItem6, Me.mnuMacro11, Me.mnuMacro12, Me.mnuMacro13, Me.mnuMacro14, Me.mnuMacro15, Me.mnuMacro16, Me.mnuMacro17, Me.mnuMacro18, Me.mnuMacro19, Me.mnuMacro20})
        Me.mnuMacro.Name = "mnuMacro"
        Me.mnuMacro.Size = New System.Drawing.Size(58, 20)
        Me.mnuMacro.Text = "Macros"
        Me.mnuMacro.Visible = False
        '
        'mnuMacro1
        '
        Me.mnuMacro1.Name = "mnuMacro1"
        Me.mnuMacro1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuMacro1.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro1.Tag = "0"
        Me.mnuMacro1.Text = "Macro 1"
        '
        'mnuMacro2
        '
        Me.mnuMacro2.Name = "mnuMacro2"
        Me.mnuMacro2.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuMacro2.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro2.Tag = "1"
        Me.mnuMacro2.Text = "Macro 2"
        '
        'mnuMacro3
        '
        Me.mnuMacro3.Name = "mnuMacro3"
        Me.mnuMacro3.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuMacro3.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro3.Tag = "2"
        Me.mnuMacro3.Text = "Macro 3"
        '
        'mnuMacro4
        '
        Me.mnuMacro4.Name = "mnuMacro4"
        Me.mnuMacro4.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuMacro4.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro4.Tag = "3"
        Me.mnuMacro4.Text = "Macro 4"
        '
        'mnuMacro5
        '
        Me.mnuMacro5.Name = "mnuMacro5"
        Me.mnuMacro5.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuMacro5.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro5.Tag = "4"
        Me.mnuMacro5.Text = "Macro 5"
        '
        'mnuMacro6
        '
        Me.mnuMacro6.Name = "mnuMacro6"
        Me.mnuMacro6.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuMacro6.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro6.Tag = "5"
        Me.mnuMacro6.Text = "Macro 6"
        '
        'mnuMacro7
        '
        Me.mnuMacro7.Name = "mnuMacro7"
        Me.mnuMacro7.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.mnuMacro7.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro7.Tag = "6"
        Me.mnuMacro7.Text = "Macro 7"
        '
        'mnuMacro8
        '
        Me.mnuMacro8.Name = "mnuMacro8"
        Me.mnuMacro8.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuMacro8.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro8.Tag = "7"
        Me.mnuMacro8.Text = "Macro 8"
        '
        'mnuMacro9
        '
        Me.mnuMacro9.Name = "mnuMacro9"
        Me.mnuMacro9.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuMacro9.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro9.Tag = "8"
        Me.mnuMacro9.Text = "Macro 9"
        '
        'mnuMacro10
        '
        Me.mnuMacro10.Name = "mnuMacro10"
        Me.mnuMacro10.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.mnuMacro10.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro10.Tag = "9"
        Me.mnuMacro10.Text = "Macro 10"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(177, 6)
        '
        'mnuMacro11
        '
        Me.mnuMacro11.Name = "mnuMacro11"
        Me.mnuMacro11.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuMacro11.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro11.Tag = "0"
        Me.mnuMacro11.Text = "Macro 11"
        '
        'mnuMacro12
        '
        Me.mnuMacro12.Name = "mnuMacro12"
        Me.mnuMacro12.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.mnuMacro12.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro12.Tag = "1"
        Me.mnuMacro12.Text = "Macro 12"
        '
        'mnuMacro13
        '
        Me.mnuMacro13.Name = "mnuMacro13"
        Me.mnuMacro13.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuMacro13.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro13.Tag = "2"
        Me.mnuMacro13.Text = "Macro 13"
        '
        'mnuMacro14
        '
        Me.mnuMacro14.Name = "mnuMacro14"
        Me.mnuMacro14.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuMacro14.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro14.Tag = "3"
        Me.mnuMacro14.Text = "Macro 14"
        '
        'mnuMacro15
        '
        Me.mnuMacro15.Name = "mnuMacro15"
        Me.mnuMacro15.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuMacro15.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro15.Tag = "4"
        Me.mnuMacro15.Text = "Macro 15"
        '
        'mnuMacro16
        '
        Me.mnuMacro16.Name = "mnuMacro16"
        Me.mnuMacro16.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuMacro16.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro16.Tag = "5"
        Me.mnuMacro16.Text = "Macro 16"
        '
        'mnuMacro17
        '
        Me.mnuMacro17.Name = "mnuMacro17"
        Me.mnuMacro17.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.mnuMacro17.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro17.Tag = "6"
        Me.mnuMacro17.Text = "Macro 17"
        '
        'mnuMacro18
        '
        Me.mnuMacro18.Name = "mnuMacro18"
        Me.mnuMacro18.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuMacro18.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro18.Tag = "7"
        Me.mnuMacro18.Text = "Macro 18"
        '
        'mnuMacro19
        '
        Me.mnuMacro19.Name = "mnuMacro19"
        Me.mnuMacro19.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuMacro19.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro19.Tag = "8"
        Me.mnuMacro19.Text = "Macro 19"
        '
        'mnuMacro20
        '
        Me.mnuMacro20.Name = "mnuMacro20"
        Me.mnuMacro20.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.mnuMacro20.Size = New System.Drawing.Size(180, 22)
        Me.mnuMacro20.Tag = "9"
        Me.mnuMacro20.Text = "Macro 20"
        '
        'LoggerSelectionToolStripMenuItem
        '
        Me.LoggerSelectionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TenxLoggerToolStripMenuItem, Me.N3FJPToolStripMenuItem})
        Me.LoggerSelectionToolStripMenuItem.Name = "LoggerSelectionToolStripMenuItem"
        Me.LoggerSelectionToolStripMenuItem.Size = New System.Drawing.Size(107, 20)
        Me.LoggerSelectionToolStripMenuItem.Text = "Logger Selection"
        '
        'TenxLoggerToolStripMenuItem
        '
        Me.TenxLoggerToolStripMenuItem.Image = My.Resources.Resources.emblem_system
        Me.TenxLoggerToolStripMenuItem.Name = "TenxLoggerToolStripMenuItem"
        Me.TenxLoggerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or ((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.T))), System.Windows.Forms.Keys)
        Me.TenxLoggerToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.TenxLoggerToolStripMenuItem.Text = "TenxLogger"
        '
        'N3FJPToolStripMenuItem
        '
        Me.N3FJPToolStripMenuItem.Image = My.Resources.Resources.emblem_web
        Me.N3FJPToolStripMenuItem.Name = "N3FJPToolStripMenuItem"
        Me.N3FJPToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or ((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.N))), System.Windows.Forms.Keys)
        Me.N3FJPToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.N3FJPToolStripMenuItem.Text = "N3FJP"
        '
        'RadioControlToolStripMenuItem
        '
        Me.RadioControlToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigureToolStripMenuItem, Me.EnableToolStripMenuItem, Me.HideRigControlBarToolStripMenuItem})
        Me.RadioControlToolStripMenuItem.Name = "RadioControlToolStripMenuItem"
        Me.RadioControlToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.RadioControlToolStripMenuItem.Text = "Radio Control"
        '
        'ConfigureToolStripMenuItem
        '
        Me.ConfigureToolStripMenuItem.Image = My.Resources.Resources.stock_3d_effects
        Me.ConfigureToolStripMenuItem.Name = "ConfigureToolStripMenuItem"
        Me.ConfigureToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ConfigureToolStripMenuItem.Text = "Configure"
        '
        'EnableToolStripMenuItem
        '
        Me.EnableToolStripMenuItem.Image = My.Resources.Resources.ieframe_1_31060_16x16_32
        Me.EnableToolStripMenuItem.Name = "EnableToolStripMenuItem"
        Me.EnableToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EnableToolStripMenuItem.Text = "Enable"
        '
        'HideRigControlBarToolStripMenuItem
        '
        Me.HideRigControlBarToolStripMenuItem.Name = "HideRigControlBarToolStripMenuItem"
        Me.HideRigControlBarToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.HideRigControlBarToolStripMenuItem.Text = "Hide Rig Control Bar"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.RevisionsToolStripMenuItem, Me.CheckForUpdateToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = My.Resources.Resources.help_contents
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ContentsToolStripMenuItem.Text = "Contents"
        '
        'RevisionsToolStripMenuItem
        '
        Me.RevisionsToolStripMenuItem.Name = "RevisionsToolStripMenuItem"
        Me.RevisionsToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.RevisionsToolStripMenuItem.Text = "Revisions"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Image = My.Resources.Resources.edit_redo
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check for Update"
        Me.CheckForUpdateToolStripMenuItem.Visible = False
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.help_about
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.mnuUpdate.ForeColor = System.Drawing.Color.Red
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(162, 20)
        Me.mnuUpdate.Text = "A New Update is available"
        Me.mnuUpdate.Visible = False
        '
        'DeveloperToolStripMenuItem
        '
        Me.DeveloperToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManulaDupeCheckToolStripMenuItem, Me.AutomaticDupeCheckToolStripMenuItem})
        Me.DeveloperToolStripMenuItem.Name = "DeveloperToolStripMenuItem"
        Me.DeveloperToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.DeveloperToolStripMenuItem.Text = "Developer"
        Me.DeveloperToolStripMenuItem.Visible = False
        '
        'ManulaDupeCheckToolStripMenuItem
        '
        Me.ManulaDupeCheckToolStripMenuItem.Name = "ManulaDupeCheckToolStripMenuItem"
        Me.ManulaDupeCheckToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ManulaDupeCheckToolStripMenuItem.Text = "Manual Dupe Check"
        '
        'AutomaticDupeCheckToolStripMenuItem
        '
        Me.AutomaticDupeCheckToolStripMenuItem.Name = "AutomaticDupeCheckToolStripMenuItem"
        Me.AutomaticDupeCheckToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.AutomaticDupeCheckToolStripMenuItem.Text = "Automatic Dupe Check"
        '
        'NetworkStatus
        '
        Me.NetworkStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetworkStatus.ForeColor = System.Drawing.Color.Red
        Me.NetworkStatus.Name = "NetworkStatus"
        Me.NetworkStatus.Size = New System.Drawing.Size(146, 20)
        Me.NetworkStatus.Text = "Network Not Available"
        '
        'mnuWinkey
        '
        Me.mnuWinkey.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuWinkey.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuWinkey.Enabled = False
        Me.mnuWinkey.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.mnuWinkey.ForeColor = System.Drawing.Color.Blue
        Me.mnuWinkey.Name = "mnuWinkey"
        Me.mnuWinkey.Size = New System.Drawing.Size(105, 20)
        Me.mnuWinkey.Text = "Winkey Version"
        Me.mnuWinkey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuWinkey.Visible = False
        '
        'TableMain
        '
        Me.TableMain.AutoSize = True
        Me.TableMain.ColumnCount = 2
        Me.TableMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableMain.Controls.Add(Me.RXbuffer, 0, 1)
        Me.TableMain.Controls.Add(Me.TableMacroBurttons, 0, 4)
        Me.TableMain.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableMain.Controls.Add(Me.pnlTxBuffer, 0, 2)
        Me.TableMain.Controls.Add(Me.TableLayoutRadio, 0, 3)
        Me.TableMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableMain.Location = New System.Drawing.Point(0, 24)
        Me.TableMain.Margin = New System.Windows.Forms.Padding(0)
        Me.TableMain.Name = "TableMain"
        Me.TableMain.RowCount = 5
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.Size = New System.Drawing.Size(998, 428)
        Me.TableMain.TabIndex = 2
        '
        'RXbuffer
        '
        Me.RXbuffer.BackColor = System.Drawing.Color.Black
        Me.TableMain.SetColumnSpan(Me.RXbuffer, 2)
        Me.RXbuffer.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RXbuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RXbuffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RXbuffer.ForeColor = System.Drawing.Color.Yellow
        Me.RXbuffer.HideSelection = False
        Me.RXbuffer.Location = New System.Drawing.Point(1, 21)
        Me.RXbuffer.Margin = New System.Windows.Forms.Padding(1)
        Me.RXbuffer.Name = "RXbuffer"
        Me.RXbuffer.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RXbuffer.Size = New System.Drawing.Size(996, 248)
        Me.RXbuffer.TabIndex = 2
        Me.RXbuffer.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FontToolStripMenuItem1, Me.ForegroundCOlorToolStripMenuItem1, Me.BackgroundColorToolStripMenuItem1, Me.ToolStripMenuItem2, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripMenuItem3, Me.SelectAllToolStripMenuItem, Me.DeleteAllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(171, 192)
        '
        'FontToolStripMenuItem1
        '
        Me.FontToolStripMenuItem1.Name = "FontToolStripMenuItem1"
        Me.FontToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.FontToolStripMenuItem1.Text = "Font"
        '
        'ForegroundCOlorToolStripMenuItem1
        '
        Me.ForegroundCOlorToolStripMenuItem1.Name = "ForegroundCOlorToolStripMenuItem1"
        Me.ForegroundCOlorToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.ForegroundCOlorToolStripMenuItem1.Text = "Foreground Color"
        '
        'BackgroundColorToolStripMenuItem1
        '
        Me.BackgroundColorToolStripMenuItem1.Name = "BackgroundColorToolStripMenuItem1"
        Me.BackgroundColorToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.BackgroundColorToolStripMenuItem1.Text = "Background Color"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(167, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(167, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'DeleteAllToolStripMenuItem
        '
        Me.DeleteAllToolStripMenuItem.Name = "DeleteAllToolStripMenuItem"
        Me.DeleteAllToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.DeleteAllToolStripMenuItem.Text = "Delete All"
        '
        'TableMacroBurttons
        '
        Me.TableMacroBurttons.AutoSize = True
        Me.TableMacroBurttons.ColumnCount = 11
        Me.TableMain.SetColumnSpan(Me.TableMacroBurttons, 2)
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableMacroBurttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableMacroBurttons.Controls.Add(Me.cboBankNames, 0, 0)
        Me.TableMacroBurttons.Controls.Add(Me.cboBankNames_sub, 0, 1)
        Me.TableMacroBurttons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableMacroBurttons.Location = New System.Drawing.Point(1, 373)
        Me.TableMacroBurttons.Margin = New System.Windows.Forms.Padding(1)
        Me.TableMacroBurttons.Name = "TableMacroBurttons"
        Me.TableMacroBurttons.RowCount = 2
        Me.TableMacroBurttons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMacroBurttons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMacroBurttons.Size = New System.Drawing.Size(996, 54)
        Me.TableMacroBurttons.TabIndex = 4
        '
        'cboBankNames
        '
        Me.cboBankNames.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBankNames.FormattingEnabled = True
        Me.cboBankNames.Location = New System.Drawing.Point(3, 3)
        Me.cboBankNames.Name = "cboBankNames"
        Me.cboBankNames.Size = New System.Drawing.Size(121, 21)
        Me.cboBankNames.TabIndex = 10
        '
        'cboBankNames_sub
        '
        Me.cboBankNames_sub.FormattingEnabled = True
        Me.cboBankNames_sub.Location = New System.Drawing.Point(3, 30)
        Me.cboBankNames_sub.Name = "cboBankNames_sub"
        Me.cboBankNames_sub.Size = New System.Drawing.Size(121, 21)
        Me.cboBankNames_sub.TabIndex = 19
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 15
        Me.TableMain.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnLog, 12, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClear, 11, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAbort, 10, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSerialNumber, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCallsign, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblName, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblRST, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSpcNum, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblReporterStatus, 13, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblAutoCqTime, 14, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(998, 20)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'btnLog
        '
        Me.btnLog.BackColor = System.Drawing.Color.LimeGreen
        Me.btnLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLog.ForeColor = System.Drawing.Color.White
        Me.btnLog.Location = New System.Drawing.Point(865, 0)
        Me.btnLog.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(51, 20)
        Me.btnLog.TabIndex = 24
        Me.btnLog.Text = "Log"
        Me.btnLog.UseVisualStyleBackColor = False
        Me.btnLog.Visible = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.Orange
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(817, 0)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(0)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(48, 20)
        Me.btnClear.TabIndex = 23
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = False
        Me.btnClear.Visible = False
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.Color.Red
        Me.btnAbort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbort.ForeColor = System.Drawing.Color.White
        Me.btnAbort.Location = New System.Drawing.Point(769, 0)
        Me.btnAbort.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(48, 20)
        Me.btnAbort.TabIndex = 22
        Me.btnAbort.Text = "Kill"
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Callsign"
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblSerialNumber.Location = New System.Drawing.Point(737, 2)
        Me.lblSerialNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(32, 16)
        Me.lblSerialNumber.TabIndex = 15
        Me.lblSerialNumber.Text = "000"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSerialNumber, "Click to refresh serial number")
        Me.lblSerialNumber.Visible = False
        '
        'lblCallsign
        '
        Me.lblCallsign.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCallsign.AutoSize = True
        Me.lblCallsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallsign.Location = New System.Drawing.Point(64, 2)
        Me.lblCallsign.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCallsign.Name = "lblCallsign"
        Me.lblCallsign.Size = New System.Drawing.Size(0, 16)
        Me.lblCallsign.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(193, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Name"
        '
        'lblName
        '
        Me.lblName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(242, 2)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(0, 16)
        Me.lblName.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(371, 2)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "RST"
        '
        'lblRST
        '
        Me.lblRST.AutoSize = True
        Me.lblRST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRST.Location = New System.Drawing.Point(410, 0)
        Me.lblRST.Margin = New System.Windows.Forms.Padding(0)
        Me.lblRST.Name = "lblRST"
        Me.lblRST.Size = New System.Drawing.Size(0, 16)
        Me.lblRST.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(539, 2)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "SPCNum"
        '
        'lblSpcNum
        '
        Me.lblSpcNum.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSpcNum.AutoSize = True
        Me.lblSpcNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpcNum.Location = New System.Drawing.Point(608, 2)
        Me.lblSpcNum.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSpcNum.Name = "lblSpcNum"
        Me.lblSpcNum.Size = New System.Drawing.Size(0, 16)
        Me.lblSpcNum.TabIndex = 7
        '
        'lblReporterStatus
        '
        Me.lblReporterStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReporterStatus.Enabled = False
        Me.lblReporterStatus.Image = My.Resources.Resources.access
        Me.lblReporterStatus.Location = New System.Drawing.Point(919, 0)
        Me.lblReporterStatus.Name = "lblReporterStatus"
        Me.lblReporterStatus.Size = New System.Drawing.Size(42, 20)
        Me.lblReporterStatus.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.lblReporterStatus, "PSK Reporter Status")
        '
        'lblAutoCqTime
        '
        Me.lblAutoCqTime.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblAutoCqTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAutoCqTime.Location = New System.Drawing.Point(967, 0)
        Me.lblAutoCqTime.Name = "lblAutoCqTime"
        Me.lblAutoCqTime.Size = New System.Drawing.Size(28, 20)
        Me.lblAutoCqTime.TabIndex = 26
        Me.lblAutoCqTime.Text = "00"
        Me.lblAutoCqTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblAutoCqTime, "Click to toggle AutoCQ Function")
        '
        'pnlTxBuffer
        '
        Me.pnlTxBuffer.ColumnCount = 2
        Me.TableMain.SetColumnSpan(Me.pnlTxBuffer, 2)
        Me.pnlTxBuffer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlTxBuffer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.pnlTxBuffer.Controls.Add(Me.txtBuffer, 0, 0)
        Me.pnlTxBuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTxBuffer.Location = New System.Drawing.Point(1, 271)
        Me.pnlTxBuffer.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlTxBuffer.Name = "pnlTxBuffer"
        Me.pnlTxBuffer.RowCount = 3
        Me.pnlTxBuffer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.pnlTxBuffer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.pnlTxBuffer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.pnlTxBuffer.Size = New System.Drawing.Size(996, 73)
        Me.pnlTxBuffer.TabIndex = 7
        '
        'txtBuffer
        '
        Me.txtBuffer.BackColor = System.Drawing.Color.Black
        Me.txtBuffer.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtBuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBuffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuffer.ForeColor = System.Drawing.Color.LimeGreen
        Me.txtBuffer.Location = New System.Drawing.Point(3, 3)
        Me.txtBuffer.Name = "txtBuffer"
        Me.pnlTxBuffer.SetRowSpan(Me.txtBuffer, 3)
        Me.txtBuffer.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtBuffer.Size = New System.Drawing.Size(990, 67)
        Me.txtBuffer.TabIndex = 22
        Me.txtBuffer.Text = ""
        '
        'TableLayoutRadio
        '
        Me.TableLayoutRadio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutRadio.AutoSize = True
        Me.TableLayoutRadio.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutRadio.ColumnCount = 23
        Me.TableMain.SetColumnSpan(Me.TableLayoutRadio, 2)
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.Controls.Add(Me.lblFreq, 2, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btnSplit, 22, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btnAEQB, 20, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btnSwap, 21, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btnBEQA, 19, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn17M, 9, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn70cm, 18, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn125M, 17, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn20M, 8, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn30M, 7, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn2M, 16, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn6M, 15, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn40M, 6, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn60M, 5, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn10M, 14, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn12M, 13, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn80M, 4, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn160M, 3, 0)
        Me.TableLayoutRadio.Controls.Add(Me.btn15M, 12, 0)
        Me.TableLayoutRadio.Controls.Add(Me.lblMode, 1, 0)
        Me.TableLayoutRadio.Controls.Add(Me.lblRig, 0, 0)
        Me.TableLayoutRadio.Location = New System.Drawing.Point(1, 346)
        Me.TableLayoutRadio.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutRadio.Name = "TableLayoutRadio"
        Me.TableLayoutRadio.RowCount = 1
        Me.TableLayoutRadio.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutRadio.Size = New System.Drawing.Size(825, 25)
        Me.TableLayoutRadio.TabIndex = 5
        Me.TableLayoutRadio.Visible = False
        '
        'lblFreq
        '
        Me.lblFreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblFreq.AutoSize = True
        Me.lblFreq.Location = New System.Drawing.Point(66, 6)
        Me.lblFreq.Name = "lblFreq"
        Me.lblFreq.Size = New System.Drawing.Size(13, 13)
        Me.lblFreq.TabIndex = 1
        Me.lblFreq.Text = "1"
        Me.ToolTip1.SetToolTip(Me.lblFreq, "Double-click to set a new frequency")
        '
        'btnSplit
        '
        Me.btnSplit.AutoSize = True
        Me.btnSplit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSplit.Location = New System.Drawing.Point(787, 1)
        Me.btnSplit.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSplit.Name = "btnSplit"
        Me.btnSplit.Size = New System.Drawing.Size(37, 23)
        Me.btnSplit.TabIndex = 3
        Me.btnSplit.Text = "Split"
        Me.btnSplit.UseVisualStyleBackColor = True
        '
        'btnAEQB
        '
        Me.btnAEQB.AutoSize = True
        Me.btnAEQB.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAEQB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAEQB.Location = New System.Drawing.Point(696, 1)
        Me.btnAEQB.Margin = New System.Windows.Forms.Padding(1)
        Me.btnAEQB.Name = "btnAEQB"
        Me.btnAEQB.Size = New System.Drawing.Size(43, 23)
        Me.btnAEQB.TabIndex = 4
        Me.btnAEQB.Text = "B>>A"
        Me.btnAEQB.UseVisualStyleBackColor = True
        '
        'btnSwap
        '
        Me.btnSwap.AutoSize = True
        Me.btnSwap.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSwap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSwap.Location = New System.Drawing.Point(741, 1)
        Me.btnSwap.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSwap.Name = "btnSwap"
        Me.btnSwap.Size = New System.Drawing.Size(44, 23)
        Me.btnSwap.TabIndex = 5
        Me.btnSwap.Text = "Swap"
        Me.btnSwap.UseVisualStyleBackColor = True
        '
        'btnBEQA
        '
        Me.btnBEQA.AutoSize = True
        Me.btnBEQA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnBEQA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBEQA.Location = New System.Drawing.Point(651, 1)
        Me.btnBEQA.Margin = New System.Windows.Forms.Padding(1)
        Me.btnBEQA.Name = "btnBEQA"
        Me.btnBEQA.Size = New System.Drawing.Size(43, 23)
        Me.btnBEQA.TabIndex = 6
        Me.btnBEQA.Text = "A>>B"
        Me.btnBEQA.UseVisualStyleBackColor = True
        '
        'btn17M
        '
        Me.btn17M.AutoSize = True
        Me.btn17M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn17M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn17M.Location = New System.Drawing.Point(329, 1)
        Me.btn17M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn17M.Name = "btn17M"
        Me.btn17M.Size = New System.Drawing.Size(38, 23)
        Me.btn17M.TabIndex = 7
        Me.btn17M.Tag = "6"
        Me.btn17M.Text = "17M"
        Me.btn17M.UseVisualStyleBackColor = True
        '
        'btn70cm
        '
        Me.btn70cm.AutoSize = True
        Me.btn70cm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn70cm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn70cm.Location = New System.Drawing.Point(606, 1)
        Me.btn70cm.Margin = New System.Windows.Forms.Padding(1)
        Me.btn70cm.Name = "btn70cm"
        Me.btn70cm.Size = New System.Drawing.Size(43, 23)
        Me.btn70cm.TabIndex = 8
        Me.btn70cm.Tag = "13"
        Me.btn70cm.Text = "70cm"
        Me.btn70cm.UseVisualStyleBackColor = True
        '
        'btn125M
        '
        Me.btn125M.AutoSize = True
        Me.btn125M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn125M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn125M.Location = New System.Drawing.Point(557, 1)
        Me.btn125M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn125M.Name = "btn125M"
        Me.btn125M.Size = New System.Drawing.Size(47, 23)
        Me.btn125M.TabIndex = 9
        Me.btn125M.Tag = "12"
        Me.btn125M.Text = "1.25M"
        Me.btn125M.UseVisualStyleBackColor = True
        '
        'btn20M
        '
        Me.btn20M.AutoSize = True
        Me.btn20M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn20M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn20M.Location = New System.Drawing.Point(289, 1)
        Me.btn20M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn20M.Name = "btn20M"
        Me.btn20M.Size = New System.Drawing.Size(38, 23)
        Me.btn20M.TabIndex = 10
        Me.btn20M.Tag = "5"
        Me.btn20M.Text = "20M"
        Me.btn20M.UseVisualStyleBackColor = True
        '
        'btn30M
        '
        Me.btn30M.AutoSize = True
        Me.btn30M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn30M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn30M.Location = New System.Drawing.Point(249, 1)
        Me.btn30M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn30M.Name = "btn30M"
        Me.btn30M.Size = New System.Drawing.Size(38, 23)
        Me.btn30M.TabIndex = 11
        Me.btn30M.Tag = "4"
        Me.btn30M.Text = "30M"
        Me.btn30M.UseVisualStyleBackColor = True
        '
        'btn2M
        '
        Me.btn2M.AutoSize = True
        Me.btn2M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn2M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn2M.Location = New System.Drawing.Point(523, 1)
        Me.btn2M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn2M.Name = "btn2M"
        Me.btn2M.Size = New System.Drawing.Size(32, 23)
        Me.btn2M.TabIndex = 12
        Me.btn2M.Tag = "11"
        Me.btn2M.Text = "2M"
        Me.btn2M.UseVisualStyleBackColor = True
        '
        'btn6M
        '
        Me.btn6M.AutoSize = True
        Me.btn6M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn6M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn6M.Location = New System.Drawing.Point(489, 1)
        Me.btn6M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn6M.Name = "btn6M"
        Me.btn6M.Size = New System.Drawing.Size(32, 23)
        Me.btn6M.TabIndex = 13
        Me.btn6M.Tag = "10"
        Me.btn6M.Text = "6M"
        Me.btn6M.UseVisualStyleBackColor = True
        '
        'btn40M
        '
        Me.btn40M.AutoSize = True
        Me.btn40M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn40M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn40M.Location = New System.Drawing.Point(209, 1)
        Me.btn40M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn40M.Name = "btn40M"
        Me.btn40M.Size = New System.Drawing.Size(38, 23)
        Me.btn40M.TabIndex = 14
        Me.btn40M.Tag = "3"
        Me.btn40M.Text = "40M"
        Me.btn40M.UseVisualStyleBackColor = True
        '
        'btn60M
        '
        Me.btn60M.AutoSize = True
        Me.btn60M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn60M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn60M.Location = New System.Drawing.Point(169, 1)
        Me.btn60M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn60M.Name = "btn60M"
        Me.btn60M.Size = New System.Drawing.Size(38, 23)
        Me.btn60M.TabIndex = 15
        Me.btn60M.Tag = "2"
        Me.btn60M.Text = "60M"
        Me.btn60M.UseVisualStyleBackColor = True
        '
        'btn10M
        '
        Me.btn10M.AutoSize = True
        Me.btn10M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn10M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn10M.Location = New System.Drawing.Point(449, 1)
        Me.btn10M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn10M.Name = "btn10M"
        Me.btn10M.Size = New System.Drawing.Size(38, 23)
        Me.btn10M.TabIndex = 16
        Me.btn10M.Tag = "9"
        Me.btn10M.Text = "10M"
        Me.btn10M.UseVisualStyleBackColor = True
        '
        'btn12M
        '
        Me.btn12M.AutoSize = True
        Me.btn12M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn12M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn12M.Location = New System.Drawing.Point(409, 1)
        Me.btn12M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn12M.Name = "btn12M"
        Me.btn12M.Size = New System.Drawing.Size(38, 23)
        Me.btn12M.TabIndex = 17
        Me.btn12M.Tag = "8"
        Me.btn12M.Text = "12M"
        Me.btn12M.UseVisualStyleBackColor = True
        '
        'btn80M
        '
        Me.btn80M.AutoSize = True
        Me.btn80M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn80M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn80M.Location = New System.Drawing.Point(129, 1)
        Me.btn80M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn80M.Name = "btn80M"
        Me.btn80M.Size = New System.Drawing.Size(38, 23)
        Me.btn80M.TabIndex = 18
        Me.btn80M.Tag = "1"
        Me.btn80M.Text = "80M"
        Me.btn80M.UseVisualStyleBackColor = True
        '
        'btn160M
        '
        Me.btn160M.AutoSize = True
        Me.btn160M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn160M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn160M.Location = New System.Drawing.Point(83, 1)
        Me.btn160M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn160M.Name = "btn160M"
        Me.btn160M.Size = New System.Drawing.Size(44, 23)
        Me.btn160M.TabIndex = 19
        Me.btn160M.Tag = "0"
        Me.btn160M.Text = "160M"
        Me.btn160M.UseVisualStyleBackColor = True
        '
        'btn15M
        '
        Me.btn15M.AutoSize = True
        Me.btn15M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn15M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn15M.Location = New System.Drawing.Point(369, 1)
        Me.btn15M.Margin = New System.Windows.Forms.Padding(1)
        Me.btn15M.Name = "btn15M"
        Me.btn15M.Size = New System.Drawing.Size(38, 23)
        Me.btn15M.TabIndex = 20
        Me.btn15M.Tag = "7"
        Me.btn15M.Text = "15M"
        Me.btn15M.UseVisualStyleBackColor = True
        '
        'lblMode
        '
        Me.lblMode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMode.AutoSize = True
        Me.lblMode.Location = New System.Drawing.Point(32, 6)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(28, 13)
        Me.lblMode.TabIndex = 2
        Me.lblMode.Text = "SSB"
        Me.ToolTip1.SetToolTip(Me.lblMode, "Double-click to select a new mode")
        '
        'lblRig
        '
        Me.lblRig.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRig.AutoSize = True
        Me.lblRig.Location = New System.Drawing.Point(3, 6)
        Me.lblRig.Name = "lblRig"
        Me.lblRig.Size = New System.Drawing.Size(23, 13)
        Me.lblRig.TabIndex = 0
        Me.lblRig.Text = "Rig"
        '
        'mnuCTXPopupText
        '
        Me.mnuCTXPopupText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectedText, Me.ToolStripSeparator10, Me.SendToCounty, Me.ToolStripSeparator11, Me.SendToClipboardToolStripMenuItem, Me.ToolStripSeparator8, Me.PSKReporterToolStripMenuItem1, Me.mnuLogContact})
        Me.mnuCTXPopupText.Name = "mnuPopupText"
        Me.mnuCTXPopupText.Size = New System.Drawing.Size(170, 132)
        '
        'mnuSelectedText
        '
        Me.mnuSelectedText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.mnuSelectedText.ForeColor = System.Drawing.Color.DodgerBlue
        Me.mnuSelectedText.Name = "mnuSelectedText"
        Me.mnuSelectedText.Size = New System.Drawing.Size(169, 22)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(166, 6)
        '
        'SendToCounty
        '
        Me.SendToCounty.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToCounty1, Me.SendToCounty2, Me.SendToCounty3})
        Me.SendToCounty.Name = "SendToCounty"
        Me.SendToCounty.Size = New System.Drawing.Size(169, 22)
        Me.SendToCounty.Text = "Send to County"
        Me.SendToCounty.Visible = False
        '
        'SendToCounty1
        '
        Me.SendToCounty1.Name = "SendToCounty1"
        Me.SendToCounty1.Size = New System.Drawing.Size(77, 22)
        Me.SendToCounty1.Text = " "
        '
        'SendToCounty2
        '
        Me.SendToCounty2.Name = "SendToCounty2"
        Me.SendToCounty2.Size = New System.Drawing.Size(77, 22)
        Me.SendToCounty2.Text = " "
        '
        'SendToCounty3
        '
        Me.SendToCounty3.Name = "SendToCounty3"
        Me.SendToCounty3.Size = New System.Drawing.Size(77, 22)
        Me.SendToCounty3.Text = " "
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(166, 6)
        '
        'SendToClipboardToolStripMenuItem
        '
        Me.SendToClipboardToolStripMenuItem.Name = "SendToClipboardToolStripMenuItem"
        Me.SendToClipboardToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SendToClipboardToolStripMenuItem.Text = "Send to Clipboard"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(166, 6)
        '
        'PSKReporterToolStripMenuItem1
        '
        Me.PSKReporterToolStripMenuItem1.Name = "PSKReporterToolStripMenuItem1"
        Me.PSKReporterToolStripMenuItem1.Size = New System.Drawing.Size(169, 22)
        Me.PSKReporterToolStripMenuItem1.Text = "PSK Reporter"
        '
        'mnuLogContact
        '
        Me.mnuLogContact.Name = "mnuLogContact"
        Me.mnuLogContact.Size = New System.Drawing.Size(169, 22)
        Me.mnuLogContact.Text = "Log Contact"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'mnuQTC
        '
        Me.mnuQTC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuQTCText, Me.ToolStripSeparator1, Me.mnuQTCHeader, Me.mnuSendQTC, Me.LogResentQTCToolStripMenuItem})
        Me.mnuQTC.Name = "mnuQTC"
        Me.mnuQTC.Size = New System.Drawing.Size(157, 98)
        '
        'mnuQTCText
        '
        Me.mnuQTCText.Name = "mnuQTCText"
        Me.mnuQTCText.Size = New System.Drawing.Size(156, 22)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(153, 6)
        '
        'mnuQTCHeader
        '
        Me.mnuQTCHeader.Name = "mnuQTCHeader"
        Me.mnuQTCHeader.Size = New System.Drawing.Size(156, 22)
        Me.mnuQTCHeader.Text = "LogHeader"
        '
        'mnuSendQTC
        '
        Me.mnuSendQTC.Name = "mnuSendQTC"
        Me.mnuSendQTC.Size = New System.Drawing.Size(156, 22)
        Me.mnuSendQTC.Text = "Log QTC"
        '
        'LogResentQTCToolStripMenuItem
        '
        Me.LogResentQTCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogQTC1ToolStripMenuItem, Me.LogQTG2ToolStripMenuItem, Me.LogQTC3ToolStripMenuItem, Me.LogQTC4ToolStripMenuItem, Me.LogQTC5ToolStripMenuItem, Me.LogQTC6ToolStripMenuItem, Me.LogQTC7ToolStripMenuItem, Me.LogQTC8ToolStripMenuItem, Me.LogQTC9ToolStripMenuItem, Me.LogQTC10ToolStripMenuItem})
        Me.LogResentQTCToolStripMenuItem.Name = "LogResentQTCToolStripMenuItem"
        Me.LogResentQTCToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.LogResentQTCToolStripMenuItem.Text = "Log Resent QTC"
        '
        'LogQTC1ToolStripMenuItem
        '
        Me.LogQTC1ToolStripMenuItem.Name = "LogQTC1ToolStripMenuItem"
        Me.LogQTC1ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC1ToolStripMenuItem.Tag = "1"
        Me.LogQTC1ToolStripMenuItem.Text = "Log QTC 1"
        '
        'LogQTG2ToolStripMenuItem
        '
        Me.LogQTG2ToolStripMenuItem.Name = "LogQTG2ToolStripMenuItem"
        Me.LogQTG2ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTG2ToolStripMenuItem.Tag = "2"
        Me.LogQTG2ToolStripMenuItem.Text = "Log QTG 2"
        '
        'LogQTC3ToolStripMenuItem
        '
        Me.LogQTC3ToolStripMenuItem.Name = "LogQTC3ToolStripMenuItem"
        Me.LogQTC3ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC3ToolStripMenuItem.Tag = "3"
        Me.LogQTC3ToolStripMenuItem.Text = "Log QTC 3"
        '
        'LogQTC4ToolStripMenuItem
        '
        Me.LogQTC4ToolStripMenuItem.Name = "LogQTC4ToolStripMenuItem"
        Me.LogQTC4ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC4ToolStripMenuItem.Tag = "4"
        Me.LogQTC4ToolStripMenuItem.Text = "Log QTC 4"
        '
        'LogQTC5ToolStripMenuItem
        '
        Me.LogQTC5ToolStripMenuItem.Name = "LogQTC5ToolStripMenuItem"
        Me.LogQTC5ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC5ToolStripMenuItem.Tag = "5"
        Me.LogQTC5ToolStripMenuItem.Text = "Log QTC 5"
        '
        'LogQTC6ToolStripMenuItem
        '
        Me.LogQTC6ToolStripMenuItem.Name = "LogQTC6ToolStripMenuItem"
        Me.LogQTC6ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC6ToolStripMenuItem.Tag = "6"
        Me.LogQTC6ToolStripMenuItem.Text = "Log QTC 6"
        '
        'LogQTC7ToolStripMenuItem
        '
        Me.LogQTC7ToolStripMenuItem.Name = "LogQTC7ToolStripMenuItem"
        Me.LogQTC7ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC7ToolStripMenuItem.Tag = "7"
        Me.LogQTC7ToolStripMenuItem.Text = "Log QTC 7"
        '
        'LogQTC8ToolStripMenuItem
        '
        Me.LogQTC8ToolStripMenuItem.Name = "LogQTC8ToolStripMenuItem"
        Me.LogQTC8ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC8ToolStripMenuItem.Tag = "8"
        Me.LogQTC8ToolStripMenuItem.Text = "Log QTC 8"
        '
        'LogQTC9ToolStripMenuItem
        '
        Me.LogQTC9ToolStripMenuItem.Name = "LogQTC9ToolStripMenuItem"
        Me.LogQTC9ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC9ToolStripMenuItem.Tag = "9"
        Me.LogQTC9ToolStripMenuItem.Text = "Log QTC 9"
        '
        'LogQTC10ToolStripMenuItem
        '
        Me.LogQTC10ToolStripMenuItem.Name = "LogQTC10ToolStripMenuItem"
        Me.LogQTC10ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC10ToolStripMenuItem.Tag = "10"
        Me.LogQTC10ToolStripMenuItem.Text = "Log QTC 10"
        '
        'FieldTimer
        '
        Me.FieldTimer.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'Watchdog
        '
        Me.Watchdog.Enabled = True
        Me.Watchdog.Interval = 30000
        '
        'AutoCQTimer
        '
        Me.AutoCQTimer.Interval = 1000
        '
        'TenxLoggerClientToolStripMenuItem
        '
        Me.TenxLoggerClientToolStripMenuItem.Name = "TenxLoggerClientToolStripMenuItem"
        Me.TenxLoggerClientToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.TenxLoggerClientToolStripMenuItem.Text = "Tenx Logger Client"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 452)
        Me.Controls.Add(Me.TableMain)
        Me.Controls.Add(Me.mnuMain)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "Form1"
        Me.Text = "CALNEBEX Digital Engine"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.TableMain.ResumeLayout(False)
        Me.TableMain.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TableMacroBurttons.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.pnlTxBuffer.ResumeLayout(False)
        Me.TableLayoutRadio.ResumeLayout(False)
        Me.TableLayoutRadio.PerformLayout()
        Me.mnuCTXPopupText.ResumeLayout(False)
        Me.mnuQTC.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
