Imports System.IO

''' <summary>The album, awards and scans pages, their thumbnails (FrmImageSlider) and the viewer.</summary>
Public Class PictureTests
    ''' <summary>
    ''' Each test starts from a fresh database holding only the pet Rex, to which all pictures,
    ''' awards and scans belong.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
        Ui.Run("Insert Into pets(fname,dateofbirth,pettype,petbreed,purchasedate,pedigree) Values('Rex','3/4/2019','Dog','Beagle','3/4/2019',0)")
    End Sub

    ''' <summary>A picture file of the given size, as a user would pick one.</summary>
    Private Shared Function PictureFile(width As Integer, height As Integer, Optional extension As String = ".jpg") As String
        ' The file gets a random name in the temp folder; the extension only names the file, while
        ' its content is always written as JPEG.
        Dim file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & extension)
        Using picture As New Bitmap(width, height)
            picture.Save(file, Imaging.ImageFormat.Jpeg)
        End Using
        Return file
    End Function

    Private Shared Sub Edit(list As ListView, index As Integer)
        list.Items(index).Selected = True
        ' Selecting the item first matters because the double click handler works on the selected
        ' item, opening it for editing.
        Ui.Raise(list, "OnDoubleClick")
    End Sub

    Private Shared Function OpenAlbum() As FrmAlbum
        ' The album page is given the pet's name, breed and current picture before it is shown.
        Dim album As New FrmAlbum With {.petName = "Rex", .PetBreed = "Beagle", .petImage = Global.MyPetRecord.My.Resources.Resources.defaultpic}
        album.Show()
        Return album
    End Function

    <Fact>
    Public Sub AlbumAddsRotatesEditsSetsTheAvatarAndDeletes()
        Dim album = OpenAlbum()
        album.btnSave.PerformClick()
        Assert.Equal("Please browse the image file.", Ui.Said.Last())
        ' ChosenPath answers the file dialog that the menu item opens; an 8 by 4 picture lets a
        ' rotation show as swapped sides.
        Ui.ChosenPath = PictureFile(8, 4)
        album.AddPictureToolStripMenuItem.PerformClick()
        album.btnSave.PerformClick()
        Assert.Equal("Caption is empty.", Ui.Said.Last())

        ' Rotating left turns the 8 by 4 picture into 4 by 8.
        album.RotatePictureLeftToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(4, 8), album.picAlbum.Image.Size)
        album.txtCaption.Text = "Beach"
        album.txtNoteText.Text = "Sunny"
        ' The avatar box makes the saved picture the pet's avatar, so the caption goes to
        ' pets.defaultcaption and picAvatar shows the rotated picture.
        album.chkAvatar.Checked = True
        album.btnSave.PerformClick()
        Assert.Equal("Save data successfully", Ui.Said.Last())
        Assert.Equal("Beach", Ui.Sql("Select defaultcaption from pets").Rows(0)(0))
        Assert.Equal(New Size(4, 8), album.picAvatar.Image.Size)

        ' Reopening the stored picture restores the avatar check and the rotated 4 by 8 image.
        Edit(album.lstAlbum, 0)
        Assert.True(album.chkAvatar.Checked)
        Assert.Equal(New Size(4, 8), album.picAlbum.Image.Size)
        ' Rotating right restores 8 by 4; the saved bytes decode to width 8, the new caption
        ' follows into defaultcaption and a new board shows the card at width 8.
        album.RotatePictureRightToolStripMenuItem.PerformClick()
        album.txtCaption.Text = "Shore"
        album.btnSave.PerformClick()
        Dim row = Ui.Sql("Select * from album").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Shore", "Sunny"}, {row("scaption"), row("sDescription")})
        Assert.Equal(8, Image.FromStream(New MemoryStream(DirectCast(row("spicture"), Byte()))).Width)
        Assert.Equal("Shore", Ui.Sql("Select defaultcaption from pets").Rows(0)(0))
        Dim board As New FrmMain
        board.Show()
        Assert.Equal(8, board.pnlBoard.Controls.OfType(Of PetControl).Single().Image.Width)

        Edit(album.lstAlbum, 0)
        ' Unchecking the avatar and saving empties defaultcaption.
        album.chkAvatar.Checked = False
        album.btnSave.PerformClick()
        Assert.Equal("", Ui.Sql("Select defaultcaption from pets").Rows(0)(0))

        Edit(album.lstAlbum, 0)
        ' Deleting asks for confirmation, which Ui answers Yes, and the row is gone.
        album.btnDelete.PerformClick()
        Assert.Contains("Are you sure you want to delete this image?", Ui.Said)
        Assert.Empty(Ui.Sql("Select * from album").Rows)
    End Sub

    <Fact>
    Public Sub AwardsAreKeptWithAndWithoutAPicture()
        Dim awards As New FrmAward With {.petName = "Rex"}
        awards.Show()
        ' An empty award is refused before anything is written.
        awards.btnSave.PerformClick()
        Assert.Equal("Award is empty.", Ui.Said.Last())
        awards.txtAward.Text = "Best in show"
        awards.txtPrize.Text = "Cup"
        ' This award is saved before any picture is browsed, so its spicture stays DBNull.
        awards.btnSave.PerformClick()
        Ui.ChosenPath = PictureFile(6, 6)
        ' Clicking the image label opens the file dialog, answered with a 6 by 6 picture that goes
        ' with the next award saved.
        Ui.Raise(awards.lblImage, "OnClick")
        awards.txtAward.Text = "Agility"
        awards.btnSave.PerformClick()
        ' SubItems(1) holds the award text, in the order the awards were saved.
        Assert.Equal({"Best in show", "Agility"}, awards.lstAward.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
        Assert.IsType(Of DBNull)(Ui.Sql("Select spicture from awards where award='Best in show'").Rows(0)(0))
        Assert.IsType(Of Byte())(Ui.Sql("Select spicture from awards where award='Agility'").Rows(0)(0))

        ' A picture browsed before another award is opened stays out of that award.
        Ui.ChosenPath = PictureFile(7, 7)
        ' The 7 by 7 picture is browsed before Agility is opened; editing shows Agility's stored
        ' 6-wide picture and saving keeps width 6.
        Ui.Raise(awards.lblImage, "OnClick")
        Edit(awards.lstAward, 1)
        Assert.Equal(6, awards.picAward.Image.Width)
        awards.txtPrize.Text = "Medal"
        awards.btnSave.PerformClick()
        Dim agility = Ui.Sql("Select prize,spicture from awards where award='Agility'").Rows(0)
        Assert.Equal("Medal", agility(0))
        Assert.Equal(6, Image.FromStream(New MemoryStream(DirectCast(agility(1), Byte()))).Width)

        ' Item 0 is "Best in show", so only Agility remains.
        Edit(awards.lstAward, 0)
        awards.btnDelete.PerformClick()
        Assert.Equal({"Agility"}, Ui.Sql("Select award from awards").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub ScansKeepPicturesAndPdfFiles()
        Dim scans As New FrmScans With {.petName = "Rex"}
        scans.Show()
        ' Saving with no file browsed is refused.
        scans.btnSave.PerformClick()
        Assert.Equal("Please browse the scan file.", Ui.Said.Last())
        ' A 5 by 3 picture is browsed and saved as the Xray scan.
        Ui.ChosenPath = PictureFile(5, 3)
        Ui.Raise(scans.lblImage, "OnClick")
        scans.txtCaption.Text = "Xray"
        scans.btnSave.PerformClick()
        Dim pdf = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".pdf")
        ' The file only starts with a PDF header; for a .pdf the page shows the Npreview resource
        ' in place of the file.
        File.WriteAllText(pdf, "%PDF-1.4 report")
        Ui.ChosenPath = pdf
        Ui.Raise(scans.lblImage, "OnClick")
        Assert.Equal(Global.MyPetRecord.My.Resources.Resources.Npreview.Size, scans.picScan.Image.Size)
        scans.txtCaption.Text = "Report"
        scans.btnSave.PerformClick()
        ' SubItems(4) holds each scan's file extension.
        Assert.Equal({".jpg", ".pdf"}, scans.lstScans.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(4).Text))
        ' The PDF bytes are stored exactly as read from the file.
        Assert.Equal(File.ReadAllBytes(pdf), Ui.Sql("Select spicture from scans where scaption='Report'").Rows(0)(0))

        ' Editing the Xray scan shows its stored 5-wide picture, and saving updates only its
        ' description.
        Edit(scans.lstScans, 0)
        Assert.Equal(5, scans.picScan.Image.Width)
        scans.txtNoteText.Text = "Left leg"
        scans.btnSave.PerformClick()
        Assert.Equal("Left leg", Ui.Sql("Select sDescription from scans where scaption='Xray'").Rows(0)(0))

        ' Item 1 is the Report scan, so deleting it leaves only Xray.
        Edit(scans.lstScans, 1)
        scans.btnDelete.PerformClick()
        Assert.Equal({"Xray"}, Ui.Sql("Select scaption from scans").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub ThumbnailsOpenLargeAndTheViewerSendFails()
        ' Two album pictures, 8 by 4 and 3 by 3, are stored straight from file bytes.
        Ui.Run("Insert Into album(fname,scaption,spicture,sdate) Values('Rex','Beach',?,'1/1/2020')", File.ReadAllBytes(PictureFile(8, 4)))
        Ui.Run("Insert Into album(fname,scaption,spicture,sdate) Values('Rex','Park',?,'1/1/2020')", File.ReadAllBytes(PictureFile(3, 3)))
        Dim thumbnails As New List(Of Size)
        Dim files As New List(Of String)
        Dim viewed As Size
        ' The slider and the viewer both reach OnDialog, once each: the slider's sizes and file
        ' paths are recorded, its first thumbnail clicked and it is closed; the viewer's size is
        ' recorded, its send button pressed and it is closed.
        Ui.OnDialog = Sub(dialog)
                          If TypeOf dialog Is FrmImageSlider Then
                              Dim boxes = DirectCast(dialog, FrmImageSlider).AuthorCodeImageGalleryVb1.Controls.OfType(Of CustomPictureBox).ToList()
                              thumbnails.AddRange(boxes.Select(Function(b) b.BackgroundImage.Size))
                              files.AddRange(boxes.Select(Function(b) b.FilePath))
                              ' Clicking the first thumbnail opens the viewer as another modal
                              ' dialog, which the Else branch handles.
                              Ui.Raise(boxes(0), "OnClick")
                              dialog.Close()
                          Else
                              Dim viewer = DirectCast(dialog, FrmImageViewer)
                              viewed = viewer.picAlbum.Image.Size
                              viewer.btnSendToTelronex.PerformClick()
                              viewer.Close()
                          End If
                      End Sub
        OpenAlbum().btnViewThumnails.PerformClick()
        Assert.Null(Ui.Fault)
        ' Thumbnails keep the full size of the stored pictures, in album order.
        Assert.Equal({New Size(8, 4), New Size(3, 3)}, thumbnails)
        Assert.Equal(New Size(8, 4), viewed)
        Assert.Equal("Can't send the picture.", Ui.Said.Last())
        ' None of the files behind the thumbnails may still exist after the slider has closed.
        Assert.All(files, Sub(f) Assert.False(File.Exists(f)))
    End Sub

    <Fact>
    Public Sub ScanThumbnailsShowThePreviewForPdfFilesAndOpenOnlyPictures()
        ' The extension column decides how a scan is shown: .jpg as the picture, .pdf as the
        ' preview image.
        Ui.Run("Insert Into scans(fname,scaption,spicture,extension,sdate) Values('Rex','Xray',?,'.jpg','1/1/2020')", File.ReadAllBytes(PictureFile(8, 4)))
        Ui.Run("Insert Into scans(fname,scaption,spicture,extension,sdate) Values('Rex','Report',?,'.pdf','1/1/2020')", Text.Encoding.ASCII.GetBytes("%PDF-1.4"))
        Dim thumbnails As New List(Of Size)
        Dim viewed As New List(Of Size)
        Ui.OnDialog = Sub(dialog)
                          If TypeOf dialog Is FrmImageViewer Then
                              viewed.Add(DirectCast(dialog, FrmImageViewer).picAlbum.Image.Size)
                              dialog.Close()
                              Return
                          End If
                          Dim boxes = DirectCast(dialog, FrmImageSlider).AuthorCodeImageGalleryVb1.Controls.OfType(Of CustomPictureBox).ToList()
                          thumbnails.AddRange(boxes.Select(Function(b) b.BackgroundImage.Size))
                          ' The PDF thumbnail is clicked first and must open no viewer; only the
                          ' picture's click does, so one size is recorded.
                          Ui.Raise(boxes(1), "OnClick")
                          Ui.Raise(boxes(0), "OnClick")
                          dialog.Close()
                      End Sub
        Dim scans As New FrmScans With {.petName = "Rex"}
        scans.Show()
        scans.btnViewThumnails.PerformClick()
        Assert.Null(Ui.Fault)
        Assert.Equal({New Size(8, 4), Global.MyPetRecord.My.Resources.Resources.Npreview.Size}, thumbnails)
        Assert.Equal({New Size(8, 4)}, viewed)
    End Sub
End Class
