' Keeps the list of expenses for one pet in the expenditures table. The list view shows that pet's
' rows, one label shows that pet's total and another shows the total over all pets, and the fields
' below either add a new row or edit the row picked by double-click. The pet name and picture come
' from the constructor; Load uses them for the caption, and every query filters on the name.
' viewStatus decides whether Save inserts or updates, and selectedId names the row that Update and
' Delete act on. isChange tracks unsaved input so that Close can offer to save first.
Imports MyPetRecord.Modules
Public Class FrmExpenditure
    ''' <summary>
    ''' Used as the fname key in every query, with each single quote doubled before it goes into the
    ''' SQL text.
    ''' </summary>
    Public petName As String
    Public petImage As Image
    ''' <summary>
    ''' Id of the row last loaded by double-click, taken from the item's Tag; Update and Delete use
    ''' it only while the form is in Edit mode.
    ''' </summary>
    Private selectedId As Long
    Private viewStatus As Common.ViewStatus
    ''' <summary>
    ''' True once a field change leaves both cost and type non-blank; ClearData, a successful save
    ''' and loading a row set it back to False.
    ''' </summary>
    Private isChange As Boolean
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to the designer constructor so the controls exist before the fields are set; Load
    ''' reads these values, so they must be supplied before the form is shown.
    ''' </summary>
    Public Sub New(ByVal PName As String, ByVal PImage As Image)
        Me.New()
        Me.petName = PName
        Me.petImage = PImage
    End Sub

    ''' <summary>
    ''' Yes runs the normal save path first; a save that fails keeps the form open for a retry.
    ''' </summary>
    Private Sub BtnCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                btnSave.PerformClick()
                ' PerformClick runs BtnSaveClick at once, and each of its error paths returns
                ' before isChange is reset, so True here means nothing was written.
                If isChange Then Exit Sub
            End If
        End If
        Me.Close()
    End Sub
    Private Sub FrmExpenditureLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        picAvatar.Image = petImage
        Me.Text = petName & "'s Expenditure"
        lblTitle.Text = petName & "'s Expenditure"
        dtpDate.CalendarTodayDate = Now
        'Load combobox
        Call LoadInformation()
        Me.Text = GetEditedText(Me.Text)
        Me.Icon = BrandIcon
    End Sub
    ''' <summary>
    ''' Runs on load and after each save: it rebuilds the fixed type list, refreshes the rows and
    ''' totals, then leaves the form blank in Add mode.
    ''' </summary>
    Private Sub LoadInformation()
        'combobox
        cboType.Items.Clear()
        cboType.Items.Add("Food")
        cboType.Items.Add("Accessories")
        cboType.Items.Add("Toys")
        cboType.Items.Add("Medical")
        cboType.Items.Add("Other")
        lblExpenditureOwner.Text = "Expenditure for " & petName & ":"
        Call LoadFullData()
        Call ClearData()
        Call SetControlsState(False)
    End Sub
    ''' <summary>
    ''' Columns are filled in the order date, type, cost, notes, which is the order
    ''' LstExpenditureDoubleClick reads back by index.
    ''' </summary>
    Private Sub LoadFullData()
        lstExpenditure.Items.Clear()
        lstExpenditure.BeginUpdate()
        For Each r As DataRow In Common.GetDataFromDatabase("Select * From expenditures where fname ='" & Replace(petName, "'", "''") & "'", Nothing).Rows
            Dim Item As New ListViewItem
            Item.Text = r("sdate")
            Item.SubItems.Add(r("expendituretype"))
            Item.SubItems.Add(r("cost"))
            Item.SubItems.Add(r("notes"))
            ' The Tag holds the row id that double-click parses into selectedId.
            Item.Tag = r("id")
            lstExpenditure.Items.Add(Item)
        Next
        lstExpenditure.EndUpdate()
        ' SUM gives one row. With no entries it is NULL, the parse throws and the label shows 0.
        For Each row As DataRow In Common.GetDataFromDatabase("Select SUM(cost) From expenditures where fname ='" & Replace(petName, "'", "''") & "'", Nothing).Rows
            Try
                lblExpenditureOwnerCost.Text = Double.Parse(row.Item(0))
            Catch ex As Exception
                lblExpenditureOwnerCost.Text = "0"
            End Try
        Next
        ' Same sum with no name filter, so this label is the total for every pet.
        For Each row As DataRow In Common.GetDataFromDatabase("Select SUM(cost) From expenditures", Nothing).Rows
            Try
                lblAllExpenditureCost.Text = Double.Parse(row.Item(0))
            Catch ex As Exception
                lblAllExpenditureCost.Text = "0"
            End Try
        Next
    End Sub
    Private Sub ClearData()
        cboType.Text = ""
        dtpDate.Value = Now
        txtNote.Text = ""
        txtCost.Text = ""
        ' Setting the fields above fires the change handlers, which recompute isChange, so it is
        ' cleared only after them.
        isChange = False
    End Sub
    ''' <summary>
    ''' True means Edit mode with Delete enabled; False means Add mode with Delete disabled, so
    ''' Delete is clickable only after a row has been loaded.
    ''' </summary>
    Private Sub SetControlsState(ByVal sState As Boolean)
        Me.btnDelete.Enabled = sState
        If sState Then
            viewStatus = Common.ViewStatus.Edit
        Else
            viewStatus = Common.ViewStatus.Add
        End If
    End Sub

    Private Sub BtnSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' Type is checked before cost, and only the first empty field is reported; either message
        ' returns with isChange left as it was.
        If String.IsNullOrEmpty(cboType.Text) Then
            Dim frmMsg As New FrmMessage
            frmMsg.ShowForm("Error", "Expenditure Type is empty.", Common.MessageType.Err, 3)
        ElseIf String.IsNullOrEmpty(txtCost.Text) Then
            Dim frmMsg As New FrmMessage
            frmMsg.ShowForm("Error", "Cost is empty.", Common.MessageType.Err, 3)
        Else
            'Save
            If viewStatus = Common.ViewStatus.Add Then
                Try
                    ' A comma is read as the decimal separator, as the key filter lets either in.
                    ' Parsed and printed with the invariant culture and the round-trip "R" format,
                    ' so the SQL literal always uses "." and keeps every digit; "12,5" is written
                    ' as 12.5. Text that does not parse throws and shows the failure message.
                    Dim costValue As String = Double.Parse(txtCost.Text.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
                    ' The date goes in as text made from the picker value, and double-click later
                    ' reads that stored text back with DateTime.Parse.
                    Common.UpdateDatabase("Insert into expenditures (fname,notes,sdate,expendituretype,cost) values('" & Replace(petName, "'", "''") & "','" & Replace(txtNote.Text, "'", "''") & "','" & DateTime.Parse(dtpDate.Value) & "','" & Replace(cboType.Text, "'", "''") & "'," & costValue & ")", Nothing, Nothing)
                Catch ex As Exception
                    Dim frmMsg As New FrmMessage
                    frmMsg.ShowForm("Add New Expenditure", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                    Exit Sub
                End Try
            ElseIf viewStatus = Common.ViewStatus.Edit Then
                Try
                    ' Same conversion as the insert path; for example, "7,25" becomes 7.25 in the
                    ' UPDATE.
                    Dim costValue As String = Double.Parse(txtCost.Text.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
                    Common.UpdateDatabase("Update expenditures set notes ='" & Replace(txtNote.Text, "'", "''") & "', cost=" & costValue & ", expendituretype='" & Replace(cboType.Text, "'", "''") & "', sdate='" & DateTime.Parse(dtpDate.Value) & "' where id = " & selectedId, Nothing, Nothing)
                Catch ex As Exception
                    Dim frmMsg As New FrmMessage
                    frmMsg.ShowForm("Edit Expenditure", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                    Exit Sub
                End Try
            End If
            ' Reached only after a successful write, so clearing isChange here tells BtnCloseClick
            ' that the save went through.
            isChange = False
            viewStatus = Common.ViewStatus.Add
            Call LoadInformation()
            Call ClearData()
            Call SetControlsState(False)
            lstExpenditure.BeginUpdate()
            ' Removes the highlight that double-click put on the edited row.
            For Each Item As ListViewItem In lstExpenditure.Items
                Item.BackColor = Color.White
            Next
            lstExpenditure.EndUpdate()
            Dim frmMsg2 As New FrmMessage
            frmMsg2.ShowForm("Success", "Save data successfully", Common.MessageType.Information, 3)
        End If
    End Sub

    Private Sub txtCost_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCost.KeyPress
        ' Only digits, the separators and backspace are let through; any other key is swallowed.
        If Not Char.IsDigit(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = "," And Not e.KeyChar = ControlChars.Back Then
            ' The filter does not limit how many separators are typed; for example, "1.2,3"
            ' becomes "1.2.3" in Save, fails to parse and shows the failure message.
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The button is enabled only in Edit mode, so selectedId here is the row loaded by the last
    ''' double-click; afterwards the rows and totals reload and the form returns to Add mode.
    ''' </summary>
    Private Sub BtnDeleteClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this expenditure?", "Delete Expenditure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Common.UpdateDatabase("Delete From expenditures Where id=" & selectedId, Nothing, Nothing)
            Call LoadFullData()
            Call ClearData()
            Call SetControlsState(False)
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected row into the fields, highlights it and switches to Edit mode with its
    ''' id; isChange is reset last because filling the fields fires the change handlers.
    ''' </summary>
    Private Sub LstExpenditureDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstExpenditure.DoubleClick
        If lstExpenditure.SelectedItems.Count > 0 Then
            lstExpenditure.BeginUpdate()
            For Each Item As ListViewItem In lstExpenditure.Items
                Item.BackColor = Color.White
            Next
            lstExpenditure.EndUpdate()
            Dim SelectedItem As ListViewItem = lstExpenditure.SelectedItems(0)
            ' Sub-item indices follow the column order built in LoadFullData.
            dtpDate.Value = DateTime.Parse(SelectedItem.SubItems.Item(0).Text)
            cboType.Text = SelectedItem.SubItems.Item(1).Text
            txtCost.Text = SelectedItem.SubItems.Item(2).Text
            txtNote.Text = SelectedItem.SubItems.Item(3).Text
            selectedId = Long.Parse(SelectedItem.Tag.ToString)
            SelectedItem.BackColor = Color.GreenYellow
            txtCost.Focus()
            viewStatus = Common.ViewStatus.Edit
            SetControlsState(True)
            isChange = False
        End If
    End Sub

    Private Sub CboTypeSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboType.SelectedIndexChanged
        ' Counts as a change only when both cost and type are non-blank; for example, cost "5"
        ' with no type gives False, so Close closes without asking.
        isChange = Not String.IsNullOrEmpty(txtCost.Text.Trim) And Not String.IsNullOrEmpty(cboType.Text.Trim)
    End Sub

    Private Sub TxtCostTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCost.TextChanged
        isChange = Not String.IsNullOrEmpty(txtCost.Text.Trim) And Not String.IsNullOrEmpty(cboType.Text.Trim)
        Common.CapitalizeFirstLetter(txtCost)
    End Sub

    Private Sub TxtNoteTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNote.TextChanged
        ' A note typed on a form with no cost or type is not treated as unsaved.
        isChange = Not String.IsNullOrEmpty(txtCost.Text.Trim) And Not String.IsNullOrEmpty(cboType.Text.Trim)
        Common.CapitalizeFirstLetter(txtNote)
    End Sub

    Private Sub DtpDateValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDate.ValueChanged
        ' A date change alone likewise counts only once cost and type are both filled.
        isChange = Not String.IsNullOrEmpty(txtCost.Text.Trim) And Not String.IsNullOrEmpty(cboType.Text.Trim)
    End Sub
End Class
