<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSubChannel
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
        Me.mmv = New AxMMVARILib.AxXMMVView()
        Me.mml = New AxMMVARILib.AxXMMVLvl()
        Me.lblSignal = New System.Windows.Forms.Label()
        Me.lblFreq = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.RXbuffer = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.mmv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mml, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.mmv, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSignal, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFreq, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMode, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.mml, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.RXbuffer, 0, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.mml, 4)
        Me.TableLayoutPanel1.SetColumnSpan(Me.RXbuffer, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'mmv
        '
        Me.mmv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mmv.Name = "mmv"
        '
        'mml
        '
        Me.mml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mml.Name = "mml"
        '
        'lblSignal
        '
        Me.lblSignal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSignal.AutoSize = True
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.Text = "S/N"
        '
        'lblFreq
        '
        Me.lblFreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFreq.AutoSize = True
        Me.lblFreq.Name = "lblFreq"
        Me.lblFreq.Text = "Hz"
        '
        'lblMode
        '
        Me.lblMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMode.AutoSize = True
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Text = "SQ"
        '
        'RXbuffer
        '
        Me.RXbuffer.BackColor = System.Drawing.Color.Black
        Me.RXbuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RXbuffer.ForeColor = System.Drawing.Color.Yellow
        Me.RXbuffer.Name = "RXbuffer"
        Me.RXbuffer.ReadOnly = True
        '
        'FrmSubChannel
        '
        Me.ClientSize = New System.Drawing.Size(480, 220)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FrmSubChannel"
        Me.Text = "Channel"
        CType(Me.mmv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mml, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents mmv As AxMMVARILib.AxXMMVView
    Friend WithEvents mml As AxMMVARILib.AxXMMVLvl
    Friend WithEvents lblSignal As System.Windows.Forms.Label
    Friend WithEvents lblFreq As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents RXbuffer As System.Windows.Forms.RichTextBox
End Class
