Imports System.IO
Imports System.Data.OleDb
Imports EPRO.Library
Imports System.Drawing.Imaging
Imports MyPetRecord.Modules
''' <summary>
''' Manages one pet's scans. The list shows rows of the scans table whose fname equals petName.
''' Double-clicking a row loads it into the editor, and Save either inserts a new row or updates the
''' loaded one, depending on currentViewStatus.
''' </summary>
Public Class FrmScans
    ''' <summary>
    ''' petName and petImage are read when the form loads, for the caption, the avatar and the query
    ''' filter, so the caller sets them before showing the form.
    ''' </summary>
    Public petName As String
    Public petImage As Image
    ''' <summary>
    ''' selectedId is the id of the row last loaded by double-click; the edit branch of Save and
    ''' Delete both use it.
    ''' </summary>
    Dim selectedId As Long
    ''' <summary>
    ''' filePath is the file chosen in BrowsePicture; an empty value means no new file, so an edit
    ''' keeps the stored picture.
    ''' </summary>
    Dim filePath As String
    Dim objRandom As Random
    ''' <summary>
    ''' In Add mode Save inserts a new row; in Edit mode it updates the row whose id is selectedId.
    ''' </summary>
    Dim currentViewStatus As ViewStatus
    ''' <summary>
    ''' isChange is set by edits made while a picture is present, and cleared by a successful save,
    ''' by ClearData and after a row is loaded.
    ''' </summary>
    Dim isChange As Boolean
    Private Sub BtnCloseClick(sender As Object, e As EventArgs) Handles btnClose.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                btnSave.PerformClick()
                ' BtnSaveClick clears isChange only after a successful save, so a flag that is
                ' still True means the save did not happen and the form stays open.
                If isChange Then Exit Sub
            End If
        End If
        ' Closing returns to the pet's information form, opened for the same petName.
        Dim frm As New FrmPetInformation(petName)
        frm.Show()
        frm = Nothing
        Me.Close()
    End Sub

    Private Sub FrmScansLoad(sender As Object, e As EventArgs) Handles Me.Load
        picAvatar.Image = petImage
        Me.Text = petName + "'s Scans"
        dtpDate.CalendarTodayDate = Now.Date
        LoadInformation()
        ' ClearData followed by SetControlsState(False) starts the form in Add mode with an empty
        ' editor.
        ClearData()
        SetControlsState(False)
        Me.Text = GetEditedText(Me.Text)
        Me.Icon = BrandIcon
    End Sub
    Private Sub LoadInformation()
        lstScans.Items.Clear()
        lstScans.BeginUpdate()
        ' i is the 1-based position shown in the first column, not the database id. The id goes
        ' into Tag so later queries can find the row; for example, the third row shows "3".
        Dim i As Integer = 1
        For Each row As DataRow In GetDataFromDatabase("SELECT id,scaption,sdate,sDescription,extension from scans WHERE fname='" + Replace(petName, "'", "''") + "'", Nothing).Rows
            Dim lvItem As New ListViewItem(i.ToString())
            ' The subitem order (1 caption, 2 date, 3 description, 4 extension) is read back by
            ' index in LstScansDoubleClick.
            lvItem.SubItems.Add(row("scaption"))
            lvItem.SubItems.Add(row("sdate"))
            lvItem.SubItems.Add(row("sDescription"))
            lvItem.SubItems.Add(row("extension"))
            lvItem.Tag = row("id")
            lstScans.Items.Add(lvItem)
            i += 1
        Next
        lstScans.EndUpdate()
    End Sub
    Private Sub ClearData()
        dtpDate.Value = Now.Date
        txtNoteText.Text = ""
        txtCaption.Text = ""
        picScan.Image?.Dispose()
        picScan.Image = Nothing
        lblImage.Visible = True
        ' An empty filePath makes the edit branch of Save leave spicture and extension untouched.
        filePath = ""
        isChange = False
    End Sub
    ''' <summary>
    ''' True gives Edit mode, with Delete enabled and the browse label hidden; False gives Add mode.
    ''' </summary>
    Private Sub SetControlsState(sState As Boolean)
        btnDelete.Enabled = sState
        lblImage.Visible = Not sState

        If sState = True Then
            currentViewStatus = ViewStatus.Edit
        Else
            currentViewStatus = ViewStatus.Add
        End If
    End Sub

    Private Sub BtnSaveClick(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim strSql As String
        ' Both modes need a picture in the box. In Edit mode a picture loaded from the database
        ' counts, so filePath may still be empty.
        If picScan.Image Is Nothing Then
            Dim msgForm As New FrmMessage
            msgForm.ShowForm("Error", "Please browse the scan file.", MessageType.Err, 3)
            Exit Sub
        End If
        If currentViewStatus = ViewStatus.Add Then
            'Add a new scan of this pet
            Try
                Dim objCommand As New OleDbCommand
                ' The file bytes go in as the @spicture parameter. The text fields are put into
                ' the SQL with single quotes doubled, so Tom's becomes Tom''s.
                objCommand.Parameters.AddWithValue("@spicture", StreamFile(filePath))
                ' The extension is stored with its dot, for example ".jpg". The thumbnail code
                ' appends it directly to form file names.
                strSql = "Insert Into scans(fname,scaption,sDescription,spicture,extension,sdate) Values('" + Replace(petName, "'", "''") + "','" + Replace(txtCaption.Text.Trim, "'", "''") + "','" + Replace(txtNoteText.Text, "'", "''") + "',@spicture,'" + System.IO.Path.GetExtension(filePath) + "','" + Date.Parse(dtpDate.Value) + "')"
                UpdateDatabase(strSql, Nothing, objCommand)
            Catch ex As Exception
                ' On failure isChange stays set and the editor keeps its contents, so the user can
                ' retry; BtnCloseClick depends on this.
                Dim msgForm As New FrmMessage
                msgForm.ShowForm("Add New Scan", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        ElseIf (currentViewStatus = ViewStatus.Edit) Then
            'Edit the selected scan of this pet
            Try
                Dim objCommand As New OleDbCommand
                ' When no new file was picked, the update leaves the stored picture and extension
                ' as they were.
                If Not String.IsNullOrEmpty(filePath) Then
                    objCommand.Parameters.AddWithValue("@spicture", StreamFile(filePath))
                    strSql = "Update scans SET scaption='" + Replace(txtCaption.Text.Trim, "'", "''") + "',sDescription='" + Replace(txtNoteText.Text, "'", "''") + "',spicture=@spicture,extension='" + System.IO.Path.GetExtension(filePath) + "',sdate='" + Date.Parse(dtpDate.Value) + "' Where id=" + CStr(selectedId)
                Else
                    strSql = "Update scans SET scaption='" + Replace(txtCaption.Text.Trim, "'", "''") + "',sDescription='" + Replace(txtNoteText.Text, "'", "''") + "',sdate='" + Date.Parse(dtpDate.Value) + "' Where id=" + CStr(selectedId)
                End If
                UpdateDatabase(strSql, Nothing, objCommand)
            Catch ex As Exception
                Dim msgForm As New FrmMessage
                msgForm.ShowForm("Edit Scan", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        End If
        'Reload information
        isChange = False
        ' After either kind of save the form goes back to Add mode, with the list reloaded and the
        ' editor emptied.
        currentViewStatus = ViewStatus.Add
        LoadInformation()
        ClearData()
        SetControlsState(False)
        lstScans.BeginUpdate()
        For Each lvt As ListViewItem In lstScans.Items
            lvt.BackColor = Color.White
        Next
        lstScans.EndUpdate()
        Dim msgForm2 As New FrmMessage
        msgForm2.ShowForm("Success", "Save data successfully", MessageType.Information, 3)
    End Sub
    Private Sub BtnDeleteClick(sender As Object, e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this scan?", "Delete Scan?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' selectedId is set only by a double-click, and Delete is enabled only after one,
            ' through SetControlsState(True).
            UpdateDatabase("Delete From scans Where id=" + CStr(selectedId), Nothing, Nothing)
            LoadInformation()
            ClearData()
            SetControlsState(False)
        End If
    End Sub
    Private Sub txtCaption_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCaption.KeyPress
        ' The caption accepts only letters, digits, a period, a space and backspace; any other
        ' typed key is swallowed.
        If Not (Char.IsLetterOrDigit(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = Microsoft.VisualBasic.vbBack Or e.KeyChar = " ") Then
            e.Handled = True
        End If
    End Sub
    Private Sub BtnViewThumnailsClick(sender As Object, e As EventArgs) Handles btnViewThumnails.Click
        If lstScans.Items.Count = 0 Then
            Exit Sub
        End If
        Dim scounter As Integer
        Dim frm As New FrmImageSlider
        ' The random suffix gives each thumbnail view its own temp folder.
        objRandom = New Random()
        ' Next excludes its upper bound, so the suffix ranges from 0 to 999999998.
        ' The folder is under deleteonstartup, which the next start empties.
        Dim tempFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\deleteonstartup\temp_" + CStr(RandomNumber(0, 999999999))
        ' If the folder cannot be created, the button does nothing and shows no message.
        Try
            Directory.CreateDirectory(tempFolder)
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            ' Each row is fetched again by its Tag id and written as scan_N plus its stored
            ' extension. For example, the second item with ".png" becomes scan_2.png, and the same
            ' path is then passed to the slider.
            For Each lvt As ListViewItem In lstScans.Items
                scounter += 1
                Dim tabledata As DataTable = GetDataFromDatabase("Select spicture, scaption,extension From scans Where id=" + CStr(Long.Parse(lvt.Tag.ToString)), Nothing)
                WriteByteArrayToFile(tabledata.Rows(0)("spicture"), tempFolder + "\scan_" + scounter.ToString & tabledata.Rows(0)("extension"))
                frm.AuthorCodeImageGalleryVb1.DrawPictureBox(tempFolder + "\scan_" + scounter.ToString & tabledata.Rows(0)("extension"), "scan_" + scounter.ToString & tabledata.Rows(0)("extension"), False, False)
            Next
        Catch ex As Exception
            Dim msg As New FrmMessage
            msg.ShowForm("Error", "Action Failed. Please try again later.", MessageType.Err, 3)
            Exit Sub
        End Try
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' objRandom must already exist; BtnViewThumnailsClick creates it just before calling this.
    ''' </summary>
    Private Function RandomNumber(ByVal min As Integer, ByVal max As Integer) As Integer
        Return objRandom.Next(min, max)
    End Function
    Private Sub LstScansDoubleClick(sender As Object, e As EventArgs) Handles lstScans.DoubleClick
        ' A double-click with nothing selected does nothing.
        If lstScans.SelectedItems.Count > 0 Then
            lstScans.BeginUpdate()
            For Each lvt As ListViewItem In lstScans.Items
                lvt.BackColor = Color.White
            Next
            lstScans.EndUpdate()
            Dim selectedItem As ListViewItem = lstScans.SelectedItems(0)
            txtCaption.Text = selectedItem.SubItems(1).Text
            ' The date is parsed back from the list text, so this relies on that text parsing
            ' under the current culture.
            dtpDate.Value = Date.Parse(selectedItem.SubItems(2).Text)
            txtNoteText.Text = selectedItem.SubItems(3).Text
            selectedId = Long.Parse(selectedItem.Tag.ToString)
            selectedItem.BackColor = Color.GreenYellow
            txtCaption.Focus()


            Dim tabledata As DataTable = GetDataFromDatabase("Select spicture From scans Where id=" + CStr(selectedId), Nothing)
            ' PDF rows show the bundled preview image; other types are decoded from the stored
            ' bytes.
            If (selectedItem.SubItems(4).Text.Replace(".", "").ToLower = "pdf") Then
                picScan.Image = My.Resources.Npreview
            Else
                picScan.Image = Image.FromStream(New IO.MemoryStream(CType(tabledata.Rows(0)("spicture"), Byte())))
            End If

            currentViewStatus = ViewStatus.Edit
            SetControlsState(True)
            ' Filling the fields above fires the TextChanged and ValueChanged handlers, which set
            ' isChange, so it is cleared last.
            isChange = False
        End If
    End Sub

    Private Sub PicScanClick(sender As Object, e As EventArgs) Handles picScan.Click
        BrowsePicture()
    End Sub

    Private Sub LblImageClick(sender As Object, e As EventArgs) Handles lblImage.Click
        BrowsePicture()
    End Sub

    Private Sub TxtCaptionTextChanged(sender As Object, e As EventArgs) Handles txtCaption.TextChanged
        ' An edit counts only when a picture is present, since Save refuses to run without one.
        ' For example, typing into an empty form leaves isChange False, so Close does not prompt.
        isChange = Not picScan.Image Is Nothing
        CapitalizeFirstLetter(txtCaption)
    End Sub

    Private Sub TxtNoteTextTextChanged(sender As Object, e As EventArgs) Handles txtNoteText.TextChanged
        isChange = Not picScan.Image Is Nothing
        CapitalizeFirstLetter(txtNoteText)
    End Sub
    Private Sub BrowsePicture()
        Dim openDialog As New OpenFileDialog
        openDialog.Title = "Choose Scan File"
        openDialog.Filter = "All Support Files(*.png,*.jpg,*.jpeg,*.tif,*.pdf)|*.png;*.jpg;*.jpeg;*.tif;*.pdf;"
        If openDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            filePath = openDialog.FileName
            ' The picture it replaces is released, and with it the file it came from.
            picScan.Image?.Dispose()
            ' The extension is compared without its dot and in lower case, so ".PDF" matches
            ' "pdf".
            If Path.GetExtension(filePath).Replace(".", "").ToLower = "pdf" Then
                picScan.Image = My.Resources.Npreview
            Else
                picScan.Image = Image.FromFile(filePath)

            End If
            isChange = True
            ' The prompt label is hidden once a file has been chosen.
            lblImage.Visible = False
        End If
    End Sub

    Private Sub dtpDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpDate.ValueChanged
        ' As with the text boxes, a date change counts as an edit only while a picture is shown.
        isChange = Not picScan.Image Is Nothing
    End Sub
End Class
