<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImageSlider
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImageSlider))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.AuthorCodeImageGalleryVb1 = New MyPetRecord.AuthorCodeImageGalleryVb()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.AuthorCodeImageGalleryVb1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel1.Size = New System.Drawing.Size(689, 457)
        Me.KryptonPanel1.TabIndex = 0
        '
        'AuthorCodeImageGalleryVb1
        '
        Me.AuthorCodeImageGalleryVb1.AutoScroll = True
        Me.AuthorCodeImageGalleryVb1.BackColor = System.Drawing.Color.Transparent
        Me.AuthorCodeImageGalleryVb1.Directorypath = Nothing
        Me.AuthorCodeImageGalleryVb1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AuthorCodeImageGalleryVb1.Location = New System.Drawing.Point(0, 0)
        Me.AuthorCodeImageGalleryVb1.Name = "AuthorCodeImageGalleryVb1"
        Me.AuthorCodeImageGalleryVb1.PetBreed = Nothing
        Me.AuthorCodeImageGalleryVb1.PetName = Nothing
        Me.AuthorCodeImageGalleryVb1.Size = New System.Drawing.Size(689, 457)
        Me.AuthorCodeImageGalleryVb1.TabIndex = 0
        '
        'FrmImageSlider
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(689, 457)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmImageSlider"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Thumbnails"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents AuthorCodeImageGalleryVb1 As MyPetRecord.AuthorCodeImageGalleryVb
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

End Class
