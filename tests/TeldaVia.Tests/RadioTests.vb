Imports TeldaVia

Public Class RadioTests

    Private Shared Sub UseDummyRig(listener As Net.Sockets.TcpListener)
        Main.Rig.Rig_Model = 1
        Main.Rig.Rig_Port = "Network"
        Main.Rig.Rig_NetAddress = "127.0.0.1"
        Main.Rig.Rig_NetPort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port.ToString
        Main.Rig.Rig_AutoModes = False
    End Sub

    <Fact>
    Sub ARigThatCannotBeOpenedShowsTheErrorAndStaysOff()
        OnUi(Sub()
                 StartProgram()
                 Main.Rig.Rig_Model = 3073
                 Main.Rig.Rig_Port = "/dev/ttyNOTHERE"
                 Dim msgs = WithModals(Sub() Main.EnableToolStripMenuItem.PerformClick())
                 Assert.Contains(msgs, Function(m) m.StartsWith("rig_open: error"))
                 Assert.False(Main.RadioEnable)
                 Assert.False(Main.EnableToolStripMenuItem.Checked)
             End Sub)
    End Sub

End Class
