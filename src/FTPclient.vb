Imports System.Net

Namespace Utilities.FTP
    ''' <summary>
    ''' FTP client over FtpWebRequest. Hostname is the site's URL (with any base folder); remote
    ''' paths are appended to it.
    ''' </summary>
    Public Class FTPclient
        Public Property Hostname As String = ""
        Public Property Username As String = ""
        Public Property Password As String = ""

        Private Function Richiesta(ByVal remoto As String, ByVal metodo As String) As FtpWebRequest
            Dim r As FtpWebRequest = CType(WebRequest.Create(Hostname.TrimEnd("/"c) & "/" & remoto.Replace("\", "/").TrimStart("/"c)), FtpWebRequest)
            r.Credentials = New NetworkCredential(Username, Password)
            r.Method = metodo
            r.UseBinary = True
            r.UsePassive = True
            r.KeepAlive = False
            Return r
        End Function

        ''' <summary>
        ''' Streams the local file into the request in 32 KB chunks. The response is read only after
        ''' the Using block has closed the upload stream, because the transfer is complete only
        ''' then. Failures surface as exceptions, so the returned value is always True.
        ''' </summary>
        Public Function Upload(ByVal fileLocale As String, ByVal remoto As String, ByVal barra As ProgressBar) As Boolean
            Dim r = Richiesta(remoto, WebRequestMethods.Ftp.UploadFile)
            Using src = IO.File.OpenRead(fileLocale), dst = r.GetRequestStream()
                If barra IsNot Nothing Then
                    barra.Minimum = 0
                    barra.Maximum = 100
                End If
                Dim buf(32767) As Byte, n As Integer, tot As Long
                Do
                    n = src.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    dst.Write(buf, 0, n)
                    tot += n
                    ' The bar shows the percentage of bytes sent: 65536 of 200000 gives 32. An
                    ' empty file is skipped so there is no division by zero. DoEvents lets the bar
                    ' repaint during the blocking loop.
                    If barra IsNot Nothing AndAlso src.Length > 0 Then
                        barra.Value = CInt(tot * 100 \ src.Length)
                        Application.DoEvents()
                    End If
                Loop
            End Using
            r.GetResponse().Close()
            Return True
        End Function

        ''' <summary>
        ''' Stops before contacting the server if the local file exists and sovrascrivi is False.
        ''' Otherwise it creates or truncates the file and copies the whole response stream into it.
        ''' </summary>
        Public Function Download(ByVal remoto As String, ByVal fileLocale As String, Optional ByVal sovrascrivi As Boolean = False) As Boolean
            If IO.File.Exists(fileLocale) AndAlso Not sovrascrivi Then
                Throw New ApplicationException("Il file " & fileLocale & " esiste già")
            End If
            Dim r = Richiesta(remoto, WebRequestMethods.Ftp.DownloadFile)
            Using resp = r.GetResponse(), src = resp.GetResponseStream(), dst = IO.File.Create(fileLocale)
                src.CopyTo(dst)
            End Using
            Return True
        End Function

        ''' <summary>
        ''' Asks the server for the file size. Any WebException, whatever its cause, yields False;
        ''' other exceptions propagate.
        ''' </summary>
        Public Function FtpFileExists(ByVal remoto As String) As Boolean
            Try
                Dim r = Richiesta(remoto, WebRequestMethods.Ftp.GetFileSize)
                r.GetResponse().Close()
                Return True
            Catch ex As WebException
                Return False
            End Try
        End Function
    End Class
End Namespace
