<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPersonal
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
        Me.txtCallsign = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtQTH = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.txtGrid = New System.Windows.Forms.TextBox()
        Me.txtCWID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTenTen = New System.Windows.Forms.TextBox()
        Me.txtVP = New System.Windows.Forms.TextBox()
        Me.txtEPC = New System.Windows.Forms.TextBox()
        Me.txtP070 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtWebAddress = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtCallsign
        '
        Me.txtCallsign.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCallsign.Location = New System.Drawing.Point(15, 55)
        Me.txtCallsign.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtCallsign.Name = "txtCallsign"
        Me.txtCallsign.Size = New System.Drawing.Size(110, 26)
        Me.txtCallsign.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(140, 55)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(172, 26)
        Me.txtName.TabIndex = 1
        '
        'txtQTH
        '
        Me.txtQTH.Location = New System.Drawing.Point(322, 55)
        Me.txtQTH.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtQTH.Name = "txtQTH"
        Me.txtQTH.Size = New System.Drawing.Size(302, 26)
        Me.txtQTH.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 29)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Call Sign"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(140, 29)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "First Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(322, 29)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "QTH (City,State,Province)"
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(15, 118)
        Me.txtCounty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(148, 26)
        Me.txtCounty.TabIndex = 3
        '
        'txtGrid
        '
        Me.txtGrid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGrid.Location = New System.Drawing.Point(176, 118)
        Me.txtGrid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtGrid.Name = "txtGrid"
        Me.txtGrid.Size = New System.Drawing.Size(136, 26)
        Me.txtGrid.TabIndex = 4
        '
        'txtCWID
        '
        Me.txtCWID.Location = New System.Drawing.Point(324, 118)
        Me.txtCWID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtCWID.Name = "txtCWID"
        Me.txtCWID.Size = New System.Drawing.Size(301, 26)
        Me.txtCWID.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 92)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "County"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(176, 92)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Grid"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(324, 92)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "CW ID"
        '
        'txtTenTen
        '
        Me.txtTenTen.Location = New System.Drawing.Point(15, 182)
        Me.txtTenTen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTenTen.Name = "txtTenTen"
        Me.txtTenTen.Size = New System.Drawing.Size(148, 26)
        Me.txtTenTen.TabIndex = 6
        '
        'txtVP
        '
        Me.txtVP.Location = New System.Drawing.Point(170, 182)
        Me.txtVP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtVP.Name = "txtVP"
        Me.txtVP.Size = New System.Drawing.Size(148, 26)
        Me.txtVP.TabIndex = 7
        '
        'txtEPC
        '
        Me.txtEPC.Location = New System.Drawing.Point(322, 182)
        Me.txtEPC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtEPC.Name = "txtEPC"
        Me.txtEPC.Size = New System.Drawing.Size(148, 26)
        Me.txtEPC.TabIndex = 8
        '
        'txtP070
        '
        Me.txtP070.Location = New System.Drawing.Point(476, 182)
        Me.txtP070.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtP070.Name = "txtP070"
        Me.txtP070.Size = New System.Drawing.Size(148, 26)
        Me.txtP070.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 155)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Ten-Ten"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(170, 155)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "VP"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(322, 155)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 20)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "EPC"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(476, 155)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "PODXS 070"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(15, 245)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(302, 26)
        Me.txtEmail.TabIndex = 10
        '
        'txtWebAddress
        '
        Me.txtWebAddress.Location = New System.Drawing.Point(327, 245)
        Me.txtWebAddress.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtWebAddress.Name = "txtWebAddress"
        Me.txtWebAddress.Size = New System.Drawing.Size(296, 26)
        Me.txtWebAddress.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 218)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 20)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Email Address"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(327, 218)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Web Address"
        '
        'frmPersonal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 295)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtWebAddress)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtP070)
        Me.Controls.Add(Me.txtEPC)
        Me.Controls.Add(Me.txtVP)
        Me.Controls.Add(Me.txtTenTen)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCWID)
        Me.Controls.Add(Me.txtGrid)
        Me.Controls.Add(Me.txtCounty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtQTH)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtCallsign)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "frmPersonal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Personal"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCallsign As TextBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents txtQTH As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCounty As TextBox
    Friend WithEvents txtGrid As TextBox
    Friend WithEvents txtCWID As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtTenTen As TextBox
    Friend WithEvents txtVP As TextBox
    Friend WithEvents txtEPC As TextBox
    Friend WithEvents txtP070 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents txtWebAddress As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
End Class
