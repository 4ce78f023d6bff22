''' <summary>
''' Shows a modal message box with a caption, a message and an icon chosen by message type, which
''' closes on OK or after a countdown. ShowForm sets the countdown, starts the timer and then blocks
''' in ShowDialog, while each timer tick lowers the count.
''' </summary>
Public Class FrmMessage
    Dim _closeTime As Integer

    Private Sub btnOK_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Public Sub ShowForm(ByVal caption As String, _
    ByVal message As String, _
    ByVal messageType As Common.MessageType, Optional ByVal xSeconds As Integer = 3)
        _closeTime = xSeconds

        Me.Text = caption
        lblTitle.Text = message

        'Uses standard buttons and catage type
        Select Case messageType
            Case Common.MessageType.Information
                picIcon.Image = My.Resources.infor_icon

            Case Common.MessageType.Warning
                picIcon.Image = My.Resources.warning_icon

            Case Common.MessageType.Err
                picIcon.Image = My.Resources.error_icon
        End Select
        ' The timer must start before ShowDialog, because ShowDialog does not return until the
        ' form closes.
        Timer1.Enabled = True
        Me.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        _closeTime -= 1
        ' Only an exact zero closes the form, so a starting count of zero or less never reaches
        ' it.
        If _closeTime = 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmMessage_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
