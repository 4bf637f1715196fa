<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRigSetup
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
        Me.gbRadio = New System.Windows.Forms.GroupBox()
        Me.btnBandButtons = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cbSoftPTT = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPagePSK = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PSK160 = New System.Windows.Forms.TextBox()
        Me.PSK80 = New System.Windows.Forms.TextBox()
        Me.PSK60 = New System.Windows.Forms.TextBox()
        Me.PSK40 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PSK20 = New System.Windows.Forms.TextBox()
        Me.PSK17 = New System.Windows.Forms.TextBox()
        Me.PSK15 = New System.Windows.Forms.TextBox()
        Me.PSK12 = New System.Windows.Forms.TextBox()
        Me.PSK10 = New System.Windows.Forms.TextBox()
        Me.PSK6 = New System.Windows.Forms.TextBox()
        Me.PSK2 = New System.Windows.Forms.TextBox()
        Me.PSK125 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PSK70 = New System.Windows.Forms.TextBox()
        Me.PSK23 = New System.Windows.Forms.TextBox()
        Me.PSK30 = New System.Windows.Forms.TextBox()
        Me.TabRTTY = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.RTTY160 = New System.Windows.Forms.TextBox()
        Me.RTTY80 = New System.Windows.Forms.TextBox()
        Me.RTTY40 = New System.Windows.Forms.TextBox()
        Me.RTTY30 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.RTTY20 = New System.Windows.Forms.TextBox()
        Me.RTTY17 = New System.Windows.Forms.TextBox()
        Me.RTTY15 = New System.Windows.Forms.TextBox()
        Me.RTTY12 = New System.Windows.Forms.TextBox()
        Me.RTTY6 = New System.Windows.Forms.TextBox()
        Me.RTTY2 = New System.Windows.Forms.TextBox()
        Me.RTTY125 = New System.Windows.Forms.TextBox()
        Me.RTTY70 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.RTTY60 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.RTTY10 = New System.Windows.Forms.TextBox()
        Me.RTTY23 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TabPageMFSK = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.MFSK160 = New System.Windows.Forms.TextBox()
        Me.MFSK80 = New System.Windows.Forms.TextBox()
        Me.MFSK60 = New System.Windows.Forms.TextBox()
        Me.MFSK40 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.FMSK20 = New System.Windows.Forms.TextBox()
        Me.MFSK17 = New System.Windows.Forms.TextBox()
        Me.MFSK15 = New System.Windows.Forms.TextBox()
        Me.MFSK12 = New System.Windows.Forms.TextBox()
        Me.MFSK6 = New System.Windows.Forms.TextBox()
        Me.MFSK2 = New System.Windows.Forms.TextBox()
        Me.MFSK125 = New System.Windows.Forms.TextBox()
        Me.MFSK70 = New System.Windows.Forms.TextBox()
        Me.MFSK30 = New System.Windows.Forms.TextBox()
        Me.MFSK10 = New System.Windows.Forms.TextBox()
        Me.MFSK23 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbRadio.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPagePSK.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabRTTY.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabPageMFSK.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbRadio
        '
        Me.gbRadio.Controls.Add(Me.btnBandButtons)
        Me.gbRadio.Controls.Add(Me.Button2)
        Me.gbRadio.Controls.Add(Me.cbSoftPTT)
        Me.gbRadio.Location = New System.Drawing.Point(5, 8)
        Me.gbRadio.Name = "gbRadio"
        Me.gbRadio.Size = New System.Drawing.Size(399, 48)
        Me.gbRadio.TabIndex = 49
        Me.gbRadio.TabStop = False
        Me.gbRadio.Text = "Rig Setup"
        '
        'btnBandButtons
        '
        Me.btnBandButtons.Location = New System.Drawing.Point(291, 14)
        Me.btnBandButtons.Name = "btnBandButtons"
        Me.btnBandButtons.Size = New System.Drawing.Size(95, 23)
        Me.btnBandButtons.TabIndex = 28
        Me.btnBandButtons.Text = "Band Buttons"
        Me.btnBandButtons.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(26, 15)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Configure"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cbSoftPTT
        '
        Me.cbSoftPTT.AutoSize = True
        Me.cbSoftPTT.Location = New System.Drawing.Point(114, 14)
        Me.cbSoftPTT.Name = "cbSoftPTT"
        Me.cbSoftPTT.Size = New System.Drawing.Size(71, 17)
        Me.cbSoftPTT.TabIndex = 23
        Me.cbSoftPTT.Text = "CAT PTT"
        Me.cbSoftPTT.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(164, 241)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPagePSK)
        Me.TabControl1.Controls.Add(Me.TabRTTY)
        Me.TabControl1.Controls.Add(Me.TabPageMFSK)
        Me.TabControl1.Location = New System.Drawing.Point(5, 62)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(399, 173)
        Me.TabControl1.TabIndex = 53
        '
        'TabPagePSK
        '
        Me.TabPagePSK.Controls.Add(Me.GroupBox1)
        Me.TabPagePSK.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePSK.Name = "TabPagePSK"
        Me.TabPagePSK.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePSK.Size = New System.Drawing.Size(391, 147)
        Me.TabPagePSK.TabIndex = 0
        Me.TabPagePSK.Text = "PSK"
        Me.TabPagePSK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(385, 141)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Anchor Frequencies"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK160, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK80, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK60, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK40, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK20, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK17, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK15, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK12, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK10, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK2, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK125, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK70, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK23, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PSK30, 4, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(379, 122)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "160M"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(98, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "80M"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(248, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "40M"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(325, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "30M"
        '
        'PSK160
        '
        Me.PSK160.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK160.Location = New System.Drawing.Point(3, 16)
        Me.PSK160.Name = "PSK160"
        Me.PSK160.Size = New System.Drawing.Size(69, 20)
        Me.PSK160.TabIndex = 4
        Me.PSK160.Tag = "0"
        '
        'PSK80
        '
        Me.PSK80.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK80.Location = New System.Drawing.Point(78, 16)
        Me.PSK80.Name = "PSK80"
        Me.PSK80.Size = New System.Drawing.Size(69, 20)
        Me.PSK80.TabIndex = 5
        Me.PSK80.Tag = "1"
        '
        'PSK60
        '
        Me.PSK60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK60.Location = New System.Drawing.Point(153, 16)
        Me.PSK60.Name = "PSK60"
        Me.PSK60.Size = New System.Drawing.Size(69, 20)
        Me.PSK60.TabIndex = 6
        Me.PSK60.Tag = "2"
        '
        'PSK40
        '
        Me.PSK40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK40.Location = New System.Drawing.Point(228, 16)
        Me.PSK40.Name = "PSK40"
        Me.PSK40.Size = New System.Drawing.Size(69, 20)
        Me.PSK40.TabIndex = 7
        Me.PSK40.Tag = "3"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "20M"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(98, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "17M"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(173, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "15M"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(248, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "12M"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(325, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "10M"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "6M"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(101, 78)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "2M"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(246, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "70cm"
        '
        'PSK20
        '
        Me.PSK20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK20.Location = New System.Drawing.Point(3, 55)
        Me.PSK20.Name = "PSK20"
        Me.PSK20.Size = New System.Drawing.Size(69, 20)
        Me.PSK20.TabIndex = 16
        Me.PSK20.Tag = "5"
        '
        'PSK17
        '
        Me.PSK17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK17.Location = New System.Drawing.Point(78, 55)
        Me.PSK17.Name = "PSK17"
        Me.PSK17.Size = New System.Drawing.Size(69, 20)
        Me.PSK17.TabIndex = 17
        Me.PSK17.Tag = "6"
        '
        'PSK15
        '
        Me.PSK15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK15.Location = New System.Drawing.Point(153, 55)
        Me.PSK15.Name = "PSK15"
        Me.PSK15.Size = New System.Drawing.Size(69, 20)
        Me.PSK15.TabIndex = 18
        Me.PSK15.Tag = "7"
        '
        'PSK12
        '
        Me.PSK12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK12.Location = New System.Drawing.Point(228, 55)
        Me.PSK12.Name = "PSK12"
        Me.PSK12.Size = New System.Drawing.Size(69, 20)
        Me.PSK12.TabIndex = 19
        Me.PSK12.Tag = "8"
        '
        'PSK10
        '
        Me.PSK10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK10.Location = New System.Drawing.Point(303, 55)
        Me.PSK10.Name = "PSK10"
        Me.PSK10.Size = New System.Drawing.Size(73, 20)
        Me.PSK10.TabIndex = 20
        Me.PSK10.Tag = "9"
        '
        'PSK6
        '
        Me.PSK6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK6.Location = New System.Drawing.Point(3, 94)
        Me.PSK6.Name = "PSK6"
        Me.PSK6.Size = New System.Drawing.Size(69, 20)
        Me.PSK6.TabIndex = 21
        Me.PSK6.Tag = "10"
        '
        'PSK2
        '
        Me.PSK2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK2.Location = New System.Drawing.Point(78, 94)
        Me.PSK2.Name = "PSK2"
        Me.PSK2.Size = New System.Drawing.Size(69, 20)
        Me.PSK2.TabIndex = 22
        Me.PSK2.Tag = "11"
        '
        'PSK125
        '
        Me.PSK125.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PSK125.Location = New System.Drawing.Point(153, 94)
        Me.PSK125.Name = "PSK125"
        Me.PSK125.Size = New System.Drawing.Size(69, 20)
        Me.PSK125.TabIndex = 23
        Me.PSK125.Tag = "12"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(173, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "60M"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(169, 78)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 25
        Me.Label23.Text = "1.25M"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(323, 78)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(33, 13)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "23cm"
        '
        'PSK70
        '
        Me.PSK70.Location = New System.Drawing.Point(228, 94)
        Me.PSK70.Name = "PSK70"
        Me.PSK70.Size = New System.Drawing.Size(69, 20)
        Me.PSK70.TabIndex = 27
        Me.PSK70.Tag = "13"
        '
        'PSK23
        '
        Me.PSK23.Location = New System.Drawing.Point(303, 94)
        Me.PSK23.Name = "PSK23"
        Me.PSK23.Size = New System.Drawing.Size(73, 20)
        Me.PSK23.TabIndex = 28
        Me.PSK23.Tag = "14"
        '
        'PSK30
        '
        Me.PSK30.Location = New System.Drawing.Point(303, 16)
        Me.PSK30.Name = "PSK30"
        Me.PSK30.Size = New System.Drawing.Size(73, 20)
        Me.PSK30.TabIndex = 29
        Me.PSK30.Tag = "4"
        '
        'TabRTTY
        '
        Me.TabRTTY.Controls.Add(Me.GroupBox2)
        Me.TabRTTY.Location = New System.Drawing.Point(4, 22)
        Me.TabRTTY.Name = "TabRTTY"
        Me.TabRTTY.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRTTY.Size = New System.Drawing.Size(391, 147)
        Me.TabRTTY.TabIndex = 1
        Me.TabRTTY.Text = "RTTY"
        Me.TabRTTY.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSize = True
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(385, 141)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Anchor Frequencies"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label14, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label16, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY160, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY80, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY40, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY30, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label21, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label22, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label25, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label26, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label27, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label28, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY20, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY17, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY15, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY12, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY6, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY2, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY125, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY70, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label41, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY60, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label42, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY10, 4, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.RTTY23, 4, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label43, 4, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(379, 122)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "160M"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(98, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "80M"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(248, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "40M"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(325, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "30M"
        '
        'RTTY160
        '
        Me.RTTY160.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY160.Location = New System.Drawing.Point(3, 16)
        Me.RTTY160.Name = "RTTY160"
        Me.RTTY160.Size = New System.Drawing.Size(69, 20)
        Me.RTTY160.TabIndex = 4
        Me.RTTY160.Tag = "15"
        '
        'RTTY80
        '
        Me.RTTY80.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY80.Location = New System.Drawing.Point(78, 16)
        Me.RTTY80.Name = "RTTY80"
        Me.RTTY80.Size = New System.Drawing.Size(69, 20)
        Me.RTTY80.TabIndex = 5
        Me.RTTY80.Tag = "16"
        '
        'RTTY40
        '
        Me.RTTY40.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY40.Location = New System.Drawing.Point(228, 16)
        Me.RTTY40.Name = "RTTY40"
        Me.RTTY40.Size = New System.Drawing.Size(69, 20)
        Me.RTTY40.TabIndex = 6
        Me.RTTY40.Tag = "18"
        '
        'RTTY30
        '
        Me.RTTY30.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY30.Location = New System.Drawing.Point(303, 16)
        Me.RTTY30.Name = "RTTY30"
        Me.RTTY30.Size = New System.Drawing.Size(73, 20)
        Me.RTTY30.TabIndex = 7
        Me.RTTY30.Tag = "19"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(23, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "20M"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(98, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 13)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "17M"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(173, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "15M"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(248, 39)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 13)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "12M"
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(325, 39)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(28, 13)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "10M"
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(26, 78)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(22, 13)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "6M"
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(101, 78)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 13)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "2M"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(246, 78)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 13)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "70cm"
        '
        'RTTY20
        '
        Me.RTTY20.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY20.Location = New System.Drawing.Point(3, 55)
        Me.RTTY20.Name = "RTTY20"
        Me.RTTY20.Size = New System.Drawing.Size(69, 20)
        Me.RTTY20.TabIndex = 16
        Me.RTTY20.Tag = "20"
        '
        'RTTY17
        '
        Me.RTTY17.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY17.Location = New System.Drawing.Point(78, 55)
        Me.RTTY17.Name = "RTTY17"
        Me.RTTY17.Size = New System.Drawing.Size(69, 20)
        Me.RTTY17.TabIndex = 17
        Me.RTTY17.Tag = "21"
        '
        'RTTY15
        '
        Me.RTTY15.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY15.Location = New System.Drawing.Point(153, 55)
        Me.RTTY15.Name = "RTTY15"
        Me.RTTY15.Size = New System.Drawing.Size(69, 20)
        Me.RTTY15.TabIndex = 18
        Me.RTTY15.Tag = "22"
        '
        'RTTY12
        '
        Me.RTTY12.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY12.Location = New System.Drawing.Point(228, 55)
        Me.RTTY12.Name = "RTTY12"
        Me.RTTY12.Size = New System.Drawing.Size(69, 20)
        Me.RTTY12.TabIndex = 19
        Me.RTTY12.Tag = "23"
        '
        'RTTY6
        '
        Me.RTTY6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY6.Location = New System.Drawing.Point(3, 96)
        Me.RTTY6.Name = "RTTY6"
        Me.RTTY6.Size = New System.Drawing.Size(69, 20)
        Me.RTTY6.TabIndex = 20
        Me.RTTY6.Tag = "25"
        '
        'RTTY2
        '
        Me.RTTY2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY2.Location = New System.Drawing.Point(78, 96)
        Me.RTTY2.Name = "RTTY2"
        Me.RTTY2.Size = New System.Drawing.Size(69, 20)
        Me.RTTY2.TabIndex = 21
        Me.RTTY2.Tag = "26"
        '
        'RTTY125
        '
        Me.RTTY125.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY125.Location = New System.Drawing.Point(153, 96)
        Me.RTTY125.Name = "RTTY125"
        Me.RTTY125.Size = New System.Drawing.Size(69, 20)
        Me.RTTY125.TabIndex = 22
        Me.RTTY125.Tag = "27"
        '
        'RTTY70
        '
        Me.RTTY70.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY70.Location = New System.Drawing.Point(228, 96)
        Me.RTTY70.Name = "RTTY70"
        Me.RTTY70.Size = New System.Drawing.Size(69, 20)
        Me.RTTY70.TabIndex = 23
        Me.RTTY70.Tag = "28"
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(173, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(28, 13)
        Me.Label41.TabIndex = 24
        Me.Label41.Text = "60M"
        '
        'RTTY60
        '
        Me.RTTY60.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY60.Location = New System.Drawing.Point(153, 16)
        Me.RTTY60.Name = "RTTY60"
        Me.RTTY60.Size = New System.Drawing.Size(69, 20)
        Me.RTTY60.TabIndex = 25
        Me.RTTY60.Tag = "17"
        '
        'Label42
        '
        Me.Label42.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(169, 78)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(37, 13)
        Me.Label42.TabIndex = 26
        Me.Label42.Text = "1.25M"
        '
        'RTTY10
        '
        Me.RTTY10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY10.Location = New System.Drawing.Point(303, 55)
        Me.RTTY10.Name = "RTTY10"
        Me.RTTY10.Size = New System.Drawing.Size(73, 20)
        Me.RTTY10.TabIndex = 27
        Me.RTTY10.Tag = "24"
        '
        'RTTY23
        '
        Me.RTTY23.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTTY23.Location = New System.Drawing.Point(303, 96)
        Me.RTTY23.Name = "RTTY23"
        Me.RTTY23.Size = New System.Drawing.Size(73, 20)
        Me.RTTY23.TabIndex = 28
        Me.RTTY23.Tag = "29"
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(323, 78)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(33, 13)
        Me.Label43.TabIndex = 29
        Me.Label43.Text = "23cm"
        '
        'TabPageMFSK
        '
        Me.TabPageMFSK.Controls.Add(Me.GroupBox3)
        Me.TabPageMFSK.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMFSK.Name = "TabPageMFSK"
        Me.TabPageMFSK.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageMFSK.Size = New System.Drawing.Size(391, 147)
        Me.TabPageMFSK.TabIndex = 2
        Me.TabPageMFSK.Text = "MFSK"
        Me.TabPageMFSK.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.AutoSize = True
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(385, 141)
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Anchor Frequencies"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label30, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label31, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label32, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK160, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK80, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK60, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK40, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label33, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label34, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label35, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label36, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label37, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label38, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label39, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label40, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.FMSK20, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK17, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK15, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK12, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK6, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK2, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK125, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK70, 3, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK30, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK10, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.MFSK23, 4, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label44, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label45, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label46, 4, 4)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 6
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(379, 122)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(20, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "160M"
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(98, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(28, 13)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "80M"
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(173, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 13)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "60M"
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(248, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(28, 13)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "40M"
        '
        'MFSK160
        '
        Me.MFSK160.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK160.Location = New System.Drawing.Point(3, 16)
        Me.MFSK160.Name = "MFSK160"
        Me.MFSK160.Size = New System.Drawing.Size(69, 20)
        Me.MFSK160.TabIndex = 4
        Me.MFSK160.Tag = "30"
        '
        'MFSK80
        '
        Me.MFSK80.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK80.Location = New System.Drawing.Point(78, 16)
        Me.MFSK80.Name = "MFSK80"
        Me.MFSK80.Size = New System.Drawing.Size(69, 20)
        Me.MFSK80.TabIndex = 5
        Me.MFSK80.Tag = "31"
        '
        'MFSK60
        '
        Me.MFSK60.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK60.Location = New System.Drawing.Point(153, 16)
        Me.MFSK60.Name = "MFSK60"
        Me.MFSK60.Size = New System.Drawing.Size(69, 20)
        Me.MFSK60.TabIndex = 6
        Me.MFSK60.Tag = "32"
        '
        'MFSK40
        '
        Me.MFSK40.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK40.Location = New System.Drawing.Point(228, 16)
        Me.MFSK40.Name = "MFSK40"
        Me.MFSK40.Size = New System.Drawing.Size(69, 20)
        Me.MFSK40.TabIndex = 7
        Me.MFSK40.Tag = "33"
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(23, 39)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(28, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "20M"
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(98, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(28, 13)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "17M"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(173, 39)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(28, 13)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = "15M"
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(248, 39)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(28, 13)
        Me.Label36.TabIndex = 11
        Me.Label36.Text = "12M"
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(26, 78)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(22, 13)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "6M"
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(101, 78)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(22, 13)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "2M"
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(169, 78)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 13)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "1.25M"
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(246, 78)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(33, 13)
        Me.Label40.TabIndex = 15
        Me.Label40.Text = "70cm"
        '
        'FMSK20
        '
        Me.FMSK20.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FMSK20.Location = New System.Drawing.Point(3, 55)
        Me.FMSK20.Name = "FMSK20"
        Me.FMSK20.Size = New System.Drawing.Size(69, 20)
        Me.FMSK20.TabIndex = 16
        Me.FMSK20.Tag = "35"
        '
        'MFSK17
        '
        Me.MFSK17.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK17.Location = New System.Drawing.Point(78, 55)
        Me.MFSK17.Name = "MFSK17"
        Me.MFSK17.Size = New System.Drawing.Size(69, 20)
        Me.MFSK17.TabIndex = 17
        Me.MFSK17.Tag = "36"
        '
        'MFSK15
        '
        Me.MFSK15.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK15.Location = New System.Drawing.Point(153, 55)
        Me.MFSK15.Name = "MFSK15"
        Me.MFSK15.Size = New System.Drawing.Size(69, 20)
        Me.MFSK15.TabIndex = 18
        Me.MFSK15.Tag = "37"
        '
        'MFSK12
        '
        Me.MFSK12.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK12.Location = New System.Drawing.Point(228, 55)
        Me.MFSK12.Name = "MFSK12"
        Me.MFSK12.Size = New System.Drawing.Size(69, 20)
        Me.MFSK12.TabIndex = 19
        Me.MFSK12.Tag = "38"
        '
        'MFSK6
        '
        Me.MFSK6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK6.Location = New System.Drawing.Point(3, 96)
        Me.MFSK6.Name = "MFSK6"
        Me.MFSK6.Size = New System.Drawing.Size(69, 20)
        Me.MFSK6.TabIndex = 20
        Me.MFSK6.Tag = "40"
        '
        'MFSK2
        '
        Me.MFSK2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK2.Location = New System.Drawing.Point(78, 96)
        Me.MFSK2.Name = "MFSK2"
        Me.MFSK2.Size = New System.Drawing.Size(69, 20)
        Me.MFSK2.TabIndex = 21
        Me.MFSK2.Tag = "41"
        '
        'MFSK125
        '
        Me.MFSK125.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK125.Location = New System.Drawing.Point(153, 96)
        Me.MFSK125.Name = "MFSK125"
        Me.MFSK125.Size = New System.Drawing.Size(69, 20)
        Me.MFSK125.TabIndex = 22
        Me.MFSK125.Tag = "42"
        '
        'MFSK70
        '
        Me.MFSK70.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK70.Location = New System.Drawing.Point(228, 96)
        Me.MFSK70.Name = "MFSK70"
        Me.MFSK70.Size = New System.Drawing.Size(69, 20)
        Me.MFSK70.TabIndex = 23
        Me.MFSK70.Tag = "43"
        '
        'MFSK30
        '
        Me.MFSK30.Location = New System.Drawing.Point(303, 16)
        Me.MFSK30.Name = "MFSK30"
        Me.MFSK30.Size = New System.Drawing.Size(73, 20)
        Me.MFSK30.TabIndex = 24
        Me.MFSK30.Tag = "34"
        '
        'MFSK10
        '
        Me.MFSK10.Location = New System.Drawing.Point(303, 55)
        Me.MFSK10.Name = "MFSK10"
        Me.MFSK10.Size = New System.Drawing.Size(73, 20)
        Me.MFSK10.TabIndex = 25
        Me.MFSK10.Tag = "39"
        '
        'MFSK23
        '
        Me.MFSK23.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFSK23.Location = New System.Drawing.Point(303, 96)
        Me.MFSK23.Name = "MFSK23"
        Me.MFSK23.Size = New System.Drawing.Size(73, 20)
        Me.MFSK23.TabIndex = 26
        Me.MFSK23.Tag = "44"
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(325, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(28, 13)
        Me.Label44.TabIndex = 27
        Me.Label44.Text = "30M"
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(325, 39)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(28, 13)
        Me.Label45.TabIndex = 28
        Me.Label45.Text = "10M"
        '
        'Label46
        '
        Me.Label46.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(323, 78)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 13)
        Me.Label46.TabIndex = 29
        Me.Label46.Text = "23cm"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'FrmRigSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(416, 274)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.gbRadio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRigSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rig Control Setup"
        Me.gbRadio.ResumeLayout(False)
        Me.gbRadio.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPagePSK.ResumeLayout(False)
        Me.TabPagePSK.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabRTTY.ResumeLayout(False)
        Me.TabRTTY.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TabPageMFSK.ResumeLayout(False)
        Me.TabPageMFSK.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbRadio As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePSK As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PSK160 As System.Windows.Forms.TextBox
    Friend WithEvents PSK80 As System.Windows.Forms.TextBox
    Friend WithEvents PSK60 As System.Windows.Forms.TextBox
    Friend WithEvents PSK40 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PSK20 As System.Windows.Forms.TextBox
    Friend WithEvents PSK17 As System.Windows.Forms.TextBox
    Friend WithEvents PSK15 As System.Windows.Forms.TextBox
    Friend WithEvents PSK12 As System.Windows.Forms.TextBox
    Friend WithEvents PSK10 As System.Windows.Forms.TextBox
    Friend WithEvents PSK6 As System.Windows.Forms.TextBox
    Friend WithEvents PSK2 As System.Windows.Forms.TextBox
    Friend WithEvents PSK125 As System.Windows.Forms.TextBox
    Friend WithEvents TabRTTY As System.Windows.Forms.TabPage
    Friend WithEvents TabPageMFSK As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents RTTY160 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY80 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY40 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY30 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents RTTY20 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY17 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY15 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY12 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY6 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY2 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY125 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY70 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents MFSK160 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK80 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK60 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK40 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents FMSK20 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK17 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK15 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK12 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK6 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK2 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK125 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK70 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbSoftPTT As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PSK70 As System.Windows.Forms.TextBox
    Friend WithEvents PSK23 As System.Windows.Forms.TextBox
    Friend WithEvents PSK30 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents RTTY60 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents RTTY10 As System.Windows.Forms.TextBox
    Friend WithEvents RTTY23 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents MFSK30 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK10 As System.Windows.Forms.TextBox
    Friend WithEvents MFSK23 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents btnBandButtons As System.Windows.Forms.Button
End Class
