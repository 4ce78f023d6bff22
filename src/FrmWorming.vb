''' <summary>
''' Maintains the worming records of one pet, whose name and image the caller sets before ShowForm
''' opens the dialog. Rows of the worming table whose fname matches the pet fill the list, and each
''' item's Tag holds its row id. Double-clicking an item copies it into the editors and switches to
''' Edit mode. Saving, deleting or reloading returns the form to Add mode with cleared fields. The
''' isChange flag is kept by the editor change handlers and decides whether closing first offers to
''' save.
''' </summary>
Public Class FrmWorming


    Public petName As String
    Public petImage As Image


    ''' <summary>
    ''' Row id of the item last double-clicked. The Edit update and Delete both use it, and
    ''' ClearData does not reset it.
    ''' </summary>
    Private selectedId As Long
    Private flag As Boolean
    Private currentViewStatus As ViewStatus
    Private isChange As Boolean

    Public Function ShowForm() As Boolean
        Me.ShowDialog()
        Return flag
    End Function


    Private Sub BtnCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        If Me.isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.btnSave.PerformClick()
                ' Save clears isChange only on success, so when validation or the database call
                ' fails the flag stays set and the form stays open.
                If Me.isChange Then Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub FrmWormingLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.picAvatar.Image = petImage
        Me.Text = petName + "'s Worming"
        Me.lblTitle.Text = petName + "'s Worming"
        Me.dtpDate.CalendarTodayDate = Now
        Me.LoadInformation()
        Me.Text = Modules.basMain.GetEditedText(Me.Text)
        Me.Icon = Modules.basBrandedInformation.BrandIcon
    End Sub

