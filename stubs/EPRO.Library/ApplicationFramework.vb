' Stand-in for the maker's EPRO.Library v3.5 application framework (not to be had): shows the start
' form and runs the message loop until the shutdown mode says the program ends.
Namespace Global.EPRO.Library.v3._5

    Public Class ApplicationFramework
        Public Enum ShutdownModes
            Windows_Closed
        End Enum

        ''' <summary>With runNow the loop runs at once and returns when every window is closed.</summary>
        Public Sub New(startForm As Form, shutdownMode As ShutdownModes, enableVisualStyles As Boolean, runNow As Boolean)
            If enableVisualStyles Then Application.EnableVisualStyles()
            If Not runNow Then Return
            Dim context As New ApplicationContext
            Dim watch As New Timer With {.Interval = 200}
            AddHandler watch.Tick, Sub()
                                       If Application.OpenForms.Count = 0 Then
                                           watch.Stop()
                                           context.ExitThread()
                                       End If
                                   End Sub
            startForm.Show()
            watch.Start()
            Application.Run(context)
        End Sub
    End Class

End Namespace
