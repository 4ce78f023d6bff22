''' <summary>
''' Blocks leaving the combo box when, typing freely with list-item autocomplete, its non-empty text
''' matches no list item; a warning shows and focus stays.
''' </summary>
Public Class EnhancedDefaultComboBox
    Private Sub EnhancedDefaultComboBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

        If DropDownStyle = ComboBoxStyle.DropDown And AutoCompleteSource = Windows.Forms.AutoCompleteSource.ListItems Then
            ' Empty text is always allowed through.
            If Text = vbNullString Then Return
            If Not Items.Contains(Text) Then
                MsgBox("The Information You Entered Can Not Be Found Within the Dropdown List!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Invalid Entry")
                e.Cancel = True
            End If
        End If

    End Sub

End Class
