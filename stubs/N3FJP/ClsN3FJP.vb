' Stand-in for the N3FJP logger API client library: a small TCP client for the logger's
' <CMD>...</CMD> line protocol, written from what TeldaVia calls; not the real library.

Namespace N3FJP.N3FJP

    ''' <summary>
    ''' Client of the N3FJP logger's TCP API. Settings are kept per user under
    ''' "N3FJP_" plus the app name, section "N3FJPSettings".
    ''' </summary>
    Public Class ClsN3FJP

        ''' <summary>
        ''' Log entry fields. CurrentMode is not a field but the logger's current mode.
        ''' </summary>
        Public Enum EnuFields
            [CALL]
            NAME
            RST_SENT
            RST_RCVD
            MODE
            CurrentMode
            STATE
            SPCNUM
            GRID
            TENTEN
            SECTION
            [CLASS]
            SERIALNOR
            CHECK
            CQZONE
            COUNTY
        End Enum

        ''' <summary>
        ''' Logger program reported by the PROGRAM answer; NONE when unknown.
        ''' </summary>
        Public Enum EnuContestName
            NONE = 0
            AC
            FD
            WAE
            CQWW
            ARRLDX
            NAQP
            SS
            WPX
            SPRINT
            DX
        End Enum

        ''' <summary>Raised True once connected (after the program answer), False when the connection ends.</summary>
        Public Event Status(state As Boolean)
        ''' <summary>Raised on the reader thread with the logger's next serial number.</summary>
        Public Event SerialNumber(number As String)
        ''' <summary>Raised on the reader thread with "CALL: DUPE" or "CALL: not worked".</summary>
        Public Event DupeResult(result As String)
        ''' <summary>Raised on the reader thread with the control names the logger shows.</summary>
        Public Event VisibleFields(fields As List(Of String))

        Private ReadOnly AppName As String
        Private Const Section As String = "N3FJPSettings"

        Private fHost As String = "127.0.0.1"
        Private fPort As Integer = 1100
        Private fAutoTab As Boolean = False
        Private fSendMode As Boolean = False
        Private fCATTransmit As Boolean = False
        Private fShowPreviouslyWorked As Boolean = False
        Private fCallSignReadback As Boolean = False
        Private fShowDebug As Boolean = False
        Private fHighlightDupe As Boolean = False
        Private fUpdateBandMode As Boolean = True
        Private fDelay As Integer = 1

        Private fEnabled As Boolean
        Private client As TcpClient
        Private writer As StreamWriter
        Private ReadOnly sendLock As New Object

        Private mProgram As EnuContestName = EnuContestName.NONE
        Private mFields As New List(Of String)
        Private mIsRig As Boolean = False
        Private mFreq As String = "0"
        Private mMode As String = ""
        Private ReadOnly programAnswer As New ManualResetEvent(False)
        Private ReadOnly bmfAnswer As New ManualResetEvent(False)

        Public Sub New(appname As String)
            Me.AppName = "N3FJP_" & appname
        End Sub

