' Stand-in for PSKReporterNET: sends reception reports to a PSK Reporter server over UDP in a plain
' IPFIX-style datagram; not the real library.
Namespace PSKReporterNET

    ''' <summary>
    ''' The receiving station that makes the reports. The reporter reports as the one made last.
    ''' </summary>
    Public Class LocalInfo
        Friend Shared Current As New LocalInfo

        Public Sub New()
            Current = Me
        End Sub

        Public Callsign As String = ""
        Public Grid As String = ""
        Public Antenna As String = ""
        Public ProgramID As String = ""
        Public ProgramVersion As String = ""
    End Class

    Public Class clsPSKReporter

        ' PSK Reporter's IPFIX enterprise number, and the template ids this stand-in uses.
        Private Const Enterprise As UInteger = 30351
        Private Const ReceiverTemplate As UShort = 256
        Private Const SenderTemplate As UShort = 257

        ''' <summary>
        ''' Who reports: callsign, locator, antenna and program.
        ''' </summary>
        Private ReadOnly Property Station As LocalInfo
            Get
                Return LocalInfo.Current
            End Get
        End Property

        ''' <summary>
        ''' Raised with True when reporting starts and False when it stops.
        ''' </summary>
        Public Event Active(state As Boolean)

        Private _udp As UdpClient
        Private _sequence As UInteger
        Private ReadOnly _domain As UInteger = CUInt(New Random().Next())

        Public ReadOnly Property isActive As Boolean = False
        Public ReadOnly Property LastStatus As String = ""

        ''' <summary>
        ''' Opens the UDP link to host:port. Returns False, with the reason in LastStatus, when the
        ''' host cannot be resolved or the socket cannot be opened.
        ''' </summary>
        Public Function Initilized(host As String, port As String) As Boolean
            Try
                Dim udp As New UdpClient()
                udp.Connect(host, Integer.Parse(port))
                _udp = udp
            Catch ex As Exception
                _lastStatus = "Cannot report to " & host & ":" & port & ": " & ex.Message
                Return False
            End Try
            _isActive = True
            _lastStatus = "Reporting to " & host & ":" & port & " as " & Station.Callsign
            RaiseEvent Active(True)
            Return True
        End Function

        ''' <summary>
        ''' Stops reporting and closes the link.
        ''' </summary>
        Public Sub Close()
            If _udp IsNot Nothing Then _udp.Close()
            _udp = Nothing
            _isActive = False
            _lastStatus = "Reporting stopped"
            RaiseEvent Active(False)
        End Sub

        ''' <summary>
        ''' Sends one report that Station heard callsign on frequencyHz in mode, now. Returns False and
        ''' sends nothing when not active.
        ''' </summary>
        Public Function ReportStation(callsign As String, frequencyHz As Long, mode As String) As Boolean
            If Not _isActive Then Return False
            Dim now As UInteger = CUInt((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalSeconds \ 1)

            ' Templates: receiver (callsign, locator, software, antenna) and sender (callsign,
            ' frequency, mode, flowStartSeconds). 65535 marks a variable-length field.
            Dim templates As New MemoryStream
            PutU16(templates, ReceiverTemplate) : PutU16(templates, 4)
            For Each id As UShort In {2, 4, 8, 9}
                PutField(templates, id, &HFFFF, True)
            Next
            PutU16(templates, SenderTemplate) : PutU16(templates, 4)
            PutField(templates, 1, &HFFFF, True)
            PutField(templates, 5, 4, True)
            PutField(templates, 10, &HFFFF, True)
            PutField(templates, 150, 4, False)

            Dim receiver As New MemoryStream
            PutText(receiver, Station.Callsign) : PutText(receiver, Station.Grid)
            PutText(receiver, Station.ProgramID & " " & Station.ProgramVersion) : PutText(receiver, Station.Antenna)

            Dim sender As New MemoryStream
            PutText(sender, callsign) : PutU32(sender, CUInt(frequencyHz)) : PutText(sender, mode) : PutU32(sender, now)

            Dim body As New MemoryStream
            PutSet(body, 2, templates) : PutSet(body, ReceiverTemplate, receiver) : PutSet(body, SenderTemplate, sender)

            ' 16-byte header: version 10, length, export time, sequence number, observation domain.
            Dim packet As New MemoryStream
            PutU16(packet, 10) : PutU16(packet, CUShort(16 + body.Length)) : PutU32(packet, now)
            PutU32(packet, _sequence) : PutU32(packet, _domain)
            body.WriteTo(packet)
            Try
                _udp.Send(packet.ToArray(), CInt(packet.Length))
            Catch ex As Exception
                _lastStatus = "Report not sent: " & ex.Message
                Return False
            End Try
            _sequence += 2UI
            Return True
        End Function

        ''' <summary>
        ''' Writes a set header (id, length) and its records, padded with zeros to 4 bytes.
        ''' </summary>
        Private Shared Sub PutSet(s As Stream, id As UShort, records As MemoryStream)
            Dim padding As Integer = CInt((4 - records.Length Mod 4) Mod 4)
            PutU16(s, id) : PutU16(s, CUShort(4 + records.Length + padding))
            records.WriteTo(s)
            s.Write(New Byte(3) {}, 0, padding)
        End Sub

        Private Shared Sub PutField(s As Stream, id As UShort, length As UShort, isEnterprise As Boolean)
            PutU16(s, If(isEnterprise, id Or &H8000US, id)) : PutU16(s, length)
            If isEnterprise Then PutU32(s, Enterprise)
        End Sub

        ''' <summary>
        ''' A string as one length byte then its UTF-8 bytes (at most 254).
        ''' </summary>
        Private Shared Sub PutText(s As Stream, text As String)
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(If(text, ""))
            Dim count As Integer = Math.Min(bytes.Length, 254)
            s.WriteByte(CByte(count)) : s.Write(bytes, 0, count)
        End Sub

        Private Shared Sub PutU16(s As Stream, v As UShort)
            s.WriteByte(CByte(v >> 8)) : s.WriteByte(CByte(v And &HFF))
        End Sub

        Private Shared Sub PutU32(s As Stream, v As UInteger)
            PutU16(s, CUShort(v >> 16)) : PutU16(s, CUShort(v And &HFFFFUI))
        End Sub
    End Class
End Namespace
