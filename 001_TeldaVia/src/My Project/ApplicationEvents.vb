Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' An error nothing catches opens the error report with the error under "Error Output:";
        ''' the program goes on.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim report As New FrmDebug
            report.rtfError.AppendText(e.Exception.ToString & vbCrLf)
            report.ShowDialog()
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
