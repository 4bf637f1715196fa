''' <summary>
''' Edits the operator's personal details, mirroring each text box to a matching field of the shared
''' MySettings object. Load restores the window position through ReadFormPosition, then fills every
''' box from MySettings. Each box's Leave handler writes its text straight back, so changes are kept
''' field by field as focus moves, with no separate save step. Leaving the callsign box also fills
''' an empty CW ID. On close, the window bounds are stored in PersonalProps, which the next Load
''' reads back.
''' </summary>
Public Class frmPersonal

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Me.Icon = Cliver.IconRoutines.HostIcon
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub FrmPersonal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reads the bounds that FormClosed last stored in MySettings.PersonalProps.
        Call ReadFormPosition(Me, MySettings.PersonalProps)
        'Set the stats from saved settings
        txtCallsign.Text = MySettings.Callsign
        txtCounty.Text = MySettings.County
        txtCWID.Text = MySettings.CWID
        txtEmail.Text = MySettings.EMail
        txtEPC.Text = MySettings.EPC
        txtGrid.Text = MySettings.Grid
        txtName.Text = MySettings.Firstname
        txtP070.Text = MySettings.P070
        txtQTH.Text = MySettings.QTH
        txtTenTen.Text = MySettings.TenTen
        txtVP.Text = MySettings.VP
        txtWebAddress.Text = MySettings.WebAddress

    End Sub

    Private Sub TxtCallsign_Leave(sender As Object, e As EventArgs) Handles txtCallsign.Leave
        MySettings.Callsign = txtCallsign.Text
        'If the CW ID is empty, then make it the callsign
        If txtCWID.Text = "" Then
            ' Runs only while the CW ID box is empty, so an ID the user typed is kept. For
            ' example, callsign K1ABC gives "de K1ABC"; a blank callsign gives "de ".
            txtCWID.Text = "de " + MySettings.Callsign
            ' Stored here because the CW ID box's own Leave handler runs only if the user enters
            ' and leaves that box.
            MySettings.CWID = txtCWID.Text
        End If
    End Sub

    Private Sub TxtName_Leave(sender As Object, e As EventArgs) Handles txtName.Leave
        MySettings.Firstname = txtName.Text
    End Sub

    Private Sub TxtQTH_Leave(sender As Object, e As EventArgs) Handles txtQTH.Leave
        MySettings.QTH = txtQTH.Text
    End Sub

    Private Sub TxtCounty_Leave(sender As Object, e As EventArgs) Handles txtCounty.Leave
        MySettings.County = txtCounty.Text
    End Sub

    Private Sub TxtGrid_Leave(sender As Object, e As EventArgs) Handles txtGrid.Leave
        MySettings.Grid = txtGrid.Text
    End Sub

    Private Sub TxtCWID_Leave(sender As Object, e As EventArgs) Handles txtCWID.Leave
        ' Clearing this box stores an empty ID, and the next time the callsign box loses focus the
        ' ID is rebuilt from the callsign.
        MySettings.CWID = txtCWID.Text
    End Sub

    Private Sub TxtTenTen_Leave(sender As Object, e As EventArgs) Handles txtTenTen.Leave
        MySettings.TenTen = txtTenTen.Text
    End Sub

    Private Sub TxtVP_Leave(sender As Object, e As EventArgs) Handles txtVP.Leave
        MySettings.VP = txtVP.Text
    End Sub

    Private Sub TxtEPC_Leave(sender As Object, e As EventArgs) Handles txtEPC.Leave
        MySettings.EPC = txtEPC.Text
    End Sub

    Private Sub TxtP070_Leave(sender As Object, e As EventArgs) Handles txtP070.Leave
        MySettings.P070 = txtP070.Text
    End Sub

    Private Sub TxtEmail_Leave(sender As Object, e As EventArgs) Handles txtEmail.Leave
        MySettings.EMail = txtEmail.Text
    End Sub

    Private Sub TxtWebAddress_Leave(sender As Object, e As EventArgs) Handles txtWebAddress.Leave
        MySettings.WebAddress = txtWebAddress.Text
    End Sub

    Private Sub FrmPersonal_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        'Record the last position of the screen
        Dim FormProps As New ClsSettings.FormProps
        ' A new FormProps is filled from the form's last Top, Left, Width and Height and replaces
        ' the stored one as a whole.
        FormProps.top = Me.Top
        FormProps.left = Me.Left
        FormProps.width = Me.Width
        FormProps.height = Me.Height
        MySettings.PersonalProps = FormProps
    End Sub

End Class
