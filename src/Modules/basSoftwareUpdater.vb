' Compares the running executable's file version against the update URL from settings, optionally
' asks the user, and starts the bundled updater program.
Imports CODERiT.PopUps.v3._5
Imports EPRO.Library.v3._5.Network


Namespace Modules
Module basSoftwareUpdater
    Public Function doWantToUpdateSoftware(silentMode As Boolean) As Boolean
        Dim newVersion As String = String.Empty
        ' newVersion is passed in so the offered version can appear in the prompt.
        If EPRO.Library.v3._5.Network.Network.CheckForUpdate(My.Settings.UpdateSoftwareURL, FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, MyHttpRequest, newVersion) Then

            If Not silentMode Then
                Dim resp = MsgBox($"A New Update has been found. Version: {newVersion} {Environment.NewLine}Would you like to download and install the update now?", MsgBoxStyle.SystemModal Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                ' Silent mode skips the prompt and reports any found update as wanted.
                If resp = MsgBoxResult.No Then
                    Return False
                End If
            End If
            Return True
        End If
        Return False
    End Function

    Public Sub launchUpdateSoftware(silentMode As Boolean)
        Try
            Dim cmdLine As String = Nothing
            If silentMode Then cmdLine = "-silentmode"
            ' Any failure to start or activate the updater is caught and ignored here.
            Dim ps = Process.Start(Application.StartupPath & "\Updater\Updater.exe", cmdLine)
            AppActivate(ps.Id)
        Catch ex As Exception
        End Try
    End Sub

End Module

End Namespace
