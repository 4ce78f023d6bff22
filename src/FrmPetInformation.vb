' Adds a new pet record or edits an existing one, and links to the pet's notes, scans, album,
' medical and award forms. The name constructor turns on edit mode, so Load fills the lookup lists
' and then reads the stored row and its default album picture. Edits set isChange only while name,
' type and breed are all filled in. Save checks the fields, refuses duplicate names, then updates
' or inserts the row and switches the form to edit mode. The other buttons pass PetName and
' _petImage to another form and close this one.
Imports Common
Imports MyPetRecord.Modules

Public Class FrmPetInformation

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to New() so the designer controls exist first; setting IsEdit makes LoadInformation
    ''' read this pet's stored row.
    ''' </summary>
    Public Sub New(ByVal PetName As String)
        Me.New()
        Me.PetName = PetName
        IsEdit = True
    End Sub

    Public IsEdit As Boolean
    ''' <summary>
    ''' The name the row is stored under; every lookup keys on it, and it is replaced only after a
    ''' successful save, so a rename still finds the old row.
    ''' </summary>
    Public PetName As String
    ''' <summary>
    ''' The picture handed to the related forms; it changes on load, when Default Picture is chosen,
    ''' and on save.
    ''' </summary>
    Private _petImage As Image = DefaultPetPic
    ''' <summary>
    ''' Set when an edit leaves name, type and breed all non-empty; Home uses it to offer a save,
    ''' and a successful save clears it.
    ''' </summary>
    Private isChange As Boolean

    ''' <summary>
    ''' Filling the lists and setting fields raises change events that can set isChange, so it is
    ''' reset once loading is done.
    ''' </summary>
    Private Sub FrmPetInformationLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadInformation()
        isChange = False
        Me.Text = GetEditedText(Me.Text)
        Icon = BrandIcon
    End Sub

    ''' <summary>
    ''' Blanks every field and resets both dates to today before Refresh reloads.
    ''' </summary>
    Private Sub ClearData()
        txtPetName.Text = ""
        dtpPetBirthday.Value = Now.Date
        dtpPetPurchase.Value = Now.Date
        cboPetBreed.Text = ""
        cboPetType.Text = ""
        txtPetPurchaseFrom.Text = ""
        cboPedigree.Text = ""
        isChange = False
    End Sub

    ''' <summary>
    ''' Index 0 of the avatar list is always "Default Picture"; the avatar handler and Save treat
    ''' index 0 as no chosen picture. Selecting it here shows DefaultPetPic.
    ''' </summary>
    Private Sub LoadInformation()
        cboPedigree.Text = "No"
        cboAvatar.Items.Clear()
        cboAvatar.Items.Add("Default Picture")
        cboAvatar.SelectedIndex = 0
        ' 'Others' is excluded by the query and then appended after a blank entry, so it sits at
        ' the end, below the sorted types.
        Common.FillCombobox(cboPetType, "Select PetType.PetType From PetType where PetType.PetType<>'Others' order by PetType.PetType asc", True)
        cboPetType.Items.Add("")
        cboPetType.Items.Add("Others")

        dtpPetBirthday.CalendarTodayDate = Now.Date
        dtpPetPurchase.CalendarTodayDate = Now.Date

        ' A new pet has no stored row, so only edit mode loads one.
        If IsEdit Then
            LoadPetInformation()
        End If
    End Sub

    ''' <summary>
    ''' Album captions are added after "Default Picture", so the first caption sits at index 1.
    ''' </summary>
    Private Sub LoadPetInformation()
        lblTitle.Text = PetName & "'s Information"
        Me.Text = PetName & "'s data page"
        btnNotes.Enabled = True
        btnAwards.Enabled = True
        btnMedicals.Enabled = True
        btnScans.Enabled = True
        btnAlbum.Enabled = True

        cboAvatar.BeginUpdate()
        For Each rowfetch As DataRow In GetDataFromDatabase("SELECT scaption FROM album WHERE fname='" & SqlQuote(PetName) & "'", Nothing).Rows
            cboAvatar.Items.Add(rowfetch.Item("scaption"))
        Next
        cboAvatar.EndUpdate()

        ' Every field is overwritten per matching row, so if several rows match, the last one
        ' wins. Dates are parsed from the text Save wrote with CStr, so both use the current
        ' culture.
        For Each rowfetch As DataRow In GetDataFromDatabase("SELECT * FROM pets WHERE fname='" & SqlQuote(PetName) & "'", Nothing).Rows
            txtPetName.Text = PetName
            dtpPetBirthday.Value = Date.Parse(CStr(rowfetch.Item("dateofbirth")))
            cboPetType.Text = CStr(rowfetch.Item("pettype"))
            cboPetBreed.Text = CStr(rowfetch.Item("petbreed"))
            txtPetPurchaseFrom.Text = CStr(rowfetch.Item("purchasedfrom"))
            dtpPetPurchase.Value = Date.Parse(CStr(rowfetch.Item("purchasedate")))
            ' Pedigree is stored as 0 for No and -1 for Yes; any non-zero value shows as Yes.
            cboPedigree.Text = CStr(IIf(CInt(rowfetch.Item("pedigree")) = 0, "No", "Yes"))

            ' A stored caption selects that album entry and loads its picture bytes, so the avatar
            ' and _petImage match what was saved.
            If Not String.IsNullOrEmpty(CStr(rowfetch.Item("defaultcaption"))) Then
                cboAvatar.Text = CStr(rowfetch.Item("defaultcaption"))
                For Each rowImgFetch As DataRow In GetDataFromDatabase("SELECT spicture FROM album WHERE fname='" & SqlQuote(PetName) & "' AND scaption='" & SqlQuote(CStr(rowfetch.Item("defaultcaption"))) & "'", Nothing).Rows
                    picAvatar.Image = Bitmap.FromStream(New IO.MemoryStream(CType(rowImgFetch.Item(0), Byte())))
                    _petImage = picAvatar.Image
                Next
            End If
        Next
        ' The stored pet now fills the form, so nothing is pending.
        isChange = False
    End Sub

    ''' <summary>
    ''' In edit mode this reloads the stored row and drops unsaved edits; for a new pet it only
    ''' blanks the form.
    ''' </summary>
    Private Sub BtnRefreshClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        ClearData()
        LoadInformation()
    End Sub

    ''' <summary>
    ''' Checks run in order and only the first empty field is reported. Only the name is trimmed, so
    ''' a type or breed made of spaces passes.
    ''' </summary>
    Private Sub BtnSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If String.IsNullOrEmpty(txtPetName.Text.Trim) Then
            Call New FrmMessage().ShowForm("Error", "Pet name is empty.", MessageType.Err, 3)
            Exit Sub
        ElseIf String.IsNullOrEmpty(cboPetType.Text) Then
            Call New FrmMessage().ShowForm("Error", "Pet type is empty.", MessageType.Err, 3)
            Exit Sub
        ElseIf String.IsNullOrEmpty(cboPetBreed.Text) Then
            Call New FrmMessage().ShowForm("Error", "Pet breed is empty.", MessageType.Err, 3)
            Exit Sub
        ElseIf String.IsNullOrEmpty(cboPedigree.Text) Then
            Call New FrmMessage().ShowForm("Error", "Pedigree is empty.", MessageType.Err, 3)
            Exit Sub
        End If

        If IsEdit Then
            ' A rename is refused when another pet already has the new name.
            Dim taken As New OleDb.OleDbCommand With {.CommandText = "SELECT COUNT(*) FROM pets WHERE fname=?", .Connection = GetDefaultConnection()}
            taken.Parameters.AddWithValue("@fname", txtPetName.Text.Trim)
            taken.Connection.Open()
            Dim count As Long = CLng(taken.ExecuteScalar())
            taken.Connection.Close()
            ' Keeping the same name counts the pet itself, so it is allowed. Example: renaming Max
            ' to Max gives count 1 with equal names and goes on. Renaming Max to Bella when Bella
            ' exists gives count 1 with different names and is refused.
            If txtPetName.Text.Trim <> PetName AndAlso count > 0 Then
                Call New FrmMessage().ShowForm("Error", "The pet name you specified already exist, please type another one.", MessageType.Err, 3)
                Exit Sub
            End If
            Try
                ' Matches on the old PetName, so a rename changes fname in place. Index 0 stores
                ' an empty defaultcaption.
                UpdateDatabase("UPDATE pets SET fname='" & SqlQuote(txtPetName.Text.Trim) & "'," &
                           "dateofbirth='" & CStr(dtpPetBirthday.Value) & "'," &
                           "pettype='" & SqlQuote(cboPetType.Text) & "'," &
                           "petbreed='" & SqlQuote(cboPetBreed.Text) & "'," &
                           "purchasedfrom='" & SqlQuote(txtPetPurchaseFrom.Text) & "'," &
                           "purchasedate='" & CStr(dtpPetPurchase.Value) & "'," &
                           "pedigree='" & IIf(cboPedigree.Text = "Yes", -1, 0) & "'," &
                           "defaultcaption='" & IIf(cboAvatar.SelectedIndex = 0, "", SqlQuote(cboAvatar.Text)) & "' " &
                           "WHERE fname='" & SqlQuote(PetName) & "'", Nothing, Nothing)
            Catch ex As Exception
                ' On failure, PetName, IsEdit and isChange stay as they were, so Home stays on
                ' this form.
                Call New FrmMessage().ShowForm("Error", "Action Failed. Please try again later.", MessageType.Err, 3)
                Exit Sub
            End Try
        Else
            ' For a new pet, any row with the trimmed name blocks the insert.
            If GetDataFromDatabase("SELECT * FROM pets where fname='" & SqlQuote(txtPetName.Text.Trim) & "'", Nothing).Rows.Count > 0 Then
                Call New FrmMessage().ShowForm("Error", "The pet name you specified already exist, please type another one.", MessageType.Err, 3)
                Exit Sub
            Else
                Try
                    UpdateDatabase("Insert Into pets(fname,dateofbirth,pettype,petbreed,purchasedfrom,purchasedate,pedigree,defaultcaption)" &
                                   " Values('" & SqlQuote(txtPetName.Text.Trim) & "','" & CStr(dtpPetBirthday.Value) & "','" & SqlQuote(cboPetType.Text) & "','" &
                                   SqlQuote(cboPetBreed.Text) & "','" & SqlQuote(txtPetPurchaseFrom.Text) & "','" & CStr(dtpPetPurchase.Value) & "','" &
                                   IIf(cboPedigree.Text = "Yes", -1, 0) & "','" & IIf(cboAvatar.SelectedIndex = 0, "", SqlQuote(cboAvatar.Text)) & "')", Nothing, Nothing)
                Catch ex As Exception
                    Call New FrmMessage().ShowForm("Error", "Action Failed. Please try again later.", MessageType.Err, 3)
                    Exit Sub
                End Try
            End If
        End If

        ' Captured before IsEdit is forced true so the message names the action just done.
        Dim wasEdit As Boolean = IsEdit
        ' From here the form is in edit mode under the saved name, so the next save updates this
        ' row instead of inserting again.
        PetName = txtPetName.Text.Trim
        lblTitle.Text = PetName & "'s Information"
        Me.Text = PetName & "'s data page"
        IsEdit = True
        ' The avatar handler does not update _petImage for album pictures, so a picture chosen
        ' before saving reaches the related forms from this point on.
        _petImage = picAvatar.Image
        btnNotes.Enabled = True
        btnAwards.Enabled = True
        btnMedicals.Enabled = True
        btnScans.Enabled = True
        btnAlbum.Enabled = True
        isChange = False
        Call New FrmMessage().ShowForm("Success", CStr(IIf(wasEdit, "Update data successfully", "Inser new pet's information successfully")), MessageType.Information, 3)
    End Sub

    Private Sub BtnHomeClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnHome.Click
        ' Home opens a new main form and closes this one, unless a save that was asked for fails.
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                btnSave.PerformClick()
                ' Save clears isChange only on success. A failed check or failed write leaves it
                ' set, so Home stays.
                If isChange Then Exit Sub
            End If
        End If

        Dim frm As New FrmMain
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' An empty type is skipped; otherwise the breed list is rebuilt for that type, with a blank
    ''' entry and Others added last.
    ''' </summary>
    Private Sub CboPetTypeSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPetType.SelectedIndexChanged
        If String.IsNullOrEmpty(cboPetType.Text) Then Exit Sub

        'fill cboPetBreed
        Common.FillCombobox(cboPetBreed, "Select PetBreed From PetBreed where PetType='" & SqlQuote(cboPetType.Text) & "' order by PetBreed asc", True)
        cboPetBreed.Items.Add("")
        cboPetBreed.Items.Add("Others")

        'auto save
        isChange = Not String.IsNullOrEmpty(txtPetName.Text.Trim) And Not String.IsNullOrEmpty(cboPetType.Text) And Not String.IsNullOrEmpty(cboPetBreed.Text)
    End Sub

    ''' <summary>
    ''' Index 0 restores the default picture; any other entry loads the album picture matching
    ''' PetName and caption. If no row matches, the shown picture stays unchanged.
    ''' </summary>
    Private Sub CboAvatarSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboAvatar.SelectedIndexChanged
        If cboAvatar.SelectedIndex = 0 Then
            picAvatar.Image = DefaultPetPic
            _petImage = picAvatar.Image
        Else
            For Each rowImgFetch As DataRow In GetDataFromDatabase("SELECT spicture FROM album WHERE fname='" & SqlQuote(PetName) & "' AND scaption='" & SqlQuote(cboAvatar.Text) & "'", Nothing).Rows
                picAvatar.Image = Bitmap.FromStream(New IO.MemoryStream(CType(rowImgFetch.Item(0), Byte())))
            Next
            'auto save
            isChange = Not String.IsNullOrEmpty(txtPetName.Text.Trim) And Not String.IsNullOrEmpty(cboPetType.Text) And Not String.IsNullOrEmpty(cboPetBreed.Text)
        End If
    End Sub

    ''' <summary>
    ''' Only letters, space, backspace and ChrW(127) get through; setting Handled drops any other
    ''' key, so typing 7 adds nothing.
    ''' </summary>
    Private Sub txtPetName_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPetName.KeyPress
        If (Char.IsLetter(e.KeyChar) = False) And
            (e.KeyChar <> ChrW(127)) And
            (e.KeyChar <> ControlChars.Back) And
            (e.KeyChar <> " "c) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the pet name, but digits are also allowed.
    ''' </summary>
    Private Sub txtPetPurchaseFrom_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPetPurchaseFrom.KeyPress
        If (Char.IsLetter(e.KeyChar) = False) And
            (e.KeyChar <> ChrW(127)) And
            (e.KeyChar <> ControlChars.Back) And
            (e.KeyChar <> " "c) And
            (Char.IsDigit(e.KeyChar) = False) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the notes form without waiting, passing the name and picture, and closes this form
    ''' without the save prompt that Home shows.
    ''' </summary>
    Private Sub BtnNotesClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnNotes.Click
        Dim frm As New FrmNotes
        frm.petName = PetName
        frm.petImage = _petImage
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets OK when the parent should be shown and Abort otherwise, then closes, so a caller using
    ''' ShowDialog can tell which case happened.
    ''' </summary>
    Private Sub CloseForm(ByVal showParent As Boolean)
        If showParent Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as Notes: hands over the name and picture, then closes.
    ''' </summary>
    Private Sub BtnScansClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnScans.Click
        Dim frm As New FrmScans
        frm.petName = PetName
        frm.petImage = _petImage
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The album form also gets the current breed text.
    ''' </summary>
    Private Sub BtnAlbumClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnAlbum.Click
        Dim frm As New FrmAlbum

        frm.petName = PetName
        frm.PetBreed = cboPetBreed.Text
        frm.petImage = _petImage
        frm.Show()
        frm = Nothing

        Me.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as Notes for the medical form.
    ''' </summary>
    Private Sub BtnMedicalsClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnMedicals.Click
        Dim frm As New FrmMedicals
        frm.petName = PetName
        frm.petImage = _petImage
        frm.Show()
        frm = Nothing

        Me.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as Notes for the award form.
    ''' </summary>
    Private Sub BtnAwardsClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnAwards.Click
        Dim frm As New FrmAward
        frm.petName = PetName
        frm.petImage = _petImage
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' After the modal dialog closes, LoadInformation refills the lists. In edit mode it also
    ''' reloads the stored row, which overwrites unsaved edits and clears isChange.
    ''' </summary>
    Private Sub BtnAddPetTypeClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddPetType.Click
        Dim frm As New FrmNewPetType
        frm.ShowDialog()
        LoadInformation()
    End Sub

    ''' <summary>
    ''' Same refresh as adding a type, after the breed dialog closes.
    ''' </summary>
    Private Sub BtnAddPetBreedClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddPetBreed.Click
        Dim frm As New FrmNewPetBreed
        frm.ShowDialog()
        LoadInformation()
    End Sub

    ''' <summary>
    ''' As in each change handler, the non-short-circuit And checks all three fields; isChange is
    ''' true only when name, type and breed are all non-empty.
    ''' </summary>
    Private Sub TxtPetNameTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPetName.TextChanged
        'auto save
        isChange = Not String.IsNullOrEmpty(txtPetName.Text.Trim) And Not String.IsNullOrEmpty(cboPetType.Text) And Not String.IsNullOrEmpty(cboPetBreed.Text)
        CapitalizeFirstLetter(Me.txtPetName)
    End Sub

    Private Sub DtpPetBirthdayValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpPetBirthday.ValueChanged
        'auto save
        isChange = Not String.IsNullOrEmpty(txtPetName.Text.Trim) And Not String.IsNullOrEmpty(cboPetType.Text) And Not String.IsNullOrEmpty(cboPetBreed.Text)
    End Sub

    Private Sub CboPetBreedSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPetBreed.SelectedIndexChanged
        'auto save
        isChange = Not String.IsNullOrEmpty(txtPetName.Text.Trim) And Not String.IsNullOrEmpty(cboPetType.Text) And Not String.IsNullOrEmpty(cboPetBreed.Text)
    End Sub

    Private Sub TxtPetPurchaseFromTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPetPurchaseFrom.TextChanged
        'auto save
        isChange = Not String.IsNullOrEmpty(txtPetName.Text.Trim) And Not String.IsNullOrEmpty(cboPetType.Text) And Not String.IsNullOrEmpty(cboPetBreed.Text)
        CapitalizeFirstLetter(Me.txtPetPurchaseFrom)
    End Sub

    Private Sub DtpPetPurchaseValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpPetPurchase.ValueChanged
        'auto save
        isChange = Not String.IsNullOrEmpty(txtPetName.Text.Trim) And Not String.IsNullOrEmpty(cboPetType.Text) And Not String.IsNullOrEmpty(cboPetBreed.Text)
    End Sub

    Private Sub CboPedigreeSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPedigree.SelectedIndexChanged
        'auto save
        isChange = Not String.IsNullOrEmpty(txtPetName.Text.Trim) And Not String.IsNullOrEmpty(cboPetType.Text) And Not String.IsNullOrEmpty(cboPetBreed.Text)
    End Sub

    ''' <summary>
    ''' Starts the address held in TelroNexUrl with the shell. Any exception is caught and ignored,
    ''' so the form stays open.
    ''' </summary>
    Private Sub btnConnectToTelronex_Click(sender As Object, e As EventArgs) Handles btnConnectToTelronex.Click

        Try
            Process.Start(TelroNexUrl)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlQuote(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class
