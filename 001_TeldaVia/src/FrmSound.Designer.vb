<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSound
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboDeviceIn = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboDeviceOut = New System.Windows.Forms.ComboBox()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rbDiddleLtrs = New System.Windows.Forms.RadioButton()
        Me.cboWinPskPort = New System.Windows.Forms.ComboBox()
        Me.cboComport = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFSKMark = New System.Windows.Forms.TextBox()
        Me.txtCenterFreq = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbRTS = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbDTR = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboTFSKPort = New System.Windows.Forms.ComboBox()
        Me.rbDiddleBrk = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.AFCLevel = New gTrackBar.gTrackBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AFCWidth = New gTrackBar.gTrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWFStart = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PowerOutput = New gTrackBar.gTrackBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Input Device"
        '
        'cboDeviceIn
        '
        Me.cboDeviceIn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDeviceIn.FormattingEnabled = True
        Me.cboDeviceIn.Location = New System.Drawing.Point(17, 31)
        Me.cboDeviceIn.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDeviceIn.Name = "cboDeviceIn"
        Me.cboDeviceIn.Size = New System.Drawing.Size(652, 24)
        Me.cboDeviceIn.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 60)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Output Device"
        '
        'cboDeviceOut
        '
        Me.cboDeviceOut.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDeviceOut.FormattingEnabled = True
        Me.cboDeviceOut.Location = New System.Drawing.Point(16, 80)
        Me.cboDeviceOut.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDeviceOut.Name = "cboDeviceOut"
        Me.cboDeviceOut.Size = New System.Drawing.Size(652, 24)
        Me.cboDeviceOut.TabIndex = 3
        '
        'btnAccept
        '
        Me.btnAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAccept.Location = New System.Drawing.Point(148, 252)
        Me.btnAccept.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(80, 23)
        Me.btnAccept.TabIndex = 6
        Me.btnAccept.Text = "Accept"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(236, 252)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rbDiddleLtrs, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cboWinPskPort, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cboComport, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFSKMark, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCenterFreq, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cbRTS, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cbDTR, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cboTFSKPort, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.rbDiddleBrk, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(291, 279)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "FSK (RTTY)"
        '
        'rbDiddleLtrs
        '
        Me.rbDiddleLtrs.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDiddleLtrs.AutoSize = True
        Me.rbDiddleLtrs.Checked = True
        Me.rbDiddleLtrs.Location = New System.Drawing.Point(3, 36)
        Me.rbDiddleLtrs.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.rbDiddleLtrs.Name = "rbDiddleLtrs"
        Me.rbDiddleLtrs.Size = New System.Drawing.Size(116, 20)
        Me.rbDiddleLtrs.TabIndex = 3
        Me.rbDiddleLtrs.TabStop = True
        Me.rbDiddleLtrs.Text = "Diddle - Letters"
        Me.rbDiddleLtrs.UseVisualStyleBackColor = True
        '
        'cboWinPskPort
        '
        Me.cboWinPskPort.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboWinPskPort.FormattingEnabled = True
        Me.cboWinPskPort.Location = New System.Drawing.Point(148, 98)
        Me.cboWinPskPort.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cboWinPskPort.Name = "cboWinPskPort"
        Me.cboWinPskPort.Size = New System.Drawing.Size(108, 24)
        Me.cboWinPskPort.TabIndex = 9
        '
        'cboComport
        '
        Me.cboComport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cboComport, 2)
        Me.cboComport.FormattingEnabled = True
        Me.cboComport.Location = New System.Drawing.Point(3, 160)
        Me.cboComport.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cboComport.Name = "cboComport"
        Me.cboComport.Size = New System.Drawing.Size(285, 24)
        Me.cboComport.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(148, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 16)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Com Port WinKey"
        '
        'txtFSKMark
        '
        Me.txtFSKMark.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFSKMark.Location = New System.Drawing.Point(149, 252)
        Me.txtFSKMark.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFSKMark.Name = "txtFSKMark"
        Me.txtFSKMark.Size = New System.Drawing.Size(138, 22)
        Me.txtFSKMark.TabIndex = 8
        '
        'txtCenterFreq
        '
        Me.txtCenterFreq.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCenterFreq.Location = New System.Drawing.Point(4, 252)
        Me.txtCenterFreq.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCenterFreq.Name = "txtCenterFreq"
        Me.txtCenterFreq.Size = New System.Drawing.Size(137, 22)
        Me.txtCenterFreq.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(148, 232)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 16)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "FSK Markker"
        '
        'cbRTS
        '
        Me.cbRTS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbRTS.AutoSize = True
        Me.cbRTS.Location = New System.Drawing.Point(3, 191)
        Me.cbRTS.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbRTS.Name = "cbRTS"
        Me.cbRTS.Size = New System.Drawing.Size(55, 20)
        Me.cbRTS.TabIndex = 2
        Me.cbRTS.Text = "RTS"
        Me.cbRTS.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 232)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Center Freq"
        '
        'cbDTR
        '
        Me.cbDTR.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbDTR.AutoSize = True
        Me.cbDTR.Location = New System.Drawing.Point(148, 191)
        Me.cbDTR.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbDTR.Name = "cbDTR"
        Me.cbDTR.Size = New System.Drawing.Size(56, 20)
        Me.cbDTR.TabIndex = 3
        Me.cbDTR.Text = "DTR"
        Me.cbDTR.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Location = New System.Drawing.Point(3, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(285, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "COM Port TX Keying"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboTFSKPort
        '
        Me.cboTFSKPort.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboTFSKPort.FormattingEnabled = True
        Me.cboTFSKPort.Location = New System.Drawing.Point(3, 98)
        Me.cboTFSKPort.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cboTFSKPort.Name = "cboTFSKPort"
        Me.cboTFSKPort.Size = New System.Drawing.Size(108, 24)
        Me.cboTFSKPort.TabIndex = 6
        '
        'rbDiddleBrk
        '
        Me.rbDiddleBrk.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDiddleBrk.AutoSize = True
        Me.rbDiddleBrk.Location = New System.Drawing.Point(148, 36)
        Me.rbDiddleBrk.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.rbDiddleBrk.Name = "rbDiddleBrk"
        Me.rbDiddleBrk.Size = New System.Drawing.Size(112, 20)
        Me.rbDiddleBrk.TabIndex = 4
        Me.rbDiddleBrk.Text = "Diddle - Break"
        Me.rbDiddleBrk.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(119, 16)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "COM Port TinyFSK"
        '
        'AFCLevel
        '
        Me.AFCLevel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AFCLevel.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.SetColumnSpan(Me.AFCLevel, 3)
        Me.AFCLevel.Label = Nothing
        Me.AFCLevel.Location = New System.Drawing.Point(3, 99)
        Me.AFCLevel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.AFCLevel.MaxValue = 100
        Me.AFCLevel.Name = "AFCLevel"
        Me.AFCLevel.Size = New System.Drawing.Size(314, 18)
        Me.AFCLevel.SliderWidthHigh = 1.0!
        Me.AFCLevel.SliderWidthLow = 1.0!
        Me.AFCLevel.TabIndex = 12
        Me.AFCLevel.TickThickness = 1.0!
        Me.AFCLevel.Value = 12
        Me.AFCLevel.ValueAdjusted = 12.0!
        Me.AFCLevel.ValueBox = gTrackBar.gTrackBar.eValueBox.RightAdjust
        Me.AFCLevel.ValueBoxShape = gTrackBar.gTrackBar.eShape.Rect
        Me.AFCLevel.ValueBoxSize = New System.Drawing.Size(25, 20)
        Me.AFCLevel.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.Unit
        Me.AFCLevel.ValueStrFormat = Nothing
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label5, 3)
        Me.Label5.Location = New System.Drawing.Point(4, 15)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(312, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "AFC Level"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'AFCWidth
        '
        Me.AFCWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AFCWidth.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.SetColumnSpan(Me.AFCWidth, 3)
        Me.AFCWidth.Label = Nothing
        Me.AFCWidth.Location = New System.Drawing.Point(3, 37)
        Me.AFCWidth.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.AFCWidth.MaxValue = 250
        Me.AFCWidth.Name = "AFCWidth"
        Me.AFCWidth.Size = New System.Drawing.Size(314, 18)
        Me.AFCWidth.SliderWidthHigh = 1.0!
        Me.AFCWidth.SliderWidthLow = 1.0!
        Me.AFCWidth.TabIndex = 14
        Me.AFCWidth.TickThickness = 1.0!
        Me.AFCWidth.Value = 50
        Me.AFCWidth.ValueAdjusted = 50.0!
        Me.AFCWidth.ValueBox = gTrackBar.gTrackBar.eValueBox.RightAdjust
        Me.AFCWidth.ValueBoxShape = gTrackBar.gTrackBar.eShape.Rect
        Me.AFCWidth.ValueBoxSize = New System.Drawing.Size(25, 20)
        Me.AFCWidth.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.Unit
        Me.AFCWidth.ValueStrFormat = Nothing
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label6, 3)
        Me.Label6.Location = New System.Drawing.Point(4, 77)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(312, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "AFC Width"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label9, 3)
        Me.Label9.Location = New System.Drawing.Point(3, 201)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(314, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Waterfall Start Frequency"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWFStart
        '
        Me.txtWFStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWFStart.Location = New System.Drawing.Point(162, 223)
        Me.txtWFStart.Name = "txtWFStart"
        Me.txtWFStart.Size = New System.Drawing.Size(67, 22)
        Me.txtWFStart.TabIndex = 18
        Me.txtWFStart.Text = "0"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(235, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 16)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "0 - 500 Hz"
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label8, 3)
        Me.Label8.Location = New System.Drawing.Point(3, 139)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(314, 16)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Power Output (0-2000)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PowerOutput
        '
        Me.PowerOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PowerOutput.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.SetColumnSpan(Me.PowerOutput, 3)
        Me.PowerOutput.Label = Nothing
        Me.PowerOutput.Location = New System.Drawing.Point(4, 161)
        Me.PowerOutput.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PowerOutput.MaxValue = 2000
        Me.PowerOutput.Name = "PowerOutput"
        Me.PowerOutput.Size = New System.Drawing.Size(312, 18)
        Me.PowerOutput.SliderWidthHigh = 1.0!
        Me.PowerOutput.SliderWidthLow = 1.0!
        Me.PowerOutput.TabIndex = 21
        Me.PowerOutput.TickThickness = 1.0!
        Me.ToolTip1.SetToolTip(Me.PowerOutput, "This slider will seed the value for the PWR macro")
        Me.PowerOutput.Value = 100
        Me.PowerOutput.ValueAdjusted = 100.0!
        Me.PowerOutput.ValueBox = gTrackBar.gTrackBar.eValueBox.RightAdjust
        Me.PowerOutput.ValueBoxShape = gTrackBar.gTrackBar.eShape.Rect
        Me.PowerOutput.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.Unit
        Me.PowerOutput.ValueStrFormat = Nothing
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.txtWFStart, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.btnCancel, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.btnAccept, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.AFCLevel, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.AFCWidth, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.PowerOutput, 0, 5)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 9
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(320, 279)
        Me.TableLayoutPanel2.TabIndex = 22
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Location = New System.Drawing.Point(19, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(293, 281)
        Me.Panel1.TabIndex = 23
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoSize = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel2.Location = New System.Drawing.Point(332, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(322, 281)
        Me.Panel2.TabIndex = 24
        '
        'FrmSound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 407)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cboDeviceOut)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboDeviceIn)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "FrmSound"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sound Card"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents cboDeviceIn As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cboDeviceOut As ComboBox
    Friend WithEvents btnAccept As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents cbDTR As CheckBox
    Friend WithEvents cbRTS As CheckBox
    Friend WithEvents cboComport As ComboBox
    Friend WithEvents AFCLevel As gTrackBar.gTrackBar
    Friend WithEvents Label5 As Label
    Friend WithEvents AFCWidth As gTrackBar.gTrackBar
    Friend WithEvents Label6 As Label
    Friend WithEvents txtCenterFreq As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents rbDiddleBrk As RadioButton
    Friend WithEvents rbDiddleLtrs As RadioButton
    Friend WithEvents Label9 As Label
    Friend WithEvents txtWFStart As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtFSKMark As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cboTFSKPort As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents PowerOutput As gTrackBar.gTrackBar
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label13 As Label
    Friend WithEvents cboWinPskPort As ComboBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
End Class
