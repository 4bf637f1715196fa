<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Config
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lstRigs = New System.Windows.Forms.ListBox()
        Me.cboPort = New System.Windows.Forms.ComboBox()
        Me.cboSpeed = New System.Windows.Forms.ComboBox()
        Me.cboDataBits = New System.Windows.Forms.ComboBox()
        Me.cboParity = New System.Windows.Forms.ComboBox()
        Me.cboStopBits = New System.Windows.Forms.ComboBox()
        Me.cboHandshake = New System.Windows.Forms.ComboBox()
        Me.cboDTR = New System.Windows.Forms.ComboBox()
        Me.cboRTS = New System.Windows.Forms.ComboBox()
        Me.txtWriteDelay = New System.Windows.Forms.TextBox()
        Me.txtPacing = New System.Windows.Forms.TextBox()
        Me.txtCIV = New System.Windows.Forms.TextBox()
        Me.txtNetAddress = New System.Windows.Forms.TextBox()
        Me.txtNetPort = New System.Windows.Forms.TextBox()
        Me.cbAutoModes = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(6)
        AddRow("Rig", Me.lstRigs)
        AddRow("Port", Me.cboPort)
        AddRow("Speed", Me.cboSpeed)
        AddRow("Data bits", Me.cboDataBits)
        AddRow("Parity", Me.cboParity)
        AddRow("Stop bits", Me.cboStopBits)
        AddRow("Handshake", Me.cboHandshake)
        AddRow("DTR", Me.cboDTR)
        AddRow("RTS", Me.cboRTS)
        AddRow("Write delay (ms)", Me.txtWriteDelay)
        AddRow("Pacing (ms)", Me.txtPacing)
        AddRow("CI-V address", Me.txtCIV)
        AddRow("Network address", Me.txtNetAddress)
        AddRow("Network port", Me.txtNetPort)
        AddRow("", Me.cbAutoModes)
        AddRow("", Me.btnOK)
        AddRow("", Me.btnCancel)
        '
        'lstRigs
        '
        Me.lstRigs.Height = 160
        Me.lstRigs.Name = "lstRigs"
        '
        'combo boxes
        '
        Me.cboPort.Name = "cboPort"
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboSpeed.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cboDataBits.Name = "cboDataBits"
        Me.cboDataBits.Items.AddRange(New Object() {"7", "8"})
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cboHandshake.Name = "cboHandshake"
        Me.cboHandshake.Items.AddRange(New Object() {"None", "XONXOFF", "Hardware"})
        Me.cboDTR.Name = "cboDTR"
        Me.cboDTR.Items.AddRange(New Object() {"Unset", "ON", "OFF"})
        Me.cboRTS.Name = "cboRTS"
        Me.cboRTS.Items.AddRange(New Object() {"Unset", "ON", "OFF"})
        '
        'text boxes
        '
        Me.txtWriteDelay.Name = "txtWriteDelay"
        Me.txtPacing.Name = "txtPacing"
        Me.txtCIV.Name = "txtCIV"
        Me.txtNetAddress.Name = "txtNetAddress"
        Me.txtNetPort.Name = "txtNetPort"
        '
        'cbAutoModes
        '
        Me.cbAutoModes.Name = "cbAutoModes"
        Me.cbAutoModes.Text = "Auto modes (ask the rig which modes it takes)"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'Config
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 640)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rig Configuration"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private Sub AddRow(caption As String, ctl As System.Windows.Forms.Control)
        Dim row As Integer = Me.TableLayoutPanel1.RowCount
        Me.TableLayoutPanel1.RowCount = row + 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel1.Controls.Add(New System.Windows.Forms.Label With {.Text = caption, .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left}, 0, row)
        ctl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Controls.Add(ctl, 1, row)
    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lstRigs As System.Windows.Forms.ListBox
    Friend WithEvents cboPort As System.Windows.Forms.ComboBox
    Friend WithEvents cboSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents cboDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cboHandshake As System.Windows.Forms.ComboBox
    Friend WithEvents cboDTR As System.Windows.Forms.ComboBox
    Friend WithEvents cboRTS As System.Windows.Forms.ComboBox
    Friend WithEvents txtWriteDelay As System.Windows.Forms.TextBox
    Friend WithEvents txtPacing As System.Windows.Forms.TextBox
    Friend WithEvents txtCIV As System.Windows.Forms.TextBox
    Friend WithEvents txtNetAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtNetPort As System.Windows.Forms.TextBox
    Friend WithEvents cbAutoModes As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
