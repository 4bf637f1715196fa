Partial Public Class Form1
    Inherits Form

    Private Sub BtnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click, mnuLogContact.Click
        Logme()
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ClearFields()
    End Sub

    Private Sub LblSerialNumber_Click(sender As Object, e As EventArgs) Handles lblSerialNumber.Click
        ' Only the request is made here; CurrentSerialNumber and lblSerialNumber change only in
        ' N3FJPLog_SerialNumber.
        N3FJPLog.GetNextSerialNumber()
    End Sub

    ''' <summary>
    ''' The logger answers on its reader thread; the form takes the answers on its own.
    ''' </summary>
    Private Sub N3FJPLog_SerialNumber(number As String) Handles N3FJPLog.SerialNumber
        ' BeginInvoke returns at once, so the logger's thread never waits for the form; the lambda
        ' keeps its own copy of number.
        BeginInvoke(New fielddelegate(Sub()
                                          CurrentSerialNumber = number
                                          lblSerialNumber.Text = number
                                      End Sub))
    End Sub

    Private Sub N3FJPLog_VisibleFields(fields As List(Of String)) Handles N3FJPLog.VisibleFields
        ' MnuCTXPopupText_Opening reads this list to decide which field items and Send to County
        ' to show.
        BeginInvoke(New fielddelegate(Sub() N3FJPVisibleFields = fields))
    End Sub

    Private Sub N3FJPLog_DupeResult(result As String) Handles N3FJPLog.DupeResult
        BeginInvoke(New fielddelegate(Sub()
                                          ' ManUpdate is set only by the manual dupe menu, and it
                                          ' gets the result only while that window reports
                                          ' isenabled.
                                          If ManUpdate IsNot Nothing AndAlso ManUpdate.isenabled Then ManUpdate.UpdateDupe = result
                                          If N3FJPLog.HighlightDupe Then
                                              ' A result ending in "DUPE" turns the callsign red,
                                              ' and any other result puts back the form's colour,
                                              ' so an earlier red is cleared.
                                              lblCallsign.BackColor = If(result.EndsWith("DUPE"), Color.Red, BackColor)
                                          End If
                                      End Sub))
    End Sub

    Private Sub ManulaDupeCheckToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManulaDupeCheckToolStripMenuItem.Click
        ' Each click makes a new window and replaces the reference, so dupe results go only to the
        ' latest one.
        ManUpdate = New frmManDup
        ManUpdate.Show(Me)
    End Sub

    Private Sub AutomaticDupeCheckToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutomaticDupeCheckToolStripMenuItem.Click
        ' Only the check mark changes here.
        AutomaticDupeCheckToolStripMenuItem.Checked = Not AutomaticDupeCheckToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' The word under the mouse and the two after it, for the RX-text menu.
    ''' </summary>
    Private Sub RXbuffer_MouseDown(sender As Object, e As MouseEventArgs) Handles RXbuffer.MouseDown
        ' currWord needs at least three entries; for the words "Kent County VA" the items read
        ' "Kent", "Kent County" and "Kent County VA".
        currWord = GetWordUnderMouse(RXbuffer, e.X, e.Y)
        SendToCounty1.Text = currWord(0)
        SendToCounty2.Text = currWord(0) & " " & currWord(1)
        SendToCounty3.Text = currWord(0) & " " & currWord(1) & " " & currWord(2)
    End Sub

    Private Sub RXbuffer_KeyDown(sender As Object, e As KeyEventArgs) Handles RXbuffer.KeyDown, RXbuffer.KeyUp
        ' Both KeyDown and KeyUp set the flag, so it goes False again when Ctrl is released.
        IsCTRLPressued = e.Control
    End Sub

    ''' <summary>
    ''' The fields FieldHandler sends, by N3FJP control name, with their menu text.
    ''' </summary>
    Private ReadOnly FieldItems As New Dictionary(Of String, String) From {
        {"TXTENTRYCALL", "Call"}, {"TXTENTRYNAMER", "Name"}, {"TXTENTRYRSTR", "RST Received"}, {"TXTENTRYSTATE", "State"},
        {"TXTENTRYSPCNUM", "SPC/Num"}, {"TXTENTRYGRID", "Grid"}, {"TXTENTRY1010", "10-10"}, {"TXTENTRYSECTION", "Section"},
        {"TXTENTRYCLASS", "Class"}, {"TXTENTRYSERIALNOR", "Serial #"}, {"TXTENTRYCHECK", "Check"}, {"TXTENTRYCQZONE", "CQ Zone"}}

    ''' <summary>
    ''' The field items and Send to County are built anew from the fields the N3FJP logger shows;
    ''' the Tenx logger takes them all.
    ''' </summary>
    Private Sub MnuCTXPopupText_Opening(sender As Object, e As ComponentModel.CancelEventArgs) Handles mnuCTXPopupText.Opening
        ClearmnuCTX()
        ' With N3FJP the items follow the logger's visible-field order; without it they follow
        ' FieldItems' order.
        Dim fields As IEnumerable(Of String) = If(N3FJPLog.Enabled, N3FJPVisibleFields, FieldItems.Keys)
        ' County is hidden only when N3FJP is on and its visible list lacks TXTENTRYCOUNTYR.
        SendToCounty.Visible = Not N3FJPLog.Enabled OrElse N3FJPVisibleFields.Contains("TXTENTRYCOUNTYR")
        ' Insertion starts at index 1, so the menu's first item stays on top and the fields follow
        ' it in order.
        Dim pos As Integer = 1
        ' Names that FieldItems lacks get no item, for example TXTENTRYCOUNTYR, which Send to
        ' County covers.
        For Each field In fields.Where(Function(f) FieldItems.ContainsKey(f))
            ' Grid gives the Name "mnuFieldTXTENTRYGRID" and the Tag "TXTENTRYGRID".
            Dim item As New ToolStripMenuItem("Send to " & FieldItems(field)) With {.Name = "mnuField" & field, .Tag = field}
            AddHandler item.Click, AddressOf FieldHandler
            mnuCTXPopupText.Items.Insert(pos, item)
            pos += 1
        Next
    End Sub

    Private Sub SendToCounty_Click(sender As Object, e As EventArgs) Handles SendToCounty1.Click, SendToCounty2.Click, SendToCounty3.Click
        ' The text is the one, two or three words that RXbuffer_MouseDown put on the clicked item.
        opcounty = CType(sender, ToolStripMenuItem).Text
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.COUNTY, opcounty)
    End Sub

    Private Sub SendToClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToClipboardToolStripMenuItem.Click
        ' Clipboard.SetText throws when the text is empty or Nothing.
        Clipboard.SetText(mnuSelectedText.Text)
    End Sub

    Private Sub MnuQTCHeader_Click(sender As Object, e As EventArgs) Handles mnuQTCHeader.Click
        ' The header and the QTC both use the same mnuQTCText line.
        N3FJPLog.QTCHeader(mnuQTCText.Text)
    End Sub

    Private Sub MnuSendQTC_Click(sender As Object, e As EventArgs) Handles mnuSendQTC.Click
        N3FJPLog.SendQTC(mnuQTCText.Text)
    End Sub

    ''' <summary>
    ''' Log Resent QTC > Log QTC n: the line as QTC n, sent again.
    ''' </summary>
    Private Sub LogQTC_Click(sender As Object, e As EventArgs) Handles LogQTC1ToolStripMenuItem.Click, LogQTG2ToolStripMenuItem.Click,
        LogQTC3ToolStripMenuItem.Click, LogQTC4ToolStripMenuItem.Click, LogQTC5ToolStripMenuItem.Click, LogQTC6ToolStripMenuItem.Click,
        LogQTC7ToolStripMenuItem.Click, LogQTC8ToolStripMenuItem.Click, LogQTC9ToolStripMenuItem.Click, LogQTC10ToolStripMenuItem.Click
        ' n is the item's place in the dropdown, so the first item gives 1 and the tenth gives 10;
        ' an item placed before them would shift every number.
        Dim n As Integer = LogResentQTCToolStripMenuItem.DropDownItems.IndexOf(CType(sender, ToolStripItem)) + 1
        N3FJPLog.LogQTC(n, mnuQTCText.Text, True)
    End Sub

End Class
