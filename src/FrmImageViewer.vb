''' <summary>
''' Shows a picture file in a modal dialog and uploads that same file to a remote FTP image
''' directory on a click. ShowForm must run first: it stores the path the click handler sends and,
''' only when isValidTime is True, attaches the context menu. A successful upload detaches that menu
''' and sets a waiting tooltip.
''' </summary>
Public Class FrmImageViewer
    Private _filePath As String

    ''' <summary>
    ''' Image.FromFile keeps the file open while the image is shown, and it is released when the
    ''' dialog closes; a missing path throws before the dialog opens.
    ''' </summary>
    Public Sub ShowForm(ByVal filePath As String, ByVal isValidTime As Boolean)
        _filePath = filePath
        picAlbum.Image = Image.FromFile(filePath)
        If isValidTime Then
            picAlbum.ContextMenuStrip = ContextMenuStrip1
        End If
        ShowDialog()
        picAlbum.Image.Dispose()
    End Sub

    Private Sub btnSendToTelronex_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSendToTelronex.Click
        Cursor = Cursors.WaitCursor
        'upload petPicture
        Dim uploadedName As String = Common.UploadFileToFtp(_filePath, Security.DecryptString(Common.RemoteDirectoryImages), False, Nothing)
        ' An empty returned name counts as a failed upload.
        If uploadedName <> "" Then
            ' Records the send time, as day/month/year with a 24-hour clock, in the config file
            ' beside the executable.
            TextReadWrite.WriteTextFile(Application.StartupPath & "\" & Common.ClientConfigFileName, Now.ToString("dd/MM/yyyy HH:mm:ss"))
            Cursor = Cursors.Default
            Dim msg As New FrmMessage
            msg.ShowForm("Information", "Congratulation, the picture is sent successfully.", MessageType.Information, 3)
            picAlbum.ContextMenuStrip = Nothing
            ToolTip1.SetToolTip(picAlbum, "Your picture will be consider and approved by Telronex." & Environment.NewLine & "After that you can continue to upload other pictures.")

        Else
            Cursor = Cursors.Default
            Dim msg As New FrmMessage
            msg.ShowForm("Error", "Can't send the picture.", MessageType.Err, 3)
        End If
    End Sub

End Class
