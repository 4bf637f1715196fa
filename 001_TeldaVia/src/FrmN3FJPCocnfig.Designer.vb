<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmN3FJPCocnfig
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
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbAutoTab = New System.Windows.Forms.CheckBox()
        Me.cbSendMode = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cbTXRX = New System.Windows.Forms.CheckBox()
        Me.cbTopMost = New System.Windows.Forms.CheckBox()
        Me.cbWaterRadioFreq = New System.Windows.Forms.CheckBox()
        Me.cbPrevWork = New System.Windows.Forms.CheckBox()
        Me.cbCallReadBack = New System.Windows.Forms.CheckBox()
        Me.cbDebug = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.udDelay = New System.Windows.Forms.NumericUpDown()
        Me.cbHideRigBar = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbDupe = New System.Windows.Forms.CheckBox()
        CType(Me.udDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtHost
        '
        Me.txtHost.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtHost, 2)
        Me.txtHost.Location = New System.Drawing.Point(4, 48)
        Me.txtHost.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(368, 26)
        Me.txtHost.TabIndex = 0
        '
        'txtPort
        '
        Me.txtPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPort.Location = New System.Drawing.Point(380, 48)
        Me.txtPort.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(188, 26)
        Me.txtPort.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Location = New System.Drawing.Point(4, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Server Host /IP Address"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(380, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Server Port"
        '
        'cbAutoTab
        '
        Me.cbAutoTab.AutoSize = True
        Me.cbAutoTab.Location = New System.Drawing.Point(4, 87)
        Me.cbAutoTab.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbAutoTab.Name = "cbAutoTab"
        Me.cbAutoTab.Size = New System.Drawing.Size(135, 24)
        Me.cbAutoTab.TabIndex = 4
        Me.cbAutoTab.Text = "Send Auto Tab"
        Me.cbAutoTab.UseVisualStyleBackColor = True
        '
        'cbSendMode
        '
        Me.cbSendMode.AutoSize = True
        Me.cbSendMode.Location = New System.Drawing.Point(4, 128)
        Me.cbSendMode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbSendMode.Name = "cbSendMode"
        Me.cbSendMode.Size = New System.Drawing.Size(110, 24)
        Me.cbSendMode.TabIndex = 5
        Me.cbSendMode.Text = "Send Mode"
        Me.cbSendMode.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.AutoSize = True
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(51, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(43, 34)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(100, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 34)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cbTXRX
        '
        Me.cbTXRX.AutoSize = True
        Me.cbTXRX.Location = New System.Drawing.Point(4, 169)
        Me.cbTXRX.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbTXRX.Name = "cbTXRX"
        Me.cbTXRX.Size = New System.Drawing.Size(130, 24)
        Me.cbTXRX.TabIndex = 8
        Me.cbTXRX.Text = "Handle TX/RX"
        Me.cbTXRX.UseVisualStyleBackColor = True
        '
        'cbTopMost
        '
        Me.cbTopMost.AutoSize = True
        Me.cbTopMost.Location = New System.Drawing.Point(198, 87)
        Me.cbTopMost.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbTopMost.Name = "cbTopMost"
        Me.cbTopMost.Size = New System.Drawing.Size(174, 24)
        Me.cbTopMost.TabIndex = 9
        Me.cbTopMost.Text = "Make Topmost Form"
        Me.cbTopMost.UseVisualStyleBackColor = True
        '
        'cbWaterRadioFreq
        '
        Me.cbWaterRadioFreq.AutoSize = True
        Me.cbWaterRadioFreq.Location = New System.Drawing.Point(198, 128)
        Me.cbWaterRadioFreq.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbWaterRadioFreq.Name = "cbWaterRadioFreq"
        Me.cbWaterRadioFreq.Size = New System.Drawing.Size(174, 24)
        Me.cbWaterRadioFreq.TabIndex = 10
        Me.cbWaterRadioFreq.Text = "Waterfall Radio Freq"
        Me.cbWaterRadioFreq.UseVisualStyleBackColor = True
        '
        'cbPrevWork
        '
        Me.cbPrevWork.AutoSize = True
        Me.cbPrevWork.Location = New System.Drawing.Point(198, 169)
        Me.cbPrevWork.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbPrevWork.Name = "cbPrevWork"
        Me.cbPrevWork.Size = New System.Drawing.Size(173, 24)
        Me.cbPrevWork.TabIndex = 11
        Me.cbPrevWork.Text = "Show Previous Work"
        Me.cbPrevWork.UseVisualStyleBackColor = True
        '
        'cbCallReadBack
        '
        Me.cbCallReadBack.AutoSize = True
        Me.cbCallReadBack.Location = New System.Drawing.Point(379, 85)
        Me.cbCallReadBack.Name = "cbCallReadBack"
        Me.cbCallReadBack.Size = New System.Drawing.Size(160, 24)
        Me.cbCallReadBack.TabIndex = 12
        Me.cbCallReadBack.Text = "Callsign Readback"
        Me.cbCallReadBack.UseVisualStyleBackColor = True
        '
        'cbDebug
        '
        Me.cbDebug.AutoSize = True
        Me.cbDebug.Location = New System.Drawing.Point(3, 208)
        Me.cbDebug.Name = "cbDebug"
        Me.cbDebug.Size = New System.Drawing.Size(120, 24)
        Me.cbDebug.TabIndex = 13
        Me.cbDebug.Text = "Show Debug"
        Me.cbDebug.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(42, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 20)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Data Delay (1 - 10)"
        '
        'udDelay
        '
        Me.udDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.udDelay.Location = New System.Drawing.Point(190, 7)
        Me.udDelay.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udDelay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udDelay.Name = "udDelay"
        Me.udDelay.Size = New System.Drawing.Size(43, 26)
        Me.udDelay.TabIndex = 15
        Me.udDelay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbHideRigBar
        '
        Me.cbHideRigBar.AutoSize = True
        Me.cbHideRigBar.Checked = True
        Me.cbHideRigBar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbHideRigBar.Location = New System.Drawing.Point(379, 167)
        Me.cbHideRigBar.Name = "cbHideRigBar"
        Me.cbHideRigBar.Size = New System.Drawing.Size(173, 24)
        Me.cbHideRigBar.TabIndex = 17
        Me.cbHideRigBar.Text = "Hide Rig Control Bar"
        Me.cbHideRigBar.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.99999!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.00001!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbHideRigBar, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbDebug, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtHost, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPort, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbPrevWork, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAutoTab, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbTXRX, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbTopMost, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbCallReadBack, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbWaterRadioFreq, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbSendMode, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cbDupe, 1, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(572, 288)
        Me.TableLayoutPanel1.TabIndex = 18
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.udDelay, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(1, 247)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(374, 40)
        Me.TableLayoutPanel2.TabIndex = 18
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(377, 247)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(194, 40)
        Me.TableLayoutPanel3.TabIndex = 19
        '
        'cbDupe
        '
        Me.cbDupe.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbDupe.AutoSize = True
        Me.cbDupe.Location = New System.Drawing.Point(197, 213)
        Me.cbDupe.Name = "cbDupe"
        Me.cbDupe.Size = New System.Drawing.Size(161, 24)
        Me.cbDupe.TabIndex = 20
        Me.cbDupe.Text = "Highlight Duplicate"
        Me.cbDupe.UseVisualStyleBackColor = True
        '
        'FrmN3FJPCocnfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 288)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmN3FJPCocnfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "N3FJP Configuration"
        CType(Me.udDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbAutoTab As System.Windows.Forms.CheckBox
    Friend WithEvents cbSendMode As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cbTXRX As System.Windows.Forms.CheckBox
    Friend WithEvents cbTopMost As System.Windows.Forms.CheckBox
    Friend WithEvents cbWaterRadioFreq As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrevWork As System.Windows.Forms.CheckBox
    Friend WithEvents cbCallReadBack As System.Windows.Forms.CheckBox
    Friend WithEvents cbDebug As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents udDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbHideRigBar As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbDupe As System.Windows.Forms.CheckBox
End Class
