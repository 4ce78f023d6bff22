' Stand-in for the maker's CODERiT.PopUps v3.5 (not to be had): message windows that close by
' themselves after their time.
Namespace Global.CODERiT.PopUps.v3._5

    Namespace Enumerations
        Public Enum DurationTypes
            Pop_Duration_5_seconds = 5
        End Enum

        Public Enum MessageTypes
            Information
        End Enum

        Public Enum ReturnTypes
            None
        End Enum
    End Namespace

    Public NotInheritable Class FixedWindow
        Public Shared Sub errorMsg(message As String, duration As Enumerations.DurationTypes, title As String)
            TimedPopUp(message, title, CInt(duration), Enumerations.MessageTypes.Information, Enumerations.ReturnTypes.None)
        End Sub

        ''' <summary>Shows the message until OK is pressed or the seconds have passed.</summary>
        Public Shared Sub TimedPopUp(message As String, title As String, seconds As Integer, messageType As Enumerations.MessageTypes, returnType As Enumerations.ReturnTypes)
            Using window As New Form With {.Text = title, .Width = 380, .Height = 150, .StartPosition = FormStartPosition.CenterScreen,
                                           .FormBorderStyle = FormBorderStyle.FixedDialog, .TopMost = True, .ShowInTaskbar = False}
                window.Controls.Add(New Label With {.Text = message, .Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter})
                Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                window.Controls.Add(ok)
                window.AcceptButton = ok
                Dim closer As New Timer With {.Interval = Math.Max(1, seconds) * 1000}
                AddHandler closer.Tick, Sub()
                                            closer.Stop()
                                            window.Close()
                                        End Sub
                closer.Start()
                window.ShowDialog()
                closer.Dispose()
            End Using
        End Sub
    End Class

End Namespace
