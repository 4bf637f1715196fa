Imports System.IO
Imports TeldaVia

''' <summary>
''' The update check against Debian's pyftpdlib serving a folder on this machine.
''' </summary>
Public Class UpdateTests

    <Fact>
    Sub OnlyANewerVersionOffersTheUpdateAndItIsFetched()
        ' A GUID in "N" format gives each run its own folder, served as the FTP root.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "updates" & Guid.NewGuid.ToString("N"))).FullName
        File.WriteAllText(Path.Combine(folder, "TeldaVia.zip"), "package")
        ' The listener is started and stopped only to learn a free loopback port for the FTP
        ' server.
        Dim l = StartListener()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & port & " -d """ & folder & """") With {.UseShellExecute = False, .RedirectStandardError = True})
        Try
            ' Gives the server time to start listening before the program connects.
            Threading.Thread.Sleep(1500)
            OnUi(Sub()
                     StartProgram()
                     MySettings.UpdateServer = "ftp://127.0.0.1:" & port & "/"
                     Dim current = GetType(Form1).Assembly.GetName().Version
                     For Each offered In {New Version(current.Major + 1, 0, 0, 0), current, New Version(0, 9, 0, 0)}
                         File.WriteAllText(Path.Combine(folder, "version.txt"), offered.ToString)
                         WithModals(Sub() Main.CheckForUpdateToolStripMenuItem.PerformClick())
                         Assert.Equal(offered > current, Main.mnuUpdate.Visible)
                         If offered > current Then
                             Dim msgs = WithModals(Sub() Main.mnuUpdate.PerformClick())
                             ' The package is saved in DataFolder as TeldaVia-<version>.zip with
                             ' the served contents.
                             Dim saved = Path.Combine(DataFolder, "TeldaVia-" & offered.ToString & ".zip")
                             Assert.Equal({"The update is saved as " & saved}, msgs)
                             Assert.Equal("package", File.ReadAllText(saved))
                         End If
                     Next

                     ' No server listens on the next port, so the check must end in exactly one
                     ' message box.
                     MySettings.UpdateServer = "ftp://127.0.0.1:" & (port + 1) & "/"
                     Dim unreachable = WithModals(Sub() Main.CheckForUpdateToolStripMenuItem.PerformClick())
                     Assert.StartsWith("The update server cannot be reached", Assert.Single(unreachable))
                 End Sub)
        Finally
            server.Kill()
        End Try
    End Sub

End Class