#Region "Settings"
        Public Property Host As String
            Get
                fHost = GetSetting(AppName, Section, "Host", fHost)
                Return fHost
            End Get
            Set(value As String)
                fHost = value
                SaveSetting(AppName, Section, "Host", fHost)
            End Set
        End Property

        Public Property Port As Integer
            Get
                fPort = GetSetting(AppName, Section, "Port", fPort.ToString)
                Return fPort
            End Get
            Set(value As Integer)
                fPort = value
                SaveSetting(AppName, Section, "Port", fPort.ToString)
            End Set
        End Property

        Public Property AutoTab As Boolean
            Get
                fAutoTab = GetSetting(AppName, Section, "AutoTab", fAutoTab.ToString)
                Return fAutoTab
            End Get
            Set(value As Boolean)
                fAutoTab = value
                SaveSetting(AppName, Section, "AutoTab", fAutoTab.ToString)
            End Set
        End Property

        Public Property SendMode As Boolean
            Get
                fSendMode = GetSetting(AppName, Section, "SendMode", fSendMode.ToString)
                Return fSendMode
            End Get
            Set(value As Boolean)
                fSendMode = value
                SaveSetting(AppName, Section, "SendMode", fSendMode.ToString)
            End Set
        End Property

        Public Property CATTransmit As Boolean
            Get
                fCATTransmit = GetSetting(AppName, Section, "CATTransmit", fCATTransmit.ToString)
                Return fCATTransmit
            End Get
            Set(value As Boolean)
                fCATTransmit = value
                SaveSetting(AppName, Section, "CATTransmit", fCATTransmit.ToString)
            End Set
        End Property

        Public Property ShowPreviouslyWorked As Boolean
            Get
                fShowPreviouslyWorked = GetSetting(AppName, Section, "ShowPreviouslyWorked", fShowPreviouslyWorked.ToString)
                Return fShowPreviouslyWorked
            End Get
            Set(value As Boolean)
                fShowPreviouslyWorked = value
                SaveSetting(AppName, Section, "ShowPreviouslyWorked", fShowPreviouslyWorked.ToString)
            End Set
        End Property

        Public Property CallSignReadback As Boolean
            Get
                fCallSignReadback = GetSetting(AppName, Section, "CallSignReadback", fCallSignReadback.ToString)
                Return fCallSignReadback
            End Get
            Set(value As Boolean)
                fCallSignReadback = value
                SaveSetting(AppName, Section, "CallSignReadback", fCallSignReadback.ToString)
            End Set
        End Property

        ''' <summary>When True, each command sent or received is written to the console.</summary>
        Public Property ShowDebug As Boolean
            Get
                fShowDebug = GetSetting(AppName, Section, "ShowDebug", fShowDebug.ToString)
                Return fShowDebug
            End Get
            Set(value As Boolean)
                fShowDebug = value
                SaveSetting(AppName, Section, "ShowDebug", fShowDebug.ToString)
            End Set
        End Property

        Public Property HighlightDupe As Boolean
            Get
                fHighlightDupe = GetSetting(AppName, Section, "HighlightDupe", fHighlightDupe.ToString)
                Return fHighlightDupe
            End Get
            Set(value As Boolean)
                fHighlightDupe = value
                SaveSetting(AppName, Section, "HighlightDupe", fHighlightDupe.ToString)
            End Set
        End Property

        Public Property UpdateBandMode As Boolean
            Get
                fUpdateBandMode = GetSetting(AppName, Section, "UpdateBandMode", fUpdateBandMode.ToString)
                Return fUpdateBandMode
            End Get
            Set(value As Boolean)
                fUpdateBandMode = value
                SaveSetting(AppName, Section, "UpdateBandMode", fUpdateBandMode.ToString)
            End Set
        End Property

        ''' <summary>1 to 10; a stored value outside that range is clamped on read.</summary>
        Public Property Delay As Integer
            Get
                fDelay = GetSetting(AppName, Section, "Delay", fDelay.ToString)
                fDelay = Math.Min(10, Math.Max(1, fDelay))
                Return fDelay
            End Get
            Set(value As Integer)
                fDelay = value
                SaveSetting(AppName, Section, "Delay", fDelay.ToString)
            End Set
        End Property
#End Region

