' Stand-in for the N3FJP logger program: a console program that answers the logger's TCP API
' lines well enough to try the N3FJP client library on this machine; not the real logger.

''' <summary>
''' Usage: mono N3FJPLogger.exe [port] [program]. Listens on 127.0.0.1:port (default 1100),
''' serves one client at a time and prints each command line it gets.
''' </summary>
Module Program

    Private ProgramName As String = "AC"
    Private ReadOnly Fields As New Dictionary(Of String, String)
    Private ReadOnly Log As New List(Of Dictionary(Of String, String))
    Private ReadOnly Kept As New List(Of String)
    Private CurrentMode As String = "PSK31"
    Private Frequency As String = "14.070"

    Sub Main(args As String())
        Dim port As Integer = 1100
        If args.Length > 0 Then port = Integer.Parse(args(0))
        If args.Length > 1 Then ProgramName = args(1).ToUpper

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Say("N3FJPLogger (" & ProgramName & ") listening on 127.0.0.1:" & port)
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Say("client connected")
                Try
                    Dim s As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(s, Text.Encoding.ASCII)
                    Dim writer As New StreamWriter(s, Text.Encoding.ASCII)
                    Dim line As String = reader.ReadLine()
                    While line IsNot Nothing
                        Say(line)
                        Dim answer As String = Handle(line)
                        If answer <> "" Then
                            writer.Write("<CMD>" & answer & "</CMD>" & vbCrLf)
                            writer.Flush()
                            Say("  -> <CMD>" & answer & "</CMD>")
                        End If
                        line = reader.ReadLine()
                    End While
                Catch ex As IOException
                End Try
                Say("client disconnected")
            End Using
        Loop
    End Sub

    Private Sub Say(text As String)
        Console.WriteLine(text)
        Console.Out.Flush()
    End Sub

    ''' <summary>Acts on one command line; returns the answer body or "".</summary>
    Private Function Handle(line As String) As String
        If line.Contains("<UPDATE>") Then
            Fields(Tag(line, "CONTROL").ToUpper) = Tag(line, "VALUE")
        ElseIf line.Contains("<CHANGEMODE>") Then
            CurrentMode = Tag(line, "VALUE")
        ElseIf line.Contains("<CHANGEFREQ>") Then
            Frequency = Tag(line, "VALUE")
        ElseIf line.Contains("<ACTION>") Then
            If Tag(line, "VALUE").ToUpper = "ENTER" Then
                Dim contact As New Dictionary(Of String, String)(Fields)
                contact("BAND") = Band()
                contact("MODE") = EntryMode()
                Log.Add(contact)
                Dim parts As New List(Of String)
                For Each kv In contact
                    parts.Add(kv.Key & "=" & kv.Value)
                Next
                Say("  logged #" & Log.Count & ": " & String.Join(" ", parts))
                Fields.Clear()
            End If
        ElseIf line.Contains("<READBMF>") Then
            Return "<READBMFRESPONSE><BAND>" & Band() & "</BAND><MODE>" & Esc(CurrentMode) & "</MODE><FREQ>" & Esc(Frequency) & "</FREQ>"
        ElseIf line.Contains("<PROGRAM>") Then
            Return "<PROGRAMRESPONSE><PGM>" & ProgramName & "</PGM><VER>1.0</VER>"
        ElseIf line.Contains("<VISIBLEFIELDS>") Then
            Dim shown As New List(Of String) From {"TXTENTRYCALL", "TXTENTRYNAMER", "TXTENTRYRSTS", "TXTENTRYRSTR", "TXTENTRYSTATE", "TXTENTRYCOUNTYR", "TXTENTRYGRID"}
            If ProgramName <> "AC" Then shown.Add("TXTENTRYSERIALNOR")
            Dim body As String = "<VISIBLEFIELDSRESPONSE>"
            For Each c As String In shown
                body &= "<CONTROL>" & c & "</CONTROL>"
            Next
            Return body
        ElseIf line.Contains("<NEXTSERIALNUMBER>") Then
            Return "<NEXTSERIALNUMBERRESPONSE><VALUE>" & (Log.Count + 1).ToString("000") & "</VALUE>"
        ElseIf line.Contains("<DUPECHECK>") Then
            Dim callsign As String = Tag(line, "CALL")
            Dim b As String = Tag(line, "BAND")
            Dim m As String = Tag(line, "MODE")
            Dim dupe As Boolean = False
            For Each c In Log
                If c.ContainsKey("TXTENTRYCALL") AndAlso String.Equals(c("TXTENTRYCALL"), callsign, StringComparison.OrdinalIgnoreCase) _
                    AndAlso (b = "" OrElse String.Equals(c("BAND"), b, StringComparison.OrdinalIgnoreCase)) _
                    AndAlso (m = "" OrElse String.Equals(c("MODE"), m, StringComparison.OrdinalIgnoreCase)) Then dupe = True
            Next
            Return "<DUPECHECKRESPONSE><CALL>" & Esc(callsign) & "</CALL><VALUE>" & If(dupe, "TRUE", "FALSE") & "</VALUE>"
        ElseIf line.Contains("<SEARCHLOG>") OrElse line.Contains("<QTCHEADER>") OrElse line.Contains("<SENDQTC>") OrElse line.Contains("<LOGQTC>") Then
            Kept.Add(line)
        End If
        Return ""
    End Function

    ''' <summary>Mode of the entry: the mode field when filled, else the current mode.</summary>
    Private Function EntryMode() As String
        If Fields.ContainsKey("TXTENTRYMODE") AndAlso Fields("TXTENTRYMODE") <> "" Then Return Fields("TXTENTRYMODE")
        Return CurrentMode
    End Function

    ''' <summary>Band in metres (or "70CM") from the frequency in MHz; "" when below 160 m or unreadable.</summary>
    Private Function Band() As String
        Dim f As Double
        If Not Double.TryParse(Frequency, NumberStyles.Float, CultureInfo.InvariantCulture, f) Then Return ""
        Dim lows() As Double = {420, 144, 50, 28, 24.89, 21, 18.068, 14, 10.1, 7, 5.3, 3.5, 1.8}
        Dim names() As String = {"70CM", "2", "6", "10", "12", "15", "17", "20", "30", "40", "60", "80", "160"}
        For i As Integer = 0 To lows.Length - 1
            If f >= lows(i) Then Return names(i)
        Next
        Return ""
    End Function

    Private Function Tag(line As String, name As String) As String
        Dim a As Integer = line.IndexOf("<" & name & ">")
        If a < 0 Then Return ""
        a += name.Length + 2
        Dim b As Integer = line.IndexOf("</" & name & ">", a)
        If b < 0 Then Return ""
        Return line.Substring(a, b - a).Replace("&lt;", "<").Replace("&gt;", ">").Replace("&amp;", "&")
    End Function

    Private Function Esc(value As String) As String
        Return value.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
    End Function

End Module
