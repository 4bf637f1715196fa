' Turns macro text into characters for the transmitter, and moves contact details from the receive
' window to a logging program. CompileMacro replaces each placeholder tag and then sends the
' result one of two ways: through Queue_Char to Wf, or byte by byte to the TinyFSK or WinKey
' serial keyer. Queue_Char handles a few control codes on the form itself and passes the rest on.
' A left click in RXbuffer opens menus whose items go through FieldHandler to the SendTo methods.
' Those methods store the value in a form field, then either update N3FJPLog or resend the whole
' record over UDP through UpdateTenxLogger.
Imports System.IO.Ports
Imports System.Threading
Imports System.IO

Partial Public Class Form1

    Inherits Form


    Private Sub CompileMacro(macrotext As String)

        ' Stays True until the last character has been sent. DoEvents calls below let key presses
        ' run meanwhile, and TxtBuffer_KeyPress skips typing while this flag is set.
        ProcessingMacro = True

        Dim texttosendwithmacro As String = macrotext

        ' An empty macro sends nothing and only toggles the flag.
        If texttosendwithmacro.Length > 0 Then

            ' On the Wf path, <TX> switches the radio to transmit before any text is queued. The
            ' hardware keyers get a "[" in the text instead.
            If InStr(texttosendwithmacro, "<TX>") <> 0 Then
                If Not IsWinKey And Not IsTinyFSK Then
                    texttosendwithmacro = Replace(texttosendwithmacro, "<TX>", "")
                    TXRX(True)
                Else
                    texttosendwithmacro = Replace(texttosendwithmacro, "<TX>", "[")
                End If
            End If
            ' Each tag keeps its angle brackets, so "<CALL>" cannot match inside "<MYCALL>" and
            ' "<RX>" cannot match inside "<RXCLEAR>". The order of these replacements therefore
            ' does not change the result.
            texttosendwithmacro = Replace(texttosendwithmacro, "<USER1>", MySettings.MacroUser1)
            texttosendwithmacro = Replace(texttosendwithmacro, "<USER2>", MySettings.MacroUser2)
            texttosendwithmacro = Replace(texttosendwithmacro, "<USER3>", MySettings.MacroUser3)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYCALL>", MySettings.Callsign)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYNAME>", MySettings.Firstname)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYQTH>", MySettings.QTH)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYCOUNTY>", MySettings.County)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYGRID>", MySettings.Grid)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYTENTEN>", MySettings.TenTen)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYVP>", MySettings.VP)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYEPC>", MySettings.EPC)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MY070>", MySettings.P070)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYEMAIL>", MySettings.EMail)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYWEB>", MySettings.WebAddress)
            texttosendwithmacro = Replace(texttosendwithmacro, "<SERIAL#>", CurrentSerialNumber)
            texttosendwithmacro = Replace(texttosendwithmacro, "<CALL>", Callsign)
            texttosendwithmacro = Replace(texttosendwithmacro, "<NAME>", OpName)
            texttosendwithmacro = Replace(texttosendwithmacro, "<RST>", rsts)
            texttosendwithmacro = Replace(texttosendwithmacro, "<MYRST>", RSTR)

            ' These two markers become codes 227 and 228, which Queue_Char turns into clearing
            ' RXbuffer and txtBuffer instead of sending them.
            texttosendwithmacro = Replace(texttosendwithmacro, "<RXBCLR>", Chr(227))
            texttosendwithmacro = Replace(texttosendwithmacro, "<TXBCLR>", Chr(228))

            ' WinKey takes "}" as its line break, and every other path takes a bare LF.
            If InStr(texttosendwithmacro, "<EOL>") <> 0 Then
                If Not IsWinKey Then
                    texttosendwithmacro = Replace(texttosendwithmacro, "<EOL>", vbLf)
                ElseIf IsWinKey Then
                    texttosendwithmacro = Replace(texttosendwithmacro, "<EOL>", "}")
                End If
            End If

            ' Line breaks typed into the macro are converted the same way as <EOL>. This keeps the
            ' later "}" to CRLF conversion for the display consistent.
            If InStr(texttosendwithmacro, vbCrLf) <> 0 Then
                If Not IsWinKey Then
                    texttosendwithmacro = Replace(texttosendwithmacro, vbCrLf, vbLf)
                ElseIf IsWinKey Then
                    texttosendwithmacro = Replace(texttosendwithmacro, vbCrLf, "}")
                End If

            End If

            ' On the Wf path, <RX> and <RXCLEAR> become control codes 3 and 4. Queue_Char also
            ' sets ClearRXBuffer for code 4. Both hardware keyers get "]" for either tag.
            If InStr(texttosendwithmacro, "<RX>") <> 0 Then
                If Not IsWinKey And Not IsTinyFSK Then
                    texttosendwithmacro = Replace(texttosendwithmacro, "<RX>", Chr(3))
                Else
                    texttosendwithmacro = Replace(texttosendwithmacro, "<RX>", "]")
                End If
            End If

            If InStr(texttosendwithmacro, "<RXCLEAR>") <> 0 Then
                If Not IsWinKey And Not IsTinyFSK Then
                    texttosendwithmacro = Replace(texttosendwithmacro, "<RXCLEAR>", Chr(4))
                Else
                    texttosendwithmacro = Replace(texttosendwithmacro, "<RXCLEAR>", "]")
                End If
            End If

            ' <TIME> is UTC hours and minutes with no separator, so 14:05 UTC gives "1405".
            ' <DATETIME> uses local time and <DATETIME_UTC> uses UTC.
            texttosendwithmacro = Replace(texttosendwithmacro, "<TIME>", $"{Date.UtcNow:HHmm}")
            texttosendwithmacro = Replace(texttosendwithmacro, "<DATE>", $"{Date.UtcNow:dd-MMM-yyyy}")
            texttosendwithmacro = Replace(texttosendwithmacro, "<DATETIME>", $"{DateTime.Now:dd-MMM-yyyy HH:mm:ss LCL}")
            texttosendwithmacro = Replace(texttosendwithmacro, "<DATETIME_UTC>", $"{Date.UtcNow:dd-MMM-yyyy HH:mm:ss UTC}")

            ' Any <TX> still left is removed here, so the tag never reaches the sender as text.
            texttosendwithmacro = Replace(texttosendwithmacro, "<TX>", "")
            ' <LOG> and <LOGCLEAR> become codes 248 and 249. Queue_Char turns these into logging
            ' flags instead of characters.
            texttosendwithmacro = Replace(texttosendwithmacro, "<CWID>", Chr(5))
            texttosendwithmacro = Replace(texttosendwithmacro, "<LOG>", Chr(&HF8))
            texttosendwithmacro = Replace(texttosendwithmacro, "<LOGCLEAR>", Chr(&HF9))
            texttosendwithmacro = Replace(texttosendwithmacro, "<MODE>", macromode)
            texttosendwithmacro = Replace(texttosendwithmacro, "<SPEED>", macrospeed)
            texttosendwithmacro = Replace(texttosendwithmacro, "<PWD>", "power=" & MySettings.PowerOut.ToString)

            ' A macro containing <FILE> is replaced entirely by the file's contents. Any other
            ' text in the macro is discarded.
            If InStr(texttosendwithmacro, "<FILE>") <> 0 Then
                Dim fileText As String = String.Empty
                Dim objReader As StreamReader = Nothing

                Try
                    ' Several files can be chained with "|". The text after the first ">" in each
                    ' piece is taken as the path, so "<FILE>notes.txt|<FILE>end.txt" sends
                    ' notes.txt followed by end.txt.
                    Dim tmpcmds() As String = texttosendwithmacro.Split("|"c)
                    For Each tmpcmd As String In tmpcmds
                        If InStr(tmpcmd, "<FILE>") <> 0 Then
                            ' File.OpenText reads the file as UTF-8 text.
                            objReader = File.OpenText(tmpcmd.Split(">"c)(1))

                            Dim Line As String

                            Do Until objReader.EndOfStream()
                                Line = objReader.ReadLine()
                                ' File lines are joined after the line-break conversion above has
                                ' already run: with "}" for WinKey, else with CRLF, which reaches
                                ' the sender as is.
                                fileText = fileText & Line & If(IsWinKey, "}", vbCrLf)
                            Loop

                            objReader.Close()

                        End If
                    Next
                Catch ex As Exception
                    ' After a read error, fileText still holds the lines read before the failure,
                    ' and those lines are sent.
                    Dim msg As New CustomMessageBox(ex.Message, "File Error", True, False, False, False, BackColor, Drawing.SystemIcons.Error)
                    msg.ShowDialog(Me)
                End Try

                ' If no file could be read, fileText is empty and the length check below skips
                ' sending.
                texttosendwithmacro = fileText
            End If

            ' This check runs again because the <FILE> step can leave the text empty.
            If texttosendwithmacro.Length > 0 Then

                ' The text is echoed into txtBuffer with WinKey's "}" shown as a real line break.
                ' DoEvents repaints the box before sending starts.
                txtBuffer.Focus()
                txtBuffer.AppendText(texttosendwithmacro.Replace("}", vbCrLf))
                txtBuffer.SelectionStart = txtBuffer.TextLength
                txtBuffer.ScrollToCaret()
                Application.DoEvents()

                ' On the Wf path each character's code goes through Queue_Char, so the marker
                ' codes set above take effect there.
                If Not (IsTinyFSK Or IsWinKey) Then
                    Dim Code As Integer
                    For Each sChar As Char In texttosendwithmacro
                        Code = Asc(sChar)
                        Queue_Char(CUShort(Code))
                    Next
                Else
                    Dim i As Integer
                    Dim asciiBytes As Byte()
                    ' Hardware keyers get upper-cased ASCII. Any character outside ASCII becomes
                    ' "?" in the bytes.
                    asciiBytes = System.Text.Encoding.ASCII.GetBytes(texttosendwithmacro.ToUpper)
                    Try
                        ' The variable i follows the loop's position, so each pass writes the next
                        ' single byte. The pause after each byte is 50 ms for TinyFSK and 100 ms
                        ' for WinKey.
                        For Each CComplete As Byte In asciiBytes
                            If IsTinyFSK Then
                                TinyFSK.Write(asciiBytes, i, 1)
                                Thread.Sleep(50)
                            Else
                                WinKey.Write(asciiBytes, i, 1)
                                Thread.Sleep(100)
                            End If

                            i = i + 1
                            Application.DoEvents()
                        Next
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End If
        ProcessingMacro = False

    End Sub

    ''' <summary>
    ''' Sorts codes from the macro and keyboard paths. The marker codes change form state here, and
    ''' every other code goes to Wf.Queue_Char.
    ''' </summary>
    Private Sub Queue_Char(c As UInt16)

        Select Case c

            Case 227

                ' A single space is left in RXbuffer rather than an empty box.
                RXbuffer.Clear()
                RXbuffer.AppendText(" ")
            Case 228

                txtBuffer.Clear()
            Case 4

                ' Unlike the other marker codes, code 4 is both flagged here and forwarded to Wf.
                ClearRXBuffer = True
                Wf.Queue_Char(c)

            ' The flags for codes 248 and 249 are only set here, and nothing is sent. Code 249
            ' also requests that the fields and both text buffers be cleared.
            Case 248
                MacroLogContact = True
            Case 249
                MacroLogContact = True
                MacroClcearFields = True
                ClearRXBuffer = True
                ClearTXbuffer = True
            Case Else

                Wf.Queue_Char(c)

        End Select

    End Sub

    ''' <summary>
    ''' Confirms the current contact in each active logger. For N3FJP it also fetches the next
    ''' serial number when SerialNumber is set, then resets the contact fields.
    ''' </summary>
    Private Sub Logme()

        If TenxLoggerActive = True Then
            ' The byte count of 4 sends only "LOG:", without the trailing "@".
            LoggerClient.Send(System.Text.Encoding.ASCII.GetBytes("LOG:@"), 4, MySettings.TenxHost, MySettings.TenxPort)
        End If

        If N3FJPLog.Enabled = True Then
            N3FJPLog.ActionEnter()
            If SerialNumber Then
                N3FJPLog.GetNextSerialNumber()
            End If
            ClearFields()
        End If

    End Sub

    ''' <summary>
    ''' Any keystroke stops auto-CQ. The character also appears in txtBuffer, because e.Handled is
    ''' left False.
    ''' </summary>
    Private Sub TxtBuffer_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuffer.KeyPress

        If AutoCQEnable Then
            AutoCQEnable = False
        End If

        ' Typing is dropped while a macro is being sent, so the two cannot interleave.
        If ProcessingMacro = False Then

            Dim sChar As String
            Dim Code As Integer
            sChar = e.KeyChar.ToString.ToUpper
            Code = AscW(e.KeyChar)
            If Not (IsTinyFSK Or IsWinKey) Then
                ' Enter becomes CR then LF on the Wf path. TinyFSK gets bytes 13 and 10, and
                ' WinKey gets its "}" line break.
                If Code = 13 Then
                    Queue_Char(13)
                    Queue_Char(10)
                Else
                    ' The Wf path receives the key's own case, while the hardware keyers receive
                    ' the upper-cased sChar.
                    Queue_Char(CUShort(Code))
                End If
            Else
                If Code = 13 Then
                    If IsTinyFSK And TinyFSK IsNot Nothing Then
                        TinyFSK.Write(New Byte() {13, 10}, 0, 2)
                    ElseIf IsWinKey And WinKey IsNot Nothing Then
                        WinKey.Write("}")
                    End If

                Else
                    If IsTinyFSK And TinyFSK IsNot Nothing Then
                        TinyFSK.Write(sChar)
                    ElseIf IsWinKey And WinKey IsNot Nothing Then
                        WinKey.Write(sChar)
                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' A plain left click opens the field-picker menu when a logger is active. A Ctrl+left click in
    ''' the WAE contest opens the QTC menu with the clicked line.
    ''' </summary>
    Private Sub RXbuffer_MouseUp(sender As Object, e As MouseEventArgs) Handles RXbuffer.MouseUp

        Dim xClick As Integer
        Dim yClick As Integer

        ' Together with the +10 below, the menu appears 15 px right and 5 px below the pointer.
        ' For example, a click at (100, 40) opens the menu at (115, 45).
        xClick = e.X + 5
        yClick = e.Y + 5

        If e.Button = Windows.Forms.MouseButtons.Left And (N3FJPLog.Enabled Or TenxLoggerActive) And Not IsCTRLPressued Then

            ' currWord, when set, supplies the word shown as the menu's caption. FieldHandler
            ' later reads that caption.
            If currWord IsNot Nothing Then mnuSelectedText.Text = currWord(0)

            mnuCTXPopupText.Show(RXbuffer, (xClick + 10), yClick)

        ElseIf e.Button = Windows.Forms.MouseButtons.Left And N3FJPLog.Enabled And N3FJPLog.CurrentProgram = N3FJP.N3FJP.ClsN3FJP.EnuContestName.WAE And IsCTRLPressued Then
            Dim box As RichTextBox = DirectCast(sender, RichTextBox)
            Dim index As Integer = box.GetCharIndexFromPosition(e.Location)
            Dim line As Integer = box.GetLineFromCharIndex(index)
            Dim start As Integer = box.GetFirstCharIndexFromLine(line)
            ' GetFirstCharIndexFromLine returns -1 for a line that does not exist. On the last
            ' line this makes [end] -2, so no QTC menu appears.
            Dim [end] As Integer = box.GetFirstCharIndexFromLine(line + 1) - 1

            If start >= 0 And [end] > 0 Then
                box.SelectionStart = start
                ' The length stops just before the line break. For example, a line starting at 20
                ' with the next line at 31 selects the ten characters from 20 to 29.
                box.SelectionLength = [end] - start

                mnuQTCText.Text = box.SelectedText
                ' The selection only serves to read the line's text, and it is removed before the
                ' menu opens.
                box.SelectionStart = 0
                box.SelectionLength = 0
                mnuQTC.Show(RXbuffer, (xClick + 10), yClick)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Fields are reset only while appenabled is True. The sent report defaults back to "599", not
    ''' to empty.
    ''' </summary>
    Private Sub ClearFields()
        If appenabled Then
            Callsign = ""
            OpName = ""
            RSTR = ""
            rsts = "599"
            opTenTen = ""
            opVP = ""
            opEPC = ""
            op070 = ""
            OPState = ""
            opcounty = ""
            opGrid = ""
            opClass = ""
            opSection = ""
            opSerialNum = ""
            opCheck = ""
            opZone = ""

            If TenxLoggerActive = True Then
                ' The byte count of 6 sends "CLEAR:" without the "@".
                LoggerClient.Send(System.Text.Encoding.ASCII.GetBytes("CLEAR:@"), 6, MySettings.TenxHost, MySettings.TenxPort)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns the clicked word and the two space-separated words after it, with " " for any word
    ''' it cannot find. GetCharIndexFromPosition is 0-based while Mid is 1-based, so Mid(t, i, 1) is
    ''' the character just before the click.
    ''' </summary>
    Function GetWordUnderMouse(ByRef Rtf As RichTextBox, X As Integer, Y As Integer) As String()

        Dim wordtext(2) As String

        wordtext(0) = " "
        wordtext(1) = " "
        wordtext(2) = " "

        If Rtf.TextLength < 1 Then
            Return wordtext
        End If

        ' An invalid Mid length raises an error, which is skipped here. The affected array element
        ' keeps its earlier value.
        On Error Resume Next

        Dim p As Point = New System.Drawing.Point
        p.X = X
        p.Y = Y

        With Rtf
            Dim i, c, Start, [End], j As Integer
            Dim B As String
            Dim t As String = .Text
            c = Len(.Text)
            i = Rtf.GetCharIndexFromPosition(p)
            ' A click on the very first character (index 0) returns the defaults.
            If i > 0 Then
                ' With no separator before it, the word starts at the first character.
                Start = 1
                For j = i To 1 Step -1
                    B = Mid(t, j, 1)
                    If B = " " Or B = "." Or B = "-" Or B = "<" Or B = ">" Or B = "," Or B = "?" Or B = ";" Or B = ":" Or B = "~" Or B = "!" Or B = "@" Or B = vbLf Then
                        Start = j + 1
                        Exit For
                    End If
                Next
                ' The end is searched from the clicked character; with no separator after it, the word
                ' runs to the last character.
                For j = i + 1 To c + 1
                    If Mid(t, j, 1) = " " Or Mid(t, j, 1) = vbLf Or Mid(t, j, 1) = "." Or Mid(t, j, 1) = "-" Or Mid(t, j, 1) = "<" Or Mid(t, j, 1) = ">" Or Mid(t, j, 1) = "," Or Mid(t, j, 1) = "?" Or Mid(t, j, 1) = ";" Or Mid(t, j, 1) = ":" Or Mid(t, j, 1) = "~" Or Mid(t, j, 1) = "@" Or Mid(t, j, 1) = "!" Or j > c Then
                        [End] = j + 1
                        Exit For
                    End If
                Next
                ' Example with "RST 599 OK NOW", clicking the first 9 (i=5): Start=5 and [End]=9
                ' give "599". firstSpace is 11, which gives "OK". No later space gives secondSpace
                ' 0, a negative length, and wordtext(2) stays " ".
                If [End] >= Start Then
                    wordtext(0) = Trim(Mid(t, Start, [End] - Start - 1)).Replace(vbCr, "").Replace(vbLf, "")
                    Dim firstSpace As Integer = InStr([End] + 1, t, " ")
                    wordtext(1) = Trim(Mid(t, [End], firstSpace - [End] + 1)).Replace(vbCr, "").Replace(vbLf, "")
                    Dim secondSpace As Integer = InStr(firstSpace + 1, t, " ")
                    wordtext(2) = Trim(Mid(t, firstSpace + 1, secondSpace - firstSpace)).Replace(vbCr, "").Replace(vbLf, "")
                End If
            End If

            Return wordtext

        End With

    End Function


    ''' <summary>
    ''' Runs on the UI thread through Invoke. Names are copied into a list first, because removing
    ''' items while looping over Items would break the loop. Only items named in mnuCTXItems are
    ''' kept.
    ''' </summary>
    Private Sub ClearmnuCTX()

        Me.Invoke(New fielddelegate(Sub()

                                        Dim currentlist As New List(Of String)()

                                        For Each itm As ToolStripItem In Me.mnuCTXPopupText.Items

                                            currentlist.Add(itm.Name)
                                        Next

                                        For Each sitm As String In currentlist

                                            If Not mnuCTXItems.Contains(sitm) Then

                                                Me.mnuCTXPopupText.Items.RemoveByKey(sitm)

                                            End If
                                        Next

                                    End Sub))

    End Sub


    ''' <summary>
    ''' The Tag of the clicked menu item picks the field. The value is the menu caption upper-cased,
    ''' and sender.tag is read late-bound.
    ''' </summary>
    Private Sub FieldHandler(sender As Object, e As EventArgs)

        Dim data As String = mnuSelectedText.Text.ToUpper
        Select Case CStr(sender.tag)

            Case "TXTENTRYCALL"
                SendToCallsign(data)
            Case "TXTENTRYNAMER"
                SendToName(data)
            Case "TXTENTRYSTATE"
                SendToState(data)
            ' The SPCNUM entry is stored in the same state field as TXTENTRYSTATE.
            Case "TXTENTRYSPCNUM"
                SendToState(data)
            Case "TXTENTRYGRID"
                SendToGrid(data)
            Case "TXTENTRY1010"
                SendToTenTen(data)
            Case "TXTENTRYSECTION"
                SendToFDSect(data)
            Case "TXTENTRYCLASS"
                SendToFDClass(data)
            Case "TXTENTRYSERIALNOR"
                SendToSerailNumber(data)
            Case "TXTENTRYCHECK"
                SendToCheck(data)
            Case "TXTENTRYRSTR"
                SendToRST(data)
            Case "TXTENTRYCQZONE"
                SendToCQZone(data)
        End Select

    End Sub


    Private Sub N3FJPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles N3FJPToolStripMenuItem.Click
        N3FJPEnable = Not N3FJPEnable
    End Sub

    Private Sub N3FJPLog_Status(state As Boolean) Handles N3FJPLog.Status

        If N3FJPLog.Enabled Then
            ' Invoke runs UpdateStatus on the form's UI thread and waits for it to finish. When
            ' N3FJPLog is disabled, the event is ignored.
            Me.Invoke(New fielddelegate(Sub() UpdateStatus(state)))
        End If

    End Sub

    Private Sub UpdateStatus(state As Boolean)
        N3FJPStatus = state
        Console.WriteLine("Status")

        ' The frequency-centre button works only while the logger reports a responding rig and a
        ' true status.
        Wf.tsFreqCenter.Enabled = N3FJPLog.IsRigResponse And N3FJPStatus

    End Sub


    Private Sub PersonalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PersonalToolStripMenuItem.Click

        Dim tmpfrm As New FrmPersonal
        tmpfrm.ShowDialog(Me)

    End Sub

    Private Sub MnuN3FJPConfig_Click(sender As Object, e As EventArgs) Handles mnuN3FJPConfig.Click

        Dim tmpfrm As New FrmN3FJPCocnfig

        Dim theResult As DialogResult = tmpfrm.ShowDialog(Me)

        ' Settings are reapplied only when the dialog returns OK. Both windows follow the TopMost
        ' choice.
        If theResult = DialogResult.OK Then
            TopMost = MySettings.TopMost
            Wf.TopMost = MySettings.TopMost
            If MySettings.WaterFallRadioFreq Then
                ' lblFreq holds MHz, so "14.070" becomes 14,070,000 Hz. When WaterFallRadioFreq is
                ' off, the value 0 is used.
                Wf.mmv.dwFreqHz = CInt(CDbl(lblFreq.Text) * 1000000)
            Else
                Wf.mmv.dwFreqHz = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' With N3FJPLog enabled, the call sign updates the log. Both reports are set to "599", and
    ''' mode, tab, previous-contact search and dupe check follow their options. Otherwise the whole
    ''' record goes to the Tenx logger.
    ''' </summary>
    Private Sub SendToCallsign(data As String)
        Callsign = data

        If N3FJPLog.Enabled Then
            N3FJPLog.UpdateLogField(N3FJP.N3FJP.ClsN3FJP.EnuFields.[CALL], Callsign)
            If N3FJPLog.SendMode Then
                ' Wf's mode and speed selections are converted into the logger's mode name.
                Dim ncmode As String = GetN3FJPmode(Wf.cboMode.SelectedItem.ToString.ToUpper, Wf.cboSpeed.SelectedItem.ToString.ToUpper)
                N3FJPLog.UpdateLogField(N3FJP.N3FJP.ClsN3FJP.EnuFields.MODE, ncmode)
            End If

            N3FJPLog.UpdateLogField(N3FJP.N3FJP.ClsN3FJP.EnuFields.RST_SENT, "599")
            N3FJPLog.UpdateLogField(N3FJP.N3FJP.ClsN3FJP.EnuFields.RST_RCVD, "599")
            If N3FJPLog.AutoTab Then
                N3FJPLog.ActionTab()
            End If

            If N3FJPLog.ShowPreviouslyWorked Then
                N3FJPLog.SearchLog("CALL", Callsign)
            End If

            ' On any band, in the mode the logger logs in.
            If AutomaticDupeCheckToolStripMenuItem.Checked Then
                N3FJPLog.DupeCheck(Callsign, "", N3FJPLog.GetMode())
            End If

        Else
            UpdateTenxLogger()
        End If
    End Sub


    Private Sub SendToName(data As String)
        OpName = data
        If N3FJPLog.Enabled Then
            ' N3FJP gets the menu caption as displayed, while OpName keeps the upper-cased copy.
            N3FJPLog.UpdateLogField(N3FJP.N3FJP.ClsN3FJP.EnuFields.NAME, mnuSelectedText.Text)
        Else
            UpdateTenxLogger()
        End If

    End Sub
    Private Sub SendToRST(data As String)
        RSTR = data

        If N3FJPLog.Enabled Then
            ' As with the name, RSTR holds the upper-cased value and N3FJP gets the caption as
            ' shown.
            N3FJPLog.UpdateLogField(N3FJP.N3FJP.ClsN3FJP.EnuFields.RST_RCVD, mnuSelectedText.Text)
        Else
            UpdateTenxLogger()
        End If
    End Sub

    ''' <summary>
    ''' A contact field goes to N3FJP when it is enabled, else with the others to the Tenx logger.
    ''' </summary>
    Private Sub SendFieldToLogger(field As N3FJP.N3FJP.ClsN3FJP.EnuFields, data As String)
        If N3FJPLog.Enabled Then
            N3FJPLog.UpdateLogField(field, data)
        Else
            UpdateTenxLogger()
        End If
    End Sub

    Private Sub SendToState(data As String)
        OPState = data
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.STATE, data)
    End Sub

    Private Sub SendToGrid(data As String)
        opGrid = data
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.GRID, data)
    End Sub

    Private Sub SendToTenTen(data As String)
        opTenTen = data
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.TENTEN, data)
    End Sub

    Private Sub SendToFDSect(data As String)
        opSection = data
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.SECTION, data)
    End Sub

    Private Sub SendToFDClass(data As String)
        opClass = data
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.CLASS, data)
    End Sub

    Private Sub SendToSerailNumber(data As String)
        opSerialNum = data
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.SERIALNOR, data)
    End Sub

    Private Sub SendToCheck(data As String)
        opCheck = data
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.CHECK, data)
    End Sub

    Private Sub SendToCQZone(data As String)
        opZone = data
        SendFieldToLogger(N3FJP.N3FJP.ClsN3FJP.EnuFields.CQZONE, data)
    End Sub

    ''' <summary>
    ''' Sends the contact's fields to the Tenx logger as one datagram of FIELD:value@ commands.
    ''' </summary>
    Private Sub UpdateTenxLogger()
        ' Every field goes out each time, so changing one value resends the whole record. For
        ' example, Callsign "X1Y" with rsts "599" gives "CALL:X1Y@NAME:@RSTR:@RSTS:599@STATE:@"
        ' and so on, ending with "CQZONE:@".
        If TenxLoggerActive = False Then Return
        Dim fields As String = "CALL:" & Callsign & "@NAME:" & OpName & "@RSTR:" & RSTR & "@RSTS:" & rsts &
            "@STATE:" & OPState & "@COUNTY:" & opcounty & "@GRID:" & opGrid & "@TENTEN:" & opTenTen &
            "@SECTION:" & opSection & "@CLASS:" & opClass & "@SERIAL:" & opSerialNum & "@CHECK:" & opCheck &
            "@CQZONE:" & opZone & "@"
        Dim data() As Byte = System.Text.Encoding.ASCII.GetBytes(fields)
        LoggerClient.Send(data, data.Length, MySettings.TenxHost, MySettings.TenxPort)
    End Sub

End Class
