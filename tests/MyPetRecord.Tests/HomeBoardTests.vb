Imports System.IO

''' <summary>The home board (FrmMain) and the restore it starts (FrmRestoreProgress).</summary>
Public Class HomeBoardTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so Ui.Reset runs before each one and every test
    ''' starts from the same state.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
    End Sub

    ''' <summary>
    ''' Each name becomes one pets row with Beagle, pedigree 1 and Now for both dates, so the rows
    ''' differ only by name and are expected on the board in insert order.
    ''' </summary>
    Private Shared Sub AddPets(ParamArray names As String())
        For Each name In names
            Ui.Run($"Insert Into pets(fname,dateofbirth,pettype,petbreed,purchasedate,pedigree) Values('{name}','{Now}','Dog','Beagle','{Now}',1)")
        Next
    End Sub

    ''' <summary>
    ''' Every call builds and shows a new FrmMain, which loads the pets afresh; the tests reopen the
    ''' board after changing rows instead of refreshing the old one.
    ''' </summary>
    Private Shared Function OpenBoard() As FrmMain
        Dim board As New FrmMain
        board.Show()
        Return board
    End Function

    ''' <summary>
    ''' Cards are taken from pnlBoard's child controls in collection order, and the assertions treat
    ''' that order as the board's order.
    ''' </summary>
    Private Shared Function Cards(board As FrmMain) As List(Of PetControl)
        Return board.pnlBoard.Controls.OfType(Of PetControl).ToList()
    End Function

    ''' <summary>
    ''' The table grows from none to one, two and four pets, with a fresh board each time. With no
    ''' pets the intro picture shows and no card is made.
    ''' </summary>
    <Fact>
    Public Sub BoardLaysOutNoneOneTwoAndManyPets()
        Dim board = OpenBoard()
        Assert.True(board.picIntro.Visible)
        Assert.Empty(Cards(board))

        AddPets("Rex")
        ' Rex gets an 8-by-8 picture captioned Beach, and the next line makes Beach his default
        ' caption, so his card is expected to show that picture, which is 8 wide.
        Ui.Run("Insert Into album(fname,scaption,spicture,sdate) Values('Rex','Beach',?,'1/1/2020')", Common.GetByteFromImage(New Bitmap(8, 8)))
        Ui.Run("Update pets set defaultcaption='Beach' where fname='Rex'")
        board = OpenBoard()
        Dim one = Cards(board).Single()
        Assert.False(board.picIntro.Visible)
        ' A lone card is expected to be 28 less wide than it is high.
        Assert.Equal(one.Height - 28, one.Width)
        Assert.Equal(8, one.Image.Width)

        AddPets("Tom")
        board = OpenBoard()
        Assert.Equal({"Rex", "Tom"}, Cards(board).Select(Function(c) c.Caption))
        Assert.Equal(Cards(board)(0).Size, Cards(board)(1).Size)
        ' The two cards are the same size and side by side, with a gap between them.
        Assert.True(Cards(board)(0).Right < Cards(board)(1).Left)

        AddPets("Ada", "Max")
        board = OpenBoard()
        ' With four pets the columns step by 253 (25, 278, 531) and the fourth card wraps to x 25
        ' on a row 281 lower, so a freshly opened board holds three cards per row.
        Assert.Equal({New Point(25, 25), New Point(278, 25), New Point(531, 25), New Point(25, 306)}, Cards(board).Select(Function(c) c.Location))
        Assert.Contains("4 pet(s) loaded", board.Text)
    End Sub

    ''' <summary>
    ''' After clicking Rex and then Tom, only Tom keeps the marked palette and Rex goes back to
    ''' Global. Double-clicking a card closes the board and opens FrmPetInformation for that pet.
    ''' </summary>
    <Fact>
    Public Sub ClickMarksACardAndDoubleClickOpensThePet()
        AddPets("Rex", "Tom")
        Dim board = OpenBoard()
        Dim rex = Cards(board)(0), tom = Cards(board)(1)
        Ui.Raise(rex, "OnClick")
        Ui.Raise(tom, "OnClick")
        Assert.Equal(ComponentFactory.Krypton.Toolkit.PaletteMode.Global, rex.Theme)
        Assert.Equal(ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003, tom.Theme)

        Ui.Raise(rex, "OnDoubleClick")
        Assert.True(board.IsDisposed)
        Assert.Equal("Rex", Ui.OpenForm(Of FrmPetInformation)().txtPetName.Text)
    End Sub

    ''' <summary>
    ''' Searching "rex" finds Rex and Rexa but not Tom, so the search is case-insensitive and
    ''' matches part of a name. An empty search brings all three back.
    ''' </summary>
    <Fact>
    Public Sub SearchFindsPetsByName()
        AddPets("Rex", "Rexa", "Tom")
        Dim board = OpenBoard()
        board.txtSearch.Text = "rex"
        Ui.Click(board, "btnSearch_Click")
        Assert.Equal({"Rex", "Rexa"}, Cards(board).Select(Function(c) c.Caption))
        board.txtSearch.Text = ""
        Ui.Click(board, "btnSearch_Click")
        Assert.Equal(3, Cards(board).Count)
    End Sub

    ''' <summary>
    ''' Without a chosen card Delete only warns. Ui.Answer is set before each click because the
    ''' question is asked during PerformClick: No leaves both rows, and Yes removes Rex from the
    ''' table and the board.
    ''' </summary>
    <Fact>
    Public Sub DeleteAsksForAChosenPetAndConfirmation()
        AddPets("Rex", "Tom")
        Dim board = OpenBoard()
        board.btnDelete.PerformClick()
        Assert.Contains("Please choose a pet first.", Ui.Said)

        Ui.Raise(Cards(board)(0), "OnClick")
        Ui.Answer = DialogResult.No
        board.btnDelete.PerformClick()
        Assert.Equal(2, Ui.Sql("Select * from pets").Rows.Count)

        Ui.Answer = DialogResult.Yes
        board.btnDelete.PerformClick()
        Assert.Contains("Do you want to delete the pet: Rex?", Ui.Said)
        Assert.Equal({"Tom"}, Cards(board).Select(Function(c) c.Caption))
        Assert.Equal(1, Ui.Sql("Select * from pets").Rows.Count)
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabaseToTheChosenFolder()
        AddPets("Rex")
        ' A new random folder under the temp path, so no earlier backup.eab can be compared by
        ' mistake.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' Ui.ChosenPath gives the folder that the Backup button would otherwise ask the user to
        ' pick.
        Ui.ChosenPath = folder
        OpenBoard().btnBackup.PerformClick()
        ' The backup must be a byte-for-byte copy of petRecord.mdb beside the program.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Application.StartupPath, "petRecord.mdb")), File.ReadAllBytes(Path.Combine(folder, "backup.eab")))
        Assert.Contains(Ui.Said, Function(s) s.StartsWith("Database Successfully Back-Up!"))
    End Sub

    ''' <summary>
    ''' The backup is copied while Rex and Tom exist, with one note and two rows each in album,
    ''' awards and scans. The live data is then cut down to Rex, a changed purchasedfrom, one note
    ''' of Tom and empty picture tables, and the backup is restored twice.
    ''' </summary>
    <Fact>
    Public Sub RestoreAddsTheBackupsPetsAndOverwritesOnlyWhenAsked()
        AddPets("Rex", "Tom")
        ' Dates as the program writes them, in the culture's own text.
        Dim day = CStr(New Date(2020, 1, 1))
        Ui.Run($"Insert Into notes(fname,sdate,snotes) Values('Rex','{day}','From the backup')")
        For Each name In {"Beach", "Park"}
            ' Each row's picture is its own name's bytes.
            Ui.Run($"Insert Into album(fname,scaption,spicture,sdate) Values('Rex','{name}',?,'{day}')", Text.Encoding.ASCII.GetBytes(name))
            Ui.Run($"Insert Into awards(fname,award,spicture,sdate) Values('Rex','{name}',?,'{day}')", Text.Encoding.ASCII.GetBytes(name))
            Ui.Run($"Insert Into scans(fname,scaption,spicture,extension,sdate) Values('Rex','{name}',?,'.jpg','{day}')", Text.Encoding.ASCII.GetBytes(name))
        Next
        ' Uses the .eab extension that the Backup button writes.
        Dim backup = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".eab")
        File.Copy(Path.Combine(Application.StartupPath, "petRecord.mdb"), backup)
        Ui.Run("Delete from pets where fname='Tom'")
        Ui.Run("Delete from notes")
        ' A live note of another pet on the backup note's date.
        Ui.Run($"Insert Into notes(fname,sdate,snotes) Values('Tom','{day}','Live')")
        Ui.Run("Delete from album")
        Ui.Run("Delete from awards")
        Ui.Run("Delete from scans")
        ' Changed after the copy, so an overwriting restore shows by bringing back the backup's
        ' value.
        Ui.Run("Update pets set purchasedfrom='Changed' where fname='Rex'")
        Dim board = OpenBoard()
        Ui.ChosenPath = backup

        ' No to the overwrite question: pets that are missing are added and existing ones are kept
        ' as they are.
        Ui.Answer = DialogResult.No
        ' The steps the progress form shows while the restore runs, as the UI thread sees them.
        Dim steps As New List(Of String)
        ' A WinForms timer ticks only while messages are pumped on the UI thread. Every 100 ms it
        ' copies the status label of each open progress form, so the steps show up only while
        ' PerformClick pumps messages. Disposing the timer stops further ticks.
        Using watch As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler watch.Tick, Sub() steps.AddRange(Application.OpenForms.OfType(Of FrmRestoreProgress).Select(Function(f) f.lblStat.Text))
            board.btnRestore.PerformClick()
        End Using
        Assert.Contains("Updating Pet Album Database...", steps)
        ' Only Tom is missing, so one pet is added and Rex keeps "Changed".
        Assert.Contains("1 pets added to database", Ui.Said)
        Assert.Equal({"Rex", "Tom"}, Cards(board).Select(Function(c) c.Caption).OrderBy(Function(n) n))
        Assert.Equal("Changed", Ui.Sql("Select purchasedfrom from pets where fname='Rex'").Rows(0)(0))
        ' Rex's note comes back even though Tom's live note has the same date.
        Assert.Equal("From the backup", Ui.Sql("Select snotes from notes where fname='Rex'").Rows(0)(0))
        For Each query In {"Select scaption,spicture from album", "Select award,spicture from awards", "Select scaption,spicture from scans"}
            Dim rows = Ui.Sql(query).Rows.Cast(Of DataRow)
            Assert.Equal(2, rows.Count)
            Assert.All(rows, Sub(row) Assert.Equal(Text.Encoding.ASCII.GetBytes(CStr(row(0))), row(1)))
        Next

        ' Yes overwrites: both backup pets count as added, and Rex's purchasedfrom goes back to
        ' the backup's empty value.
        Ui.Answer = DialogResult.Yes
        board.btnRestore.PerformClick()
        Assert.Contains("2 pets added to database", Ui.Said)
        Assert.Equal("", Ui.Sql("Select purchasedfrom from pets where fname='Rex'").Rows(0)(0))
        ' A second restore adds no row that the first one brought.
        For Each table In {"notes", "album", "awards", "scans"}
            ' Two rows each, such as notes with Rex's restored note plus Tom's live note.
            Assert.Equal(2, Ui.Sql("Select * from " & table).Rows.Count)
        Next
    End Sub

    ''' <summary>
    ''' A text file named .eab is refused with a message, and the board still shows its one pet.
    ''' </summary>
    <Fact>
    Public Sub RestoreOfAFileThatIsNoDatabaseSaysSo()
        AddPets("Rex")
        Dim backup = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".eab")
        File.WriteAllText(backup, "not a database")
        Dim board = OpenBoard()
        Ui.ChosenPath = backup
        Ui.Answer = DialogResult.No
        board.btnRestore.PerformClick()
        Assert.Contains("Can't restore database.", Ui.Said)
        Assert.Equal({"Rex"}, Cards(board).Select(Function(c) c.Caption))
    End Sub

    <Fact>
    Public Sub RestoreCancelLeavesTheDatabaseAsItWas()
        AddPets("Rex")
        Dim backup = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".eab")
        ' The backup holds Rex, and the delete below empties pets, so any restore would show Rex
        ' again.
        File.Copy(Path.Combine(Application.StartupPath, "petRecord.mdb"), backup)
        ' An earlier restore's copy beside the program.
        File.Copy(backup, Path.Combine(Application.StartupPath, "sRecord.mdb"), True)
        Ui.Run("Delete from pets")
        Dim board = OpenBoard()
        Ui.ChosenPath = backup
        ' Cancel is the answer to the overwrite question.
        Ui.Answer = DialogResult.Cancel
        board.btnRestore.PerformClick()
        ' Past the progress form's timer and the restore's first steps.
        Ui.Pump(3000)
        ' The overwrite question is the only message, and pets stays empty even with sRecord.mdb
        ' beside the program.
        Assert.Equal({"Would you like to overwrite any record if it already exist?"}, Ui.Said)
        Assert.Empty(Ui.Sql("Select * from pets").Rows)
    End Sub
End Class