#Region "Connection"
        ''' <summary>
        ''' Setting True connects to Host:Port (2 s timeout) and raises Status; setting False
        ''' drops the connection and raises Status(False). Reading gives what was set: whether
        ''' connected is what Status tells.
        ''' </summary>
        Public Property Enabled As Boolean
            Get
                Return fEnabled
            End Get
            Set(value As Boolean)
                fEnabled = value
                If value Then
                    If client Is Nothing Then Connect()
                Else
                    Disconnect(client)
                    RaiseEvent Status(False)
                End If
            End Set
        End Property

        Private Sub Connect()
            Dim c As New TcpClient
            Try
                Dim ar As IAsyncResult = c.BeginConnect(Host, Port, Nothing, Nothing)
                If Not ar.AsyncWaitHandle.WaitOne(2000) Then Throw New TimeoutException
                c.EndConnect(ar)
            Catch ex As Exception
                c.Close()
                If ShowDebug Then Console.WriteLine("N3FJP connect failed: " & ex.Message)
                RaiseEvent Status(False)
                Return
            End Try

            Dim s As NetworkStream = c.GetStream()
            SyncLock sendLock
                writer = New StreamWriter(s, Text.Encoding.ASCII)
                client = c
            End SyncLock
            mProgram = EnuContestName.NONE
            mFields = New List(Of String)
            programAnswer.Reset()

            Dim t As New Thread(Sub() ReadLoop(c, New StreamReader(s, Text.Encoding.ASCII)))
            t.IsBackground = True
            t.Start()

            ' Frequency first so IsRigResponse is known when Status(True) is handled.
            SendCommand("<READBMF>")
            SendCommand("<VISIBLEFIELDS>")
            SendCommand("<PROGRAM>")
            programAnswer.WaitOne(2000)
            RaiseEvent Status(True)
        End Sub

        ''' <summary>Closes the given connection if it is still the current one.</summary>
        Private Function Disconnect(c As TcpClient) As Boolean
            SyncLock sendLock
                If c Is Nothing OrElse c IsNot client Then Return False
                client = Nothing
                writer = Nothing
            End SyncLock
            Try
                c.Close()
            Catch
            End Try
            Return True
        End Function

        Private Sub ReadLoop(c As TcpClient, reader As StreamReader)
            Try
                Dim line As String = reader.ReadLine()
                While line IsNot Nothing
                    HandleLine(line)
                    line = reader.ReadLine()
                End While
            Catch
            End Try
            ' The logger closed the connection (not a local disable).
            If Disconnect(c) Then RaiseEvent Status(False)
        End Sub

        Private Sub HandleLine(line As String)
            If ShowDebug Then Console.WriteLine("N3FJP < " & line)

            If line.Contains("<PROGRAMRESPONSE>") Then
                Dim pgm As String = TagValue(line, "PGM").Trim
                mProgram = EnuContestName.NONE
                For Each n As String In [Enum].GetNames(GetType(EnuContestName))
                    If String.Equals(n, pgm, StringComparison.OrdinalIgnoreCase) Then
                        mProgram = CType([Enum].Parse(GetType(EnuContestName), n), EnuContestName)
                    End If
                Next
                programAnswer.Set()

            ElseIf line.Contains("<VISIBLEFIELDSRESPONSE>") Then
                Dim list As New List(Of String)
                Dim rest As String = line
                Dim pos As Integer = rest.IndexOf("<CONTROL>")
                While pos >= 0
                    rest = rest.Substring(pos)
                    list.Add(TagValue(rest, "CONTROL").Trim.ToUpper)
                    rest = rest.Substring("<CONTROL>".Length)
                    pos = rest.IndexOf("<CONTROL>")
                End While
                mFields = list
                RaiseEvent VisibleFields(list)

            ElseIf line.Contains("<READBMFRESPONSE>") Then
                mFreq = TagValue(line, "FREQ").Trim
                mMode = TagValue(line, "MODE").Trim
                Dim f As Double
                If Double.TryParse(mFreq, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, f) AndAlso f <> 0 Then
                    mIsRig = True
                End If
                If mFreq = "" Then mFreq = "0"
                bmfAnswer.Set()

            ElseIf line.Contains("<NEXTSERIALNUMBERRESPONSE>") Then
                RaiseEvent SerialNumber(TagValue(line, "VALUE"))

            ElseIf line.Contains("<DUPECHECKRESPONSE>") Then
                Dim dupe As Boolean = TagValue(line, "VALUE").Trim.ToUpper = "TRUE"
                RaiseEvent DupeResult(TagValue(line, "CALL") & If(dupe, ": DUPE", ": not worked"))
            End If
        End Sub

        ''' <summary>Text between the first &lt;tag&gt; and the following &lt;/tag&gt;, unescaped; "" if absent.</summary>
        Private Shared Function TagValue(line As String, tag As String) As String
            Dim a As Integer = line.IndexOf("<" & tag & ">")
            If a < 0 Then Return ""
            a += tag.Length + 2
            Dim b As Integer = line.IndexOf("</" & tag & ">", a)
            If b < 0 Then Return ""
            Return line.Substring(a, b - a).Replace("&lt;", "<").Replace("&gt;", ">").Replace("&amp;", "&")
        End Function

        Private Shared Function Esc(value As String) As String
            If value Is Nothing Then Return ""
            Return value.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
        End Function

        ''' <summary>Sends "&lt;CMD&gt;" body "&lt;/CMD&gt;" plus CR LF; does nothing when not connected.</summary>
        Private Sub SendCommand(body As String)
            Dim line As String = "<CMD>" & body & "</CMD>"
            SyncLock sendLock
                If writer Is Nothing Then Return
                Try
                    writer.Write(line & vbCrLf)
                    writer.Flush()
                Catch
                    Return
                End Try
            End SyncLock
            If ShowDebug Then Console.WriteLine("N3FJP > " & line)
        End Sub
#End Region

