''' <summary>
''' Lets the user add a breed under a chosen pet type. On load, the pet-type combo box is filled
''' from the PetType table, skipping 'Others'. Saving needs both a type and a breed. Saving then
''' inserts one PetBreed row, reports success and closes. Breed text is capitalized as it is typed.
''' </summary>
Public Class FrmNewPetBreed

#Region "Button Events"

    Private Sub BtnCloseClick(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnSaveClick(sender As Object, e As EventArgs) Handles btnSave.Click
        If String.IsNullOrEmpty(Me.cboPetType.Text) Then
            Dim msg As New FrmMessage
            msg.ShowForm("Error", "Pet type is empty.", Common.MessageType.Err, 3)
        ElseIf String.IsNullOrEmpty(Me.txtPetBreed.Text) Then
            Dim msg As New FrmMessage
            msg.ShowForm("Error", "Pet breed is empty.", Common.MessageType.Err, 3)
        Else
            Try
                ' Each single quote is doubled so the text stays inside its SQL string literal, so
                ' Collie's becomes Collie''s.
                UpdateDatabase("Insert Into PetBreed(PetType,PetBreed) Values('" & Me.cboPetType.Text.Replace("'", "''") & "','" & Me.txtPetBreed.Text.Replace("'", "''") & "')", Nothing, Nothing)
                Dim msg As New FrmMessage
                msg.ShowForm("Success", "Save data successfully", Common.MessageType.Information, 3)
                ' The form closes only after a successful insert, and a failed insert leaves it
                ' open to try again.
                Me.Close()
            Catch ex As Exception
                Dim msg As New FrmMessage
                msg.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
            End Try
        End If
    End Sub

#End Region

#Region "Form Events"

    Private Sub FrmNewPetBreedLoad(sender As Object, e As EventArgs) Handles Me.Load
        LoadInformation()
        Me.Text = MyPetRecord.Modules.basMain.GetEditedText(Me.Text)
        Me.Icon = MyPetRecord.Modules.basBrandedInformation.BrandIcon
    End Sub

    Private Sub LoadInformation()
        ' Pet types come back in ascending order.
        FillCombobox(cboPetType, "Select PetType.PetType From PetType where PetType.PetType<>'Others' order by PetType.PetType asc", True)
    End Sub

#End Region

#Region "Textbox Events"
    Private Sub TxtPetBreedTextChanged(sender As Object, e As EventArgs) Handles txtPetBreed.TextChanged
        ' This runs on every text change, including changes it makes itself.
        CapitalizeFirstLetter(txtPetBreed)
    End Sub
#End Region

End Class
