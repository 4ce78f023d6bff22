Imports System.Drawing
Imports System.Windows.Forms
Imports MyPetRecord.Modules

Namespace Forms
Public Class FrmSplash

#Region "Private Methods"

    Private Sub TmrLoadTick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles tmrLoad.Tick

        ' tmrLoad keeps the default 100 ms interval, so 30 ticks take about three seconds. It
        ' stops at Maximum, so Value never passes it.
        prgLoading.Value += 1

        If prgLoading.Value = prgLoading.Maximum Then
            'Stop timer
            tmrLoad.Enabled = False
            'Continue to initialize application
            ContinueInitialization()
        End If
    End Sub

    Private Sub FrmSplash_FormClosing(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    Private Sub FrmSplashLoad(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load

        'Get the application properties
        lblVersion.Text = "Version " & Application.ProductVersion
        ' "MY PET RECORD" becomes "My Pet Record".
        lblBrandProductTitle.Text = StrConv(basBrandedInformation.BrandProductTitle, VbStrConv.ProperCase)

        'Setup the splash screen
        If Not basBrandedInformation.SplashImage Is Nothing Then _
        Me.BackgroundImage = basBrandedInformation.SplashImage


        Me.Text = GetEditedText(Me.Text)
        Me.Icon = basBrandedInformation.BrandIcon

        'Start the time as soon as the form is loaded
        tmrLoad.Enabled = True

    End Sub

    Private Sub ContinueInitialization()

        'Load the application
        If isApplicationReady() Then

            'Create an instance of the main initial form
            Dim main = New FrmMain()
            ' The main form is shown before the splash closes. If the application is not ready,
            ' the splash still closes with no main form.
            main.Show()

        End If

        'Unload the form
        Me.Close()

    End Sub

#End Region

End Class
End Namespace
