' Shows and edits the photo album of one pet, read from and written to the album and pets tables
' through the Common helpers. The caller sets petName and petImage before showing the form. Load
' fills the list from the album rows for that name and reads the pet's defaultcaption, whose match
' with an entry's caption marks that entry as the avatar. Double-clicking a row loads it into the
' editor and switches viewStatus to Edit; otherwise the form is in Add mode, and Save inserts or
' updates to match, then reloads and clears. The isChange flag, kept by the input change handlers,
' decides whether closing asks to save, and closing reopens the pet information form.
Imports System.IO
Imports System.Data.OleDb

Public Class FrmAlbum

#Region "My Method And Fields"

    ''' <summary>
    ''' Read only when thumbnails are shown, where it is passed on to the gallery control.
    ''' </summary>
    Public Property PetBreed() As String
        Get
            Return _petBreed
        End Get
        Set(ByVal value As String)
            _petBreed = value
        End Set
    End Property

#End Region

#Region "Private Methods & Fields"

    Private _petBreed As String
    ''' <summary>
    ''' Id of the album row loaded by a double-click; Save in Edit mode and Delete act on this row,
    ''' so it only means something while viewStatus is Edit.
    ''' </summary>
    Private selectedId As Long
    ''' <summary>
    ''' Caption of the loaded row before any edit, used to tell whether that row was the avatar even
    ''' after the caption text has been changed.
    ''' </summary>
    Private selectedCaption As String
    Private filePath As String
    ''' <summary>
    ''' Created anew for each thumbnail request, just before RandomNumber is called.
    ''' </summary>
    Private objRandom As Random
    ''' <summary>
    ''' The pet's pets.defaultcaption; any album entry whose caption equals it is treated as the
    ''' current avatar.
    ''' </summary>
    Private defaultCaption As String
    Private viewStatus As Common.ViewStatus
    ''' <summary>
    ''' True only when a picture and a non-blank caption exist and the user touched an input;
    ''' ClearData, a completed save and a double-click load set it back to False.
    ''' </summary>
    Private isChange As Boolean

#End Region

#Region "Form -Events & Methods"

    ''' <summary>
    ''' Set by the caller before the form loads; every query filters on it, and Nothing is used as
    ''' an empty name.
    ''' </summary>
    Public petName As String
    Public petImage As Image

#End Region

