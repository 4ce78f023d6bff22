''' <summary>
''' Shows a modal message whose icon follows the message type and which closes itself by countdown.
''' ShowForm stores the count before enabling the timer and opening the dialog, and each tick
''' subtracts one.
''' </summary>
Public Class frmVotingNotAllowed
    Private _closeTime As Integer 'By default close form after 1 second

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Public Sub ShowForm(ByVal caption As String, ByVal message As String, ByVal msgType As MessageType, Optional ByVal xSeconds As Integer = 1)
        '_closeTime as xSeconds
        _closeTime = xSeconds
        Me.Text = caption
        lblTitle.Text = message
        Select Case msgType
            Case MessageType.Information
                picIcon.Image = My.Resources.infor_icon
            Case MessageType.Warning
                picIcon.Image = My.Resources.warning_icon
            Case MessageType.Err
                picIcon.Image = My.Resources.error_icon
        End Select
        Timer1.Enabled = True
        Me.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        _closeTime = _closeTime - 1
        ' With xSeconds 3 it closes on the third tick; a count of 0 or less never equals zero
        ' here, so only the OK button or closing the window ends it.
        If _closeTime = 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub cmdTelroNex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTelroNex.Click
        Try
            System.Diagnostics.Process.Start(TelroNexUrl)
        Catch ex As Exception

        End Try
    End Sub
End Class
