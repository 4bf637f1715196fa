Imports TeldaVia

''' <summary>
''' Checks that a spot reaches a UDP receiver only while reporting is enabled.
''' </summary>
Public Class ReporterTests

    <Fact>
    Sub AReportedStationReachesTheServerOnlyWhileReportingIsOn()
        ' A UDP socket on a loopback port the system picks receives whatever the program sends;
        ' Using closes it after both halves of the test.
        Using server As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 0))
            Dim port = CType(server.Client.LocalEndPoint, Net.IPEndPoint).Port
            Dim msgs As List(Of String) = Nothing
            OnUi(Sub()
                     StartProgram()
                     Main.Wf.cboMode.SelectedIndex = 0
                     ' The returned list holds the texts of message boxes closed meanwhile; the
                     ' single one expected confirms host, port and callsign.
                     msgs = WithModals(Sub() Main.PSKReporterToolStripMenuItem.PerformClick(),
                                       Sub(f)
                                           Find(Of CheckBox)(f, "cbEnable").Checked = True
                                           Find(Of TextBox)(f, "txtCallsign").Text = "N0CALL"
                                           Find(Of TextBox)(f, "txtGrid").Text = "FN31pr"
                                           Find(Of TextBox)(f, "txtHost").Text = "127.0.0.1"
                                           Find(Of TextBox)(f, "txtPort").Text = port.ToString
                                           Find(Of Button)(f, "btnOK").PerformClick()
                                       End Sub)
                     ' The status label turns enabled once reporting starts, which WaitFor gives
                     ' time for.
                     Assert.True(WaitFor(Function() Main.lblReporterStatus.Enabled))
                     ' The report menu item reports the call held in mnuSelectedText, here K1ABC.
                     Main.mnuSelectedText.Text = "K1ABC"
                     Main.PSKReporterToolStripMenuItem1.PerformClick()
                 End Sub)
            Assert.Equal({"Reporting to 127.0.0.1:" & port & " as N0CALL"}, msgs)
            Dim from As Net.IPEndPoint = Nothing
            ' Receive then waits at most three seconds; on timeout it throws and fails the test
            ' instead of hanging.
            server.Client.ReceiveTimeout = 3000
            ' The datagram is checked only for substrings, so its layout is not pinned down.
            Dim datagram = Text.Encoding.ASCII.GetString(server.Receive(from))
            Assert.Contains("K1ABC", datagram)
            Assert.Contains("N0CALL", datagram)
            Assert.Contains("PSK", datagram)

            OnUi(Sub()
                     WithModals(Sub() Main.PSKReporterToolStripMenuItem.PerformClick(),
                                Sub(f)
                                    ' Unchecking cbEnable turns reporting off and disables the
                                    ' status label.
                                    Find(Of CheckBox)(f, "cbEnable").Checked = False
                                    Find(Of Button)(f, "btnOK").PerformClick()
                                End Sub)
                     Assert.False(Main.lblReporterStatus.Enabled)
                     Main.PSKReporterToolStripMenuItem1.PerformClick()
                 End Sub)
            ' Half a second for a datagram that must not come; Available counts bytes waiting on
            ' the socket.
            Threading.Thread.Sleep(500)
            Assert.Equal(0, server.Available)
        End Using
    End Sub

End Class
