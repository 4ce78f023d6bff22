' Stand-in for the maker's CODERiT.Logger v3.5 (not to be had): appends exceptions to a local log file.
Namespace Global.CODERiT.Logger.v._3._5

    Namespace Exceptions
        Public Class EException
            Public ReadOnly Property Exception As Exception

            Public Sub New(ex As Exception)
                Exception = ex
            End Sub
        End Class
    End Namespace

    Public Class Log1
        Public Enum Modes
            Local
        End Enum

        Private ReadOnly _source As Type
        Private _file As String

        Public Sub New(source As Type)
            _source = source
        End Sub

        ''' <summary>Logs to error.log beside the program.</summary>
        Public Function Load(mode As Modes, enabled As Boolean) As Log1
            If enabled Then _file = IO.Path.Combine(Application.StartupPath, "error.log")
            Return Me
        End Function

        Public Sub Write(entry As Exceptions.EException)
            If _file Is Nothing Then Return
            Try
                IO.File.AppendAllText(_file, $"{Now:u} {_source.FullName}: {entry.Exception}{Environment.NewLine}")
            Catch ex As Exception
            End Try
        End Sub
    End Class

End Namespace
