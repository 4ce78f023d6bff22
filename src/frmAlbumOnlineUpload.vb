Imports dllTelronexFTP
Imports PRITATRA.Library.v3._5.Objects

Public Class frmAlbumOnlineUpload
    Private _petName As String
    Private _petBreed As String

    ''' <summary>
    ''' Upload-throttling state. CrossCheckStatus asks it whether an upload is allowed now, the
    ''' countdown timer reads the remaining time from it, and a successful upload calls
    ''' SaveNextInterval on it.
    ''' </summary>
    Dim _OnlinePicsUpload As New OnlinePicsUploadingEx
    ''' <summary>
    ''' Share action for the upload in progress. The share menu items set it before running the
    ''' common upload routine, UploadCompleted reads it, and it is then reset to DoNothing so a
    ''' later plain upload does not share.
    ''' </summary>
    Dim XtraAction As AfterUploadActions
    ''' <summary>
    ''' Declared WithEvents so that UploadCompleted and UploadProcess reach the handlers below.
    ''' </summary>
    Dim WithEvents UploadFTP As New clsFTPConnection

    Private Enum AfterUploadActions
        DoNothing
        ShareOnFaceBook
        ShareOnTwitter
    End Enum
    Public Property PetName() As String
        Get
            Return _petName
        End Get
        Set(ByVal value As String)
            _petName = value
        End Set
    End Property

    Public Property PetBreed() As String
        Get
            Return _petBreed
        End Get
        Set(ByVal value As String)
            _petBreed = value
        End Set
    End Property
    ''' <summary>
    ''' Kept with the VB registry-settings functions, keyed by product name and form name, so the
    ''' last valid email comes back in later sessions. When nothing has been saved, the getter
    ''' returns a placeholder address.
    ''' </summary>
    Private Property UploadersEmailAddress() As String
        Get
            Return GetSetting(Application.ProductName, Me.Name, "UploadersEmailAddress", "youremail@domain.com")
        End Get
        Set(ByVal value As String)
            SaveSetting(Application.ProductName, Me.Name, "UploadersEmailAddress", value)
        End Set
    End Property

    ''' <summary>
    ''' Switches the form between an upload-allowed state and a waiting state. While waiting, the
    ''' controls group is disabled, both countdown labels show and the timer runs. Each timer tick
    ''' calls back here, so the form unlocks itself and stops the timer as soon as the throttle
    ''' allows an upload.
    ''' </summary>
    Private Sub CrossCheckStatus()
        If _OnlinePicsUpload.CanIUploadNow() Then
            grpControls.Enabled = True
            lblNextMinsToUpload.Visible = False
            lblNextUploadInfo.Visible = lblNextMinsToUpload.Visible
            tmrCountDown.Enabled = False
        Else
            grpControls.Enabled = False
            lblNextMinsToUpload.Visible = True
            lblNextUploadInfo.Visible = lblNextMinsToUpload.Visible
            tmrCountDown.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Counts failed checks in intExit and returns True only when the count is zero. Only the email
    ''' is checked, and its error marker is set or cleared on every call, so a corrected address
    ''' loses the earlier marker.
    ''' </summary>
    Private Function ValidateAll() As Boolean
        Dim intExit As Short = 0
        'check if email valid
        If EForm.ValidateEmail(txtEmail.Text) = False Then
            ErrorProvider1.SetError(txtEmail, "Please Enter a Valid Email Address")
            intExit = intExit + 1
        Else
            ErrorProvider1.SetError(txtEmail, "")
        End If


        'returns true if all good
        Return IIf(intExit = 0, True, False)
    End Function
    Private Sub txtEmail_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmail.Validating

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The upload menu can only be opened while the terms box is ticked. The upload routine unticks
    ''' it at the end, which disables the button again.
    ''' </summary>
    Private Sub chkTerms_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTerms.CheckedChanged
        btnUpload.Enabled = chkTerms.Checked
    End Sub

    Private Sub frmAlbumOnlineUpload_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmAlbumOnlineUpload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the email is loaded, so the form opens already locked if the throttle
        ' forbids uploading. The settings read is wrapped, so a failure leaves the textbox
        ' unchanged.
        CrossCheckStatus()
        Try
            txtEmail.Text = UploadersEmailAddress
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the remaining-time label and then rechecks, which turns the timer off once
    ''' uploading is allowed.
    ''' </summary>
    Private Sub tmrCountDown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCountDown.Tick
        lblNextMinsToUpload.Text = _OnlinePicsUpload.TimeLeftTillNextUpdate
        CrossCheckStatus()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        ' Only .jpg files are offered, matching the .jpg name that the upload gives the remote
        ' file.
        Using ofd As New OpenFileDialog() With {.Title = "Select Picture to Upload", .Filter = "Jpg Images(*.jpg)|*.jpg"}
            If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtPictureLocation.Text = ofd.FileName
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The button does not upload by itself. It opens a menu at the cursor whose items choose a
    ''' plain upload, a Facebook share or a Twitter share.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click

        ContextMenuStripUpload.Show(MousePosition)
    End Sub
    ''' <summary>
    ''' Raised after a successful transfer. The public address is the site root plus the uploaded
    ''' path with "/public_html/" removed, so "/public_html/x/1.jpg" becomes the root plus
    ''' "x/1.jpg". Errors while building or opening a share link are swallowed, and the action is
    ''' reset either way.
    ''' </summary>
    Private Sub UploadFTP_UploadCompleted() Handles UploadFTP.UploadCompleted
        UploadProgressBar.Visible = False
        picLoading.Visible = False
        MsgBox("Your Picture has been uploaded successfully.", MsgBoxStyle.Information, "Thanks for Uploading")

        Try
            Dim strPublicUrl As String = String.Format("{0}{1}", "http://www.petrecord.example/", Replace(UploadFTP.LastUploadedFilePath, "/public_html/", Nothing))

            Select Case XtraAction
                Case AfterUploadActions.ShareOnFaceBook
                    ' Placeholders: {0} is the picture's public address, used as both the link and
                    ' the picture; {1} is the pet name; {2} is a fixed description; {3} is the
                    ' redirect address.
                    Dim strFBShare As String = " https://www.facebook.com/dialog/feed?app_id=YOUR_FACEBOOK_APP_ID&redirect_uri= {3}&display=popup&link= {0}&name= {1}&locale=en_GB&description= {2}&picture={0}"
                    Dim strFbSharerUrl As String = String.Format(strFBShare, strPublicUrl, PetName, "This picture was uploaded via My Pet Record Software", "http://www.petrecord.example/")
                    ' Opens the share link with the system's default handler, then brings that
                    ' process to the front by its id.
                    Dim xtraProcess As Process = Process.Start(strFbSharerUrl)
                    AppActivate(xtraProcess.Id)

                Case AfterUploadActions.ShareOnTwitter
                    Dim strTwitterShareUrl As String = String.Format("{0}{1}", "https://twitter.com/share?url=", strPublicUrl)
                    Dim xtraProcess As Process = Process.Start(strTwitterShareUrl)
                    AppActivate(xtraProcess.Id)

            End Select
        Catch ex As Exception

        End Try

        XtraAction = AfterUploadActions.DoNothing
    End Sub

    ''' <summary>
    ''' Progress callback. Both values go through CInt into the progress bar, and any error while
    ''' setting them is ignored so that progress display never interrupts the transfer.
    ''' </summary>
    Private Sub UploadFTP_UploadProcess(ByVal CurrentValue As Long, ByVal TotalValue As Long) Handles UploadFTP.UploadProcess
        Try
            With UploadProgressBar
                .Visible = True
                .Maximum = CInt(TotalValue)
                .Value = CInt(CurrentValue)
            End With

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds the preview from the chosen file. Image.FromFile keeps the file open for as long as
    ''' the image lives.
    ''' </summary>
    Private Sub txtPictureLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPictureLocation.TextChanged
        Dim img As Image = Image.FromFile(txtPictureLocation.Text)
        ' The preview it replaces is released, and with it the file it came from.
        picUploadPreview.Image?.Dispose()
        picUploadPreview.Image = img
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so that values can sit inside the single-quoted
    ''' literals of the INSERT below; Nothing becomes an empty string. For example, O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Shared upload routine for all three menu items; the share items set XtraAction and call it
    ''' with Nothing arguments, which it does not read. It disables the controls and pumps messages
    ''' so the change paints before the blocking work. It then validates the email, checks the
    ''' upload period, uploads, records a row, and always ends at FinishUpload.
    ''' </summary>
    Private Sub JustUploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JustUploadToolStripMenuItem.Click

        picLoading.Visible = True
        grpControls.Enabled = False
        btnUpload.Enabled = False
        lblUploadMsg.Visible = True
        Application.DoEvents()
        If ValidateAll() = True Then

            Dim db As New clsMySQL
            Dim ds As DataSet
            Try
                ' Only the first row of this table is used. An empty table or a missing openDate
                ' column throws and lands in the Catch, which stops the upload.
                ds = db.getRS("SELECT * FROM `AdminVotingParams`")
                ' Both times are formatted with GeneralDate and parsed back before the comparison.
                ' Uploading is refused once the current time is later than openDate.
                If CDate(FormatDateTime(Now(), DateFormat.GeneralDate)) > CDate(FormatDateTime(CDate(ds.Tables(0).Rows(0)("openDate")), DateFormat.GeneralDate)) Then
                    frmVotingNotAllowed.ShowForm("Upload Not Allowed!", "Sorry You will have to wait till the next upload period.", Common.MessageType.Err, 10)
                    picLoading.Visible = False
                    GoTo FinishUpload
                End If
            Catch ex As Exception
                MsgBox("Sorry, Error Occurred While Trying to Verify Uploading Period." & vbNewLine & _
                       "Please Try Again or Contact Our Support Service", MsgBoxStyle.Exclamation)

                picLoading.Visible = False
                GoTo FinishUpload
            End Try

            ' Each uploader's files go under a folder named by their email, appended to the
            ' default FTP path.
            UploadFTP.FTPRelativeURL = UploadFTP.DefaultFTPRelativeURL & txtEmail.Text
            ' The remote name is the tick count of the current time of day followed by ".jpg", so
            ' uploads made at different moments get different names.
            If UploadFTP.Upload(txtPictureLocation.Text, False, TimeOfDay.Ticks & ".jpg") = True Then
                With _OnlinePicsUpload
                    ' The next throttle interval starts only after the transfer succeeds, so a
                    ' failed upload does not start a waiting period.
                    .SaveNextInterval()
                End With


                With db
                    ' The row stores DisplayOnAlbum as 0 and the path without "/public_html/", the
                    ' same form that is used for the public address. Every value passes through
                    ' SqlEscape first.
                    .dbExec(String.Format("INSERT INTO `telronexc_mpr`.`PetAlbum` (`PetName` , `PetBreed` , `FileLocation` , `DisplayOnAlbum` , `OwnersEmail` ) " & _
                                          "VALUES('{0}','{1}','{2}',0,'{3}')", SqlEscape(PetName), SqlEscape(PetBreed), SqlEscape(Replace(UploadFTP.LastUploadedFilePath, "/public_html/", Nothing)), SqlEscape(txtEmail.Text)))
                End With
            Else
                MsgBox("Check your Internet Connection. Otherwise, Contact Telronex: support@petrecord.example", MsgBoxStyle.Exclamation, "Upload Failed!")
                picLoading.Visible = False
            End If
        Else
            picLoading.Visible = False
        End If

' Every path reaches this label, including the GoTo jumps from the period check. It rechecks
' throttling, which locks the form if a new interval has just started, unticks the terms box and
' hides the upload message.
FinishUpload:
        CrossCheckStatus()
        chkTerms.Checked = False
        lblUploadMsg.Visible = False
    End Sub

    ''' <summary>
    ''' The share action must be set before the common routine runs, because UploadCompleted reads
    ''' it when the transfer finishes.
    ''' </summary>
    Private Sub UploadAndShareOnFacebookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadAndShareOnFacebookToolStripMenuItem.Click
        XtraAction = AfterUploadActions.ShareOnFaceBook
        JustUploadToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub UploadAndShareOnTwitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadAndShareOnTwitterToolStripMenuItem.Click
        XtraAction = AfterUploadActions.ShareOnTwitter
        JustUploadToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Saves the address as the default for later sessions only when it validates, so partly typed
    ''' text never replaces the stored one.
    ''' </summary>
    Private Sub txtEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged
        If EForm.ValidateEmail(txtEmail.Text) = True Then
            UploadersEmailAddress = txtEmail.Text
        End If
    End Sub
End Class
