' Stand-in for the maker's dllTelronexFTP (not to be had): queries the online pet album's MySQL database
' through MySqlConnector. The connection string was inside the maker's library; here it is the appSetting
' TelronexMySql of the program's config file, by default the stand-in MariaDB on this machine
' (stubs/servers/start).
Imports System.Configuration
Imports MySqlConnector

Namespace Global.dllTelronexFTP

    Public Class clsMySQL
        Private Shared ReadOnly Property ConnectionString As String
            Get
                Return If(ConfigurationManager.AppSettings("TelronexMySql"), "Server=127.0.0.1;Database=telronexc_mpr;User ID=mpr;Password=mpr-album")
            End Get
        End Property

        Public Function getRS(sql As String) As DataSet
            Dim result As New DataSet
            Using adapter As New MySqlDataAdapter(sql, ConnectionString)
                adapter.Fill(result)
            End Using
            Return result
        End Function

        Public Sub dbExec(sql As String)
            Using connection As New MySqlConnection(ConnectionString), command As New MySqlCommand(sql, connection)
                connection.Open()
                command.ExecuteNonQuery()
            End Using
        End Sub
    End Class

End Namespace
