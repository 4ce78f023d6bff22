' Stand-in for the maker's dllTelronexFTP (not to be had): uploads to the online pet album's FTP server.
' The server, user, password and folder were inside the maker's library; here they are the appSettings
' TelronexFtpServer, TelronexFtpUser, TelronexFtpPassword and TelronexFtpFolder of the program's config
' file, by default the stand-in server on this machine (stubs/servers/start).
Imports System.Configuration
Imports System.Net

Namespace Global.dllTelronexFTP

    Public Class clsFTPConnection
        Public Event UploadProcess(current As Long, total As Long)
        Public Event UploadCompleted()

        Public Property FTPRelativeURL As String = DefaultFTPRelativeURL
        Public Property LastUploadedFilePath As String

        Public ReadOnly Property DefaultFTPRelativeURL As String
            Get
                Return If(ConfigurationManager.AppSettings("TelronexFtpFolder"), "/public_html/petalbum/")
            End Get
        End Property

        ''' <summary>
        ''' Sends the file to FTPRelativeURL under remoteName, making the folders it lacks. Without
        ''' overwrite an existing remote file is refused. True when the file was sent.
        ''' </summary>
        Public Function Upload(localFile As String, overwrite As Boolean, remoteName As String) As Boolean
            Try
                Dim folder = "/" & FTPRelativeURL.Trim("/"c)
                Dim path = ""
                For Each part In folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                    path &= "/" & part
                    Try
                        Send(WebRequestMethods.Ftp.MakeDirectory, path).Close()
                    Catch ex As WebException
                    End Try
                Next
                Dim remoteFile = folder & "/" & remoteName
                If Not overwrite Then
                    Try
                        Send(WebRequestMethods.Ftp.GetFileSize, remoteFile).Close()
                        Return False
                    Catch ex As WebException
                    End Try
                End If
                Dim request = Create(WebRequestMethods.Ftp.UploadFile, remoteFile)
                Using source = IO.File.OpenRead(localFile), target = request.GetRequestStream()
                    Dim buffer(8191) As Byte
                    Dim sent As Long = 0
                    Dim count = source.Read(buffer, 0, buffer.Length)
                    While count > 0
                        target.Write(buffer, 0, count)
                        sent += count
                        RaiseEvent UploadProcess(sent, source.Length)
                        count = source.Read(buffer, 0, buffer.Length)
                    End While
                End Using
                request.GetResponse().Close()
                LastUploadedFilePath = remoteFile
                RaiseEvent UploadCompleted()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Shared Function Create(method As String, path As String) As FtpWebRequest
            Dim request = DirectCast(WebRequest.Create("ftp://" & If(ConfigurationManager.AppSettings("TelronexFtpServer"), "127.0.0.1") & path), FtpWebRequest)
            request.Method = method
            request.Credentials = New NetworkCredential(If(ConfigurationManager.AppSettings("TelronexFtpUser"), "mprftp"),
                                                        If(ConfigurationManager.AppSettings("TelronexFtpPassword"), "mpr-album"))
            request.UsePassive = True
            Return request
        End Function

        Private Shared Function Send(method As String, path As String) As WebResponse
            Return Create(method, path).GetResponse()
        End Function
    End Class

End Namespace
