''' <summary>The notes page (FrmNotes) and the expenditure page its Cost button opens.</summary>
Public Class NotesTests
    ''' <summary>
    ''' Ui.Reset runs before each test. No pet row is inserted, and the notes and expenditure pages
    ''' work on Rex by name alone.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
    End Sub

    Private Shared Function OpenNotes() As FrmNotes
        Dim notes As New FrmNotes With {.petName = "Rex"}
        notes.Show()
        Return notes
    End Function

    ''' <summary>
    ''' Selects the row and double-clicks the list, the way a row is loaded for editing.
    ''' </summary>
    Private Shared Sub Edit(list As ListView, index As Integer)
        list.Items(index).Selected = True
        Ui.Raise(list, "OnDoubleClick")
    End Sub

    ''' <summary>
    ''' An empty note is refused. The saved note's text sits in column 2 of the list.
    ''' </summary>
    <Fact>
    Public Sub NotesAreAddedEditedAndDeleted()
        Dim notes = OpenNotes()
        notes.btnSave.PerformClick()
        Assert.Equal("Note is empty.", Ui.Said.Last())

        notes.dtpNoteDate.Value = New Date(2020, 1, 2, 15, 0, 0)
        Assert.Equal("02-Jan-2020 15:00:00", notes.dtpNoteDate.Text)
        notes.txtNoteText.Text = "Walked"
        notes.btnSave.PerformClick()
        Assert.Equal("Save data successfully", Ui.Said.Last())
        Assert.Equal("Walked", notes.lstNotes.Items(0).SubItems(2).Text)

        ' Editing row 0 enables Delete, and saving updates the one notes row with the new date and
        ' text.
        Edit(notes.lstNotes, 0)
        Assert.True(notes.btnDelete.Enabled)
        notes.dtpNoteDate.Value = New Date(2021, 5, 6)
        notes.txtNoteText.Text = "Walked far"
        notes.btnSave.PerformClick()
        Dim row = Ui.Sql("Select * from notes").Rows.Cast(Of DataRow).Single()
        Assert.Equal("Walked far", row("snotes"))
        ' sdate is read back as text, parsed, and compared by its date part only.
        Assert.Equal(New Date(2021, 5, 6), Date.Parse(row("sdate")).Date)

        ' Deleting asks for confirmation, then empties both the list and the table.
        Edit(notes.lstNotes, 0)
        notes.btnDelete.PerformClick()
        Assert.Contains("Are you sure you want to delete this note?", Ui.Said)
        Assert.Empty(notes.lstNotes.Items)
        Assert.Empty(Ui.Sql("Select * from notes").Rows)
    End Sub

    ''' <summary>
    ''' Closing with unsaved text asks to save. The note is expected to be stored, the notes form
    ''' disposed and FrmPetInformation opened for Rex.
    ''' </summary>
    <Fact>
    Public Sub BackAsksToSaveThePendingNote()
        Dim notes = OpenNotes()
        notes.txtNoteText.Text = "Fed"
        notes.btnClose.PerformClick()
        Assert.Contains("Do you want to save the data?", Ui.Said)
        Assert.Equal("Fed", Ui.Sql("Select snotes from notes").Rows(0)(0))
        Assert.True(notes.IsDisposed)
        Assert.Equal("Rex", Ui.OpenForm(Of FrmPetInformation)().PetName)
    End Sub

    ''' <summary>
    ''' Tom's 100 is in the table, so the all-pets total is always 100 more than Rex's.
    ''' </summary>
    <Fact>
    Public Sub CostOpensTheExpenditureOfThePetWithItsTotals()
        ' A cost of 12.5 without a type and Food with no cost are both refused. Food at "12,5" and
        ' Toys at 7 give 19.5/119.5, so the comma counts as a decimal point.
        Ui.Run("Insert into expenditures (fname,expendituretype,cost,sdate) values('Tom','Food',100,'1/1/2020')")
        Dim shown As FrmExpenditure = Nothing
        Dim totals As New List(Of String)
        Ui.OnDialog = Sub(dialog)
                          shown = DirectCast(dialog, FrmExpenditure)
                          shown.txtCost.Text = "12.5"
                          shown.btnSave.PerformClick()
                          shown.cboType.Text = "Food"
                          shown.txtCost.Text = ""
                          shown.btnSave.PerformClick()
                          shown.txtCost.Text = "12,5"
                          shown.btnSave.PerformClick()
                          shown.cboType.Text = "Toys"
                          shown.txtCost.Text = "7"
                          shown.txtNote.Text = "Ball"
                          shown.btnSave.PerformClick()
                          totals.Add(shown.lblExpenditureOwnerCost.Text & "/" & shown.lblAllExpenditureCost.Text)
                          ' Row 1 is the Toys entry: 12.5 + 8.5 gives 21/121. Deleting row 0
                          ' (Food) leaves 8.5/108.5.
                          Edit(shown.lstExpenditure, 1)
                          shown.txtCost.Text = "8,5"
                          shown.btnSave.PerformClick()
                          totals.Add(shown.lblExpenditureOwnerCost.Text & "/" & shown.lblAllExpenditureCost.Text)
                          Edit(shown.lstExpenditure, 0)
                          shown.btnDelete.PerformClick()
                          totals.Add(shown.lblExpenditureOwnerCost.Text & "/" & shown.lblAllExpenditureCost.Text)
                          shown.btnClose.PerformClick()
                      End Sub
        OpenNotes().btnCost.PerformClick()
        Assert.Null(Ui.Fault)
        ' The expenditure page receives the pet's name from the notes page.
        Assert.Equal("Rex", shown.petName)
        Assert.Equal({"Expenditure Type is empty.", "Cost is empty.", "Save data successfully", "Save data successfully", "Save data successfully"}, Ui.Said.Take(5))
        Assert.Equal({"19.5/119.5", "21/121", "8.5/108.5"}, totals)
        Dim row = Ui.Sql("Select * from expenditures where fname='Rex'").Rows.Cast(Of DataRow).Single()
        ' Only the edited Toys row with its note Ball is left for Rex.
        Assert.Equal({"Toys", "Ball"}, {row("expendituretype"), row("notes")})
    End Sub
End Class