#Region "Load Data"
    Private Sub LoadInformation()
        LoadFullData()
        ClearData()
        Call SetControlsState(False)
    End Sub

    Private Sub LoadFullData()
        lstWorming.Items.Clear()
        lstWorming.BeginUpdate()
        ' Apostrophes in the name are doubled so the name fits inside the quoted SQL literal, e.g.
        ' a'b becomes a''b.
        For Each dr As DataRow In GetDataFromDatabase("Select * From worming where fname ='" & Replace(Me.petName, "'", "''") & "'", Nothing).Rows
            Dim lt As New ListViewItem
            lt.Text = dr("sdate")
            lt.SubItems.Add(dr("treatmentfor"))
            lt.SubItems.Add(dr("productused"))
            ' The id kept in Tag is read back by the double-click handler to target Update and
            ' Delete.
            lt.Tag = dr("id")
            lstWorming.Items.Add(lt)
        Next
        lstWorming.EndUpdate()
    End Sub

    Private Sub ClearData()
        Me.dtpDate.Value = Now
        Me.txtProducts.Text = ""
        Me.txtTreatmentFor.Text = ""
        ' The resets above fire the change handlers, and this line guarantees the form ends up
        ' unmodified whatever they computed.
        Me.isChange = False
    End Sub

    ''' <summary>
    ''' True means Edit mode with Delete enabled; False means Add mode with Delete disabled.
    ''' </summary>
    Private Sub SetControlsState(ByVal sState As Boolean)
        Me.btnDelete.Enabled = sState
        If sState Then
            currentViewStatus = ViewStatus.Edit
        Else
            currentViewStatus = ViewStatus.Add
        End If
    End Sub

#End Region

#Region "Action"
    Private Sub BtnSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Dim message As New FrmMessage
        ' These checks use untrimmed text, so whitespace-only input passes here even though it
        ' leaves isChange False.
        If String.IsNullOrEmpty(Me.txtTreatmentFor.Text) Then
            message.ShowForm("Error", "TreatmentFor is empty.", MessageType.Err, 3)
            Exit Sub
        End If
        If String.IsNullOrEmpty(Me.txtProducts.Text) Then
            message.ShowForm("Error", "Product Used is empty.", MessageType.Err, 3)
            Exit Sub
        End If

        If currentViewStatus = ViewStatus.Add Then
            'Action add new 
            Try
                ' The picker value is turned to text and parsed back in the current culture, then
                ' written as a quoted literal in that culture's default format.
                UpdateDatabase("Insert into worming (fname,treatmentfor,productused,sdate) values('" & Replace(Me.petName, "'", "''") & "','" & Replace(Me.txtTreatmentFor.Text, "'", "''") & "','" & Replace(Me.txtProducts.Text, "'", "''") & "','" & DateTime.Parse(CStr(Me.dtpDate.Value)) & "')", Nothing, Nothing)
            Catch ex As Exception
                message.ShowForm("Add New Worming", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        ElseIf currentViewStatus = ViewStatus.Edit Then
            'Action edit
            Try
                UpdateDatabase("Update worming set treatmentfor ='" & Replace(Me.txtTreatmentFor.Text, "'", "''") & "', productused='" & Replace(Me.txtProducts.Text, "'", "''") & "', sdate='" & DateTime.Parse(CStr(Me.dtpDate.Value)) & "' where id = " & Me.selectedId, Nothing, Nothing)
            Catch ex As Exception
                message.ShowForm("Edit Worming", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        End If

        ' Reached only after a successful insert or update; both failure paths exit above and
        ' leave isChange and the mode unchanged.
        Me.isChange = False
        currentViewStatus = ViewStatus.Add
        Me.LoadInformation()
        Me.ClearData()
        Me.SetControlsState(False)

        ' Un highlight
        lstWorming.BeginUpdate()
        For Each item As ListViewItem In lstWorming.Items
            item.BackColor = Color.White
        Next
        lstWorming.EndUpdate()

        message.ShowForm("Success", "Save data successfully", MessageType.Information, 3)
    End Sub

    Private Sub BtnDeleteClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this worming?", "Delete Worming?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' No handler surrounds this call, so a database error propagates. Delete is enabled
            ' only in Edit mode, after a double-click has set selectedId.
            UpdateDatabase("Delete From worming Where id=" & Me.selectedId, Nothing, Nothing)
            Me.LoadFullData()
            ClearData()
            Call SetControlsState(False)
        End If
    End Sub

    Private Sub LstWormingDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstWorming.DoubleClick
        If lstWorming.SelectedItems.Count > 0 Then
            lstWorming.BeginUpdate()
            For Each item As ListViewItem In lstWorming.Items
                item.BackColor = Color.White
            Next
            lstWorming.EndUpdate()

            Dim selectItem As ListViewItem = lstWorming.SelectedItems(0)
            ' Parses the list's sdate text, so that text must be readable by Date.Parse in the
            ' current culture.
            Me.dtpDate.Value = Date.Parse(selectItem.SubItems(0).Text)
            Me.txtTreatmentFor.Text = selectItem.SubItems(1).Text
            Me.txtProducts.Text = selectItem.SubItems(2).Text
            selectedId = Long.Parse(selectItem.Tag.ToString())
            selectItem.BackColor = Color.GreenYellow
            Me.txtTreatmentFor.Focus()
            Me.currentViewStatus = ViewStatus.Edit
            Me.SetControlsState(True)
            ' Filling the editors above fires the change handlers and sets isChange. Resetting it
            ' last means an untouched loaded record does not prompt on close.
            Me.isChange = False
        End If
    End Sub

    Private Sub TxtTreatmentForTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTreatmentFor.TextChanged
        ' And (not AndAlso) evaluates both sides. The result is True only when both fields contain
        ' non-whitespace text.
        Me.isChange = (Not String.IsNullOrEmpty(Me.txtTreatmentFor.Text.Trim())) And (Not String.IsNullOrEmpty(Me.txtProducts.Text.Trim()))
        CapitalizeFirstLetter(Me.txtTreatmentFor)
    End Sub

    Private Sub TxtProductsTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtProducts.TextChanged
        Me.isChange = (Not String.IsNullOrEmpty(Me.txtTreatmentFor.Text.Trim())) And (Not String.IsNullOrEmpty(Me.txtProducts.Text.Trim()))
        CapitalizeFirstLetter(Me.txtProducts)
    End Sub

    Private Sub DtpDateValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDate.ValueChanged
        ' A date change counts as a change only when both text fields are filled.
        Me.isChange = (Not String.IsNullOrEmpty(Me.txtTreatmentFor.Text.Trim())) And (Not String.IsNullOrEmpty(Me.txtProducts.Text.Trim()))
    End Sub

#End Region

End Class
