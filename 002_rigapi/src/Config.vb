Imports System.Windows.Forms

''' <summary>
''' The rig settings dialog that rigAPI.Configure opens. execute shows it modal over its owner and
''' returns the edited settings on OK, or the ones it was given on Cancel.
''' </summary>
Public Class Config

    ''' <summary>
    ''' New adds one list item per rig in order, so lstRigs.SelectedIndex indexes this list
    ''' directly.
    ''' </summary>
    Private rigs As List(Of rigAPI.rigdef)
    Private parentControl As Control
    ''' <summary>
    ''' The working result: execute starts it from def, lstRigs_SelectedIndexChanged writes the rig
    ''' fields into it, and OK writes the rest.
    ''' </summary>
    Private chosen As rigAPI.SerialDef

    Public Sub New(rigdefs As List(Of rigAPI.rigdef), f As Control)
        InitializeComponent()
        rigs = rigdefs
        parentControl = f
        For Each rd In rigs
            ' Each item is shown as manufacture, model, and rignumber in brackets.
            lstRigs.Items.Add(rd.manufacture & " " & rd.model & " (" & rd.rignumber.ToString & ")")
        Next
        cboPort.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        ' "Network" follows the serial port names as one more port choice. Its address and port
        ' are the NetAddress and NetPort fields.
        cboPort.Items.Add("Network")
    End Sub

    Public Function execute(def As rigAPI.SerialDef) As rigAPI.SerialDef
        chosen = def
        cboPort.Text = def.ComPort
        cboSpeed.Text = def.Speed
        cboDataBits.Text = def.databits
        cboParity.Text = def.Parity
        cboStopBits.Text = def.StopBits
        cboHandshake.Text = def.Handshake
        cboDTR.Text = def.DTRState
        cboRTS.Text = def.RTState
        txtWriteDelay.Text = def.WriteDelay
        txtPacing.Text = def.Pacing
        txtNetAddress.Text = def.NetAddress
        txtNetPort.Text = def.NetPort
        cbAutoModes.Checked = def.AutoModes
        ' Selecting the stored rig fills RigManuf, RigModel, RigID and isIcom; a stored CI-V
        ' address is then put back over the rig's default.
        lstRigs.SelectedIndex = rigs.FindIndex(Function(r) r.rignumber.ToString = def.RigID)
        If def.CIVAddress <> "" Then txtCIV.Text = def.CIVAddress

        ' ShowDialog is modal over parentControl. Any result other than OK returns def as it was
        ' passed in.
        If ShowDialog(parentControl) <> DialogResult.OK Then Return def

        chosen.ComPort = cboPort.Text
        chosen.Speed = cboSpeed.Text
        chosen.databits = cboDataBits.Text
        chosen.Parity = cboParity.Text
        chosen.StopBits = cboStopBits.Text
        chosen.Handshake = cboHandshake.Text
        chosen.DTRState = cboDTR.Text
        chosen.RTState = cboRTS.Text
        chosen.WriteDelay = txtWriteDelay.Text
        chosen.Pacing = txtPacing.Text
        chosen.CIVAddress = txtCIV.Text
        chosen.NetAddress = txtNetAddress.Text
        chosen.NetPort = txtNetPort.Text
        chosen.AutoModes = cbAutoModes.Checked
        Return chosen
    End Function

    Private Sub lstRigs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstRigs.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example when FindIndex found no rig
        ' whose number matches def.RigID. chosen then keeps the rig fields of def.
        If lstRigs.SelectedIndex < 0 Then Return
        Dim rd = rigs(lstRigs.SelectedIndex)
        chosen.RigManuf = rd.manufacture
        chosen.RigModel = rd.model
        chosen.RigID = rd.rignumber.ToString
        ' The manufacturer is compared with "Icom" ignoring case, so "ICOM" also counts.
        chosen.isIcom = rd.manufacture.Equals("Icom", StringComparison.OrdinalIgnoreCase)
        ' Only models present in IcomCIV fill in a default CI-V address; for any other model
        ' txtCIV keeps its text.
        If chosen.isIcom AndAlso IcomCIV.ContainsKey(rd.model) Then
            txtCIV.Text = IcomCIV(rd.model)
        End If
    End Sub

End Class
