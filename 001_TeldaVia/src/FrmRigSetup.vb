' Edits the rig settings: an anchor frequency for each of 15 bands in each of three modes (PSK,
' RTTY, MFSK), and the software PTT flag. The constructor maps each band index to its designer
' text box. Load fills those boxes from MySettings, Leave checks each edit, and Button1 parses the
' boxes back into MySettings. Form position is saved into RigSetupProps on close and restored from
' it on load. Two more buttons open the rig's Configure and the band buttons dialog.
Imports System.Globalization

Public Class FrmRigSetup
    ''' <summary>
    ''' Each array is indexed 0 to 14 by band. Load and Button1_Click copy to and from the matching
    ''' MySettings arrays by index alone, so the order here must match theirs.
    ''' </summary>
    Private AnchorFreqPSK(14) As TextBox
    Private AnchorFreqRTTY(14) As TextBox
    Private AnchorFreqMFSK(14) As TextBox

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Every slot first gets a new TextBox, so no index is Nothing; the assignments below then
        ' replace each one with the designer's box for that band.
        For i As Integer = 0 To 14
            AnchorFreqPSK(i) = New TextBox
            AnchorFreqMFSK(i) = New TextBox
            AnchorFreqRTTY(i) = New TextBox
        Next

        ' Add any initialization after the InitializeComponent() call.
        AnchorFreqPSK(0) = PSK160  '160
        AnchorFreqPSK(1) = PSK80  '80
        AnchorFreqPSK(2) = PSK60  '60
        AnchorFreqPSK(3) = PSK40  '40
        AnchorFreqPSK(4) = PSK30  '30
        AnchorFreqPSK(5) = PSK20  '20
        AnchorFreqPSK(6) = PSK17  '17
        AnchorFreqPSK(7) = PSK15  '15
        AnchorFreqPSK(8) = PSK12  '12
        AnchorFreqPSK(9) = PSK10  '10
        AnchorFreqPSK(10) = PSK6  '6
        AnchorFreqPSK(11) = PSK2  '2
        AnchorFreqPSK(12) = PSK125  '125
        AnchorFreqPSK(13) = PSK70  '70 
        AnchorFreqPSK(14) = PSK23  '23 

        AnchorFreqMFSK(0) = MFSK160  '160
        AnchorFreqMFSK(1) = MFSK80  '80
        AnchorFreqMFSK(2) = MFSK60  '60
        AnchorFreqMFSK(3) = MFSK40  '40
        AnchorFreqMFSK(4) = MFSK30  '30
        ' The MFSK box for 20 is named FMSK20, and AnchorFreq_Leave lists it under that name.
        AnchorFreqMFSK(5) = FMSK20  '20
        AnchorFreqMFSK(6) = MFSK17  '17
        AnchorFreqMFSK(7) = MFSK15  '15
        AnchorFreqMFSK(8) = MFSK12  '12
        AnchorFreqMFSK(9) = MFSK10  '10
        AnchorFreqMFSK(10) = MFSK6  '6
        AnchorFreqMFSK(11) = MFSK2  '2
        AnchorFreqMFSK(12) = MFSK125  '125
        AnchorFreqMFSK(13) = MFSK70  '70 
        AnchorFreqMFSK(14) = MFSK23  '23 

        AnchorFreqRTTY(0) = RTTY160  '160
        AnchorFreqRTTY(1) = RTTY80  '80
        AnchorFreqRTTY(2) = RTTY60  '60
        AnchorFreqRTTY(3) = RTTY40  '40
        AnchorFreqRTTY(4) = RTTY30  '30
        AnchorFreqRTTY(5) = RTTY20  '20
        AnchorFreqRTTY(6) = RTTY17  '17
        AnchorFreqRTTY(7) = RTTY15  '15
        AnchorFreqRTTY(8) = RTTY12  '12
        AnchorFreqRTTY(9) = RTTY10  '10
        AnchorFreqRTTY(10) = RTTY6  '6
        AnchorFreqRTTY(11) = RTTY2  '2
        AnchorFreqRTTY(12) = RTTY125  '125
        AnchorFreqRTTY(13) = RTTY70  '70 
        AnchorFreqRTTY(14) = RTTY23  '23 


    End Sub


    ''' <summary>
    ''' Saves position, size and border style. FrmRigSetup_Load reads them back through
    ''' ReadFormPosition.
    ''' </summary>
    Private Sub FrmRigSetup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Dim props As New ClsSettings.FormProps
        props.top = Me.Top
        props.BorderStyle = Me.FormBorderStyle
        props.height = Me.Height
        props.left = Me.Left
        props.width = Me.Width

        MySettings.RigSetupProps = props
    End Sub

    Private Sub FrmRigSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Restores the geometry saved by FrmRigSetup_FormClosed.
        ReadFormPosition(Me, MySettings.RigSetupProps)
        For Each Tab As TabPage In TabControl1.TabPages
            Tab.BackColor = MySettings.BackgroundColor
        Next

        ' set up anchor frequency text boxes
        For i As Integer = 0 To 14
            ' ToString here, the Leave check and Double.Parse in Button1_Click use the current culture.
            AnchorFreqPSK(i).Text = globalStuff.MySettings.AnchorFreqPSK(i).ToString
            AnchorFreqRTTY(i).Text = globalStuff.MySettings.AnchorFreqRTTY(i).ToString
            AnchorFreqMFSK(i).Text = globalStuff.MySettings.AnchorFreqMFSK(i).ToString
        Next

        'set rig CAT PTT
        cbSoftPTT.Checked = MySettings.SoftwarePTT

    End Sub

    ''' <summary>
    ''' Commits the form to MySettings. SoftwarePTT is set before any parsing. Double.Parse throws
    ''' on text that is not a number in the current culture. If it throws at some index, the values
    ''' already stored for that pass stay in MySettings and the rest are left unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        MySettings.SoftwarePTT = cbSoftPTT.Checked

        For i As Integer = 0 To 14

            MySettings.AnchorFreqPSK(i) = Double.Parse(AnchorFreqPSK(i).Text)
            MySettings.AnchorFreqRTTY(i) = Double.Parse(AnchorFreqRTTY(i).Text)
            MySettings.AnchorFreqMFSK(i) = Double.Parse(AnchorFreqMFSK(i).Text)
        Next

    End Sub
    ''' <summary>
    ''' This is only the numeric test, done with IsNumeric. AnchorFreq_Leave applies the 450 limit
    ''' afterwards.
    ''' </summary>
    Private Function FreqCheck(freq As String) As Boolean
        Return IsNumeric(freq)
    End Function
    ''' <summary>
    ''' One handler covers all 45 anchor boxes, 15 for each mode. Adding a box means listing it here
    ''' as well as in the constructor.
    ''' </summary>
    Private Sub AnchorFreq_Leave(sender As Object, e As EventArgs) Handles PSK160.Leave,
              PSK80.Leave,
              PSK60.Leave,
              PSK40.Leave,
              PSK20.Leave,
              PSK17.Leave,
              PSK15.Leave,
              PSK12.Leave,
              PSK10.Leave,
              PSK6.Leave,
              PSK2.Leave,
              PSK125.Leave,
              PSK70.Leave,
              PSK23.Leave,
              PSK30.Leave,
              RTTY160.Leave,
              RTTY80.Leave,
              RTTY40.Leave,
              RTTY30.Leave,
              RTTY20.Leave,
              RTTY17.Leave,
              RTTY15.Leave,
              RTTY12.Leave,
              RTTY6.Leave,
              RTTY2.Leave,
              RTTY125.Leave,
              RTTY70.Leave,
              RTTY60.Leave,
              RTTY10.Leave,
              RTTY23.Leave,
              MFSK160.Leave,
              MFSK80.Leave,
              MFSK60.Leave,
              MFSK40.Leave,
              FMSK20.Leave,
              MFSK17.Leave,
              MFSK15.Leave,
              MFSK12.Leave,
              MFSK6.Leave,
              MFSK2.Leave,
              MFSK125.Leave,
              MFSK70.Leave,
              MFSK30.Leave,
              MFSK10.Leave,
              MFSK23.Leave

        ' The sender is always one of the text boxes in the Handles list, so the cast holds.
        Dim t As TextBox = DirectCast(sender, TextBox)

        If Not FreqCheck(t.Text) Then
            ' The box is cleared before the message is shown, and focus is then put back on it.
            ' The user returns to an empty box rather than to the rejected text.
            t.Clear()
            MessageBox.Show("Frequency value must be a decimal number < 450 Mhz", "Frequecny Error", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            t.Focus()
        Else
            ' Parsed in the current culture, as the boxes are shown and saved. For example, in
            ' en-US "14.070" gives 14.07 and passes, "450" passes, and "450.1" is rejected. The
            ' 23cm boxes (1296 MHz) are checked as numbers only.
            If Not t.Name.EndsWith("23") AndAlso Double.Parse(t.Text) > 450 Then
                t.Clear()
                MessageBox.Show("Frequency value must be a decimal number < 450 Mhz", "Frequecny Error", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                t.Focus()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Recolors the form and every tab from MySettings.BackgroundColor. FrmRigSetup_Load colors
    ''' only the tabs.
    ''' </summary>
    Public Sub ChangeColors()
        BackColor = MySettings.BackgroundColor
        For Each Tab As TabPage In TabControl1.TabPages
            Tab.BackColor = MySettings.BackgroundColor
        Next

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Passes this form to Configure on the Rig held by the default Form1 instance.
        Form1.Rig.Configure(Me)
    End Sub

    Private Sub btnBandButtons_Click(sender As Object, e As EventArgs) Handles btnBandButtons.Click
        Dim frm As New frmBandButtons
        ' The dialog is modal and owned by this form, so this handler returns only after the
        ' dialog closes.
        frm.ShowDialog(Me)

    End Sub
End Class
