Imports System.IO

''' <summary>
''' Thumbnail gallery of FrmImageSlider: one CustomPictureBox a picture, laid out in rows that
''' scroll. A click on a picture opens it large in FrmImageViewer.
''' </summary>
Public Class AuthorCodeImageGalleryVb
    Inherits UserControl

    Private Const ThumbnailWidth As Integer = 160
    Private Const ThumbnailHeight As Integer = 120
    Private Const ThumbnailSpace As Integer = 10
    Private _directoryPath As String

    Public Property PetName As String
    Public Property PetBreed As String

    ''' <summary>Setting the folder draws every picture in it.</summary>
    Public Property Directorypath As String
        Get
            Return _directoryPath
        End Get
        Set(ByVal value As String)
            _directoryPath = value
            If String.IsNullOrEmpty(value) OrElse Not Directory.Exists(value) Then Return
            For Each filePath As String In Directory.GetFiles(value)
                DrawPictureBox(filePath, Path.GetFileName(filePath), False, False)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Adds a thumbnail of the file; a file that is no picture (a PDF scan) shows the preview image.
    ''' isValidTime is handed to the viewer; allowUpload lets a right-click send the picture online.
    ''' </summary>
    Public Sub DrawPictureBox(ByVal filePath As String, ByVal toolTipText As String, ByVal isValidTime As Boolean, ByVal allowUpload As Boolean)
        Dim thumbnail As New CustomPictureBox
        thumbnail.FilePath = filePath.Replace("\"c, Path.DirectorySeparatorChar)
        thumbnail.Size = New Size(ThumbnailWidth, ThumbnailHeight)
        thumbnail.Cursor = Cursors.Hand
        Try
            ' Read through a copy in memory, so the file stays free to be deleted on closing.
            thumbnail.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(filePath)))
            ' Only a picture opens large; a file that is no picture keeps the preview and no click.
            AddHandler thumbnail.Click, Sub() Call New FrmImageViewer().ShowForm(thumbnail.FilePath, isValidTime)
        Catch ex As Exception
            thumbnail.Image = My.Resources.Npreview
        End Try
        ThumbnailTips.SetToolTip(thumbnail, toolTipText)
        If allowUpload Then OfferUpload(thumbnail)
        Controls.Add(thumbnail)
        PlaceThumbnails()
    End Sub

    ''' <summary>Lets a right-click on the thumbnail send its picture to the online pet album.</summary>
    Private Sub OfferUpload(ByVal thumbnail As CustomPictureBox)
        Dim menu As New ContextMenuStrip
        menu.Items.Add("Send this picture to the online pet album", Nothing,
                       Sub()
                           Dim frm As New frmAlbumOnlineUpload With {.PetName = PetName, .PetBreed = PetBreed}
                           frm.txtPictureLocation.Text = thumbnail.FilePath
                           frm.ShowDialog()
                       End Sub)
        thumbnail.ContextMenuStrip = menu
    End Sub

    Private ReadOnly Property ThumbnailTips As New ToolTip

    Private Sub PlaceThumbnails()
        Dim perRow As Integer = Math.Max(1, (ClientSize.Width - ThumbnailSpace) \ (ThumbnailWidth + ThumbnailSpace))
        Dim index As Integer = 0
        For Each thumbnail As CustomPictureBox In Controls.OfType(Of CustomPictureBox)()
            thumbnail.Location = New Point(ThumbnailSpace + (index Mod perRow) * (ThumbnailWidth + ThumbnailSpace) + AutoScrollPosition.X,
                                           ThumbnailSpace + (index \ perRow) * (ThumbnailHeight + ThumbnailSpace) + AutoScrollPosition.Y)
            index += 1
        Next
    End Sub

    Private Sub AuthorCodeImageGalleryVbResize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        PlaceThumbnails()
    End Sub

End Class
