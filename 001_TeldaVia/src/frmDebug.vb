Imports System.IO

Public Class FrmDebug

    ''' <summary>
    ''' On Error Resume Next below means a failing step, such as an assembly without a file path, is
    ''' skipped and the rest of the report is still built.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        On Error Resume Next

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        rtfError.AppendText("[Erase this text and add any additional information for the developers, above the line]" & vbCrLf)
        rtfError.AppendText("---------------------------------------------------------------------------------------" & vbCrLf)

        rtfError.AppendText("Product Name:      " & My.Application.Info.ProductName & vbCrLf)
        rtfError.AppendText("Product Version:   " & My.Application.Info.Version.ToString & vbCrLf)

        'Get a list of dll files which we've loaded into memory (i.e. dependencies)
        Dim AsmList As New List(Of System.Reflection.Assembly)
        For Each Dll As System.Reflection.Assembly In My.Application.Info.LoadedAssemblies
            AsmList.Add(Dll)
        Next

        'Sort list by assembly name
        Dim ddComp As New AsmComparer
        AsmList.Sort(ddComp)
        rtfError.AppendText(vbCrLf) 'Extra newline to separate files from app info.

        ' Only assemblies whose folder matches the application folder are listed, compared
        ' upper-cased so path casing does not exclude them.
        For Each Asm As System.Reflection.Assembly In AsmList
            'Process only dlls from this app
            If Path.GetDirectoryName(Asm.Location).ToUpper = My.Application.Info.DirectoryPath.ToUpper Then
                'Exclude the main application image (since its info already listed)
                If Asm.Location.ToUpper <> Application.ExecutablePath.ToUpper Then
                    rtfError.AppendText("Loaded Assembly:   " & Asm.ToString & vbCrLf)
                End If
            End If
        Next

        rtfError.AppendText(vbCrLf) 'Extra newline to separate files from OS info.

        rtfError.AppendText("OS Name:       " & My.Computer.Info.OSFullName & vbCrLf)
        rtfError.AppendText("OS Version:    " & My.Computer.Info.OSVersion & vbCrLf)
        rtfError.AppendText("OS Platform:       " & IIf(Environment.Is64BitOperatingSystem, "x64", "x86") & vbCrLf)

        ' Free comes first, then total, each scaled by FormatBytes.
        rtfError.AppendText("Physical Memory:   " & FormatBytes(My.Computer.Info.AvailablePhysicalMemory) & " / " & FormatBytes(My.Computer.Info.TotalPhysicalMemory) & " (Free / Total)" & vbCrLf)
        rtfError.AppendText("Virtual Memory:    " & FormatBytes(My.Computer.Info.AvailableVirtualMemory) & " / " & FormatBytes(My.Computer.Info.TotalVirtualMemory) & " (Free / Total)" & vbCrLf)

        rtfError.AppendText(vbCrLf) 'Extra newline to separate files from OS info.
        rtfError.AppendText("Error Output:" & vbCrLf)
    End Sub

    Public Class AsmComparer
        Implements IComparer(Of System.Reflection.Assembly)

        ''' <summary>
        ''' Orders by full display name (name, version, culture, key token), using a
        ''' culture-sensitive, case-sensitive comparison.
        ''' </summary>
        Public Function Compare(x As Reflection.Assembly, y As Reflection.Assembly) As Integer Implements IComparer(Of Reflection.Assembly).Compare
            Return String.Compare(x.ToString, y.ToString)
        End Function
    End Class

    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        'COPY BUTTON ***********
        ' Both formats in one data object: a second SetText would replace the first.
        Dim report As New DataObject
        report.SetText(rtfError.Text, TextDataFormat.Text)
        report.SetText(rtfError.Rtf, TextDataFormat.Rtf)
        My.Computer.Clipboard.SetDataObject(report)
    End Sub

    ''' <summary>
    ''' Thresholds step by 1000, but divisors are powers of 1024. For example, 999,999 bytes gives
    ''' 976.56KB and 2,000,000 gives 1.91MB. Values below 1000, including negatives, are shown as
    ''' raw bytes.
    ''' </summary>
    Private Function FormatBytes(bytes As Long) As String
        Dim output As String
        If bytes < 1000L Then
            output = bytes & "B"
        ElseIf bytes < 1000000L Then
            output = FormatNumber(bytes / 1024.0, 2) & "KB"
        ElseIf bytes < 1000000000L Then
            output = FormatNumber(bytes / 1048576.0, 2) & "MB"
        Else
            output = FormatNumber(bytes / 1073741824.0, 2) & "GB"
        End If

        Return output
    End Function

    Private Sub BtnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        Try
            Using SmtpServer As New System.Net.Mail.SmtpClient, mail As New Net.Mail.MailMessage
                SmtpServer.UseDefaultCredentials = True
                SmtpServer.Port = 587
                SmtpServer.EnableSsl = True
                SmtpServer.Host = "smtp.gmail.com"

                ' The sender address comes from the user's settings, and an invalid value throws into
                ' the handler below.
                mail.From = New System.Net.Mail.MailAddress(globalstuff.MySettings.EMail)
                mail.To.Add("support@mailbox.example")
                mail.Subject = "Email Sending"
                mail.IsBodyHtml = False
                mail.Body = rtfError.Text
                SmtpServer.Send(mail)
                MsgBox("Mail Sent")
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs whether sending succeeded or failed.
        Me.Close()
    End Sub

End Class
