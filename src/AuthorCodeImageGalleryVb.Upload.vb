Partial Public Class AuthorCodeImageGalleryVb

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

End Class
