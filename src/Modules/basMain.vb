' Holds application-wide state and startup checks: a shared HTTP request, the license object, the
' logger and the install path. isApplicationReady runs in order an update check, cleanup of a
' leftover AppData folder, the license cross-check and an interval-settings download, and returns
' False to stop loading. Main hands off to an application framework that starts from the splash
' form.
Imports MyPetRecord.Modules
Imports CODERiT.Licensing.v._3._5
Imports CODERiT.Logger.v._3._5
Imports System.Net.Mail
Imports EPRO.Library.v4
Imports EPRO.Library.v3._5
Imports EPRO.Library.v3._5.Network
Imports CODERiT.PopUps.v3._5
Namespace Modules
Module basMain
    Public MyHttpRequest As New EHttpRequest

    ''' <summary>
    ''' Built when the module is first used; its arguments read the branding title and icon and the
    ''' payment page path at that moment.
    ''' </summary>
    Public MySoftwareLicense As New LC(MyHttpRequest, System.Windows.Forms.Application.ProductName, BrandProductTitle, My.Application.Info.Version.ToString, My.Application.GetType(), "YOUR_LICENSE_APP_ID", Now, "https://www.vendor.example/LicenseController/LicenseController.php", "licensing@vendor.example", getPaymentURL(), BrandIcon, 2, LC.LicenseType.Trial, 21, True, 0, 10)

    Private Logger As Log1 = New Log1(GetType(basMain)).Load(Log1.Modes.Local, True)
    Public ReadOnly Property ApplicationPath() As String
        Get
            Return FileIO.FileSystem.GetParentPath(Application.ExecutablePath)
        End Get
    End Property

    Public ReadOnly Property MyLogFile() As Log1
        Get
            Return Logger
        End Get
    End Property

    Private Function getPaymentURL() As String
        Dim tmpURL As String = $"file:///{ApplicationPath}/mpr_pay.html".Replace("\", "/")
        Return tmpURL
    End Function

    Public Function GetEditedText(Text As String) As String
        Dim nameOfBrand As String = BrandName
        ' Division binds first, so 20-character text with a 7-character brand gives CInt(110 - 20
        ' - 3.5) = 86 spaces. Text long enough to make the count negative makes Space throw.
        Return $"{Text}{Space(CInt(110 - Len(Text) - Len(nameOfBrand) / 2))}{nameOfBrand}"
    End Function
    ''' <summary>
    ''' Checks The BootLog, the licensing system, etc
    ''' </summary>
    ''' <returns>True if Application Can run, False if it can't</returns>
    Public Function isApplicationReady() As Boolean
        ' A confirmed update launches the updater silently and stops startup, so licensing is
        ' never checked in that run.
        If basSoftwareUpdater.doWantToUpdateSoftware(False) Then
            basSoftwareUpdater.launchUpdateSoftware(True)
            Return False
        End If


        Try
            Dim DeleteOnStartupExists As Boolean = IO.Directory.Exists($"{Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)}\deleteonstartup")
            If DeleteOnStartupExists Then
                FileIO.FileSystem.DeleteDirectory($"{Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)}\deleteonstartup", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        Catch ex As Exception
            ' Cleanup failures are only logged and do not block startup.
            MyLogFile.Write(New CODERiT.Logger.v._3._5.Exceptions.EException(ex))
        End Try

        'Cross check data for license
        With MySoftwareLicense
            If Not .CrossCheck Then
                If .is_SoftwareHacked Then
                    FixedWindow.errorMsg("Hacking Activity Detected With Your Software License", CODERiT.PopUps.v3._5.Enumerations.DurationTypes.Pop_Duration_5_seconds, "Error Occurred")
                    .InvokeSoftwareUnlock()
                    Return False
                End If
                FixedWindow.TimedPopUp("This software is NOT licensed!", "MESSAGE", 3, CODERiT.PopUps.v3._5.Enumerations.MessageTypes.Information, CODERiT.PopUps.v3._5.Enumerations.ReturnTypes.None)

                ' Only a failed request or registration stops loading; success falls through to
                ' the download below.
                Dim l As Boolean = .InvokeLicenseRequestOrRegister
                If Not l Then
                    'Do not proceed with application loading. could not license!
                    Return False
                End If
            End If
        End With

        ' The download target is a relative path, so the working directory is moved to the
        ' executable's folder first.
        ChDir(FileIO.FileSystem.GetParentPath(Application.ExecutablePath))
        Dim downSuccess As Boolean = New EWebClient().DownloadFileFromURLSync(My.Settings.IntervalSettingURL, "IntervalSetting.xml")
        If downSuccess Then
            Dim filename As String = $"{Application.StartupPath}\{Common.IntervalSettingFileName}"
            If IO.File.Exists(filename) Then
                Dim FileText As String = IO.File.ReadAllText(filename)
                ' Turns each backslash-quote back into a plain quote and rewrites the file in
                ' place; a failed download still returns True.
                FileText = Replace(FileText, "\""", """")
                IO.File.WriteAllText(filename, FileText)
            End If
        End If
        Return True
    End Function

    Sub Main()
        Dim appFW As New ApplicationFramework(New Forms.FrmSplash, ApplicationFramework.ShutdownModes.Windows_Closed, True, True)
    End Sub
End Module
End Namespace
