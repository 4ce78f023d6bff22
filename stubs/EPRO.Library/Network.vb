' Stand-in for the maker's EPRO.Library v3.5 network helpers (not to be had): plain HTTP through the
' framework's WebClient.
Imports System.Net

Namespace Global.EPRO.Library.v3._5.Network

    ''' <summary>Fetches the text an address answers with.</summary>
    Public Class EHttpRequest
        Public Property TimeoutMilliseconds As Integer = 10000

        Public Function GetText(url As String) As String
            Dim request = WebRequest.Create(url)
            request.Timeout = TimeoutMilliseconds
            Using response = request.GetResponse(), reader As New IO.StreamReader(response.GetResponseStream())
                Return reader.ReadToEnd()
            End Using
        End Function
    End Class

    Public Class EWebClient
        ''' <summary>Saves what the address answers to the file; False when the download fails.</summary>
        Public Function DownloadFileFromURLSync(url As String, fileName As String) As Boolean
            Try
                Using client As New WebClient()
                    client.DownloadFile(url, fileName)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    Public NotInheritable Class Network
        ''' <summary>
        ''' Asks the address for the latest version; True, with that version, when it is newer than the
        ''' current one. An unreachable address or an answer that is no version means no update.
        ''' </summary>
        Public Shared Function CheckForUpdate(url As String, currentVersion As String, request As EHttpRequest, ByRef newVersion As String) As Boolean
            Try
                Dim answer As String = request.GetText(url).Trim()
                Dim latest As Version = Nothing
                If Version.TryParse(answer, latest) AndAlso latest > Version.Parse(currentVersion) Then
                    newVersion = answer
                    Return True
                End If
            Catch ex As Exception
            End Try
            Return False
        End Function
    End Class

End Namespace
