' Lets the user list, add, edit and delete vaccination records for one pet, whose name and picture
' the caller sets in petName and petImage before calling ShowForm. Rows are read from the
' vaccinations table by pet name into the list view, with each row's id kept in the item's Tag.
' Double-clicking a row copies it into the editor and switches to Edit mode with that id in
' selectedId. Saving inserts or updates depending on viewStatus, then reloads the list and returns
' to Add mode. isChange tracks unsaved edits so that closing can offer to save first.
Imports EPRO.Library
Public Class FrmVaccination
    Public petName As String
    Public petImage As Image
    Private selectedId As Long
    Private flag As Boolean
    Private viewStatus As Common.ViewStatus
    ''' <summary>
    ''' True only while both text fields hold non-blank text after an edit; it is reset after
    ''' loading a row, clearing the editor or a successful save.
    ''' </summary>
    Private isChange As Boolean
    Public Function ShowForm() As Boolean
        ' Blocks until the dialog closes, then returns flag.
        ShowDialog()
        Return flag
    End Function

    Private Sub BtnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                btnSave.PerformClick()
                ' Save leaves isChange True when validation or the database call fails, so the
                ' form stays open instead of discarding the input.
                If isChange Then Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub FrmVaccinationLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        picAvatar.Image = petImage
        Text = petName & "'s Vaccinations"
        lblTitle.Text = petName & "'s Vaccinations"
        dtpDate.CalendarTodayDate = Now
        LoadInformation()
        Text = Modules.basMain.GetEditedText(Text)
        Icon = Modules.basBrandedInformation.BrandIcon
    End Sub
    Private Sub LoadInformation()
        LoadFullData()
        ClearData()
        SetControlsState(False)
    End Sub

    ''' <summary>
    ''' Doubling each single quote keeps a value such as O'Brien inside the quoted SQL literal as
    ''' O''Brien.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub LoadFullData()
        lstVaccination.Items.Clear()
        lstVaccination.BeginUpdate()
        ' Rows are matched on the pet name, not an id, so every record stored under the same fname
        ' is listed.
        For Each row As DataRow In Common.GetDataFromDatabase("Select * From vaccinations where fname ='" & EscapeSql(petName) & "'", Nothing).Rows
            Dim item As New ListViewItem
            item.Text = row.Item("sdate")
            item.SubItems.Add(row.Item("vaccinationfor"))
            item.SubItems.Add(row.Item("productused"))
            ' The id is kept in Tag so a double-click can recover it for update and delete.
            item.Tag = row.Item("id")
            lstVaccination.Items.Add(item)
        Next
        lstVaccination.EndUpdate()
    End Sub

    Private Sub ClearData()
        dtpDate.Value = Now
        txtProducts.Text = ""
        txtVaccinationFor.Text = ""
        ' Setting dtpDate and the text boxes above fires their change handlers, which may
        ' recompute isChange; resetting it last makes a cleared form count as unchanged.
        isChange = False
    End Sub
    ''' <summary>
    ''' True means a loaded record is being edited and Delete is enabled; False returns to adding a
    ''' new record.
    ''' </summary>
    Private Sub SetControlsState(ByVal sState As Boolean)
        btnDelete.Enabled = sState
        If sState Then
            viewStatus = Common.ViewStatus.Edit
        Else : viewStatus = Common.ViewStatus.Add
        End If

    End Sub

    Private Sub BtnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'do validate
        If String.IsNullOrEmpty(txtVaccinationFor.Text) Then
            Dim mess As New FrmMessage()
            mess.ShowForm("Error", "VaccinationFor is empty.", Common.MessageType.Err, 3)
            Exit Sub
        End If
        If String.IsNullOrEmpty(txtProducts.Text) Then
            Dim mess As New FrmMessage()
            mess.ShowForm("Error", "Product Used is empty.", Common.MessageType.Err, 3)
            Exit Sub
        End If
        ' viewStatus decides whether this save inserts a new row for petName or updates the row
        ' identified by selectedId.
        If viewStatus = Common.ViewStatus.Add Then
            Try
                ' The date goes into the SQL as the DateTime's string form in the current culture.
                Common.UpdateDatabase("Insert into vaccinations (fname,vaccinationfor,productused,sdate) values('" & EscapeSql(petName) & "','" & EscapeSql(txtVaccinationFor.Text) & "','" & EscapeSql(txtProducts.Text) & "','" & DateTime.Parse(dtpDate.Value) & "')", Nothing, Nothing)
            Catch ex As Exception
                Dim mess As New FrmMessage()
                mess.ShowForm("Add New Vaccination", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                Exit Sub
            End Try

        ElseIf viewStatus = Common.ViewStatus.Edit Then
            Try
                Common.UpdateDatabase("Update vaccinations set vaccinationfor ='" & EscapeSql(txtVaccinationFor.Text) & "', productused='" & EscapeSql(txtProducts.Text) & "', sdate='" & DateTime.Parse(dtpDate.Value) & "' where id = " & selectedId, Nothing, Nothing)
            Catch ex As Exception
                Dim mess As New FrmMessage()
                mess.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                Exit Sub
            End Try
        End If
        'update success
        isChange = False
        ' After a successful write the list is reloaded and the editor returns to Add mode with
        ' empty fields.
        viewStatus = Common.ViewStatus.Add
        LoadInformation()
        'Clear data
        ClearData()
        SetControlsState(False)
        lstVaccination.BeginUpdate()
        For Each item As ListViewItem In lstVaccination.Items
            item.BackColor = Color.White
        Next
        lstVaccination.EndUpdate()
        Dim mess2 As New FrmMessage()
        mess2.ShowForm("Success", "Save data successfully", Common.MessageType.Information, 3)
    End Sub

    Private Sub BtnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this vaccination?", "Delete Vaccination?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' selectedId is the id from the last double-clicked row; Delete is only enabled after
            ' such a double-click.
            Common.UpdateDatabase("Delete From vaccinations Where id=" & selectedId, Nothing, Nothing)
            ' delete success
            LoadFullData()
            ClearData()
            SetControlsState(False)
        End If
    End Sub

    Private Sub LstVaccinationDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVaccination.DoubleClick
        If lstVaccination.SelectedItems.Count > 0 Then
            lstVaccination.BeginUpdate()
            For Each item As ListViewItem In lstVaccination.Items
                item.BackColor = Color.White
            Next
            lstVaccination.EndUpdate()
            Dim selectedItem As ListViewItem = lstVaccination.SelectedItems(0)
            ' The first column holds the date text written by LoadFullData, so it must parse back
            ' as a date here.
            dtpDate.Value = DateTime.Parse(selectedItem.SubItems(0).Text)
            txtVaccinationFor.Text = selectedItem.SubItems(1).Text
            txtProducts.Text = selectedItem.SubItems(2).Text
            selectedId = Long.Parse(selectedItem.Tag.ToString)
            ' The highlighted row marks the record being edited; all rows were reset to white just
            ' above.
            selectedItem.BackColor = Color.GreenYellow
            txtVaccinationFor.Focus()
            viewStatus = Common.ViewStatus.Edit
            SetControlsState(True)
            ' Filling the fields fired TextChanged and set isChange True; clearing it means a
            ' freshly loaded record is not treated as unsaved.
            isChange = False
        End If
    End Sub

    Private Sub TxtVaccinationForTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVaccinationFor.TextChanged
        ' For example, "Rabies" with Products "  " trims to empty, so isChange is False; both
        ' fields need non-blank text.
        isChange = (Not String.IsNullOrEmpty(txtVaccinationFor.Text.Trim())) And (Not String.IsNullOrEmpty(txtProducts.Text.Trim()))
        Common.CapitalizeFirstLetter(txtVaccinationFor)
    End Sub

    Private Sub TxtProductsTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProducts.TextChanged
        isChange = (Not String.IsNullOrEmpty(txtVaccinationFor.Text.Trim())) And (Not String.IsNullOrEmpty(txtProducts.Text.Trim()))
        Common.CapitalizeFirstLetter(txtProducts)
    End Sub

    Private Sub DtpDateValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        ' A date change counts as a change only when both text fields are already filled.
        isChange = (Not String.IsNullOrEmpty(txtVaccinationFor.Text.Trim())) And (Not String.IsNullOrEmpty(txtProducts.Text.Trim()))
    End Sub
End Class
