''' <summary>
''' A form for manual duplicate checks. The constructor preselects a band and a mode, the button
''' sends the callsign, band and mode to Form1.N3FJPLog.DupeCheck, and each value assigned to
''' UpdateDupe is stored and appended to rtb as a line.
''' </summary>
Public Class frmManDup
    Public isenabled As Boolean = False
    Private mUpdateDupe As String
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Setting SelectedIndex throws unless the band list has at least five items and the mode
        ' list has at least two.
        cboBand.SelectedIndex = 4
        cboMode.SelectedIndex = 1

        ' Add any initialization after the InitializeComponent() call.
        isenabled = True
    End Sub

    Public Property UpdateDupe As String
        Get
            Return mUpdateDupe
        End Get
        Set(value As String)
            mUpdateDupe = value
            ' Every assignment appends a line, even when the value repeats, so rtb builds up a
            ' running log.
            rtb.AppendText(value & vbCrLf)
        End Set
    End Property

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim Callsign As String = txtCallsign.Text
        Dim mode As String = cboMode.SelectedItem
        Dim band As String = cboBand.SelectedItem
        Form1.N3FJPLog.DupeCheck(Callsign, band, mode)
    End Sub
End Class
