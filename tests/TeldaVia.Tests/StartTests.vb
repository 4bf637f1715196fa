Imports System.IO
Imports TeldaVia

''' <summary>
''' Checks first-start setup, saving on stop, and the import of an XML profile.
''' </summary>
Public Class StartTests

    <Fact>
    Sub FirstStartAsksForTheCallsignAndTheSettingsSurviveARestart()
        OnUi(Sub()
                 Dim asked As Boolean
                 ' fresh starts without settings; asked is set by each modal answered, so it ends
                 ' true only if the last one is frmPersonal.
                 StartProgram(fresh:=True, answer:=Sub(f)
                                                       asked = f.Name = "frmPersonal"
                                                       EnterCallsign(f)
                                                   End Sub)
                 Assert.True(asked)
                 Assert.Equal("N0CALL", MySettings.Callsign)
                 Assert.True(Main.Visible)
                 Assert.True(Main.Wf.Visible)
                 MySettings.Grid = "FN31PR"
                 ' Stopping writes the settings, so the grid set just before must be in the config
                 ' file.
                 StopProgram()
                 Assert.Contains("FN31PR", File.ReadAllText(ConfigFile))

                 asked = False
                 ' A normal start with saved settings must open no modal at all.
                 StartProgram(answer:=Sub(f) asked = True)
                 Assert.False(asked)
                 Assert.Equal("N0CALL", MySettings.Callsign)
                 Assert.Equal("FN31PR", MySettings.Grid)
             End Sub)
    End Sub

    <Fact>
    Sub AnOldXmlProfileIsImportedOnce()
        OnUi(Sub()
                 StopProgram()
                 ' The program is stopped first, then the data folder recreated empty, so the XML
                 ' profile is the only source of settings.
                 If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
                 Directory.CreateDirectory(DataFolder)
                 ' Entities in the XML are decoded, so the macro text comes back with plain angle
                 ' brackets.
                 File.WriteAllText(MyConfigFile, "<profile><section name=""Personal""><entry name=""Callsign"">K1XYZ</entry></section>" &
                                   "<section name=""MacroBank2""><entry name=""ID3"">CQ</entry><entry name=""Text3"">CQ CQ de &lt;MYCALL&gt;</entry></section>" &
                                   "<section name=""Macro""><entry name=""BankNames"">A,B,C,D,E,F,G,H,I,J</entry></section></profile>")
                 Dim asked As Boolean
                 StartProgram(answer:=Sub(f) asked = True)
                 Assert.False(asked)
                 Assert.Equal("K1XYZ", MySettings.Callsign)
                 ' MacroBank2's third text is read back at MacroDef(1, 23); BankNames splits on
                 ' commas into a list indexed from zero, so index 2 is "C".
                 Assert.Equal("CQ CQ de <MYCALL>", MySettings.MacroDef(1, 23))
                 Assert.Equal("C", MySettings.MacroBankNames(2))
                 ' RequiresConvert is cleared after the import, which keeps the import from
                 ' running on later starts.
                 Assert.False(MySettings.RequiresConvert)
             End Sub)
    End Sub

End Class
