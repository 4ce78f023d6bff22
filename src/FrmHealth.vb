''' <summary>
''' This form to add health issues on the pet. health issues 
''' are problem/issues that could be contained on the animals.
''' </summary>
Public Class FrmHealth
    ''' <summary>
    ''' The petName
    ''' </summary>
    Public petName As String
    ''' <summary>
    ''' The petImage
    ''' </summary>
    Public petImage As Image
    ''' <summary>
    ''' The selectedId
    ''' </summary>
    Private selectedId As Int64
    ''' <summary>
    ''' The flag
    ''' </summary>
    Private flag As Boolean
    ''' <summary>
    ''' The viewStatus
    ''' </summary>
    Private viewStatus As Common.ViewStatus
    ''' <summary>
    ''' The isChange
    ''' </summary>
    Private isChange As Boolean

    ''' <summary>
    ''' Shows the form.
    ''' </summary>
    ''' <returns>
    '''  <c>true</c> if successfull, <c>false</c> otherwise.
    ''' </returns>
    Public Function ShowForm() As Boolean

        Me.ShowDialog()
        Return flag
    End Function
    ''' <summary>
    ''' Handles the Click event of the BtnClose control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    Private Sub BtnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If (isChange) Then
            Dim confirm As DialogResult = _
                MessageBox.Show("Do you want to save the data?", _
                                "Save data", _
                                MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question)

            If (confirm = DialogResult.Yes) Then
                ' Goes through the Save handler, so the same validation and database path apply.
                ' A save that fails keeps the form open for a retry.
                btnSave.PerformClick()
                If isChange Then Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles the Load event of the form.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    Private Sub FrmHealthLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        picAvatar.Image = petImage
        Me.Text = petName & "'s Health Issues"
        lblTitle.Text = petName & "'s Health Issues"
        ' Replaces the fixed today date set in the designer, so the calendar marks the current
        ' day.
        dtpDate.CalendarTodayDate = Now
        LoadInformation()

        Me.Text = Modules.basMain.GetEditedText(Me.Text)
        Me.Icon = Modules.basBrandedInformation.BrandIcon
    End Sub

    ''' <summary>
    ''' Loads the information.
    ''' </summary>
    Private Sub LoadInformation()
        ' The list is filled before the fields are cleared, and the form starts in add mode with
        ' Delete disabled.
        LoadFullData()
        ClearData()
        SetControlsState(False)

    End Sub

    ''' <summary>
    ''' Escapes a text value for use inside a quoted SQL literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        ' Nothing is returned unchanged.
        If value Is Nothing Then Return value
        ' Doubles each single quote so the text stays inside the quoted literal, for example
        ' "Max's cold" becomes "Max''s cold".
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Loads the full data.
    ''' </summary>
    Private Sub LoadFullData()

        lstHealth.Items.Clear()
        lstHealth.BeginUpdate()

        For Each rw As DataRow In Common.GetDataFromDatabase("Select * From healthissues where fname ='" & _
                                                      SqlText(petName) & "'", Nothing).Rows

            Dim lvItem As New ListViewItem

            lvItem.Text = rw("sdate")         'Date
            lvItem.SubItems.Add(rw("problem"))    'problem
            lvItem.SubItems.Add(rw("saction"))    'action
            lvItem.SubItems.Add(rw("sresult"))    'result
            lvItem.Tag = rw("id")
            lstHealth.Items.Add(lvItem)
        Next


        lstHealth.EndUpdate()
    End Sub

    ''' <summary>
    ''' Clears the data.
    ''' </summary>
    Private Sub ClearData()
        dtpDate.Value = Now
        txtAction.Text = ""
        txtProblem.Text = ""
        txtResult.Text = ""
        ' Reset explicitly, because setting the date and clearing the boxes fire the change
        ' handlers first; this keeps the flag false whatever they computed.
        isChange = False
    End Sub

    ''' <summary>
    ''' Sets the state of the controls.
    ''' </summary>
    ''' <param name="sState">
    '''  <c>true</c> if [s state]; otherwise, <c>false</c>.
    ''' </param>
    Private Sub SetControlsState(ByVal sState As Boolean)
        ' Delete is available only while an existing row is being edited.
        Me.btnDelete.Enabled = sState

        If sState = True Then
            viewStatus = Common.ViewStatus.Edit
        Else
            viewStatus = Common.ViewStatus.Add
        End If
    End Sub
    ''' <summary>
    ''' Handles the Click event of the BtnSave control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    Private Sub BtnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' These checks do not trim, so whitespace-only text passes here even though the change
        ' handlers treat it as empty.
        If String.IsNullOrEmpty(txtProblem.Text) Then
            Dim frm As New FrmMessage
            frm.ShowForm("Error", "Problem is empty.", Common.MessageType.Err, 3)
            Return
        ElseIf String.IsNullOrEmpty(txtAction.Text) Then
            Dim frm As New FrmMessage
            frm.ShowForm("Error", "Action is empty.", Common.MessageType.Err, 3)
            Return
        ElseIf String.IsNullOrEmpty(txtResult.Text) Then
            Dim frm As New FrmMessage
            frm.ShowForm("Error", "Result is empty.", Common.MessageType.Err, 3)
            Return
        End If

        If (viewStatus = Common.ViewStatus.Add) Then

            Try
                ' The date is written as text in the current culture's format. The list later
                ' parses that same text back when the row is edited.
                Common.UpdateDatabase("Insert into healthissues" & _
                               " (fname,problem,saction,sresult,sdate) values('" & SqlText(petName) & "','" & _
                               SqlText(txtProblem.Text) & _
                               "','" & SqlText(txtAction.Text) & _
                               "','" & SqlText(txtResult.Text) & _
                               "','" & DateTime.Parse(dtpDate.Value) & "')", Nothing, Nothing)
            Catch ex As Exception
                ' Returning here skips the reset below, so the inputs and the edit state stay in
                ' place for a retry.
                Dim frm As New FrmMessage
                frm.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                Return
            End Try
        ElseIf (viewStatus = Common.ViewStatus.Edit) Then
            Try
                ' Only the row picked by the last double-click is changed. The pet name on the row
                ' is left as it was.
                Common.UpdateDatabase("Update healthissues" & _
                               " set problem ='" & SqlText(txtProblem.Text) & _
                               "', saction='" & SqlText(txtAction.Text) & _
                               "', sresult='" & SqlText(txtResult.Text) & _
                               "', sdate='" & DateTime.Parse(dtpDate.Value) & "' where id = " & selectedId, Nothing, Nothing)
            Catch ex As Exception
                Dim frm As New FrmMessage
                frm.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                Return
            End Try

        End If


        isChange = False
        viewStatus = Common.ViewStatus.Add
        LoadInformation()
        ClearData()
        SetControlsState(False)
        lstHealth.BeginUpdate()
        For Each li As ListViewItem In lstHealth.Items
            li.BackColor = Color.White
        Next

        lstHealth.EndUpdate()

        Dim msg As New FrmMessage
        msg.ShowForm("Success", "Save data successfully", Common.MessageType.Information, 3)

    End Sub

    ''' <summary>
    ''' Handles the Click event of the BtnDelete control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    Private Sub BtnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim confirm As DialogResult = _
                MessageBox.Show("Are you sure you want to delete this issues?", _
                                "Delete Issues?", _
                                MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question)

        If (confirm = DialogResult.Yes) Then
            ' Delete is enabled only after a double-click, so selectedId refers to the row shown
            ' in the fields.
            Common.UpdateDatabase("Delete From healthissues Where id=" & selectedId, Nothing, Nothing)
            LoadFullData()
            ClearData()
            ' Going back to add mode disables Delete, so the removed id cannot be used again.
            SetControlsState(False)

        End If

    End Sub
    ''' <summary>
    ''' Handles the DoubleClick event of the LstHealth control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    Private Sub LstHealthDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstHealth.DoubleClick

        ' A double-click that selects nothing is ignored.
        If (lstHealth.SelectedItems.Count > 0) Then
            ' Removes any earlier highlight, so only the row loaded into the fields is marked.
            lstHealth.BeginUpdate()
            For Each li As ListViewItem In lstHealth.Items
                li.BackColor = Color.White
            Next
            lstHealth.EndUpdate()
            Dim lvItem As ListViewItem

            lvItem = lstHealth.SelectedItems(0)

            ' The stored sdate text must parse under the current culture, because this rebuilds
            ' the picker value from the list text. SubItems(0) is the item's own Text, the date
            ' column.
            dtpDate.Value = DateTime.Parse(lvItem.SubItems(0).Text)    'Date
            txtProblem.Text = lvItem.SubItems(1).Text        'problem
            txtAction.Text = lvItem.SubItems(2).Text         'action
            txtResult.Text = lvItem.SubItems(3).Text         ' result
            ' The Tag holds the row id set by LoadFullData, which is the key for later updates and
            ' deletes.
            selectedId = Int64.Parse(lvItem.Tag.ToString())
            lvItem.BackColor = Color.GreenYellow
            txtProblem.Focus()
            viewStatus = Common.ViewStatus.Edit
            SetControlsState(True)
            ' Must come after the fields are filled, since each assignment fires a change handler
            ' that could mark the untouched row as modified.
            isChange = False
        End If

    End Sub

    Private Sub TxtProblemTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProblem.TextChanged

        ' Counts as a pending change only when all three boxes hold non-blank text. A partly
        ' filled or cleared form never triggers the save prompt on Back.
        isChange = Not String.IsNullOrEmpty(txtProblem.Text.Trim()) And _
        Not String.IsNullOrEmpty(txtAction.Text.Trim()) And _
        Not String.IsNullOrEmpty(txtResult.Text.Trim())

        Common.CapitalizeFirstLetter(txtProblem)
    End Sub

    Private Sub TxtActionTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAction.TextChanged

        isChange = Not String.IsNullOrEmpty(txtProblem.Text.Trim()) And _
                Not String.IsNullOrEmpty(txtAction.Text.Trim()) And _
                Not String.IsNullOrEmpty(txtResult.Text.Trim())

        Common.CapitalizeFirstLetter(txtAction)
    End Sub

    Private Sub TxtResultTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtResult.TextChanged

        isChange = Not String.IsNullOrEmpty(txtProblem.Text.Trim()) And _
                Not String.IsNullOrEmpty(txtAction.Text.Trim()) And _
                Not String.IsNullOrEmpty(txtResult.Text.Trim())

        Common.CapitalizeFirstLetter(txtResult)
    End Sub

    Private Sub DtpDateValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged

        ' A date change alone counts as pending only if all three text boxes are filled.
        isChange = Not String.IsNullOrEmpty(txtProblem.Text.Trim()) And _
                Not String.IsNullOrEmpty(txtAction.Text.Trim()) And _
                Not String.IsNullOrEmpty(txtResult.Text.Trim())

    End Sub
End Class
