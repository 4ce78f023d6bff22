''' <summary>
''' The text box of frmAlbumOnlineUpload that holds the path of the picture to upload.
''' </summary>
Public Class UploadPicsLocation
    Inherits TextBox
End Class