#Region "Control Events & Methods"

    Private Sub BtnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If Me.isChange = True Then
            If MessageBox.Show("Do you want to save the data?",
                               "Save data",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Runs the full save, including its validation. A save that fails keeps the form
                ' open.
                Me.btnSave.PerformClick()
                ' isChange is cleared only at the end of a successful save, so still being True
                ' here means the save returned early.
                If Me.isChange Then Exit Sub
            End If
        End If
        ' Reopens the pet information form for the same pet before this form closes.
        Dim f As New FrmPetInformation(Me.petName)
        f.Show()
        f = Nothing
        Me.Close()
    End Sub

    Private Sub FrmAlbumLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.picAvatar.Image = Me.petImage
        Me.Text = Me.petName + "'s Album"
        dtpDate.CalendarTodayDate = Now.Date
        LoadInformation()
        ' ClearData runs after the list is filled and ends by setting isChange to False, after its
        ' own control changes have fired the change handlers.
        ClearData()
        SetControlsState(False)
        Me.Text = Modules.basMain.GetEditedText(Me.Text)
        Me.Icon = Modules.basBrandedInformation.BrandIcon
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch and refreshes defaultCaption; Rows(0) requires a pets row
    ''' with this name.
    ''' </summary>
    Private Sub LoadInformation()
        lstAlbum.Items.Clear()
        lstAlbum.BeginUpdate()
        ' The first column shows a running number starting at 1, not the database id, which is
        ' kept in each item's Tag.
        Dim i As Integer = 1
        For Each rowCurrent As DataRow In Common.GetDataFromDatabase("SELECT id,scaption,sdate,sDescription from album " &
                                                     "WHERE fname='" + SqlText(petName) + "'",
                                                     Nothing).Rows
            ' Column order is number, caption, date, description; the double-click handler reads
            ' SubItems 1 to 3 in this order.
            Dim itm As New ListViewItem(i.ToString)
            itm.SubItems.Add(rowCurrent.Item("scaption"))
            itm.SubItems.Add(rowCurrent.Item("sdate"))
            itm.SubItems.Add(rowCurrent.Item("sDescription"))
            itm.Tag = rowCurrent.Item("id")
            Me.lstAlbum.Items.Add(itm)
            i += 1
        Next
        lstAlbum.EndUpdate()
        defaultCaption = CType(Common.GetDataFromDatabase("SELECT defaultcaption from pets " &
                                           "WHERE fname='" + SqlText(petName) + "'",
                                           Nothing).Rows(0).Item("defaultcaption"), String)
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return If(value, String.Empty).Replace("'", "''")
    End Function

    Private Sub ClearData()
        dtpDate.Value = Now
        txtNoteText.Text = ""
        txtCaption.Text = ""
        ' The picture is released unless the avatar now shows it.
        If picAlbum.Image IsNot picAvatar.Image Then picAlbum.Image?.Dispose()
        picAlbum.Image = Nothing
        lblImage.Visible = True
        chkAvatar.Checked = False
        filePath = ""
        isChange = False
    End Sub

    ''' <summary>
    ''' True means Edit mode: Delete enabled and the placeholder label hidden; False means Add mode
    ''' with Delete disabled.
    ''' </summary>
    Private Sub SetControlsState(ByVal sState As Boolean)
        btnDelete.Enabled = sState
        lblImage.Visible = Not sState
        If sState = True Then
            viewStatus = Common.ViewStatus.Edit
        Else
            viewStatus = Common.ViewStatus.Add
        End If
    End Sub

    ''' <summary>
    ''' Checks for a picture and a caption, then inserts (Add) or updates the selected row (Edit),
    ''' sets or clears the avatar, and finally reloads and resets the form.
    ''' </summary>
    Private Sub BtnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Me.picAlbum.Image Is Nothing Then
            Call New FrmMessage().ShowForm("Error",
                                      "Please browse the image file.",
                                      Common.MessageType.Err, 3)
            Return
        End If


        If String.IsNullOrEmpty(txtCaption.Text.Trim) = True Then
            Call New FrmMessage().ShowForm("Error",
                                      "Caption is empty.",
                                      Common.MessageType.Err, 3)
            Return
        End If

        If viewStatus = Common.ViewStatus.Add Then
            Try
                Dim addCmd As New OleDbCommand
                ' OleDb binds parameters by position, not by name, so these AddWithValue calls
                ' must follow the order of the placeholders in the SQL text.
                addCmd.Parameters.AddWithValue("@fname", If(petName, String.Empty))
                addCmd.Parameters.AddWithValue("@scaption", Me.txtCaption.Text.Trim)
                addCmd.Parameters.AddWithValue("@sDescription", txtNoteText.Text)
                addCmd.Parameters.AddWithValue("@spicture", Common.GetByteFromImage(Me.picAlbum.Image))
                ' The date goes into the SQL text as the string form of the picker's value, while
                ' the other values travel as parameters.
                Dim s As String = "Insert Into album(fname,scaption,sDescription,spicture,sdate) Values(" _
                    + "@fname,@scaption,@sDescription,@spicture,'" _
                    + CType(DateTime.Parse(dtpDate.Value), String) + "')"
                Common.UpdateDatabase(s, Nothing, addCmd)
            Catch ex As Exception
                Call New FrmMessage().ShowForm("Add New Album",
                                      "Action Failed. Please try again later.",
                                      Common.MessageType.Err, 3)
                ' Returning here skips the reset below, so the editor keeps the user's input and
                ' isChange stays as it was.
                Return
            End Try

            If chkAvatar.Checked = True Then
                Try
                    Dim avatarCmd As New OleDbCommand
                    avatarCmd.Parameters.AddWithValue("@defaultcaption", Me.txtCaption.Text.Trim)
                    avatarCmd.Parameters.AddWithValue("@fname", If(petName, String.Empty))
                    Common.UpdateDatabase("Update pets SET defaultcaption=@defaultcaption " & _
                                   "Where fname=@fname",
                                   Nothing,
                                   avatarCmd)
                    ' The avatar is the picture as shown, rotated or not, as in Edit mode.
                    picAvatar.Image = Me.picAlbum.Image

                Catch ex As Exception
                    ' An avatar failure is reported but does not stop the reload and the success
                    ' message below.
                    Call New FrmMessage().ShowForm("Add New Album",
                                      "Can't update the current avatar.",
                                      Common.MessageType.Err, 3)
                End Try
            End If

        ElseIf viewStatus = Common.ViewStatus.Edit Then
            Try
                Dim addCmd As New OleDbCommand
                ' Again positional: caption, description, picture, in the order of the SET clause.
                addCmd.Parameters.AddWithValue("@scaption", Me.txtCaption.Text.Trim)
                addCmd.Parameters.AddWithValue("@sDescription", txtNoteText.Text)
                addCmd.Parameters.AddWithValue("@spicture", Common.GetByteFromImage(Me.picAlbum.Image))

                Dim s As String = "Update album SET scaption=@scaption,sDescription=@sDescription,spicture=@spicture,sdate='" _
                    + CType(DateTime.Parse(dtpDate.Value), String) + "' Where id=" + selectedId.ToString
                Common.UpdateDatabase(s, Nothing, addCmd)
            Catch ex As Exception
                Call New FrmMessage().ShowForm("Edit Album",
                                      "Action Failed. Please try again later.",
                                      Common.MessageType.Err, 3)
                Return
            End Try

            If chkAvatar.Checked = True Then
                Try
                    Dim avatarCmd As New OleDbCommand
                    avatarCmd.Parameters.AddWithValue("@defaultcaption", Me.txtCaption.Text.Trim)
                    avatarCmd.Parameters.AddWithValue("@fname", If(petName, String.Empty))
                    Common.UpdateDatabase("Update pets SET defaultcaption=@defaultcaption " & _
                                   "Where fname=@fname",
                                   Nothing,
                                   avatarCmd)
                    picAvatar.Image = Me.picAlbum.Image

                Catch ex As Exception
                    Call New FrmMessage().ShowForm("Edit Album",
                                      "Can't update the current avatar.",
                                      Common.MessageType.Err, 3)
                End Try
            Else
                ' With the box unchecked, the avatar is cleared only if this row was the avatar
                ' when loaded. Example: defaultcaption "Beach", row loaded with caption "Beach",
                ' box unchecked: the query finds the pet, defaultcaption is blanked and the
                ' default picture is shown.
                Dim fName As String = String.Empty
                For Each currentRow As DataRow In Common.GetDataFromDatabase("Select fname from pets " & _
                                                                      "Where defaultcaption='" + SqlText(selectedCaption) + "' and fname='" + SqlText(petName) + "'",
                                                                      Nothing).Rows
                    fName = CType(currentRow.Item("fname"), String)
                Next

                If String.IsNullOrEmpty(fName) = False Then
                    Dim clearCmd As New OleDbCommand
                    clearCmd.Parameters.AddWithValue("@fname", If(petName, String.Empty))
                    Common.UpdateDatabase("Update pets SET defaultcaption='' " & _
                                   "Where fname=@fname",
                                   Nothing,
                                   clearCmd)
                    picAvatar.Image = Modules.basBrandedInformation.DefaultPetPic
                End If
            End If
        End If
        ' After any save that got this far: back to Add mode, list reloaded, editor cleared.
        isChange = False
        viewStatus = Common.ViewStatus.Add
        LoadInformation()
        ClearData()
        SetControlsState(False)
        ' Removes the GreenYellow highlight a double-click puts on the loaded row.
        lstAlbum.BeginUpdate()
        For Each itm As ListViewItem In lstAlbum.Items
            itm.BackColor = Color.White
        Next
        lstAlbum.EndUpdate()
        Call New FrmMessage().ShowForm("Success",
                                  "Save data successfully",
                                  Common.MessageType.Information, 3)
    End Sub

    ''' <summary>
    ''' Delete is only enabled in Edit mode, so selectedId refers to the row loaded by the last
    ''' double-click.
    ''' </summary>
    Private Sub BtnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this image?",
                           "Delete Image?",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Common.UpdateDatabase("Delete From album Where id=" + selectedId.ToString,
                           Nothing, Nothing)
            ' The checkbox reflects whether the loaded row was the avatar, or the user's change to
            ' it, and decides whether the default picture replaces the avatar.
            If chkAvatar.Checked = True Then
                picAvatar.Image = Modules.basBrandedInformation.DefaultPetPic
            End If
            LoadInformation()
            ClearData()
            SetControlsState(False)
        End If
    End Sub

    Private Sub txtCaption_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCaption.KeyPress
        ' Only letters, digits, '.', space and backspace are let through; any other typed key is
        ' dropped.
        If Not Char.IsLetterOrDigit(e.KeyChar) And Not e.KeyChar = "."c And Not e.KeyChar = ControlChars.Back And Not e.KeyChar = " "c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes every listed album picture to a new folder and hands each file to the gallery
    ''' control, then shows the slider modally.
    ''' </summary>
    Private Sub BtnViewThumnailsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewThumnails.Click
        If Me.lstAlbum.Items.Count = 0 Then Return
        Dim frmImageSlider As New FrmImageSlider
        With frmImageSlider.AuthorCodeImageGalleryVb1
            .PetName = Me.petName
            .PetBreed = Me.PetBreed
        End With

        objRandom = New Random
        ' The folder sits under the user's application data in a deleteonstartup subfolder;
        ' Random.Next excludes its upper bound, so the suffix runs from 0 to 999999998.
        Dim tmpPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\deleteonstartup\" & "temp_" & CStr(RandomNumber(0, 999999999))


        '// Create the Sub folder
        Try
            Directory.CreateDirectory(tmpPath)
        Catch ex As Exception
            ' If the folder cannot be created, the slider is not shown and no message is given.
            Exit Sub
        End Try

        Dim albumData As DataTable
        Try
            ' One query per list item, using the id in its Tag; the file name is ClientName, "==",
            ' the caption and ".jpg".
            For Each lstItm As ListViewItem In Me.lstAlbum.Items
                albumData = Common.GetDataFromDatabase("Select spicture,scaption " & _
                                                 "From album " & _
                                                 "Where id=" & lstItm.Tag.ToString,
                                                 Nothing)
                Common.WriteByteArrayToFile(albumData.Rows(0).Item("spicture"),
                                     tmpPath & "\" & Common.ClientName & "==" & albumData.Rows(0).Item("scaption") & ".jpg")
                frmImageSlider.AuthorCodeImageGalleryVb1.DrawPictureBox(tmpPath & "\" & Common.ClientName & "==" & albumData.Rows(0).Item("scaption") & ".jpg", _
                                    "Right-click to send this picture to pet-gallery.example", True, True)
            Next
        Catch ex As Exception
            Call New FrmMessage().ShowForm("Error",
                                      "Action Failed. Please try again later.",
                                      Common.MessageType.Err, 3)
            Return
        End Try

        frmImageSlider.ShowDialog()
    End Sub
    ''' <summary>
    ''' objRandom must already be set; it is only called after BtnViewThumnailsClick creates it.
    ''' </summary>
    Private Function RandomNumber(ByVal min As Integer, ByVal max As Integer) As Integer
        Return objRandom.Next(min, max)
    End Function

    ''' <summary>
    ''' Loads the selected row into the editor and switches to Edit mode; the picture is fetched
    ''' separately because the list holds no image data.
    ''' </summary>
    Private Sub LstAlbumDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAlbum.DoubleClick
        If Not lstAlbum.SelectedItems.Count > 0 Then
            Exit Sub
        End If
        lstAlbum.BeginUpdate()
        For Each itm As ListViewItem In lstAlbum.Items
            itm.BackColor = Color.White
        Next
        lstAlbum.EndUpdate()

        Dim item As ListViewItem = lstAlbum.SelectedItems(0)
        txtCaption.Text = item.SubItems(1).Text
        ' The date is parsed back from the list text that LoadInformation put there from sdate.
        dtpDate.Value = Date.Parse(item.SubItems(2).Text)
        txtNoteText.Text = item.SubItems(3).Text
        selectedId = Long.Parse(item.Tag.ToString)
        selectedCaption = item.SubItems(1).Text
        item.BackColor = Color.GreenYellow
        txtCaption.Focus()
        ' The avatar is detected by caption alone, so every entry sharing the default caption
        ' shows as the avatar.
        If defaultCaption = item.SubItems(1).Text Then
            chkAvatar.Checked = True
        Else
            chkAvatar.Checked = False
        End If

        Dim temDataTable As DataTable = Common.GetDataFromDatabase("Select spicture " & _
                                             "From album " & _
                                             "Where id=" + selectedId.ToString,
                                             Nothing)

        ' Image.FromStream needs its stream to stay open for the image's life, so the MemoryStream
        ' is left undisposed here.
        picAlbum.Image = Image.FromStream(New MemoryStream(CType(temDataTable.Rows(0).Item("spicture"), Byte())))
        viewStatus = Common.ViewStatus.Edit
        SetControlsState(True)
        ' Setting the text boxes, date and checkbox above fires the change handlers, so isChange
        ' is reset only after them.
        isChange = False
    End Sub

    ''' <summary>
    ''' A click on the picture or on its placeholder label opens the picture menu at the mouse
    ''' position.
    ''' </summary>
    Private Sub PicAlbumClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblImage.Click, picAlbum.Click
        ContextMenuStripPicOptions.Show(Control.MousePosition)
    End Sub

    Private Sub BrowsePicture()
        Dim OFD As New OpenFileDialog
        OFD.Title = "Choose Image File"
        OFD.Filter = "All Support Files(*.png,*.jpg,*.jpeg,*.tif)|*.png;*.jpg;*.jpeg;*.tif;"

        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            filePath = OFD.FileName
            ' Image.FromFile keeps the chosen file locked until the image is disposed, so the picture
            ' it replaces is disposed first.
            Me.picAlbum.Image?.Dispose()
            Me.picAlbum.Image = Image.FromFile(filePath)
            ' A picture counts as a pending change only once a caption is also present.
            isChange = Not String.IsNullOrEmpty(txtCaption.Text.Trim)
            lblImage.Visible = False
        End If
    End Sub

    Private Sub DtpDateValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        ' The same rule in all four change handlers: a change is pending only when Save would pass
        ' both its checks.
        isChange = picAlbum.Image IsNot Nothing And Not String.IsNullOrEmpty(txtCaption.Text.Trim)
    End Sub

    Private Sub TxtCaptionTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCaption.TextChanged
        isChange = picAlbum.Image IsNot Nothing And Not String.IsNullOrEmpty(txtCaption.Text.Trim)
        Common.CapitalizeFirstLetter(txtCaption)
    End Sub

    Private Sub TxtNoteTextTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoteText.TextChanged
        isChange = picAlbum.Image IsNot Nothing And Not String.IsNullOrEmpty(txtCaption.Text.Trim)
        Common.CapitalizeFirstLetter(txtNoteText)
    End Sub

    Private Sub ChkAvatarCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAvatar.CheckedChanged
        isChange = picAlbum.Image IsNot Nothing And Not String.IsNullOrEmpty(txtCaption.Text.Trim)
    End Sub

    Private Sub picAvatar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAvatar.Click

    End Sub

    Private Sub AddPictureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPictureToolStripMenuItem.Click
        BrowsePicture()
    End Sub

    ''' <summary>
    ''' Copies the shown picture into a new Bitmap and rotates it 270 degrees clockwise, i.e. a
    ''' quarter turn left; errors such as no picture are only written to the debug output.
    ''' </summary>
    Private Sub RotatePictureLeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotatePictureLeftToolStripMenuItem.Click
        Try
            Dim bmp As New Bitmap(picAlbum.Image)
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            picAlbum.Image = bmp
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The same as rotating left, but by 90 degrees clockwise.
    ''' </summary>
    Private Sub RotatePictureRightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotatePictureRightToolStripMenuItem.Click
        Try
            Dim bmp As New Bitmap(picAlbum.Image)
            bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
            picAlbum.Image = bmp
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

#End Region

End Class
