''' <summary>
''' Shows a report file (the medical report) and prints it through the browser's print dialog.
''' </summary>
Public Class FrmPrinter

    Public Sub ShowForm(ByVal filePath As String)
        ' GetFullPath makes a relative report path absolute, which the file Uri needs; New Uri
        ' throws on a relative path.
        webReport.Navigate(New Uri(IO.Path.GetFullPath(filePath)))
        Me.ShowDialog()
    End Sub

    Private Sub BtnPrintClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Try
            ' This prints whatever page the browser control has loaded, through its own dialog.
            webReport.ShowPrintDialog()
        Catch ex As Exception
            Call New FrmMessage().ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
        End Try
    End Sub

    Private Sub BtnCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmPrinterLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Text = Modules.basMain.GetEditedText(Me.Text)
        Me.Icon = Modules.basBrandedInformation.BrandIcon
    End Sub

End Class
