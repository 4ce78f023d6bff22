''' <summary>The pet record page (FrmPetInformation) with its new type and breed dialogs.</summary>
Public Class PetPageTests
    ''' <summary>
    ''' Each test starts from Ui.Reset (windows closed, a fresh copy of the database, Said emptied)
    ''' and then seeds one type, Dog, with one breed, Beagle, so the page's type and breed lists
    ''' have a value to select.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
        Ui.Run("Insert Into PetType(PetType) Values('Dog')")
        Ui.Run("Insert Into PetBreed(PetType,PetBreed) Values('Dog','Beagle')")
    End Sub

    Private Shared Function OpenPage(Optional petName As String = Nothing) As FrmPetInformation
        ' Without a name the page opens for a new pet with IsEdit set to False; with a name the
        ' constructor taking it is used, which loads that pet's stored row, as the edit test
        ' checks field by field.
        Dim page = If(petName Is Nothing, New FrmPetInformation With {.IsEdit = False}, New FrmPetInformation(petName))
        page.Show()
        Return page
    End Function

    Private Shared Sub Fill(page As FrmPetInformation, name As String, type As String, breed As String, pedigree As String)
        page.txtPetName.Text = name
        page.cboPetType.Text = type
        page.cboPetBreed.Text = breed
        ' An empty pedigree clears the selection instead of selecting an item, so the page sees no
        ' pedigree chosen and refuses the save.
        page.cboPedigree.SelectedItem = If(pedigree = "", Nothing, pedigree)
    End Sub

    <Fact>
    Public Sub AddPetRefusesEmptyFieldsAndTakenNames()
        Dim page = OpenPage()
        ' Each row holds name, type, breed, pedigree and the expected message, with exactly one
        ' field empty, so each click must stop at the message for that field. The message is read
        ' from the last entry of Ui.Said, which the watch timer fills from the program's message
        ' windows.
        For Each refused In {({"", "Dog", "Beagle", "No", "Pet name is empty."}), ({"Rex", "", "Beagle", "No", "Pet type is empty."}),
                             ({"Rex", "Dog", "", "No", "Pet breed is empty."}), ({"Rex", "Dog", "Beagle", "", "Pedigree is empty."})}
            Fill(page, refused(0), refused(1), refused(2), refused(3))
            page.btnSave.PerformClick()
            Assert.Equal(refused(4), Ui.Said.Last())
        Next
        ' None of the four refused saves may have written a row.
        Assert.Empty(Ui.Sql("Select * from pets").Rows)

        Fill(page, "Rex", "Dog", "Beagle", "Yes")
        page.btnSave.PerformClick()
        Assert.Equal("Inser new pet's information successfully", Ui.Said.Last())
        Assert.True(page.btnNotes.Enabled And page.btnAwards.Enabled And page.btnMedicals.Enabled And page.btnScans.Enabled And page.btnAlbum.Enabled)
        Dim row = Ui.Sql("Select * from pets").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Rex", "Dog", "Beagle"}, {row("fname"), row("pettype"), row("petbreed")})
        ' Pedigree "Yes" is stored as -1 and read back as a Long; the edit test shows "No" stored
        ' as 0.
        Assert.Equal(-1L, row("pedigree"))

        ' A second new-pet page with a name already in the table is refused and leaves the single
        ' row in place.
        page = OpenPage()
        Fill(page, "Rex", "Dog", "Beagle", "No")
        page.btnSave.PerformClick()
        Assert.Equal("The pet name you specified already exist, please type another one.", Ui.Said.Last())
        Assert.Equal(1, Ui.Sql("Select * from pets").Rows.Count)
    End Sub

    <Fact>
    Public Sub EditRenamesKeepsPedigreeAndSetsTheAlbumPicture()
        ' Rex is seeded with pedigree -1 so the edit page must show "Yes" in its pedigree box.
        Ui.Run("Insert Into pets(fname,dateofbirth,pettype,petbreed,purchasedfrom,purchasedate,pedigree) Values('Rex','3/4/2019','Dog','Beagle','Shop','5/6/2019',-1)")
        ' The 8 by 8 picture is bound to the placeholder by Ui.Run; its width of 8 is how the
        ' board card later proves that this picture became the avatar.
        Ui.Run("Insert Into album(fname,scaption,spicture,sdate) Values('Rex','Beach',?,'1/1/2020')", Common.GetByteFromImage(New Bitmap(8, 8)))
        Dim page = OpenPage("Rex")
        Assert.Equal({"Rex", "Dog", "Beagle", "Shop", "Yes"}, {page.txtPetName.Text, page.cboPetType.Text, page.cboPetBreed.Text, page.txtPetPurchaseFrom.Text, page.cboPedigree.Text})
        Assert.Equal(New Date(2019, 3, 4), page.dtpPetBirthday.Value.Date)
        ' The avatar list starts with "Default Picture" and then holds the captions of the pet's
        ' album pictures.
        Assert.Equal({"Default Picture", "Beach"}, page.cboAvatar.Items.Cast(Of String))

        ' A second pet, Tom, makes the rename collide; it is deleted again before the real rename
        ' is saved.
        Ui.Run("Insert Into pets(fname,dateofbirth,pettype,petbreed,purchasedate) Values('Tom','3/4/2019','Dog','Beagle','5/6/2019')")
        page.txtPetName.Text = "Tom"
        page.btnSave.PerformClick()
        Assert.Equal("The pet name you specified already exist, please type another one.", Ui.Said.Last())
        Ui.Run("Delete from pets where fname='Tom'")
        page.txtPetName.Text = "Rexy"
        page.cboPedigree.Text = "No"
        ' Index 1 is "Beach", the only album caption, so saving writes it to defaultcaption.
        page.cboAvatar.SelectedIndex = 1
        page.btnSave.PerformClick()
        Assert.Equal("Update data successfully", Ui.Said.Last())
        Dim row = Ui.Sql("Select * from pets").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Rexy", "Beach"}, {row("fname"), row("defaultcaption")})
        Assert.Equal(0L, row("pedigree"))

        page.btnHome.PerformClick()
        Dim card = Ui.OpenForm(Of FrmMain)().pnlBoard.Controls.OfType(Of PetControl).Single()
        Assert.Equal("Rexy", card.Caption)
        Assert.Equal(8, card.Image.Width)
    End Sub

    <Fact>
    Public Sub NewTypesAndBreedsJoinTheLists()
        Dim page = OpenPage()
        ' OnDialog runs once on the modal type dialog: the first click with empty text gives "Pet
        ' type is empty.", then "cat" is saved.
        Ui.OnDialog = Sub(dialog)
                          Dim newType = DirectCast(dialog, FrmNewPetType)
                          newType.btnSave.PerformClick()
                          newType.txtPetType.Text = "cat"
                          newType.btnSave.PerformClick()
                      End Sub
        page.btnAddPetType.PerformClick()
        ' Steer would have stored any exception thrown by the steps in Fault and closed the
        ' dialog, so Null here means both clicks ran.
        Assert.Null(Ui.Fault)
        Assert.Equal({"Pet type is empty.", "Save data successfully"}, Ui.Said)
        ' The typed "cat" comes back as "Cat", and the list ends with an empty entry and "Others"
        ' after the stored types.
        Assert.Equal({"Cat", "Dog", "", "Others"}, page.cboPetType.Items.Cast(Of String))

        ' Said is cleared so the next check holds only the breed dialog's messages.
        Ui.Said.Clear()
        Ui.OnDialog = Sub(dialog)
                          Dim newBreed = DirectCast(dialog, FrmNewPetBreed)
                          newBreed.cboPetType.SelectedItem = "Cat"
                          newBreed.btnSave.PerformClick()
                          newBreed.txtPetBreed.Text = "Siamese"
                          newBreed.btnSave.PerformClick()
                      End Sub
        page.btnAddPetBreed.PerformClick()
        Assert.Null(Ui.Fault)
        Assert.Equal({"Pet breed is empty.", "Save data successfully"}, Ui.Said)
        ' Selecting the type on the page reloads the breed list for that type.
        page.cboPetType.SelectedItem = "Cat"
        Assert.Equal({"Siamese", "", "Others"}, page.cboPetBreed.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub HomeAsksToSavePendingChanges()
        Dim page = OpenPage()
        ' Fill leaves the breed empty; choosing type and breed by item then leaves unsaved
        ' changes, so Home asks to save, Answer (Yes by default) accepts, and the saved Rex
        ' appears on the board.
        Fill(page, "Rex", "Dog", "", "No")
        page.cboPetType.SelectedItem = "Dog"
        page.cboPetBreed.SelectedItem = "Beagle"
        page.btnHome.PerformClick()
        Assert.Contains("Do you want to save the data?", Ui.Said)
        Assert.True(page.IsDisposed)
        Assert.Equal("Rex", Ui.OpenForm(Of FrmMain)().pnlBoard.Controls.OfType(Of PetControl).Single().Caption)
    End Sub
End Class
