Imports System.Text.RegularExpressions
Imports TeldaVia

''' <summary>
''' Checks the configuration window's view and save, and the report window that an unhandled
''' exception opens.
''' </summary>
Public Class ReportTests

    <Fact>
    Sub TheConfigurationWindowShowsTheSettingsAndASavedChangeIsReadOnTheNextStart()
        OnUi(Sub()
                 StartProgram()
                 Dim shown As String = ""
                 WithModals(Sub() Main.EditShowConfigurationToolStripMenuItem.PerformClick(),
                            Sub(f)
                                Dim txt = Find(Of TextBox)(f, "txtFile")
                                ' Captured before the edit, so shown holds the settings as the
                                ' window loaded them.
                                shown = txt.Text
                                ' The pattern takes the quoted value after "Grid" up to the next
                                ' quote and replaces only that value.
                                txt.Text = Regex.Replace(txt.Text, """Grid"": ""[^""]*""", """Grid"": ""QQ11ab""")
                                Find(Of Button)(f, "btnSave").PerformClick()
                            End Sub)
                 Assert.Contains("""Callsign"": """ & MySettings.Callsign & """", shown)
                 ' Starting the program again reloads the settings from the saved file, so the new
                 ' grid shows the save reached disk.
                 StartProgram()
                 Assert.Equal("QQ11ab", MySettings.Grid)
             End Sub)
    End Sub

    <Fact>
    Sub AnUnhandledErrorOpensTheReportAndCopyPutsItOnTheClipboard()
        OnUi(Sub()
                 ' A new MyApplication instance is used; its private handler is found by
                 ' reflection and called with the instance as sender.
                 Dim app As New Global.TeldaVia.My.MyApplication
                 Dim handler = app.GetType.GetMethod("MyApplication_UnhandledException", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                 ' ExitApplication starts true and the handler must clear it, so the program keeps
                 ' running after the report.
                 Dim args As New ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidOperationException("rig went away"))
                 Dim report As String = ""
                 WithModals(Sub() handler.Invoke(app, {app, args}),
                            Sub(f)
                                report = Find(Of RichTextBox)(f, "rtfError").Text
                                Find(Of Button)(f, "btnCopy").PerformClick()
                                ' The answer closes the report itself, since WithModals hands
                                ' modals other than message boxes to the answer without closing
                                ' them.
                                f.Close()
                            End Sub)
                 Assert.Matches("Error Output:\s+System.InvalidOperationException: rig went away", report)
                 Assert.False(args.ExitApplication)
                 Assert.Contains("rig went away", Clipboard.GetText())
             End Sub)
    End Sub

End Class
