' Lists, adds, edits and deletes the awards stored for one pet, whose name and picture the caller
' sets in petName and petImage before the form loads. Awards rows are matched to the pet by fname
' and shown in lstAward, where each item carries its row id in Tag. Double-clicking an item loads
' it into the inputs and switches the form to Edit with selectedId set. A save or delete returns
' the form to Add and reloads the list. isChange tracks unsaved input, filePath holds a newly
' browsed picture, and closing reopens FrmPetInformation for the same pet.
Imports System.Data.OleDb
Imports System.IO
Imports MyPetRecord.Modules

Public Class FrmAward
    ''' <summary>
    ''' Used as the fname key in every query and in the window title, so it must be set before the
    ''' form loads.
    ''' </summary>
    Public petName As String
    Public petImage As Image

    ''' <summary>
    ''' Row id of the award loaded by the last double-click. ClearData does not reset it, so it is
    ''' read only in Edit state and by Delete, which is enabled only in Edit.
    ''' </summary>
    Private selectedId As Long
    ''' <summary>
    ''' Empty unless a picture was browsed since the last clear or double-click. Only a non-empty
    ''' value makes a save write the spicture column.
    ''' </summary>
    Private filePath As String

    Private objRandom As Random
    ''' <summary>
    ''' Add makes a save insert a new row; Edit makes it update row selectedId.
    ''' </summary>
    Private currentViewStatus As ViewStatus
    ''' <summary>
    ''' Each change handler recomputes this from txtAward alone, so it is True only while the award
    ''' text is non-blank.
    ''' </summary>
    Private isChange As Boolean

#Region "Controls"

    Private Sub BtnCloseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If Me.isChange Then
            ' The save runs through the Save button's handler, so its validation and its Add/Edit
            ' choice apply here too. A save that fails keeps the form open.
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.btnSave.PerformClick()
                If Me.isChange Then Exit Sub
            End If
        End If
        Dim frm As New FrmPetInformation(Me.petName)
        frm.Show()
        frm = Nothing
        Me.Close()
    End Sub

#End Region

    Private Sub FrmAwardLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.picAvatar.Image = Me.petImage
        Me.Text = Me.petName & "'s Awards"
        Me.dtpDate.CalendarTodayDate = Now
        LoadInformation()
        ClearData()
        SetControlsState(False)
        Me.Text = GetEditedText(Me.Text)
        Me.Icon = BrandIcon
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch. The first column is a 1-based running number, not the row
    ''' id, so three rows show 1, 2 and 3 whatever their ids are.
    ''' </summary>
    Private Sub LoadInformation()
        Me.lstAward.Items.Clear()
        Me.lstAward.BeginUpdate()
        Dim i As Integer = 1
        Dim item As ListViewItem
        For Each dr As DataRow In GetDataFromDatabase("SELECT id,award,sdate,prize from awards WHERE fname='" & EscapeSql(Me.petName) & "'", Nothing).Rows
            item = New ListViewItem(i.ToString())
            item.SubItems.Add(dr.Item("award"))
            item.SubItems.Add(dr.Item("sdate"))
            item.SubItems.Add(dr.Item("prize"))
            item.Tag = dr("id")
            Me.lstAward.Items.Add(item)
            i = i + 1
        Next
        Me.lstAward.EndUpdate()
    End Sub

    'Doubles single quotes so a value can stand inside a SQL string literal
    Private Function EscapeSql(ByVal value As String) As String
        ' For example, Max's becomes Max''s, which the SQL parser reads back as Max's.
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Leaves selectedId and currentViewStatus untouched, so callers follow it with
    ''' SetControlsState(False).
    ''' </summary>
    Private Sub ClearData()
        Me.dtpDate.Value = Now
        Me.txtPrize.Text = ""
        Me.txtAward.Text = ""
        Me.picAward.Image = Nothing
        Me.lblImage.Visible = True
        Me.filePath = ""
        ' Reset last, because setting dtpDate above fires DtpDateValueChanged while txtAward may
        ' still hold text, and that sets isChange to True.
        Me.isChange = False
    End Sub

    Private Sub SetControlsState(ByVal sState As Boolean)
        Me.btnDelete.Enabled = sState
        ' In Edit the browse hint stays hidden unless the stored picture fails to load in
        ' LstAwardDoubleClick.
        Me.lblImage.Visible = Not sState
        If sState Then
            Me.currentViewStatus = ViewStatus.Edit
        Else
            Me.currentViewStatus = ViewStatus.Add
        End If
    End Sub

    ''' <summary>
    ''' Award, prize and date are always written, but spicture only when filePath is set, so an edit
    ''' without browsing keeps the stored picture. Text goes in as escaped literals, and only the
    ''' picture bytes use an OleDb parameter. On failure the state is left as it was, so the inputs
    ''' can be saved again.
    ''' </summary>
    Private Sub BtnSaveClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If String.IsNullOrEmpty(Me.txtAward.Text.Trim()) Then
            Call New FrmMessage().ShowForm("Error", "Award is empty.", MessageType.Err, 3)
            Exit Sub
        End If
        If Me.currentViewStatus = ViewStatus.Add Then
            Try
                If Not String.IsNullOrEmpty(Me.filePath) Then
                    Dim cmd1 As New OleDbCommand
                    ' The picture reaches the database only as the @spicture parameter of cmd1,
                    ' which UpdateDatabase receives along with the SQL.
                    cmd1.Parameters.AddWithValue("@spicture", StreamFile(Me.filePath))
                    ' The date is concatenated as text, so its form follows the current culture's
                    ' date format.
                    Dim strSQL As String = "Insert Into awards(fname,award,prize,spicture,sdate) Values('" & EscapeSql(Me.petName) & "','" & EscapeSql(Me.txtAward.Text.Trim) & "','" & EscapeSql(Me.txtPrize.Text) & "',@spicture,'" & Date.Parse(Me.dtpDate.Value) & "')"
                    UpdateDatabase(strSQL, Nothing, cmd1)
                Else
                    Dim strSQL As String = "Insert Into awards(fname,award,prize,sdate) Values('" & EscapeSql(Me.petName) & "','" & EscapeSql(Me.txtAward.Text.Trim) & "','" & EscapeSql(Me.txtPrize.Text) & "','" & Date.Parse(Me.dtpDate.Value) & "')"
                    UpdateDatabase(strSQL, Nothing, Nothing)
                End If
            Catch ex As Exception
                Call New FrmMessage().ShowForm("Add New Award", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        ElseIf Me.currentViewStatus = ViewStatus.Edit Then
            Try
                If Not String.IsNullOrEmpty(Me.filePath) Then
                    Dim cmd1 As New OleDbCommand
                    cmd1.Parameters.AddWithValue("@spicture", StreamFile(Me.filePath))
                    ' The WHERE clause limits the update to the award loaded by the last
                    ' double-click.
                    Dim strSQL As String = "Update awards SET award='" & EscapeSql(Me.txtAward.Text.Trim) & "',prize='" & EscapeSql(Me.txtPrize.Text) & "',spicture=@spicture,sdate='" & Date.Parse(Me.dtpDate.Value) & "' Where id=" & Me.selectedId
                    UpdateDatabase(strSQL, Nothing, cmd1)
                Else
                    Dim strSQL As String = "Update awards SET award='" & EscapeSql(Me.txtAward.Text.Trim) & "',prize='" & EscapeSql(Me.txtPrize.Text) & "',sdate='" & Date.Parse(Me.dtpDate.Value) & "' Where id=" & Me.selectedId
                    UpdateDatabase(strSQL, Nothing, Nothing)
                End If
            Catch ex As Exception
                Call New FrmMessage().ShowForm("Edit Award", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        End If

        Me.isChange = False

        Me.currentViewStatus = ViewStatus.Add

        LoadInformation()
        ClearData()
        SetControlsState(False)

        Me.lstAward.BeginUpdate()
        For Each itemx As ListViewItem In Me.lstAward.Items
            itemx.BackColor = Color.White
        Next
        Me.lstAward.EndUpdate()
        Call New FrmMessage().ShowForm("Success", "Save data successfully", MessageType.Information, 3)
    End Sub

    Private Sub BtnDeleteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this award?", "Delete Award?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            UpdateDatabase("Delete From awards Where id=" & Me.selectedId, Nothing, Nothing)

            ' Reloading renumbers the list, so the running numbers close up after a deletion.
            LoadInformation()
            ClearData()
            SetControlsState(False)
        End If
    End Sub

    ''' <summary>
    ''' Each listed award's picture is fetched by its Tag id and written as award_N.jpg, where N is
    ''' its list position. The empty Catch skips a missing or unreadable picture, but that award
    ''' still uses up its number. If the second award has no picture, the files are award_1.jpg and
    ''' award_3.jpg.
    ''' </summary>
    Private Sub BtnViewThumnailsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewThumnails.Click
        Dim numId As Integer
        If Me.lstAward.Items.Count = 0 Then
            Exit Sub
        End If
        Dim frmImages As New FrmImageSlider
        ' RandomNumber reads objRandom, so it must be created before the folder name is built.
        objRandom = New Random()
        ' Each viewing writes to a new folder under ApplicationData\deleteonstartup, which the next
        ' start empties. Random.Next excludes the upper bound, so the suffix is 0 to 999999998.
        Dim folderPath = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\deleteonstartup\temp_" & RandomNumber(0, 999999999)
        Try
            System.IO.Directory.CreateDirectory(folderPath)
        Catch ex As Exception
            ' If the folder cannot be created, the click ends without showing the slider.
            Exit Sub
        End Try

        Dim dt As DataTable
        For Each itemX As ListViewItem In Me.lstAward.Items
            numId += 1
            dt = GetDataFromDatabase("Select spicture From awards Where id=" & Long.Parse(itemX.Tag.ToString()), Nothing)
            Try
                WriteByteArrayToFile(CType(dt.Rows(0)("spicture"), Byte()), folderPath & "\award_" & numId.ToString() & ".jpg")
                frmImages.AuthorCodeImageGalleryVb1.DrawPictureBox(folderPath & "\award_" & numId.ToString() & ".jpg", "award_" & numId.ToString & ".jpg", False, False)
            Catch ex As Exception

            End Try
        Next
        ' Blocks until the slider is closed.
        frmImages.ShowDialog()
    End Sub

    'Return Random value
    Private Function RandomNumber(ByVal min As Integer, ByVal max As Integer) As Integer
        Return objRandom.Next(min, max)
    End Function

    Private Sub LstAwardDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAward.DoubleClick
        If Me.lstAward.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        Me.lstAward.BeginUpdate()
        For Each itemx As ListViewItem In Me.lstAward.Items
            itemx.BackColor = Color.White
        Next
        Me.lstAward.EndUpdate()
        Dim selectedItem As ListViewItem = Me.lstAward.SelectedItems(0)
        Me.txtAward.Text = selectedItem.SubItems(1).Text
        ' The date is parsed back from the text LoadInformation put in the list, so both steps
        ' rely on the same culture.
        Me.dtpDate.Value = Date.Parse(selectedItem.SubItems(2).Text)
        Me.txtPrize.Text = selectedItem.SubItems(3).Text
        Me.selectedId = Long.Parse(selectedItem.Tag.ToString())
        ' A picture browsed before belongs to no stored award, so this one keeps its own.
        Me.filePath = ""
        selectedItem.BackColor = Color.GreenYellow
        Me.txtAward.Focus()

        Dim dt As DataTable = GetDataFromDatabase("Select spicture From awards Where id=" & Me.selectedId, Nothing)
        ' SetControlsState(True) below sets this state as well.
        Me.currentViewStatus = ViewStatus.Edit
        SetControlsState(True)
        ' Reset after the inputs are filled, because setting them above fired the change handlers
        ' and set isChange to True.
        Me.isChange = False
        Try
            ' A null or non-image spicture throws here, so the Catch shows the browse hint
            ' instead.
            Me.picAward.Image = Image.FromStream(New MemoryStream(CType(dt.Rows(0)("spicture"), Byte())))
        Catch ex As Exception
            Me.picAward.Image = Nothing
            Me.lblImage.Visible = True
        End Try

    End Sub

    Private Sub PicAwardClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAward.Click
        BrowsePicture()
    End Sub

    Private Sub LblImageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblImage.Click
        BrowsePicture()
    End Sub

    Private Sub BrowsePicture()
        Dim openFile As New OpenFileDialog()
        openFile.Title = "Choose Image File"
        openFile.Filter = "All Support Files(*.png,*.jpg,*.jpeg,*.tif)|*.png;*.jpg;*.jpeg;*.tif;"
        If openFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.filePath = openFile.FileName
            ' The picture it replaces is released, and with it the file it came from.
            Me.picAward.Image?.Dispose()
            Me.picAward.Image = Image.FromFile(Me.filePath)
            ' A new picture counts as a change only when award text exists, the same as in the
            ' other change handlers.
            Me.isChange = Not String.IsNullOrEmpty(Me.txtAward.Text.Trim())
            Me.lblImage.Visible = False
        End If
    End Sub

#Region "Change Data"

    ''' <summary>
    ''' All three handlers tie isChange to a non-blank award, since a save is rejected without one.
    ''' </summary>
    Private Sub DtpDateValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Me.isChange = Not String.IsNullOrEmpty(Me.txtAward.Text.Trim())

    End Sub

    Private Sub TxtAwardTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAward.TextChanged
        Me.isChange = Not String.IsNullOrEmpty(Me.txtAward.Text.Trim())
        CapitalizeFirstLetter(Me.txtAward)
    End Sub

    Private Sub TxtPrizeTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrize.TextChanged
        ' Prize edits alone mark a change only while the award text is filled in.
        Me.isChange = Not String.IsNullOrEmpty(Me.txtAward.Text.Trim())
        CapitalizeFirstLetter(Me.txtPrize)
    End Sub

#End Region

End Class
