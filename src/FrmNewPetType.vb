''' <summary>
''' Dialog that adds one pet type. Save trims the text box and, when the result is empty, only shows
''' an error. Otherwise it inserts the trimmed text as a new PetType row through UpdateDatabase,
''' reports success and closes. Any exception from the insert shows a generic failure message and
''' leaves the form open.
''' </summary>
Public Class FrmNewPetType

#Region "Button Events"

    Private Sub BtnCloseClick(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnSaveClick(sender As Object, e As EventArgs) Handles btnSave.Click
        If String.IsNullOrEmpty(Me.txtPetType.Text.Trim) Then
            Dim msg As New FrmMessage
            msg.ShowForm("Error", "Pet type is empty.", Common.MessageType.Err, 3)
        Else
            Try
                Dim command As New OleDb.OleDbCommand
                ' The command carries only the value, and the SQL text goes to UpdateDatabase
                ' separately; OLE DB binds this value to the single ? placeholder by position.
                command.Parameters.AddWithValue("@PetType", Me.txtPetType.Text.Trim)
                UpdateDatabase("Insert Into PetType(PetType) Values(?)", Nothing, command)
                Dim msg As New FrmMessage
                msg.ShowForm("Success", "Save data successfully", Common.MessageType.Information, 3)
                ' The form closes only after a successful insert, so on failure the typed name
                ' stays in the box for another try.
                Me.Close()
            Catch ex As Exception
                Dim msg As New FrmMessage
                msg.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
            End Try
        End If
    End Sub

#End Region

#Region "Form Events"

    Private Sub FrmNewPetTypeLoad(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = MyPetRecord.Modules.basMain.GetEditedText(Me.Text)
        Me.Icon = MyPetRecord.Modules.basBrandedInformation.BrandIcon
    End Sub

#End Region

#Region "Textbox Events"
    Private Sub TxtPetTypeTextChanged(sender As Object, e As EventArgs) Handles txtPetType.TextChanged
        CapitalizeFirstLetter(txtPetType)
    End Sub
#End Region

End Class
