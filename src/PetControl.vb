''' <summary>
''' A user control that shows a pet picture under a Krypton header. Clicks, double-clicks and hover
''' events on the inner controls are raised as its own events, so a container can handle the control
''' as one unit. Setting PetName updates the picture's tooltip.
''' </summary>
Public Class PetControl
    Private _petName As String
    Public Sub New()
        InitializeComponent()
        Caption = "Avatar"
        ' The Global palette makes the header follow the application-wide Krypton theme.
        Theme = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    End Sub

    Public Property PetName As String
        Get
            Return _petName
        End Get
        Set(ByVal value As String)
            _petName = value
            ' The tooltip is rebuilt on each set, so it always names the current pet.
            ToolTip1.SetToolTip(petPic, "Double click to open " & _petName & "'s record")
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Description("Caption for Pet Control"), _
    System.ComponentModel.Category("Data")> _
    Public Property Caption As String
        Get
            ' The caption is kept only in the header text, with no separate field.
            Return petHeader.Text
        End Get
        Set(ByVal value As String)
            petHeader.Text = value
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(True), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Description("Theme for Pet Control"), _
    System.ComponentModel.Category("Data")> _
    Public Property Theme As ComponentFactory.Krypton.Toolkit.PaletteMode
        Get
            Return petHeader.PaletteMode
        End Get
        Set(value As ComponentFactory.Krypton.Toolkit.PaletteMode)
            petHeader.PaletteMode = value
        End Set
    End Property
    ''' <summary>
    ''' Shadows the inherited Image so the picture goes to the inner picture box.
    ''' </summary>
    Public Shadows Property Image As Image
        Get
            Return petPic.Image
        End Get
        Set(value As Image)
            petPic.Image = value
        End Set
    End Property
    Private Sub DoubleClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles petHeader.DoubleClick, petPic.DoubleClick
        ' Double-clicks on either child are raised as this control's own DoubleClick, so a form
        ' subscribes once.
        MyBase.OnDoubleClick(e)
    End Sub
    Private Sub ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles petHeader.Click, petPic.Click
        MyBase.OnClick(e)
    End Sub
    Private Sub MouseHoverEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles petPic.MouseHover
        ' Only the picture forwards hover and leave; the header does not.
        MyBase.OnMouseHover(e)
    End Sub
    Private Sub MouseLeaveEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles petPic.MouseLeave
        MyBase.OnMouseLeave(e)
    End Sub

End Class
