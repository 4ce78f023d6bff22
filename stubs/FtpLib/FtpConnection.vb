' Stand-in for FtpLib (a WinINet FTP wrapper, not to be had): the members Common calls, doing real FTP
' through the framework's FtpWebRequest.
Imports System.Net

Namespace Global.FtpLib

    Public Class FtpConnection
        Private ReadOnly _credentials As NetworkCredential
        Private ReadOnly _server As String
        Private _root As Uri
        Private _current As String = "/"

        Public Sub New(host As String, username As String, password As String)
            _server = host
            _credentials = New NetworkCredential(username, password)
        End Sub

        Public Sub Open()
            _root = New Uri(If(_server.Contains("://"), _server, "ftp://" & _server))
        End Sub

        ''' <summary>Checks the credentials by asking for the listing of the root folder.</summary>
        Public Sub Login()
            Call Send(WebRequestMethods.Ftp.ListDirectory, "/")
        End Sub

        Public Function DirectoryExists(path As String) As Boolean
            Try
                Call Send(WebRequestMethods.Ftp.ListDirectory, Resolve(path) & "/")
                Return True
            Catch ex As WebException
                Return False
            End Try
        End Function

        Public Sub CreateDirectory(path As String)
            Call Send(WebRequestMethods.Ftp.MakeDirectory, Resolve(path))
        End Sub

        Public Sub SetCurrentDirectory(path As String)
            _current = Resolve(path)
        End Sub

        Public Function FileExists(name As String) As Boolean
            Try
                Call Send(WebRequestMethods.Ftp.GetFileSize, Resolve(name))
                Return True
            Catch ex As WebException
                Return False
            End Try
        End Function

        Public Sub PutFile(localFile As String, remoteName As String)
            Dim request = CreateRequest(WebRequestMethods.Ftp.UploadFile, Resolve(remoteName))
            Using source = IO.File.OpenRead(localFile), target = request.GetRequestStream()
                source.CopyTo(target)
            End Using
            request.GetResponse().Close()
        End Sub

        ''' <summary>
        ''' In this stub Close only forgets the root address, so later calls throw until Open runs
        ''' again, and each FtpWebRequest makes its own connection; FtpLib's Close instead releases
        ''' the WinINet handles its session kept open.
        ''' </summary>
        Public Sub Close()
            _root = Nothing
        End Sub

        Private Function Resolve(path As String) As String
            If path.StartsWith("/") Then Return path
            Return _current.TrimEnd("/"c) & "/" & path
        End Function

        Private Function CreateRequest(method As String, path As String) As FtpWebRequest
            If _root Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Dim request = DirectCast(WebRequest.Create(New Uri(_root, path)), FtpWebRequest)
            request.Method = method
            request.Credentials = _credentials
            request.UsePassive = True
            Return request
        End Function

        Private Function Send(method As String, path As String) As String
            Using response = CreateRequest(method, path).GetResponse(), reader As New IO.StreamReader(response.GetResponseStream())
                Return reader.ReadToEnd()
            End Using
        End Function
    End Class

End Namespace
