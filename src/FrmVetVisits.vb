' A modal form lists one pet's vet visits and lets the user add, edit or delete them. Every query
' filters or writes by the pet's name, and edits and deletes target the row id held in selectedId.
' The form switches between Add mode and Edit mode, and that mode decides whether Save runs an
' INSERT or an UPDATE. isChange tracks whether the three text fields and the date hold unsaved,
' complete input, and closing the form uses it to decide whether to offer a save.
Imports MyPetRecord.Modules

Public Class FrmVetVisits
    Public petName As String
    Public petImage As Image

    ''' <summary>
    ''' Blocks until the dialog closes, then returns the current value of flag.
    ''' </summary>
    Public Function ShowForm() As Boolean
        Me.ShowDialog()
        Return flag
    End Function

    Private Sub BtnCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        If (isChange) Then

            If (MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                ' Goes through the Save handler so the same validation and database path apply.
                ' A save that fails keeps the form open for a retry.
                btnSave.PerformClick()
                If isChange Then Exit Sub
                Me.Close()

            Else

                Me.Close()

            End If

        Else
            Me.Close()

        End If
    End Sub

#Region "Private Declaration"

    Private selectedId As Long
    Private flag As Boolean
    Private currentViewStatus As Common.ViewStatus
    Private isChange As Boolean

#End Region


    ''' <summary>
    ''' petName and petImage must be set before ShowForm, because the image, the captions and the
    ''' pet-name filter in LoadFullData are all read here.
    ''' </summary>
    Private Sub FrmVetVisitsLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.picAvatar.Image = petImage
        Me.Text = Me.petName + "'s Visitations"
        Me.lblTitle.Text = Me.petName + "'s Visitations"
        Me.dtpDate.CalendarTodayDate = Now()
        LoadInformation()
        Me.Text = GetEditedText(Me.Text)
        Me.Icon = BrandIcon
    End Sub

    ''' <summary>
    ''' Rebuilds the list and then resets the inputs, which leaves the form in Add mode with Delete
    ''' disabled.
    ''' </summary>
    Private Sub LoadInformation()
        LoadFullData()
        ClearData()
        SetControlsState(False)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value fits inside a quoted SQL literal, so "it's" becomes
    ''' "it''s". Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Sub LoadFullData()
        Me.lstVisitation.Items.Clear()
        Me.lstVisitation.BeginUpdate()
        ' Column order is date, reason, treatment, medication. The double-click handler reads the
        ' subitems back by these positions, and it parses the row id from Tag.
        For Each row As DataRow In Common.GetDataFromDatabase("Select * From vetvisits where fname ='" & SqlText(Me.petName) & "'", Nothing).Rows
            Dim lvi As New ListViewItem
            lvi.Text = row("sdate")
            lvi.SubItems.Add(row("reason"))
            lvi.SubItems.Add(row("treatment"))
            lvi.SubItems.Add(row("medication"))
            lvi.Tag = row("id")
            Me.lstVisitation.Items.Add(lvi)
        Next
        Me.lstVisitation.EndUpdate()
    End Sub

    Private Sub ClearData()
        ' Setting the date can raise ValueChanged, which recomputes isChange. Resetting isChange
        ' last keeps the cleared form from counting as a change.
        Me.dtpDate.Value = Now()
        Me.txtTreatment.Text = ""
        Me.txtReason.Text = ""
        Me.txtMedication.Text = ""
        isChange = False
    End Sub

    ''' <summary>
    ''' True means Edit mode with Delete enabled. False means Add mode with Delete disabled.
    ''' </summary>
    Private Sub SetControlsState(ByVal sState As Boolean)
        Me.btnDelete.Enabled = sState
        If sState = True Then
            currentViewStatus = Common.ViewStatus.Edit
        Else
            currentViewStatus = Common.ViewStatus.Add
        End If

    End Sub

    Private Sub BtnSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click


        ' The checks run in the order reason, treatment, medication, and the first empty field
        ' stops the save with its own message.
        If String.IsNullOrEmpty(Me.txtReason.Text) Then
            Dim fm As New FrmMessage
            fm.ShowForm("Error", "Reason is empty.", Common.MessageType.Err, 3)
            Exit Sub
        End If

        If String.IsNullOrEmpty(Me.txtTreatment.Text) Then
            Dim fm As New FrmMessage
            fm.ShowForm("Error", "Treatment is empty.", Common.MessageType.Err, 3)
            Exit Sub
        End If

        If String.IsNullOrEmpty(Me.txtMedication.Text) Then
            Dim fm As New FrmMessage
            fm.ShowForm("Error", "Medication is empty.", Common.MessageType.Err, 3)
            Exit Sub
        End If

        ' In Add mode a new row is inserted under the pet's name. In Edit mode the row whose id is
        ' in selectedId is updated.
        If currentViewStatus = Common.ViewStatus.Add Then
            Try
                Common.UpdateDatabase("Insert into vetvisits (fname,reason,treatment,medication,sdate) values('" & SqlText(Me.petName) & "','" & SqlText(Me.txtReason.Text) & "','" & SqlText(Me.txtTreatment.Text) & "','" & SqlText(Me.txtMedication.Text) & "','" & DateTime.Parse(dtpDate.Value) & "')", Nothing, Nothing)
            Catch ex As Exception
                ' Returning here leaves isChange as it was. That lets the close handler see the
                ' save as failed and keep the form open.
                Dim fm As New FrmMessage
                fm.ShowForm("Add New Visitation", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                Exit Sub
            End Try
        ElseIf currentViewStatus = Common.ViewStatus.Edit Then
            Try
                Common.UpdateDatabase("Update vetvisits set reason ='" & SqlText(Me.txtReason.Text) & "', treatment='" & SqlText(Me.txtTreatment.Text) & "', medication='" & SqlText(Me.txtMedication.Text) & "', sdate='" & DateTime.Parse(dtpDate.Value) & "' where id = " & Me.selectedId, Nothing, Nothing)
            Catch ex As Exception
                Dim fm As New FrmMessage
                fm.ShowForm("Edit Visitation", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                Exit Sub
            End Try
        End If

        ' After a successful save, the list is reloaded, the form returns to Add mode and any row
        ' highlight is cleared.
        isChange = False
        currentViewStatus = Common.ViewStatus.Add
        LoadInformation()
        ClearData()
        SetControlsState(False)
        Me.lstVisitation.BeginUpdate()
        For Each v As ListViewItem In Me.lstVisitation.Items
            v.BackColor = Color.White
        Next
        Me.lstVisitation.EndUpdate()

        Dim f As New FrmMessage
        f.ShowForm("Success", "Save data successfully", Common.MessageType.Information, 3)

    End Sub

    Private Sub BtnDeleteClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this visitation?", "Delete Visitation?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Delete is only enabled in Edit mode, so selectedId comes from the most recently
            ' double-clicked row.
            Common.UpdateDatabase("Delete From vetvisits Where id=" & Me.selectedId, Nothing, Nothing)
            LoadFullData()
            ClearData()
            SetControlsState(False)
        End If
    End Sub

    Private Sub LstVisitationDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstVisitation.DoubleClick
        If Me.lstVisitation.SelectedItems.Count > 0 Then
            Me.lstVisitation.BeginUpdate()
            ' Only the selected row should stay highlighted, so every row is first reset to white.
            For Each v As ListViewItem In Me.lstVisitation.Items
                v.BackColor = Color.White
            Next
            Me.lstVisitation.EndUpdate()

            Dim itm As ListViewItem
            itm = Me.lstVisitation.SelectedItems(0)


            ' The date is parsed back from the displayed text of the first column.
            Me.dtpDate.Value = DateTime.Parse(itm.SubItems(0).Text)
            Me.txtReason.Text = itm.SubItems(1).Text
            Me.txtTreatment.Text = itm.SubItems(2).Text
            Me.txtMedication.Text = itm.SubItems(3).Text
            selectedId = Long.Parse(itm.Tag.ToString)
            itm.BackColor = Color.GreenYellow
            Me.txtReason.Focus()
            currentViewStatus = Common.ViewStatus.Edit
            SetControlsState(True)
            ' Filling the text boxes above raises TextChanged, which may set isChange. Clearing it
            ' here means a freshly loaded record does not count as unsaved.
            isChange = False

        End If
    End Sub

    Private Sub TxtReasonTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtReason.TextChanged
        ' isChange is true only when all three fields are non-blank after trimming. If, say, only
        ' Reason is filled, it stays false and closing asks nothing.
        Me.isChange = Not String.IsNullOrEmpty(Me.txtReason.Text.Trim) And Not String.IsNullOrEmpty(Me.txtTreatment.Text.Trim) And Not String.IsNullOrEmpty(Me.txtMedication.Text.Trim)
        Common.CapitalizeFirstLetter(Me.txtReason)
    End Sub

    Private Sub TxtTreatmentTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTreatment.TextChanged
        Me.isChange = Not String.IsNullOrEmpty(Me.txtReason.Text.Trim) And Not String.IsNullOrEmpty(Me.txtTreatment.Text.Trim) And Not String.IsNullOrEmpty(Me.txtMedication.Text.Trim)
        Common.CapitalizeFirstLetter(Me.txtTreatment)
    End Sub

    Private Sub TxtMedicationTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMedication.TextChanged
        Me.isChange = Not String.IsNullOrEmpty(Me.txtReason.Text.Trim) And Not String.IsNullOrEmpty(Me.txtTreatment.Text.Trim) And Not String.IsNullOrEmpty(Me.txtMedication.Text.Trim)
        Common.CapitalizeFirstLetter(Me.txtMedication)
    End Sub

    Private Sub DtpDateValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDate.ValueChanged
        ' The date uses the same rule, so changing only the date on a fully loaded record counts
        ' as an unsaved change.
        Me.isChange = Not String.IsNullOrEmpty(Me.txtReason.Text.Trim) And Not String.IsNullOrEmpty(Me.txtTreatment.Text.Trim) And Not String.IsNullOrEmpty(Me.txtMedication.Text.Trim)
    End Sub

End Class
