<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PetControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.petHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.petPic = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.petPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'petHeader
        '
        Me.petHeader.Cursor = System.Windows.Forms.Cursors.Hand
        Me.petHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.petHeader.Location = New System.Drawing.Point(0, 0)
        Me.petHeader.Name = "petHeader"
        Me.petHeader.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.petHeader.Size = New System.Drawing.Size(157, 31)
        Me.petHeader.TabIndex = 24
        Me.petHeader.Text = "Avatar"
        Me.petHeader.Values.Description = ""
        Me.petHeader.Values.Heading = "Avatar"
        Me.petHeader.Values.Image = My.Resources.Resources.hp_dog_icon
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.GroupBorderStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 31)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.petPic)
        Me.KryptonGroup1.Size = New System.Drawing.Size(157, 154)
        Me.KryptonGroup1.TabIndex = 25
        '
        'petPic
        '
        Me.petPic.BackColor = System.Drawing.Color.Transparent
        Me.petPic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.petPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.petPic.Location = New System.Drawing.Point(0, 0)
        Me.petPic.Name = "petPic"
        Me.petPic.Size = New System.Drawing.Size(155, 152)
        Me.petPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.petPic.TabIndex = 0
        Me.petPic.TabStop = False
        '
        'PetControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Controls.Add(Me.petHeader)
        Me.Name = "PetControl"
        Me.Size = New System.Drawing.Size(157, 185)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.petPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents petHeader As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents petPic As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
