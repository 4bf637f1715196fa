Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Each decoded character: channel 0 goes to the main receive buffer, channels 1 to 8 to the
    ''' open sub-channel window idx - 1. CR is dropped (LF makes the line break) and a backspace
    ''' removes the last character.
    ''' </summary>
    Private Sub Wf_OnRXhar(c As Integer, idx As Integer) Handles Wf.OnRXhar
        Dim box As RichTextBox
        If idx = 0 Then
            box = RXbuffer
        ElseIf idx >= 1 And idx <= 8 AndAlso frmChannelEnable(idx - 1) Then
            box = frmChannels(idx - 1).RXbuffer
        Else
            Return
        End If

        Select Case c
            Case 13
                Return
            Case 8
                If box.TextLength > 0 Then
                    box.Select(box.TextLength - 1, 1)
                    box.SelectedText = ""
                End If
            Case Else
                box.AppendText(ChrW(c))
        End Select
        box.SelectionStart = box.TextLength
        box.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' The engine's PTT state. When a transmission ends, what the macro codes asked for is done
    ''' once: log the contact, clear the fields, clear the buffers.
    ''' </summary>
    Private Sub Wf_WFTX(state As Boolean) Handles Wf.WFTX
        TXState = state

        If MySettings.SoftwarePTT AndAlso RadioEnable Then Rig.Rig_TX = If(state, 1S, 0S)

        If state Then Return
        If MacroLogContact Then
            MacroLogContact = False
            Logme()
        End If
        If MacroClcearFields Then
            MacroClcearFields = False
            ClearFields()
        End If
        If ClearRXBuffer Then
            ClearRXBuffer = False
            RXbuffer.Clear()
        End If
        If ClearTXbuffer Then
            ClearTXbuffer = False
            txtBuffer.Clear()
        End If
    End Sub

    ''' <summary>
    ''' F1 to F10 run macro buttons 0 to 9, Shift-F1 to Shift-F10 buttons 10 to 19.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode < Keys.F1 Or e.KeyCode > Keys.F10 Or e.Control Or e.Alt Then Return
        Dim btnidx As Integer = e.KeyCode - Keys.F1
        If e.Shift Then btnidx += 10
        RunMacro(MacroSlot(btnidx))
        e.Handled = True
    End Sub

    Private Sub BtnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        Abort()
    End Sub

    ''' <summary>
    ''' The buffer, RXbuffer or txtBuffer, whose context menu was opened.
    ''' </summary>
    Private Function MenuBuffer() As RichTextBox
        Return TryCast(ContextMenuStrip1.SourceControl, RichTextBox)
    End Function

    Private Sub FontToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FontToolStripMenuItem1.Click
        Dim box As RichTextBox = MenuBuffer()
        If box Is Nothing Then Return
        Dim dlg As New FontDialog With {.Font = box.Font}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
        box.Font = dlg.Font
        If box Is RXbuffer Then MySettings.RXBufferFont = dlg.Font Else MySettings.TXBufferFont = dlg.Font
    End Sub

    Private Sub ForegroundCOlorToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ForegroundCOlorToolStripMenuItem1.Click
        Dim box As RichTextBox = MenuBuffer()
        If box Is Nothing Then Return
        Dim dlg As New ColorDialog With {.Color = box.ForeColor}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
        box.ForeColor = dlg.Color
        If box Is RXbuffer Then MySettings.RXBufferForeColor = dlg.Color Else MySettings.TXBufferForeColor = dlg.Color
    End Sub

    Private Sub BackgroundColorToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BackgroundColorToolStripMenuItem1.Click
        Dim box As RichTextBox = MenuBuffer()
        If box Is Nothing Then Return
        Dim dlg As New ColorDialog With {.Color = box.BackColor}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
        box.BackColor = dlg.Color
        If box Is RXbuffer Then MySettings.RXBufferBackColor = dlg.Color Else MySettings.TXBufferBackColor = dlg.Color
    End Sub

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        MenuBuffer()?.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        MenuBuffer()?.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        MenuBuffer()?.Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        MenuBuffer()?.SelectAll()
    End Sub

    Private Sub DeleteAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllToolStripMenuItem.Click
        MenuBuffer()?.Clear()
    End Sub

    Private Sub MnuBackGroundColor_Click(sender As Object, e As EventArgs) Handles mnuBackGroundColor.Click
        Dim dlg As New ColorDialog With {.Color = MySettings.BackgroundColor}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
        MySettings.BackgroundColor = dlg.Color
        Me.BackColor = dlg.Color
        Wf.BackColor = dlg.Color
        For i As Integer = 0 To 7
            If frmChannelEnable(i) Then frmChannels(i).BackColor = dlg.Color
        Next
    End Sub

    Private Sub DefaultFontSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefaultFontSelectionToolStripMenuItem.Click
        Dim dlg As New FontDialog With {.Font = MySettings.DefaultFont}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
        ' Saved first: the waterfall's FontChanged reads MySettings.DefaultFont.
        MySettings.DefaultFont = dlg.Font
        mnuMain.Font = dlg.Font
        Me.Font = dlg.Font
        Wf.Font = dlg.Font
    End Sub

    Private Sub ShowMacroMenuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowMacroMenuToolStripMenuItem.Click
        ShowMacroMenu = Not ShowMacroMenu
    End Sub

    Private Sub HideTXWindowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideTXWindowToolStripMenuItem.Click
        ShowTXWindow = Not ShowTXWindow
    End Sub

    Private Sub HideGainsPanelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideGainsPanelToolStripMenuItem.Click
        HideGain = Not HideGain
    End Sub

    Private Sub HideUpperMacroBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideUpperMacroBarToolStripMenuItem.Click
        HideMacroRow(0, HideUpperMacroBarToolStripMenuItem)
    End Sub

    Private Sub HideLowerMacroBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideLowerMacroBarToolStripMenuItem.Click
        HideMacroRow(1, HideLowerMacroBarToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Hides or shows again the bank box and buttons of one row of the macro bar; the menu item is
    ''' checked while the row is hidden.
    ''' </summary>
    Private Sub HideMacroRow(row As Integer, item As ToolStripMenuItem)
        item.Checked = Not item.Checked
        For Each ctl As Control In TableMacroBurttons.Controls
            If TableMacroBurttons.GetRow(ctl) = row Then ctl.Visible = Not item.Checked
        Next
    End Sub

    ''' <summary>
    ''' Sets the engine and the waterfall again from the settings: sound devices, mode, carriers and
    ''' width.
    ''' </summary>
    Private Sub ResyncWaterfallToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResyncWaterfallToolStripMenuItem.Click
        Dim mode As Integer = MySettings.DigitalMode
        Dim rx As Integer = MySettings.RXFreq
        Dim tx As Integer = MySettings.TXFreq
        Dim width As Integer = MySettings.WaterFallWidth
        Setsound()
        Wf.cboMode.SelectedIndex = -1
        Wf.cboMode.SelectedIndex = mode
        Wf.mm.wRxCarrier(0) = rx
        Wf.mm.wTxCarrier = tx
        ' Index -1 draws 3000 Hz from base 0; the saved width is then chosen again.
        Wf.cboBandWidth.SelectedIndex = -1
        Wf.cboBandWidth.SelectedIndex = Array.IndexOf({3000, 2000, 1000, 500}, width)
    End Sub

    ''' <summary>
    ''' The MacroDef slot of macro button 0 to 19: main bank for 0 to 9, sub bank for 10 to 19.
    ''' </summary>
    Private Function MacroSlot(btnidx As Integer) As Integer
        If btnidx < 10 Then Return MySettings.MacroSelectedBank * 10 + btnidx
        Return MySettings.MacroSelectedBank_sub * 10 + btnidx - 10
    End Function

    ''' <summary>
    ''' Sends a slot's macro as a left click on its button does: Auto CQ stops first.
    ''' </summary>
    Private Sub RunMacro(slot As Integer)
        If AutoCQEnable Then AutoCQEnable = False
        CompileMacro(MySettings.MacroDef(1, slot))
    End Sub

    ''' <summary>
    ''' Puts the names of the selected banks on the macro buttons and the Macros menu.
    ''' </summary>
    Private Sub SetMacroNames()
        For i As Integer = 0 To 19
            MacroButtons(i).Text = MySettings.MacroDef(0, MacroSlot(i))
            MenuMacros(i).Text = MySettings.MacroDef(0, MacroSlot(i))
        Next
    End Sub

    ''' <summary>
    ''' Selects the saved banks in both bank boxes and names the buttons; called once the form is
    ''' shown.
    ''' </summary>
    Friend Sub StartMacros()
        If MySettings.MacroSelectedBank < cboBankNames.Items.Count Then cboBankNames.SelectedIndex = MySettings.MacroSelectedBank
        If MySettings.MacroSelectedBank_sub < cboBankNames_sub.Items.Count Then cboBankNames_sub.SelectedIndex = MySettings.MacroSelectedBank_sub
        SetMacroNames()
    End Sub

    Private Sub CboBankNames_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBankNames.SelectedIndexChanged
        If cboBankNames.SelectedIndex < 0 Then Return
        MySettings.MacroSelectedBank = cboBankNames.SelectedIndex
        SetMacroNames()
    End Sub

    Private Sub CboBankNames_sub_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBankNames_sub.SelectedIndexChanged
        If cboBankNames_sub.SelectedIndex < 0 Then Return
        MySettings.MacroSelectedBank_sub = cboBankNames_sub.SelectedIndex
        SetMacroNames()
    End Sub

    Private Sub MnuMacro_Click(sender As Object, e As EventArgs) Handles mnuMacro1.Click, mnuMacro2.Click, mnuMacro3.Click, mnuMacro4.Click, mnuMacro5.Click,
            mnuMacro6.Click, mnuMacro7.Click, mnuMacro8.Click, mnuMacro9.Click, mnuMacro10.Click, mnuMacro11.Click, mnuMacro12.Click, mnuMacro13.Click,
            mnuMacro14.Click, mnuMacro15.Click, mnuMacro16.Click, mnuMacro17.Click, mnuMacro18.Click, mnuMacro19.Click, mnuMacro20.Click
        RunMacro(MacroSlot(Array.IndexOf(MenuMacros, sender)))
    End Sub

    Private Sub ImportMacrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportMacrosToolStripMenuItem.Click
        Dim dlg As New OpenFileDialog With {.Filter = "Macro files (*.xml)|*.xml"}
        If dlg.ShowDialog(Me) = DialogResult.OK Then ImportMacros(dlg.FileName)
    End Sub

    Private Sub ExportMacrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportMacrosToolStripMenuItem.Click
        Dim dlg As New SaveFileDialog With {.Filter = "Macro files (*.xml)|*.xml", .DefaultExt = "xml"}
        If dlg.ShowDialog(Me) = DialogResult.OK Then ExportMacros(dlg.FileName)
    End Sub

    ''' <summary>
    ''' Writes the bank names and the 100 macros in the old profile's XML form: a Macro section
    ''' (SelectedBank, BankNames joined by commas) and sections MacroBank0 to MacroBank9 (ID0 to ID9
    ''' the names, Text0 to Text9 the texts). Line breaks in texts are written as entities so they
    ''' read back unchanged.
    ''' </summary>
    Friend Sub ExportMacros(path As String)
        Dim ws As New Xml.XmlWriterSettings With {.Indent = True, .NewLineHandling = Xml.NewLineHandling.Entitize}
        Using w As Xml.XmlWriter = Xml.XmlWriter.Create(path, ws)
            w.WriteStartElement("profile")
            w.WriteStartElement("section")
            w.WriteAttributeString("name", "Macro")
            WriteEntry(w, "SelectedBank", MySettings.MacroSelectedBank.ToString)
            WriteEntry(w, "BankNames", String.Join(",", MySettings.MacroBankNames))
            w.WriteEndElement()
            For bank As Integer = 0 To 9
                w.WriteStartElement("section")
                w.WriteAttributeString("name", "MacroBank" & bank.ToString)
                For m As Integer = 0 To 9
                    WriteEntry(w, "ID" & m.ToString, MySettings.MacroDef(0, bank * 10 + m))
                    WriteEntry(w, "Text" & m.ToString, MySettings.MacroDef(1, bank * 10 + m))
                Next
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Using
    End Sub

    Private Sub WriteEntry(w As Xml.XmlWriter, name As String, value As String)
        w.WriteStartElement("entry")
        w.WriteAttributeString("name", name)
        w.WriteString(value)
        w.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Reads a file that ExportMacros (or the old profile) wrote: only the Macro and MacroBank0 to
    ''' MacroBank9 sections. Then the bank boxes are filled again and the buttons renamed.
    ''' </summary>
    Friend Sub ImportMacros(path As String)
        Dim doc As New Xml.XmlDocument With {.PreserveWhitespace = True}
        doc.Load(path)
        For Each section As Xml.XmlNode In doc.SelectNodes("/profile/section")
            Dim name As String = section.Attributes("name").Value
            Select Case name
                Case "Macro"
                    ParseMacro(section)
                Case "MacroBank0", "MacroBank1", "MacroBank2", "MacroBank3", "MacroBank4", "MacroBank5", "MacroBank6", "MacroBank7", "MacroBank8", "MacroBank9"
                    ParseMacros(section, CInt(name.Substring(9)))
            End Select
        Next
        ' Clearing the items selects -1, which the bank handlers ignore, so the saved banks stay.
        cboBankNames.Items.Clear()
        cboBankNames_sub.Items.Clear()
        cboBankNames.Items.AddRange(MySettings.MacroBankNames)
        cboBankNames_sub.Items.AddRange(MySettings.MacroBankNames)
        StartMacros()
    End Sub

    Private Sub ActivateAutoCQToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivateAutoCQToolStripMenuItem.Click, lblAutoCqTime.Click
        AutoCQEnable = Not AutoCQEnable
    End Sub

    ''' <summary>
    ''' Once a second while Auto CQ is on: AutoCQTimeOut counts the quiet seconds (held at 1 while
    ''' transmitting), and after MySettings.AutoCQInterval of them the Auto CQ macro is sent. Auto
    ''' CQ stays on, so CompileMacro is called directly rather than through RunMacro.
    ''' </summary>
    Private Sub AutoCQTimer_Tick(sender As Object, e As EventArgs) Handles AutoCQTimer.Tick
        If TXState Then
            AutoCQTimeOut = 1
            lblAutoCqTime.Text = "00"
            Return
        End If
        lblAutoCqTime.Text = AutoCQTimeOut.ToString("00")
        If AutoCQTimeOut >= MySettings.AutoCQInterval Then
            AutoCQTimeOut = 1
            CompileMacro(MySettings.MacroDef(1, MySettings.AutoCQMacro))
        Else
            AutoCQTimeOut += 1
        End If
    End Sub

    Private Sub AutoCQToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoCQToolStripMenuItem.Click
        Dim dlg As New AutoCQConfig
        dlg.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Opens README.md from the program's folder or the nearest folder above it.
    ''' </summary>
    Private Sub ContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContentsToolStripMenuItem.Click
        Dim folder As IO.DirectoryInfo = New IO.DirectoryInfo(Application.StartupPath)
        Do Until folder Is Nothing OrElse IO.File.Exists(IO.Path.Combine(folder.FullName, "README.md"))
            folder = folder.Parent
        Loop
        If folder Is Nothing Then
            MessageBox.Show(Me, "The documentation is the README.md file that comes with " & Application.ProductName & "'s source.", "Contents")
            Return
        End If
        Dim readme As String = IO.Path.Combine(folder.FullName, "README.md")
        Try
            Process.Start(readme)
        Catch ex As Exception
            MessageBox.Show(Me, "The documentation is " & readme, "Contents")
        End Try
    End Sub

    Private Sub RevisionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevisionsToolStripMenuItem.Click
        MessageBox.Show(Me, My.Application.Info.ProductName & " version " & My.Application.Info.Version.ToString, "Revisions")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        With My.Application.Info
            MessageBox.Show(Me, .Title & vbCrLf & "Version " & .Version.ToString & vbCrLf & .Copyright & vbCrLf & .Description, "About " & .Title)
        End With
    End Sub

End Class
