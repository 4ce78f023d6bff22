' Shows a folder's images in a gallery control inside a modal dialog. LoadForm stores the folder
' path, starts a background worker and then blocks in ShowDialog. The worker calls ShowImages,
' which posts itself back to the UI thread so that the gallery's Directorypath is set there. On
' closing, the file behind each picture box in the gallery is deleted.
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports System.ComponentModel

Public Class FrmImageSlider

#Region "Attributes"

    Private Delegate Sub ShowImagesInvoker()

    Private _folderPath As String
    Private _albumFlag As Boolean

#End Region

#Region "Methods"

    Public Sub ShowForm(ByVal albumFlag As Boolean)
        _albumFlag = albumFlag
    End Sub

    Public Sub LoadForm(ByVal folderPath As String)
        Me._folderPath = folderPath
        ' Assigning the WithEvents field re-attaches the DoWork and RunWorkerCompleted handlers to
        ' the new worker.
        BackgroundWorker1 = New Global.System.ComponentModel.BackgroundWorker
        ' The window handle is made here, on the UI thread, so the worker always hands the folder
        ' over through BeginInvoke.
        CreateHandle()
        If (BackgroundWorker1.IsBusy <> True) Then
            ' Start the asynchronous operation.
            BackgroundWorker1.RunWorkerAsync()
        End If
        ' Blocks until the form closes, and the posted ShowImages call runs inside this modal
        ' message loop.
        Me.ShowDialog()
    End Sub

    Private Sub BackgroundWorker1DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ShowImages()
    End Sub

    Private Sub ShowImages()
        ' On the worker thread this is true, so BeginInvoke queues a second call that takes the
        ' Else branch on the UI thread.
        If Me.InvokeRequired Then
            Dim d As New ShowImagesInvoker(AddressOf ShowImages)
            Me.BeginInvoke(d)
        Else
            AuthorCodeImageGalleryVb1.Directorypath = _folderPath
        End If
    End Sub

    Private Sub FrmImageSliderFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only direct children of the gallery are checked, and a failed delete is ignored so the
        ' form still closes.
        For Each item As Control In AuthorCodeImageGalleryVb1.Controls
            Dim customPicture As CustomPictureBox = TryCast(item, CustomPictureBox)
            If customPicture IsNot Nothing Then
                Try
                    File.Delete(customPicture.FilePath)
                Catch ex As Exception

                End Try
            End If

        Next

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

    End Sub

#End Region

    Private Sub FrmImageSlider_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Modules.basMain.GetEditedText(Me.Text)
        Me.Icon = Modules.basBrandedInformation.BrandIcon
    End Sub
End Class
