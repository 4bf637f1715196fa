Imports System.IO
Imports System.Net

''' <summary>
''' Reads and fetches files from the update server over FTP, on .NET's FtpWebRequest.
''' </summary>
Public Class FTPclient

    ''' <summary>
    ''' The text of the file at url, e.g. "ftp://host/version.txt".
    ''' </summary>
    Public Function ReadText(url As String) As String
        Dim req = CType(WebRequest.Create(url), FtpWebRequest)
        req.Method = WebRequestMethods.Ftp.DownloadFile
        Using resp = req.GetResponse(), reader As New StreamReader(resp.GetResponseStream())
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Saves the file at url as localFile.
    ''' </summary>
    Public Sub Download(url As String, localFile As String)
        Dim req = CType(WebRequest.Create(url), FtpWebRequest)
        req.Method = WebRequestMethods.Ftp.DownloadFile
        Using resp = req.GetResponse(), src = resp.GetResponseStream(), dst = File.Create(localFile)
            src.CopyTo(dst)
        End Using
    End Sub

End Class
