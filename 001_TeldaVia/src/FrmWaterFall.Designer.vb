<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWaterFall
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWaterFall))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsBtnAbort = New System.Windows.Forms.ToolStripButton()
        Me.tsbMarker = New System.Windows.Forms.ToolStripButton()
        Me.tsRA = New System.Windows.Forms.ToolStripButton()
        Me.tsbFFT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDB = New System.Windows.Forms.ToolStripButton()
        Me.btnSQ = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNET = New System.Windows.Forms.ToolStripButton()
        Me.btnAFC = New System.Windows.Forms.ToolStripButton()
        Me.tsFreqCenter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1Font = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboBandWidth = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboFilter = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboMode = New System.Windows.Forms.ToolStripComboBox()
        Me.cboSpeed = New System.Windows.Forms.ToolStripComboBox()
        Me.tsBtnFSKINV = New System.Windows.Forms.ToolStripButton()
        Me.btnRTTYDemod = New System.Windows.Forms.ToolStripButton()
        Me.mmw = New AxMMVARILib.AxXMMVView()
        Me.TableStatus = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMMVersion = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblSNStatus = New System.Windows.Forms.Label()
        Me.lblFilterStatus = New System.Windows.Forms.Label()
        Me.lblTXRXStatus = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblShift = New System.Windows.Forms.Label()
        Me.lblFrequency = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.mm = New AxMMVARILib.AxMMVARI()
        Me.mmv = New AxMMVARILib.AxXMMVView()
        Me.mml = New AxMMVARILib.AxXMMVLvl()
        Me.mmafc = New AxMMVARILib.AxXMMVView()
        Me.TableLayoutGain = New System.Windows.Forms.TableLayoutPanel()
        Me.OutputGain = New gTrackBar.gTrackBar()
        Me.InputGain = New gTrackBar.gTrackBar()
        Me.DigitalGain = New gTrackBar.gTrackBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.mnuCTXPopWF = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuChannel1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.mmw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableStatus.SuspendLayout()
        CType(Me.mm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mmv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mml, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mmafc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutGain.SuspendLayout()
        Me.mnuCTXPopWF.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.mmw, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableStatus, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.mm, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.mmv, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.mml, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.mmafc, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutGain, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1071, 304)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 2)
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBtnAbort, Me.tsbMarker, Me.tsRA, Me.tsbFFT, Me.ToolStripSeparator1, Me.btnDB, Me.btnSQ, Me.ToolStripSeparator2, Me.btnNET, Me.btnAFC, Me.tsFreqCenter, Me.ToolStripButton1Font, Me.ToolStripSeparator3, Me.cboBandWidth, Me.ToolStripSeparator4, Me.cboFilter, Me.ToolStripSeparator5, Me.cboMode, Me.cboSpeed, Me.tsBtnFSKINV, Me.btnRTTYDemod})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 47)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(983, 32)
        Me.ToolStrip1.TabIndex = 12
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsBtnAbort
        '
        Me.tsBtnAbort.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBtnAbort.Image = CType(resources.GetObject("tsBtnAbort.Image"), System.Drawing.Image)
        Me.tsBtnAbort.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnAbort.Name = "tsBtnAbort"
        Me.tsBtnAbort.Size = New System.Drawing.Size(41, 29)
        Me.tsBtnAbort.Text = "Abort"
        '
        'tsbMarker
        '
        Me.tsbMarker.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbMarker.Image = CType(resources.GetObject("tsbMarker.Image"), System.Drawing.Image)
        Me.tsbMarker.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMarker.Margin = New System.Windows.Forms.Padding(2)
        Me.tsbMarker.Name = "tsbMarker"
        Me.tsbMarker.Size = New System.Drawing.Size(36, 28)
        Me.tsbMarker.Text = "MKR"
        Me.tsbMarker.ToolTipText = "Toggle the frequency marker"
        '
        'tsRA
        '
        Me.tsRA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsRA.Image = CType(resources.GetObject("tsRA.Image"), System.Drawing.Image)
        Me.tsRA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRA.Margin = New System.Windows.Forms.Padding(2)
        Me.tsRA.Name = "tsRA"
        Me.tsRA.Size = New System.Drawing.Size(26, 28)
        Me.tsRA.Text = "RA"
        Me.tsRA.ToolTipText = "Toggle Radio/Audio Frequency"
        '
        'tsbFFT
        '
        Me.tsbFFT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbFFT.Image = CType(resources.GetObject("tsbFFT.Image"), System.Drawing.Image)
        Me.tsbFFT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFFT.Margin = New System.Windows.Forms.Padding(2)
        Me.tsbFFT.Name = "tsbFFT"
        Me.tsbFFT.Size = New System.Drawing.Size(23, 28)
        Me.tsbFFT.ToolTipText = "Click to change display type"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 32)
        '
        'btnDB
        '
        Me.btnDB.Checked = True
        Me.btnDB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnDB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnDB.Image = CType(resources.GetObject("btnDB.Image"), System.Drawing.Image)
        Me.btnDB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDB.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDB.Name = "btnDB"
        Me.btnDB.Padding = New System.Windows.Forms.Padding(1)
        Me.btnDB.Size = New System.Drawing.Size(27, 28)
        Me.btnDB.Text = "dB"
        Me.btnDB.ToolTipText = "Change display mode to 100 dB mode"
        '
        'btnSQ
        '
        Me.btnSQ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSQ.Image = CType(resources.GetObject("btnSQ.Image"), System.Drawing.Image)
        Me.btnSQ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSQ.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSQ.Name = "btnSQ"
        Me.btnSQ.Size = New System.Drawing.Size(26, 28)
        Me.btnSQ.Text = "SQ"
        Me.btnSQ.ToolTipText = "Change display to Square Log mode"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 32)
        '
        'btnNET
        '
        Me.btnNET.Checked = True
        Me.btnNET.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnNET.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnNET.Image = CType(resources.GetObject("btnNET.Image"), System.Drawing.Image)
        Me.btnNET.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNET.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNET.Name = "btnNET"
        Me.btnNET.Size = New System.Drawing.Size(32, 28)
        Me.btnNET.Text = "NET"
        Me.btnNET.ToolTipText = "Lock TX and RX together."
        '
        'btnAFC
        '
        Me.btnAFC.Checked = True
        Me.btnAFC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnAFC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnAFC.Image = CType(resources.GetObject("btnAFC.Image"), System.Drawing.Image)
        Me.btnAFC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAFC.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAFC.Name = "btnAFC"
        Me.btnAFC.Size = New System.Drawing.Size(33, 28)
        Me.btnAFC.Text = "AFC"
        Me.btnAFC.ToolTipText = "Enable Automatic Frequency Control"
        '
        'tsFreqCenter
        '
        Me.tsFreqCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsFreqCenter.Image = My.Resources.Resources.joystick
        Me.tsFreqCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFreqCenter.Margin = New System.Windows.Forms.Padding(2)
        Me.tsFreqCenter.Name = "tsFreqCenter"
        Me.tsFreqCenter.Size = New System.Drawing.Size(23, 28)
        Me.tsFreqCenter.Text = "ToolStripButton1"
        Me.tsFreqCenter.ToolTipText = "Center In Bandpass"
        '
        'ToolStripButton1Font
        '
        Me.ToolStripButton1Font.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1Font.Image = My.Resources.Resources.fonts
        Me.ToolStripButton1Font.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1Font.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1Font.Name = "ToolStripButton1Font"
        Me.ToolStripButton1Font.Size = New System.Drawing.Size(26, 29)
        Me.ToolStripButton1Font.Text = "ToolStripButton1"
        Me.ToolStripButton1Font.ToolTipText = "Set Waterfall Font"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 32)
        '
        'cboBandWidth
        '
        Me.cboBandWidth.Items.AddRange(New Object() {"3000 Hz", "2000 Hz", "1000 Hz", "500 Hz"})
        Me.cboBandWidth.Name = "cboBandWidth"
        Me.cboBandWidth.Size = New System.Drawing.Size(75, 32)
        Me.cboBandWidth.ToolTipText = "Set Waterfall Bandwidth"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 32)
        '
        'cboFilter
        '
        Me.cboFilter.IntegralHeight = False
        Me.cboFilter.Items.AddRange(New Object() {"None", "Wide", "Medium", "Narrow", "Thin"})
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(75, 32)
        Me.cboFilter.ToolTipText = "Filter Selection"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 32)
        '
        'cboMode
        '
        Me.cboMode.AutoSize = False
        Me.cboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMode.IntegralHeight = False
        Me.cboMode.Items.AddRange(New Object() {"bpsk", "rtty-L", "rtty-U", "mfsk-L", "mfsk-U", "qpsk-L", "qpsk-U", "FSK", "TINYFSK", "WinKey"})
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(87, 23)
        Me.cboMode.ToolTipText = "Mode Selection"
        '
        'cboSpeed
        '
        Me.cboSpeed.AutoSize = False
        Me.cboSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpeed.IntegralHeight = False
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboSpeed.Size = New System.Drawing.Size(46, 23)
        Me.cboSpeed.ToolTipText = "Speed Selection"
        '
        'tsBtnFSKINV
        '
        Me.tsBtnFSKINV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBtnFSKINV.Image = CType(resources.GetObject("tsBtnFSKINV.Image"), System.Drawing.Image)
        Me.tsBtnFSKINV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnFSKINV.Name = "tsBtnFSKINV"
        Me.tsBtnFSKINV.Size = New System.Drawing.Size(49, 29)
        Me.tsBtnFSKINV.Text = "FSKINV"
        '
        'btnRTTYDemod
        '
        Me.btnRTTYDemod.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRTTYDemod.Image = CType(resources.GetObject("btnRTTYDemod.Image"), System.Drawing.Image)
        Me.btnRTTYDemod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRTTYDemod.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRTTYDemod.Name = "btnRTTYDemod"
        Me.btnRTTYDemod.Size = New System.Drawing.Size(24, 28)
        Me.btnRTTYDemod.Text = "IIR"
        Me.btnRTTYDemod.ToolTipText = "RTTY Demodulator Selection -- Click to Toggle"
        '
        'mmw
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.mmw, 3)
        Me.mmw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mmw.Enabled = True
        Me.mmw.Location = New System.Drawing.Point(32, 201)
        Me.mmw.Margin = New System.Windows.Forms.Padding(2)
        Me.mmw.Name = "mmw"
        Me.mmw.OcxState = CType(resources.GetObject("mmw.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mmw.Size = New System.Drawing.Size(1037, 76)
        Me.mmw.TabIndex = 11
        '
        'TableStatus
        '
        Me.TableStatus.ColumnCount = 10
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableStatus, 4)
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableStatus.Controls.Add(Me.lblMMVersion, 0, 0)
        Me.TableStatus.Controls.Add(Me.lblDate, 1, 0)
        Me.TableStatus.Controls.Add(Me.lblTime, 2, 0)
        Me.TableStatus.Controls.Add(Me.lblSNStatus, 4, 0)
        Me.TableStatus.Controls.Add(Me.lblFilterStatus, 7, 0)
        Me.TableStatus.Controls.Add(Me.lblTXRXStatus, 5, 0)
        Me.TableStatus.Controls.Add(Me.Label1, 9, 0)
        Me.TableStatus.Controls.Add(Me.lblShift, 6, 0)
        Me.TableStatus.Controls.Add(Me.lblFrequency, 3, 0)
        Me.TableStatus.Controls.Add(Me.lblStatus, 8, 0)
        Me.TableStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableStatus.Location = New System.Drawing.Point(0, 279)
        Me.TableStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.TableStatus.Name = "TableStatus"
        Me.TableStatus.RowCount = 1
        Me.TableStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableStatus.Size = New System.Drawing.Size(1071, 25)
        Me.TableStatus.TabIndex = 10
        '
        'lblMMVersion
        '
        Me.lblMMVersion.AutoSize = True
        Me.lblMMVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMMVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMMVersion.Location = New System.Drawing.Point(1, 1)
        Me.lblMMVersion.Margin = New System.Windows.Forms.Padding(1)
        Me.lblMMVersion.Name = "lblMMVersion"
        Me.lblMMVersion.Size = New System.Drawing.Size(41, 23)
        Me.lblMMVersion.TabIndex = 0
        Me.lblMMVersion.Text = "Label1"
        Me.lblMMVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate.Location = New System.Drawing.Point(44, 1)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(1)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(41, 23)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "Label2"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTime.Location = New System.Drawing.Point(87, 1)
        Me.lblTime.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(41, 23)
        Me.lblTime.TabIndex = 2
        Me.lblTime.Text = "Label3"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSNStatus
        '
        Me.lblSNStatus.AutoSize = True
        Me.lblSNStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSNStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSNStatus.Location = New System.Drawing.Point(181, 1)
        Me.lblSNStatus.Margin = New System.Windows.Forms.Padding(1)
        Me.lblSNStatus.Name = "lblSNStatus"
        Me.lblSNStatus.Size = New System.Drawing.Size(41, 23)
        Me.lblSNStatus.TabIndex = 4
        Me.lblSNStatus.Text = "Label5"
        Me.lblSNStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFilterStatus
        '
        Me.lblFilterStatus.AutoSize = True
        Me.lblFilterStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFilterStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFilterStatus.Location = New System.Drawing.Point(298, 1)
        Me.lblFilterStatus.Margin = New System.Windows.Forms.Padding(1)
        Me.lblFilterStatus.Name = "lblFilterStatus"
        Me.lblFilterStatus.Size = New System.Drawing.Size(66, 23)
        Me.lblFilterStatus.TabIndex = 5
        Me.lblFilterStatus.Text = "Filter:  None"
        Me.lblFilterStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTXRXStatus
        '
        Me.lblTXRXStatus.BackColor = System.Drawing.Color.LimeGreen
        Me.lblTXRXStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTXRXStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTXRXStatus.Location = New System.Drawing.Point(224, 1)
        Me.lblTXRXStatus.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTXRXStatus.Name = "lblTXRXStatus"
        Me.lblTXRXStatus.Size = New System.Drawing.Size(28, 23)
        Me.lblTXRXStatus.TabIndex = 6
        Me.lblTXRXStatus.Text = "RX"
        Me.lblTXRXStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(964, 1)
        Me.Label1.Margin = New System.Windows.Forms.Padding(1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 23)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "CALNEBEX Digital Engine"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label1, "Click, hold mouse down to drag position")
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShift.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblShift.Location = New System.Drawing.Point(254, 1)
        Me.lblShift.Margin = New System.Windows.Forms.Padding(1)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(42, 23)
        Me.lblShift.TabIndex = 8
        Me.lblShift.Text = "170HZ"
        Me.lblShift.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFrequency
        '
        Me.lblFrequency.AutoSize = True
        Me.lblFrequency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFrequency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrequency.Location = New System.Drawing.Point(130, 1)
        Me.lblFrequency.Margin = New System.Windows.Forms.Padding(1)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.Size = New System.Drawing.Size(49, 23)
        Me.lblFrequency.TabIndex = 9
        Me.lblFrequency.Text = "1000 Hz"
        Me.lblFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatus
        '
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Location = New System.Drawing.Point(366, 1)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(1)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(596, 23)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = "Label2"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mm
        '
        Me.mm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mm.Enabled = True
        Me.mm.Location = New System.Drawing.Point(1072, 50)
        Me.mm.Name = "mm"
        Me.mm.OcxState = CType(resources.GetObject("mm.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mm.Size = New System.Drawing.Size(1, 26)
        Me.mm.TabIndex = 0
        Me.mm.Visible = False
        '
        'mmv
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.mmv, 3)
        Me.mmv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mmv.Enabled = True
        Me.mmv.Location = New System.Drawing.Point(32, 81)
        Me.mmv.Margin = New System.Windows.Forms.Padding(2)
        Me.mmv.Name = "mmv"
        Me.mmv.OcxState = CType(resources.GetObject("mmv.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mmv.Size = New System.Drawing.Size(1037, 116)
        Me.mmv.TabIndex = 0
        '
        'mml
        '
        Me.mml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mml.Enabled = True
        Me.mml.Location = New System.Drawing.Point(2, 81)
        Me.mml.Margin = New System.Windows.Forms.Padding(2)
        Me.mml.Name = "mml"
        Me.mml.OcxState = CType(resources.GetObject("mml.OcxState"), System.Windows.Forms.AxHost.State)
        Me.TableLayoutPanel1.SetRowSpan(Me.mml, 2)
        Me.mml.Size = New System.Drawing.Size(26, 196)
        Me.mml.TabIndex = 1
        '
        'mmafc
        '
        Me.mmafc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.mmafc.Enabled = True
        Me.mmafc.Location = New System.Drawing.Point(986, 50)
        Me.mmafc.Name = "mmafc"
        Me.mmafc.OcxState = CType(resources.GetObject("mmafc.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mmafc.Size = New System.Drawing.Size(80, 26)
        Me.mmafc.TabIndex = 13
        '
        'TableLayoutGain
        '
        Me.TableLayoutGain.AutoSize = True
        Me.TableLayoutGain.ColumnCount = 3
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutGain, 4)
        Me.TableLayoutGain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutGain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutGain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutGain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutGain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutGain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutGain.Controls.Add(Me.OutputGain, 1, 0)
        Me.TableLayoutGain.Controls.Add(Me.InputGain, 0, 0)
        Me.TableLayoutGain.Controls.Add(Me.DigitalGain, 2, 0)
        Me.TableLayoutGain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutGain.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutGain.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutGain.Name = "TableLayoutGain"
        Me.TableLayoutGain.Padding = New System.Windows.Forms.Padding(2)
        Me.TableLayoutGain.RowCount = 1
        Me.TableLayoutGain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutGain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutGain.Size = New System.Drawing.Size(1071, 47)
        Me.TableLayoutGain.TabIndex = 15
        '
        'OutputGain
        '
        Me.OutputGain.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OutputGain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.OutputGain.BackColor = System.Drawing.Color.Transparent
        Me.OutputGain.Label = "Output Gain"
        Me.OutputGain.LabelFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputGain.LabelPadding = New System.Windows.Forms.Padding(5)
        Me.OutputGain.LabelShow = True
        Me.OutputGain.Location = New System.Drawing.Point(357, 3)
        Me.OutputGain.Margin = New System.Windows.Forms.Padding(0)
        Me.OutputGain.MaxValue = 100
        Me.OutputGain.Name = "OutputGain"
        Me.OutputGain.Size = New System.Drawing.Size(355, 40)
        Me.OutputGain.SliderWidthHigh = 1.0!
        Me.OutputGain.SliderWidthLow = 1.0!
        Me.OutputGain.TabIndex = 17
        Me.OutputGain.TickThickness = 1.0!
        Me.OutputGain.TickWidth = 10
        Me.OutputGain.Value = 50
        Me.OutputGain.ValueAdjusted = 50.0!
        Me.OutputGain.ValueBoxShape = gTrackBar.gTrackBar.eShape.Circle
        Me.OutputGain.ValueBoxSize = New System.Drawing.Size(35, 20)
        Me.OutputGain.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.Div1
        Me.OutputGain.ValueStrFormat = Nothing
        '
        'InputGain
        '
        Me.InputGain.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputGain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InputGain.BackColor = System.Drawing.Color.Transparent
        Me.InputGain.Label = "Input Gain"
        Me.InputGain.LabelFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputGain.LabelPadding = New System.Windows.Forms.Padding(5)
        Me.InputGain.LabelShow = True
        Me.InputGain.Location = New System.Drawing.Point(2, 2)
        Me.InputGain.Margin = New System.Windows.Forms.Padding(0)
        Me.InputGain.MaxValue = 100
        Me.InputGain.Name = "InputGain"
        Me.InputGain.Size = New System.Drawing.Size(355, 43)
        Me.InputGain.SliderWidthHigh = 1.0!
        Me.InputGain.SliderWidthLow = 1.0!
        Me.InputGain.TabIndex = 16
        Me.InputGain.TickThickness = 1.0!
        Me.InputGain.TickWidth = 10
        Me.InputGain.Value = 50
        Me.InputGain.ValueAdjusted = 50.0!
        Me.InputGain.ValueBoxShape = gTrackBar.gTrackBar.eShape.Circle
        Me.InputGain.ValueBoxSize = New System.Drawing.Size(35, 20)
        Me.InputGain.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.Div1
        Me.InputGain.ValueStrFormat = Nothing
        '
        'DigitalGain
        '
        Me.DigitalGain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DigitalGain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DigitalGain.BackColor = System.Drawing.Color.Transparent
        Me.DigitalGain.Label = "Digital Gain"
        Me.DigitalGain.LabelFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitalGain.LabelPadding = New System.Windows.Forms.Padding(5)
        Me.DigitalGain.LabelShow = True
        Me.DigitalGain.Location = New System.Drawing.Point(712, 2)
        Me.DigitalGain.Margin = New System.Windows.Forms.Padding(0)
        Me.DigitalGain.MaxValue = 100
        Me.DigitalGain.Name = "DigitalGain"
        Me.DigitalGain.Size = New System.Drawing.Size(357, 43)
        Me.DigitalGain.SliderWidthHigh = 1.0!
        Me.DigitalGain.SliderWidthLow = 1.0!
        Me.DigitalGain.TabIndex = 13
        Me.DigitalGain.TickThickness = 1.0!
        Me.DigitalGain.TickWidth = 10
        Me.DigitalGain.Value = 50
        Me.DigitalGain.ValueAdjusted = 50.0!
        Me.DigitalGain.ValueBoxShape = gTrackBar.gTrackBar.eShape.Circle
        Me.DigitalGain.ValueBoxSize = New System.Drawing.Size(35, 20)
        Me.DigitalGain.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.Div1
        Me.DigitalGain.ValueStrFormat = Nothing
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'mnuCTXPopWF
        '
        Me.mnuCTXPopWF.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChannel1, Me.mnuChannel2, Me.mnuChannel3, Me.mnuChannel4, Me.mnuChannel5, Me.mnuChannel6, Me.mnuChannel7, Me.ToolStripMenuItem8, Me.ToolStripSeparator7})
        Me.mnuCTXPopWF.Name = "ContextMenuStrip1"
        Me.mnuCTXPopWF.Size = New System.Drawing.Size(128, 186)
        '
        'mnuChannel1
        '
        Me.mnuChannel1.CheckOnClick = True
        Me.mnuChannel1.Name = "mnuChannel1"
        Me.mnuChannel1.Size = New System.Drawing.Size(127, 22)
        Me.mnuChannel1.Tag = "0"
        Me.mnuChannel1.Text = "Channel 1"
        '
        'mnuChannel2
        '
        Me.mnuChannel2.CheckOnClick = True
        Me.mnuChannel2.Name = "mnuChannel2"
        Me.mnuChannel2.Size = New System.Drawing.Size(127, 22)
        Me.mnuChannel2.Tag = "1"
        Me.mnuChannel2.Text = "Channel 2"
        '
        'mnuChannel3
        '
        Me.mnuChannel3.CheckOnClick = True
        Me.mnuChannel3.Name = "mnuChannel3"
        Me.mnuChannel3.Size = New System.Drawing.Size(127, 22)
        Me.mnuChannel3.Tag = "2"
        Me.mnuChannel3.Text = "Channel 3"
        '
        'mnuChannel4
        '
        Me.mnuChannel4.CheckOnClick = True
        Me.mnuChannel4.Name = "mnuChannel4"
        Me.mnuChannel4.Size = New System.Drawing.Size(127, 22)
        Me.mnuChannel4.Tag = "3"
        Me.mnuChannel4.Text = "Channel 4"
        '
        'mnuChannel5
        '
        Me.mnuChannel5.CheckOnClick = True
        Me.mnuChannel5.Name = "mnuChannel5"
        Me.mnuChannel5.Size = New System.Drawing.Size(127, 22)
        Me.mnuChannel5.Tag = "4"
        Me.mnuChannel5.Text = "Channel 5"
        '
        'mnuChannel6
        '
        Me.mnuChannel6.CheckOnClick = True
        Me.mnuChannel6.Name = "mnuChannel6"
        Me.mnuChannel6.Size = New System.Drawing.Size(127, 22)
        Me.mnuChannel6.Tag = "5"
        Me.mnuChannel6.Text = "Channel 6"
        '
        'mnuChannel7
        '
        Me.mnuChannel7.CheckOnClick = True
        Me.mnuChannel7.Name = "mnuChannel7"
        Me.mnuChannel7.Size = New System.Drawing.Size(127, 22)
        Me.mnuChannel7.Tag = "6"
        Me.mnuChannel7.Text = "Channel 7"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.CheckOnClick = True
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(127, 22)
        Me.ToolStripMenuItem8.Tag = "7"
        Me.ToolStripMenuItem8.Text = "Channel 8"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(124, 6)
        '
        'StatusTimer
        '
        Me.StatusTimer.Interval = 5000
        '
        'FrmWaterFall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1083, 316)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmWaterFall"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.Text = "Waterfall"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.mmw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableStatus.ResumeLayout(False)
        Me.TableStatus.PerformLayout()
        CType(Me.mm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mmv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mml, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mmafc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutGain.ResumeLayout(False)
        Me.mnuCTXPopWF.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents mmv As AxMMVARILib.AxXMMVView
    Friend WithEvents mm As AxMMVARILib.AxMMVARI
    Friend WithEvents mml As AxMMVARILib.AxXMMVLvl
    Friend WithEvents TableStatus As TableLayoutPanel
    Friend WithEvents lblMMVersion As Label
    Friend WithEvents lblDate As Label
    Friend WithEvents lblTime As Label
    Friend WithEvents lblSNStatus As Label
    Friend WithEvents lblFilterStatus As Label
    Friend WithEvents lblTXRXStatus As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblShift As Label
    Friend WithEvents lblFrequency As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Timer1 As Timer
    Friend WithEvents mnuCTXPopWF As ContextMenuStrip
    Friend WithEvents mnuChannel1 As ToolStripMenuItem
    Friend WithEvents mnuChannel2 As ToolStripMenuItem
    Friend WithEvents mnuChannel3 As ToolStripMenuItem
    Friend WithEvents mnuChannel4 As ToolStripMenuItem
    Friend WithEvents mnuChannel5 As ToolStripMenuItem
    Friend WithEvents mnuChannel6 As ToolStripMenuItem
    Friend WithEvents mnuChannel7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents mmw As AxMMVARILib.AxXMMVView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsRA As ToolStripButton
    Friend WithEvents tsbFFT As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btnDB As ToolStripButton
    Friend WithEvents btnSQ As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnNET As ToolStripButton
    Friend WithEvents btnAFC As ToolStripButton
    Friend WithEvents tsFreqCenter As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents cboMode As ToolStripComboBox
    Friend WithEvents cboSpeed As ToolStripComboBox
    Friend WithEvents btnRTTYDemod As ToolStripButton
    Friend WithEvents mmafc As AxMMVARILib.AxXMMVView
    Friend WithEvents lblStatus As Label
    Friend WithEvents StatusTimer As Timer
    Friend WithEvents tsbMarker As ToolStripButton
    Friend WithEvents tsBtnFSKINV As ToolStripButton
    Friend WithEvents TableLayoutGain As TableLayoutPanel
    Friend WithEvents DigitalGain As gTrackBar.gTrackBar
    Friend WithEvents OutputGain As gTrackBar.gTrackBar
    Friend WithEvents InputGain As gTrackBar.gTrackBar
    Friend WithEvents tsBtnAbort As ToolStripButton
    Friend WithEvents ToolStripButton1Font As ToolStripButton
    Friend WithEvents cboFilter As ToolStripComboBox
    Friend WithEvents cboBandWidth As ToolStripComboBox
End Class
