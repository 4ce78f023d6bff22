' Main window of the pet records program: it shows pets from the pets table as clickable tiles,
' lets the user pick one, and passes that choice on to viewing or deleting. Load, search, delete
' and restore all end by handing a fresh query result to RefreshPetsList, which rebuilds the tile
' panel. A single click stores the pet's name in _currentPetName, and the View and Delete buttons
' read that field, so a pet must be clicked before either button acts. The form also copies the
' database file out as a backup and copies a chosen backup into the program folder for
' FrmRestoreProgress.
Imports MyPetRecord.Modules

Public Class FrmMain


    ''' <summary>
    ''' Name of the selected pet, set by the tile click handlers and cleared after a delete. It
    ''' starts as Nothing, and VB string equality treats Nothing as equal to "", so the "" checks in
    ''' View and Delete also catch the state before any click.
    ''' </summary>
    Private _currentPetName As String

    Private Sub btnBackup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBackup.Click
        Dim frmBrowsFolder As New FolderBrowserDialog
        frmBrowsFolder.Description = "Choose Folder to Backup Database"
        If frmBrowsFolder.ShowDialog = DialogResult.OK Then
            Try
                ' Copies petRecord.mdb from the program folder to backup.eab in the chosen folder,
                ' overwriting any earlier backup there; any copy failure lands in the Catch and
                ' only shows a message.
                IO.File.Copy(Application.StartupPath + "\petRecord.mdb", frmBrowsFolder.SelectedPath + "\backup.eab", True)
                Dim f As New FrmMessage
                f.ShowForm("Success", "Database Successfully Back-Up!" + Environment.NewLine + "Location: " + frmBrowsFolder.SelectedPath + "\backup.eab", Common.MessageType.Information, 3)
            Catch ex As Exception
                Dim f As New FrmMessage
                f.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
            End Try
        End If
    End Sub

    Private Sub BtnRestoreClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestore.Click
        Dim openFile As New OpenFileDialog()
        openFile.Title = "Choose File to Restore Database"
        openFile.Filter = "Pet Database Back-Ups(*.eab)|*.eab;"
        If (openFile.ShowDialog = DialogResult.OK) Then
            ' MessageBox returns a DialogResult; casting it to MsgBoxResult works because both
            ' enums give Yes and No the same numeric values, and Cancel or closing the box falls
            ' to the Else branch.
            Dim result As MsgBoxResult = CType(MessageBox.Show("Would you like to overwrite any record if it already exist?", "Overwrite Record?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question), MsgBoxResult)
            Dim frmRestoreProgress As New FrmRestoreProgress()
            If result = MsgBoxResult.Yes Then
                frmRestoreProgress.OverWriteRec = True
            ElseIf result = MsgBoxResult.No Then
                frmRestoreProgress.OverWriteRec = False
            Else
                ' Cancel leaves before any file is copied. The progress form is disposed unshown, so
                ' its timer never starts the restore.
                frmRestoreProgress.Dispose()
                Exit Sub
            End If
            Try
                ' The chosen backup is copied over sRecord.mdb in the program folder before the
                ' progress form is shown; if this copy throws, the form is disposed and never
                ' shown.
                IO.File.Copy(openFile.FileName, Application.StartupPath + "\sRecord.mdb", True)
            Catch ex As Exception
                frmRestoreProgress.Dispose()
                Dim msg As New FrmMessage
                msg.ShowForm("Error", "Can't restore database.", Common.MessageType.Err, 3)
                Exit Sub
            End Try
            ' Only an OK result from the progress form reloads the full pet list; any other result
            ' reports failure and leaves the board as it was.
            If frmRestoreProgress.ShowDialog() = DialogResult.OK Then
                Try
                    RefreshPetsList(Common.GetDataFromDatabase("Select fname,defaultcaption from pets", Nothing))
                Catch ex As Exception
                    Dim msg As New FrmMessage
                    msg.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
                End Try
            Else
                Dim msg As New FrmMessage
                msg.ShowForm("Error", "Can't restore database.", Common.MessageType.Err, 3)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the tile board from a table with fname and defaultcaption columns. One or two pets
    ''' get enlarged tiles sized from the panel, while three or more use fixed 228 by 256 tiles in a
    ''' three-column grid.
    ''' </summary>
    Private Sub RefreshPetsList(ByVal dt As DataTable)

        picIntro.Visible = False
        ' Walks backwards so removing a control does not shift the index of controls still to be
        ' visited; only PetControl tiles are removed, so picIntro and other children stay.
        For i As Integer = pnlBoard.Controls.Count - 1 To 0 Step -1
            Dim ctrl As Control = pnlBoard.Controls.Item(i)
            If (TypeOf (ctrl) Is PetControl) Then
                pnlBoard.Controls.Remove(ctrl)
                ' The tile's image is disposed along with the tile, since each refresh loads new
                ' images from the database.
                CType(ctrl, PetControl).Image?.Dispose()
                ctrl.Dispose()
            End If
        Next i
        ' For example, three rows give "HOME - My Pets - 3 pet(s) loaded", while zero rows leave
        ' just "HOME - My Pets".
        Text = "HOME - My Pets" & IIf(dt.Rows.Count = 0, "", " - " + CType(dt.Rows.Count, String) + " pet(s) loaded")
        Select Case dt.Rows.Count
            Case 0
                picIntro.Visible = True

            Case 1

                Dim pet1 As New PetControl
                pet1.Caption = dt.Rows(0).Item("fname")
                pet1.PetName = dt.Rows(0).Item("fname")

                ' A single tile fills the panel height less 50 and is 28 narrower than it is tall,
                ' then is centred; for example, a 600 by 400 panel gives a 322 by 350 tile at
                ' (139, 25).
                pet1.Height = pnlBoard.Height - 50
                pet1.Width = pet1.Height - 28

                pet1.Left = Math.Truncate((pnlBoard.Width - pet1.Width) / 2)
                pet1.Top = Math.Truncate((pnlBoard.Height - pet1.Height) / 2)

                ' An empty default caption means the stock picture is used; otherwise the album
                ' row with that caption supplies the image.
                If (String.IsNullOrEmpty(CType(dt.Rows(0).Item("defaultcaption"), String))) Then
                    pet1.Image = basBrandedInformation.DefaultPetPic
                Else
                    Dim petDataRow As Data.DataRow
                    ' Quotes in the caption are doubled so it can sit inside the SQL string
                    ' literal. Each returned row overwrites the image, so the last match wins, and
                    ' with no match no image is assigned here.
                    For Each petDataRow In Common.GetDataFromDatabase("SELECT spicture FROM album WHERE scaption='" & Replace(CStr(dt.Rows(0).Item("defaultcaption")), "'", "''") & "'", Nothing).Rows
                        pet1.Image = Image.FromStream(New IO.MemoryStream(CType(petDataRow.Item(0), Byte())))
                    Next
                End If
                AddHandler pet1.Click, AddressOf PetControlClickEvent
                AddHandler pet1.DoubleClick, AddressOf PetControlDoubleClickEvent
                Me.pnlBoard.Controls.Add(pet1)

            Case 2

                Dim pet1 As New PetControl
                Dim pet2 As New PetControl

                pet1.Caption = dt.Rows(0).Item("fname")
                pet1.PetName = dt.Rows(0).Item("fname")
                pet2.Caption = dt.Rows(1).Item("fname")
                pet2.PetName = dt.Rows(1).Item("fname")

                If (String.IsNullOrEmpty(CType(dt.Rows(0).Item("defaultcaption"), String))) Then
                    pet1.Image = basBrandedInformation.DefaultPetPic
                Else
                    Dim petDataRow As Data.DataRow
                    For Each petDataRow In Common.GetDataFromDatabase("SELECT spicture FROM album WHERE scaption='" & Replace(CStr(dt.Rows(0).Item("defaultcaption")), "'", "''") & "'", Nothing).Rows
                        pet1.Image = Image.FromStream(New IO.MemoryStream(CType(petDataRow.Item(0), Byte())))
                    Next
                End If

                If (String.IsNullOrEmpty(CType(dt.Rows(1).Item("defaultcaption"), String))) Then
                    pet2.Image = basBrandedInformation.DefaultPetPic
                Else
                    Dim petDataRow As Data.DataRow
                    For Each petDataRow In Common.GetDataFromDatabase("SELECT spicture FROM album WHERE scaption='" & Replace(CStr(dt.Rows(1).Item("defaultcaption")), "'", "''") & "'", Nothing).Rows
                        pet2.Image = Image.FromStream(New IO.MemoryStream(CType(petDataRow.Item(0), Byte())))
                    Next
                End If
                ' Picks whichever limit is tighter: half the width less 75, or the height less 50.
                ' For example, with an 800 by 400 panel, 350 is not greater than 362.5, so the
                ' height rules and both tiles are 322 by 350.
                If pnlBoard.Height - 50 > (pnlBoard.Width - 75) / 2 + 28 Then
                    pet1.Width = Math.Truncate((pnlBoard.Width - 75) / 2)
                    pet1.Height = pet1.Width + 28
                Else
                    pet1.Height = pnlBoard.Height - 50
                    pet1.Width = pet1.Height - 28
                End If
                pet2.Size = pet1.Size

                ' The spare width is split into three equal gaps (left, middle and right); in the
                ' 800-wide example the gap is 52, so pet1 sits at 52 and pet2 at 52 + 322 + 52 =
                ' 426.
                pet1.Left = Math.Truncate((pnlBoard.Width - pet1.Width * 2) / 3)
                pet1.Top = Math.Truncate((pnlBoard.Height - pet1.Height) / 2)
                pet2.Left = pet1.Left + pet1.Width + Math.Truncate((pnlBoard.Width - pet1.Width * 2) / 3)
                pet2.Top = Math.Truncate((pnlBoard.Height - pet2.Height) / 2)

                AddHandler pet1.Click, AddressOf PetControlClickEvent
                AddHandler pet1.DoubleClick, AddressOf PetControlDoubleClickEvent
                AddHandler pet2.Click, AddressOf PetControlClickEvent
                AddHandler pet2.DoubleClick, AddressOf PetControlDoubleClickEvent

                Me.pnlBoard.Controls.Add(pet1)
                Me.pnlBoard.Controls.Add(pet2)

            Case Else
                Dim position As Point
                ' curCol starts at 0 and holds the column of the tile just placed, wrapping from 4
                ' back to 1 so GetTheNextPosition only sees 1, 2 or 3.
                Dim curCol As Integer
                For i As Integer = 0 To dt.Rows.Count - 1
                    If i = 0 Then
                        position = New Point(25, 25)
                    Else
                        ' Height and width are passed in that order (256, then 228) to match
                        ' GetTheNextPosition's parameters.
                        position = GetTheNextPosition(position, curCol, 256, 228, 25)
                    End If
                    Dim petControl As New PetControl()
                    petControl.Name = "petControl" + CType(i, String)
                    petControl.Width = 228
                    petControl.Height = 256
                    petControl.Location = position
                    petControl.Caption = dt.Rows(i).Item("fname")
                    petControl.PetName = dt.Rows(i).Item("fname")
                    If (String.IsNullOrEmpty(CType(dt.Rows(i).Item("defaultcaption"), String))) Then
                        petControl.Image = basBrandedInformation.DefaultPetPic
                    Else
                        Dim petDataRow As Data.DataRow
                        For Each petDataRow In Common.GetDataFromDatabase("SELECT spicture FROM album WHERE scaption='" & Replace(CStr(dt.Rows(i).Item("defaultcaption")), "'", "''") & "'", Nothing).Rows
                            petControl.Image = Image.FromStream(New IO.MemoryStream(CType(petDataRow.Item(0), Byte())))
                        Next
                    End If
                    AddHandler petControl.Click, AddressOf PetControlClickEvent
                    AddHandler petControl.DoubleClick, AddressOf PetControlDoubleClickEvent
                    pnlBoard.Controls.Add(petControl)
                    curCol += 1
                    ' Trace: tiles go to (25,25), (278,25) and (531,25), then the fourth wraps to
                    ' (25,306) with curCol reset to 1.
                    If curCol > 3 Then
                        curCol = 1
                    End If
                Next i
        End Select
    End Sub

    ''' <summary>
    ''' Returns the location of the tile that follows one placed in previousColumn. After column 1
    ''' or 2 it moves right by one width plus spacing on the same row; after any other column it
    ''' starts a new row at X = spacePet, one height plus spacing lower.
    ''' </summary>
    Private Function GetTheNextPosition(ByVal previousPosition As Point, ByVal previousColumn As Integer, ByVal petHeight As Integer, ByVal petWidth As Integer, ByVal spacePet As Integer) As Point
        Dim nextPosition As Point
        If (previousColumn = 1 Or previousColumn = 2) Then
            nextPosition.Y = previousPosition.Y
            nextPosition.X = previousPosition.X + petWidth + spacePet
        Else
            nextPosition.Y = previousPosition.Y + petHeight + spacePet
            nextPosition.X = spacePet
        End If
        Return nextPosition
    End Function

    ''' <summary>
    ''' Resets every tile to the Global palette, highlights the clicked one, and records its PetName
    ''' as the selection that View and Delete use.
    ''' </summary>
    Private Sub PetControlClickEvent(ByVal sender As Object, ByVal e As EventArgs)
        For Each ctrl As Object In pnlBoard.Controls
            Dim petCtrl As PetControl = TryCast(ctrl, PetControl)
            If Not petCtrl Is Nothing Then
                petCtrl.Theme = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
            End If
        Next
        CType(sender, PetControl).Theme = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        _currentPetName = CType(sender, PetControl).PetName
    End Sub
    Private Sub PetControlDoubleClickEvent(ByVal sender As Object, ByVal e As EventArgs)
        For Each ctrl As Object In pnlBoard.Controls
            Dim petCtrl As PetControl = TryCast(ctrl, PetControl)
            If Not petCtrl Is Nothing Then
                petCtrl.Theme = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
            End If
        Next
        CType(sender, PetControl).Theme = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        _currentPetName = CType(sender, PetControl).PetName
        ' Double-click repeats the selection steps so _currentPetName is set before btnView's
        ' handler checks it, then opens that pet.
        btnView.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens FrmPetInformation in add mode and closes this form; if showing it throws, the new form
    ''' is closed and this one stays open.
    ''' </summary>
    Private Sub BtnAddClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Dim frmPetInfo As New FrmPetInformation
        Try
            frmPetInfo.IsEdit = False
            frmPetInfo.Show()
        Catch ex As Exception
            frmPetInfo.Close()
            Dim frmMsg As New FrmMessage
            frmMsg.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        ' Deletion needs a selection, and the warning path exits before any confirmation is asked.
        If (_currentPetName = "") Then
            Dim f As New FrmMessage
            f.ShowForm("Warning", "Please choose a pet first.", Common.MessageType.Warning, 3)
            Exit Sub
        End If
        Dim result As MsgBoxResult = CType(MessageBox.Show("Do you want to delete the pet: " + _currentPetName + "?", "Delete Pet?", MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
        If (result = MsgBoxResult.Yes) Then
            Try
                ' Deletes by fname with quotes doubled, so every pet row sharing that name is
                ' removed. The selection is then cleared, the list reloaded with all pets, and the
                ' search box emptied so the board matches the box.
                Common.UpdateDatabase("Delete from pets where fname='" + Replace(_currentPetName, "'", "''") + "'", Nothing, Nothing)
                _currentPetName = ""
                RefreshPetsList(Common.GetDataFromDatabase("Select fname,defaultcaption from pets", Nothing))
                txtSearch.Text = ""
            Catch ex As Exception
                Dim f As New FrmMessage
                f.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
            End Try
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Try
            ' The search text is wrapped in % on both sides for a substring match, so an empty box
            ' lists every pet.
            RefreshPetsList(Common.GetDataFromDatabase("Select fname,defaultcaption from pets where fname Like '%" + Replace(txtSearch.Text, "'", "''") + "%'", Nothing))
        Catch ex As Exception
            Dim f As New FrmMessage
            f.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
        End Try
    End Sub

    Private Sub FrmMainLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            RefreshPetsList(Common.GetDataFromDatabase("Select fname,defaultcaption from pets", Nothing))
        Catch ex As Exception
            Dim f As New FrmMessage
            f.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
        End Try
        ' Runs after RefreshPetsList so GetEditedText receives the title that already includes the
        ' pet count.
        Me.Text = basMain.GetEditedText(Me.Text)
        Me.Icon = basBrandedInformation.BrandIcon
    End Sub

    Private Sub btnView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnView.Click
        If (_currentPetName = "") Then
            Dim f As New FrmMessage
            f.ShowForm("Warning", "Please choose a pet first.", Common.MessageType.Warning, 3)
        Else
            ' Opens the details form for the selected pet, then closes this form.
            With New FrmPetInformation(_currentPetName)
                .Show()
            End With
            Me.Close()
        End If
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the search box runs the same search as the button.
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub cmdLicense_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLicense.Click
        basMain.MySoftwareLicense.InvokeLicenseRequestOrRegister()
    End Sub
End Class
