''' <summary>
''' A picture box that shows its image as a zoomed background inside a sunken border with a
''' transparent back color, and is kept out of the tab order.
''' </summary>
Public Class CustomPictureBox : Inherits PictureBox
    Private _image As Image

    Public Sub New()
        InitializeComponent()
        Me.BackColor = Color.Transparent
        Me.TabIndex = 0
        Me.TabStop = False
        Me.BorderStyle = BorderStyle.Fixed3D
        Me.BackgroundImageLayout = ImageLayout.Zoom
    End Sub
    Public Property FilePath As String


    Public WriteOnly Property Image As Image
        Set(ByVal value As Image)
            Me.BackgroundImage = value
        End Set
    End Property

End Class
