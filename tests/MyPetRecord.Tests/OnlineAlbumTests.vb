Imports System.IO
Imports dllTelronexFTP

''' <summary>
''' Sending an album picture to the online pet album (frmAlbumOnlineUpload), against the stand-in FTP
''' and MariaDB servers on this machine (stubs/servers/start).
''' </summary>
Public Class OnlineAlbumTests
    ''' <summary>
    ''' The folder where the FTP server keeps uploaded files. PetAlbum's FileLocation is read
    ''' relative to it.
    ''' </summary>
    Private Const FtpRoot As String = "/srv/mprftp/public_html"
    Private ReadOnly Database As New clsMySQL

    ''' <summary>
    ''' Rex gets one 8-by-4 JPEG album picture, and the program's saved upload settings are removed.
    ''' DeleteSetting throws ArgumentException when there are none, which is ignored. PetAlbum is
    ''' emptied and openDate is set to 2099, which leaves uploads open.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
        Ui.Run("Insert Into pets(fname,dateofbirth,pettype,petbreed,purchasedate,pedigree) Values('Rex','3/4/2019','Dog','Beagle','3/4/2019',0)")
        Using picture As New Bitmap(8, 4), data As New MemoryStream
            picture.Save(data, Imaging.ImageFormat.Jpeg)
            Ui.Run("Insert Into album(fname,scaption,spicture,sdate) Values('Rex','Beach',?,'1/1/2020')", data.ToArray())
        End Using
        ' Two hours between uploads, written anew for each test after the last one read it.
        File.WriteAllText(Path.Combine(Application.StartupPath, "IntervalSetting.xml"), "<Data><Month>0</Month><Day>0</Day><Hour>2</Hour><Minute>0</Minute></Data>")
        Try
            DeleteSetting("prjPetRecord")
        Catch ex As ArgumentException
        End Try
        Database.dbExec("DELETE FROM PetAlbum")
        Database.dbExec("UPDATE AdminVotingParams SET openDate='2099-12-31'")
    End Sub

    ''' <summary>Right-clicks the album's first thumbnail and sends it, then hands the upload form to steer.</summary>
    Private Shared Sub SendFromTheAlbum(steer As Action(Of frmAlbumOnlineUpload))
        ' Two dialogs come through here. The slider's first thumbnail menu item opens the upload
        ' form, which reaches the Else branch and steer. That form is closed, then the slider is
        ' closed.
        Ui.OnDialog = Sub(dialog)
                          If TypeOf dialog Is FrmImageSlider Then
                              Dim thumbnail = DirectCast(dialog, FrmImageSlider).AuthorCodeImageGalleryVb1.Controls.OfType(Of CustomPictureBox).First()
                              thumbnail.ContextMenuStrip.Items(0).PerformClick()
                              dialog.Close()
                          Else
                              steer(DirectCast(dialog, frmAlbumOnlineUpload))
                              dialog.Close()
                          End If
                      End Sub
        Dim album As New FrmAlbum With {.petName = "Rex", .PetBreed = "Beagle"}
        album.Show()
        ' Everything runs from this click. Afterwards Ui.Fault must be Nothing, so nothing went
        ' wrong inside the dialogs.
        album.btnViewThumnails.PerformClick()
        Assert.Null(Ui.Fault)
    End Sub

    ''' <summary>
    ''' Reads the PetAlbum table through clsMySQL.getRS, which fills a new DataSet per call.
    ''' </summary>
    Private Function Rows() As DataTable
        Return Database.getRS("SELECT * FROM PetAlbum").Tables(0)
    End Function

    ''' <summary>
    ''' Upload stays disabled until the terms are checked, and a bad address only sets the error
    ''' provider and sends nothing.
    ''' </summary>
    <Fact>
    Public Sub UploadNeedsTermsAndAValidEmail()
        Dim shown As New List(Of Object)
        SendFromTheAlbum(Sub(upload)
                             shown.AddRange({upload.PetName, upload.PetBreed, upload.picUploadPreview.Image.Size, upload.btnUpload.Enabled})
                             upload.chkTerms.Checked = True
                             shown.Add(upload.btnUpload.Enabled)
                             upload.txtEmail.Text = "not an address"
                             upload.JustUploadToolStripMenuItem.PerformClick()
                             shown.Add(upload.ErrorProvider1.GetError(upload.txtEmail))
                         End Sub)
        Assert.Equal({"Rex", "Beagle", New Size(8, 4), False, True, "Please Enter a Valid Email Address"}, shown)
        Assert.Empty(Rows().Rows)
    End Sub

    <Fact>
    Public Sub JustUploadSendsThePictureAndStartsTheCountdown()
        Dim after As New List(Of Object)
        SendFromTheAlbum(Sub(upload)
                             upload.txtEmail.Text = "owner@example.com"
                             upload.chkTerms.Checked = True
                             upload.JustUploadToolStripMenuItem.PerformClick()
                             ' Just after sending, the controls are disabled, the countdown shows,
                             ' and the progress bar's maximum equals the sent file's size.
                             after.AddRange({upload.grpControls.Enabled, upload.lblNextMinsToUpload.Visible, upload.UploadProgressBar.Maximum})
                             ' Pumping 1.5 s updates the countdown: two hours less the time
                             ' already passed is shown as "1 Hour 59 Minutes".
                             Ui.Pump(1500)
                             after.Add(upload.lblNextMinsToUpload.Text)
                         End Sub)
        Assert.Contains("Your Picture has been uploaded successfully.", Ui.Said)
        Dim row = Rows().Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Rex", "Beagle", "owner@example.com"}, {row("PetName"), row("PetBreed"), row("OwnersEmail")})
        Dim sent = Path.Combine(FtpRoot, CStr(row("FileLocation")))
        ' FileLocation starts with the album folder and the owner's address, and the file there is
        ' still an 8-by-4 picture.
        Assert.StartsWith("petalbum/owner@example.com/", CStr(row("FileLocation")))
        Assert.Equal(New Size(8, 4), Image.FromStream(New MemoryStream(File.ReadAllBytes(sent))).Size)
        Assert.Equal(False, after(0))
        Assert.Equal(True, after(1))
        Assert.Equal(CInt(New FileInfo(sent).Length), after(2))
        Assert.Equal("1 Hour 59 Minutes", after(3))
        ' Due at the start of next month, less than a whole month after the upload.
        Dim due = New Date(Now.Year, Now.Month, 1).AddMonths(1)
        ' The interval is set to the minutes from the last upload to the first of next month. For
        ' example, an upload on the 15th of a 30-day month gives 16 days, or 23040 minutes, which
        ' is less than a whole month.
        SaveSetting("prjPetRecord", "OnlinePicsUpload", "TimeIntervalInMins", CStr(CLng((due - CDate(GetSetting("prjPetRecord", "OnlinePicsUpload", "DateTimeOfLastUpload"))).TotalMinutes)))
        Dim timeLeft = New OnlinePicsUploadingEx().TimeLeftTillNextUpdate
        Assert.False(timeLeft.Contains("Month"), timeLeft)
    End Sub

    <Fact>
    Public Sub ClosedUploadPeriodSendsNothing()
        ' An openDate in 2000 closes the upload period.
        Database.dbExec("UPDATE AdminVotingParams SET openDate='2000-01-01'")
        ' The closed-period window's TelroNex button is clicked; SendFromTheAlbum fails on anything it raises.
        Ui.OnMessage = Sub(message) DirectCast(message, frmVotingNotAllowed).cmdTelroNex.PerformClick()
        Try
            SendFromTheAlbum(Sub(upload)
                                 upload.txtEmail.Text = "owner@example.com"
                                 upload.chkTerms.Checked = True
                                 upload.JustUploadToolStripMenuItem.PerformClick()
                             End Sub)
        Finally
            ' The server is left open for a user's upload, as stubs/servers/online-album.sql makes it.
            Database.dbExec("UPDATE AdminVotingParams SET openDate='2099-12-31'")
        End Try
        ' Only the wait message is shown and no row is added.
        Assert.Contains("Sorry You will have to wait till the next upload period.", Ui.Said)
        Assert.Empty(Rows().Rows)
    End Sub

    ''' <summary>
    ''' Upload-and-share first sends the picture and adds exactly one PetAlbum row.
    ''' </summary>
    <Fact>
    Public Sub UploadAndShareSendsThePictureFirst()
        SendFromTheAlbum(Sub(upload)
                             upload.txtEmail.Text = "owner@example.com"
                             upload.chkTerms.Checked = True
                             upload.UploadAndShareOnTwitterToolStripMenuItem.PerformClick()
                         End Sub)
        Assert.Contains("Your Picture has been uploaded successfully.", Ui.Said)
        Assert.Single(Rows().Rows)
    End Sub
End Class
