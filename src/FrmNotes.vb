''' <summary>
''' Lets the user list, add, edit and delete dated notes for one pet, which are stored in the notes
''' table under the pet's name. The caller sets petName and petImage before the form loads, because
''' loading fills the list by that name and shows the image. Double-clicking a row copies its date
''' and text into the editor, keeps its id in selectedId and switches to edit mode, so the next save
''' updates that row. Otherwise a save inserts a new row. After each save or delete the list is
''' reloaded, the editor cleared and add mode restored, while isChange tracks unsaved edits so that
''' closing can offer to save first.
''' </summary>
Public Class FrmNotes

    ''' <summary>
    ''' Serves as the key for the notes query, the window title, and the name passed to the
    ''' expenditure and pet-information forms.
    ''' </summary>
    Public petName As String
    Public petImage As Image
    ''' <summary>
    ''' Database id of the note being edited, set on double-click and read by the update and delete
    ''' statements.
    ''' </summary>
    Dim selectedId As Long
    Dim currentViewStatus As Common.ViewStatus
    ''' <summary>
    ''' True while the editor holds non-blank text that has changed since the last load, clear or
    ''' successful save.
    ''' </summary>
    Dim isChange As Boolean

    Public Sub New()
        InitializeComponent()
        ' This button is wired here by hand, while the others use Handles clauses.
        AddHandler btnCost.Click, AddressOf BtnCostClick
    End Sub

    Private Sub BtnCostClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As New FrmExpenditure(petName, petImage)
        frm.ShowDialog()
    End Sub

    Private Sub BtnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' A save that fails keeps the form open, so the note can be saved again.
                btnSave.PerformClick()
                ' BtnSaveClick resets isChange only after a successful write, so a flag that is
                ' still True also covers an empty note and keeps this form open.
                If isChange Then Exit Sub
            End If
        End If
        ' Closing always returns to the pet-information form for the same pet.
        Dim frm As New FrmPetInformation(petName)
        frm.Show()
        frm = Nothing
        Me.Close()
    End Sub

    Private Sub FrmNotesLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        picAvatar.Image = petImage

        Me.Text = petName & "'s Notes"
        dtpNoteDate.CalendarTodayDate = Now
        LoadInformation()
        ClearData()
        SetControlsState(False)
        Me.Text = Modules.basMain.GetEditedText(Me.Text)
        Me.Icon = Modules.basBrandedInformation.BrandIcon
    End Sub

    Private Sub LoadInformation()
        ' Rebuilds the list from scratch, and the first column is a 1-based running number rather
        ' than the id, so the third row shows "3".
        lstNotes.Items.Clear()



        lstNotes.BeginUpdate()
        Dim index As Integer = 1
        ' Single quotes in the name are doubled to stay inside the SQL literal, so O'Neil becomes
        ' O''Neil.
        For Each mainRow As DataRow In GetDataFromDatabase("SELECT * from notes WHERE fname='" & Replace(petName, "'", "''") & "'", Nothing).Rows
            Dim item As New ListViewItem(index.ToString())
            item.SubItems.Add(mainRow("sdate"))
            item.SubItems.Add(mainRow("snotes"))
            ' The row id is kept in Tag because the first column is only a display number.
            item.Tag = mainRow("id")

            lstNotes.Items.Add(item)

            index = index + 1
        Next
        lstNotes.EndUpdate()

    End Sub

    Private Sub ClearData()
        dtpNoteDate.Value = Now
        txtNoteText.Text = ""
        ' Reset last because setting the date and text above fires the change handlers, which may
        ' set isChange.
        isChange = False
    End Sub

    ''' <summary>
    ''' True means edit mode with Delete enabled, and False means add mode with Delete disabled.
    ''' </summary>
    Private Sub SetControlsState(ByVal sState As Boolean)
        btnDelete.Enabled = sState
        If sState Then
            currentViewStatus = Common.ViewStatus.Edit
        Else
            currentViewStatus = Common.ViewStatus.Add
        End If

    End Sub

    Private Sub BtnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If String.IsNullOrEmpty(txtNoteText.Text.Trim) Then
            Dim frm As FrmMessage = New FrmMessage
            frm.ShowForm("Error", "Note is empty.", MessageType.Err, 3)
            Exit Sub
        End If

        If currentViewStatus = Common.ViewStatus.Add Then
            Try
                ' The date is concatenated as text in the current culture's format, which
                ' LstNotesDoubleClick later reads back with DateTime.Parse.
                UpdateDatabase("Insert Into notes(fname,sdate,snotes) Values ('" & Replace(petName, "'", "''") & "','" & DateTime.Parse(dtpNoteDate.Value) & "','" & Replace(txtNoteText.Text, "'", "''") & "')", Nothing, Nothing)
            Catch ex As Exception
                Dim frm As FrmMessage = New FrmMessage
                frm.ShowForm("Add New Note", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        Else
            Try
                UpdateDatabase("Update notes SET snotes='" & Replace(txtNoteText.Text, "'", "''") & "', sdate='" & DateTime.Parse(dtpNoteDate.Value) & "' WHERE id=" & selectedId, Nothing, Nothing)
            Catch ex As Exception
                Dim frm As FrmMessage = New FrmMessage
                frm.ShowForm("Error", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        End If

        ' Clearing the flag only on this success path lets BtnCloseClick tell whether the save
        ' went through.
        isChange = False
        currentViewStatus = Common.ViewStatus.Add
        LoadInformation()
        ClearData()
        SetControlsState(False)
        lstNotes.BeginUpdate()
        For Each li As ListViewItem In lstNotes.Items
            li.BackColor = Color.White
        Next
        lstNotes.EndUpdate()

        Dim objfrm As FrmMessage = New FrmMessage
        objfrm.ShowForm("Success", "Save data successfully", MessageType.Information, 3)
    End Sub

    Private Sub BtnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this note?", "Delete Note?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Delete is enabled only in edit mode, so selectedId refers to the double-clicked
            ' note.
            UpdateDatabase("Delete From notes Where id=" & selectedId, Nothing, Nothing)
            LoadInformation()
            ClearData()
            SetControlsState(False)
        End If

    End Sub

    Private Sub btnCalendar_Click(sender As System.Object, e As System.EventArgs) Handles btnCalendar.Click

        Try
            ' Opens a calendar web page in the default browser, and any failure to start it is
            ' ignored.
            System.Diagnostics.Process.Start("https://www.google.com/calendar?tab=wc")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LstNotesDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNotes.DoubleClick
        If lstNotes.SelectedItems.Count > 0 Then
            lstNotes.BeginUpdate()
            For Each li As ListViewItem In lstNotes.Items
                li.BackColor = Color.White
            Next
            lstNotes.EndUpdate()

            Dim selectedItem As ListViewItem = lstNotes.SelectedItems.Item(0)
            ' The date text is parsed back exactly as it was loaded, so text that does not parse
            ' throws here.
            dtpNoteDate.Value = DateTime.Parse(selectedItem.SubItems(1).Text)
            txtNoteText.Text = selectedItem.SubItems(2).Text
            selectedId = Long.Parse(selectedItem.Tag.ToString())
            ' The highlight marks the row being edited, after every other row has been reset to
            ' white.
            selectedItem.BackColor = Color.GreenYellow
            txtNoteText.Focus()
            currentViewStatus = Common.ViewStatus.Edit
            SetControlsState(True)
            ' Cleared last because filling the date and text above fired the change handlers.
            isChange = False
        End If
    End Sub

    Private Sub DtpNoteDateValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpNoteDate.ValueChanged
        ' Only non-blank text counts as a change, so changing the date of an empty note never
        ' triggers the save prompt.
        isChange = Not String.IsNullOrEmpty(txtNoteText.Text.Trim)
    End Sub

    Private Sub TxtNoteTextTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoteText.TextChanged
        isChange = Not String.IsNullOrEmpty(txtNoteText.Text.Trim)
        CapitalizeFirstLetter(txtNoteText)
    End Sub


End Class
