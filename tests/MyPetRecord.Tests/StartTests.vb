Imports System.Net
Imports MyPetRecord.Modules

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Start-up tests; the program's update setting is pointed at a local listener so the update check
''' reads a chosen version.
''' </summary>
Public Class StartTests
    Public Sub New()
        Ui.Reset()
    End Sub

    ''' <summary>Answers every request to a local address with the given text, for as long as the test runs.</summary>
    Private Shared Function Serve(answer As String) As HttpListener
        ' A random port from 20000 to 39999 keeps the tests' listeners apart on one address.
        Dim port = New Random().Next(20000, 40000)
        Dim listener As New HttpListener
        listener.Prefixes.Add($"http://127.0.0.1:{port}/")
        listener.Start()
        ' The loop answers every request with the same text; once the listener stops, GetContext
        ' throws, the empty Catch swallows it and IsListening ends the loop.
        Threading.Tasks.Task.Run(Sub()
                                     While listener.IsListening
                                         Try
                                             Dim context = listener.GetContext()
                                             Dim body = Text.Encoding.UTF8.GetBytes(answer)
                                             context.Response.OutputStream.Write(body, 0, body.Length)
                                             context.Response.Close()
                                         Catch ex As Exception
                                         End Try
                                     End While
                                 End Sub)
        ' The update check reads its version from this setting, so from here on it talks to the
        ' listener.
        Global.MyPetRecord.My.MySettings.Default("UpdateSoftwareURL") = $"http://127.0.0.1:{port}/mpr.php?qry=version"
        Return listener
    End Function

    Private Shared ReadOnly Property CurrentVersion As String
        Get
            ' Serving the running executable's own file version makes the update check see no
            ' newer version.
            Return FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        End Get
    End Property

    <Fact>
    Public Sub StartStopsAtTheLicenceRefusal()
        ' A leftover folder under deleteonstartup; a completed start-up must remove the whole
        ' deleteonstartup folder.
        Dim leftOver = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "deleteonstartup", "temp_1")
        IO.Directory.CreateDirectory(leftOver)
        Using Serve(CurrentVersion)
            Dim splash As New Forms.FrmSplash
            splash.Show()
            ' Nine seconds of pumping lets the splash's timed steps run through the licence
            ' refusal, after which no main form may be open.
            Ui.Pump(9000)
            Assert.True(splash.IsDisposed)
            Assert.False(IO.Directory.Exists(IO.Path.GetDirectoryName(leftOver)))
            Assert.Contains("This software is NOT licensed!", Ui.Said)
            Assert.Contains(Ui.Said, Function(s) s.Contains("refused"))
            Assert.Empty(Application.OpenForms.OfType(Of FrmMain))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateCheckAnswersNewerAndEqualVersions()
        Using Serve("999.0.0.0")
            ' A newer served version asks to update; an equal one does not.
            Assert.True(basSoftwareUpdater.doWantToUpdateSoftware(True))
        End Using
        Using Serve(CurrentVersion)
            Assert.False(basSoftwareUpdater.doWantToUpdateSoftware(True))
        End Using
    End Sub

    <Fact>
    Public Sub NewerVersionAcceptedStopsTheStart()
        Using Serve("999.0.0.0")
            ' Answer Yes accepts the update, so start-up stops before the licence check.
            Assert.False(basMain.isApplicationReady())
            Assert.Contains(Ui.Said, Function(s) s.Contains("Version: 999.0.0.0"))
            Assert.DoesNotContain("This software is NOT licensed!", Ui.Said)
        End Using
    End Sub

    <Fact>
    Public Sub LicenceButtonIsRefused()
        Dim main As New FrmMain
        main.Show()
        ' The private click handler is called through reflection, as a click on the button would.
        Ui.Click(main, "cmdLicense_Click")
        Assert.Contains(Ui.Said, Function(s) s.Contains("refused"))
        main.Close()
    End Sub
End Class