#Region "Commands"
        ''' <summary>Puts a value into a log entry field, or with CurrentMode changes the logger's mode.</summary>
        Public Sub UpdateLogField(field As EnuFields, value As String)
            If field = EnuFields.CurrentMode Then
                SendCommand("<CHANGEMODE><VALUE>" & Esc(value) & "</VALUE>")
                Return
            End If
            Dim control As String = ""
            Select Case field
                Case EnuFields.CALL : control = "TXTENTRYCALL"
                Case EnuFields.NAME : control = "TXTENTRYNAMER"
                Case EnuFields.RST_SENT : control = "TXTENTRYRSTS"
                Case EnuFields.RST_RCVD : control = "TXTENTRYRSTR"
                Case EnuFields.MODE : control = "TXTENTRYMODE"
                Case EnuFields.STATE : control = "TXTENTRYSTATE"
                Case EnuFields.SPCNUM : control = "TXTENTRYSPCNUM"
                Case EnuFields.GRID : control = "TXTENTRYGRID"
                Case EnuFields.TENTEN : control = "TXTENTRY1010"
                Case EnuFields.SECTION : control = "TXTENTRYSECTION"
                Case EnuFields.CLASS : control = "TXTENTRYCLASS"
                Case EnuFields.SERIALNOR : control = "TXTENTRYSERIALNOR"
                Case EnuFields.CHECK : control = "TXTENTRYCHECK"
                Case EnuFields.CQZONE : control = "TXTENTRYCQZONE"
                Case EnuFields.COUNTY : control = "TXTENTRYCOUNTYR"
            End Select
            SendCommand("<UPDATE><CONTROL>" & control & "</CONTROL><VALUE>" & Esc(value) & "</VALUE>")
        End Sub

        ''' <summary>Logs the contact in the logger's entry fields.</summary>
        Public Sub ActionEnter()
            SendCommand("<ACTION><VALUE>ENTER</VALUE>")
        End Sub

        Public Sub ActionTab()
            SendCommand("<ACTION><VALUE>TAB</VALUE>")
        End Sub

        ''' <summary>Sets the logger's frequency; mhz is passed as given.</summary>
        Public Sub UpdateFrequency(mhz As String)
            SendCommand("<CHANGEFREQ><VALUE>" & Esc(mhz) & "</VALUE>")
        End Sub

        Public Sub SearchLog(field As String, value As String)
            SendCommand("<SEARCHLOG><FIELD>" & Esc(field) & "</FIELD><VALUE>" & Esc(value) & "</VALUE>")
        End Sub

        ''' <summary>The answer comes later as the DupeResult event.</summary>
        Public Sub DupeCheck(callsign As String, band As String, mode As String)
            SendCommand("<DUPECHECK><CALL>" & Esc(callsign) & "</CALL><BAND>" & Esc(band) & "</BAND><MODE>" & Esc(mode) & "</MODE>")
        End Sub

        ''' <summary>The answer comes later as the SerialNumber event.</summary>
        Public Sub GetNextSerialNumber()
            SendCommand("<NEXTSERIALNUMBER>")
        End Sub

        Public Sub QTCHeader(text As String)
            SendCommand("<QTCHEADER><VALUE>" & Esc(text) & "</VALUE>")
        End Sub

        Public Sub SendQTC(text As String)
            SendCommand("<SENDQTC><VALUE>" & Esc(text) & "</VALUE>")
        End Sub

        Public Sub LogQTC(index As Integer, text As String, resent As Boolean)
            SendCommand("<LOGQTC><INDEX>" & index.ToString & "</INDEX><RESENT>" & If(resent, "TRUE", "FALSE") & "</RESENT><VALUE>" & Esc(text) & "</VALUE>")
        End Sub
#End Region

#Region "Reads"
        Public ReadOnly Property CurrentProgram As EnuContestName
            Get
                Return mProgram
            End Get
        End Property

        ''' <summary>True when the logger shows the received serial number field.</summary>
        Public ReadOnly Property HasSerialNumber As Boolean
            Get
                Return mFields.Contains("TXTENTRYSERIALNOR")
            End Get
        End Property

        ''' <summary>True once the logger has answered a frequency read with a non-zero frequency.</summary>
        Public ReadOnly Property IsRigResponse As Boolean
            Get
                Return mIsRig
            End Get
        End Property

        ''' <summary>Asks READBMF and waits up to 1 s; False when not connected or no answer.</summary>
        Private Function ReadBMF() As Boolean
            If client Is Nothing Then Return False
            bmfAnswer.Reset()
            SendCommand("<READBMF>")
            Return bmfAnswer.WaitOne(1000)
        End Function

        ''' <summary>Logger frequency in MHz ("." decimal), or "0".</summary>
        Public Function GetFrequency() As String
            If ReadBMF() Then Return mFreq
            Return "0"
        End Function

        ''' <summary>Logger mode, or "".</summary>
        Public Function GetMode() As String
            If ReadBMF() Then Return mMode
            Return ""
        End Function
#End Region

    End Class

End Namespace
