<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlbumOnlineUpload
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlbumOnlineUpload))
        Me.btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnUpload = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.UploadProgressBar = New System.Windows.Forms.ProgressBar()
        Me.picLoading = New System.Windows.Forms.PictureBox()
        Me.grpControls = New System.Windows.Forms.GroupBox()
        Me.picUploadPreview = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.chkTerms = New System.Windows.Forms.CheckBox()
        Me.txtPictureLocation = New MyPetRecord.UploadPicsLocation()
        Me.btnBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblNextMinsToUpload = New System.Windows.Forms.Label()
        Me.lblUploadMsg = New System.Windows.Forms.Label()
        Me.lblNextUploadInfo = New System.Windows.Forms.Label()
        Me.tmrCountDown = New System.Windows.Forms.Timer(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ContextMenuStripUpload = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.JustUploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UploadAndShareOnFacebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.UploadAndShareOnTwitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpControls.SuspendLayout()
        CType(Me.picUploadPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripUpload.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(354, 235)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnClose.Size = New System.Drawing.Size(93, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = " Back"
        Me.btnClose.Values.ExtraText = ""
        Me.btnClose.Values.Image = CType(resources.GetObject("btnClose.Values.Image"), System.Drawing.Image)
        Me.btnClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnClose.Values.Text = " Back"
        '
        'btnUpload
        '
        Me.btnUpload.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnUpload.Enabled = False
        Me.btnUpload.Location = New System.Drawing.Point(456, 235)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnUpload.Size = New System.Drawing.Size(90, 25)
        Me.btnUpload.TabIndex = 4
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.Values.ExtraText = ""
        Me.btnUpload.Values.Image = CType(resources.GetObject("btnUpload.Values.Image"), System.Drawing.Image)
        Me.btnUpload.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnUpload.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnUpload.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnUpload.Values.Text = "Upload"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.UploadProgressBar)
        Me.KryptonPanel1.Controls.Add(Me.picLoading)
        Me.KryptonPanel1.Controls.Add(Me.grpControls)
        Me.KryptonPanel1.Controls.Add(Me.lblNextMinsToUpload)
        Me.KryptonPanel1.Controls.Add(Me.lblUploadMsg)
        Me.KryptonPanel1.Controls.Add(Me.lblNextUploadInfo)
        Me.KryptonPanel1.Controls.Add(Me.btnClose)
        Me.KryptonPanel1.Controls.Add(Me.btnUpload)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelSeparator
        Me.KryptonPanel1.Size = New System.Drawing.Size(558, 272)
        Me.KryptonPanel1.TabIndex = 8
        '
        'UploadProgressBar
        '
        Me.UploadProgressBar.Location = New System.Drawing.Point(373, 29)
        Me.UploadProgressBar.Name = "UploadProgressBar"
        Me.UploadProgressBar.Size = New System.Drawing.Size(147, 11)
        Me.UploadProgressBar.TabIndex = 17
        Me.UploadProgressBar.Visible = False
        '
        'picLoading
        '
        Me.picLoading.BackColor = System.Drawing.Color.White
        Me.picLoading.Image = CType(resources.GetObject("picLoading.Image"), System.Drawing.Image)
        Me.picLoading.Location = New System.Drawing.Point(522, 16)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.Size = New System.Drawing.Size(24, 24)
        Me.picLoading.TabIndex = 16
        Me.picLoading.TabStop = False
        Me.picLoading.Visible = False
        '
        'grpControls
        '
        Me.grpControls.BackColor = System.Drawing.Color.Transparent
        Me.grpControls.Controls.Add(Me.picUploadPreview)
        Me.grpControls.Controls.Add(Me.Label2)
        Me.grpControls.Controls.Add(Me.txtEmail)
        Me.grpControls.Controls.Add(Me.chkTerms)
        Me.grpControls.Controls.Add(Me.txtPictureLocation)
        Me.grpControls.Controls.Add(Me.btnBrowse)
        Me.grpControls.Location = New System.Drawing.Point(29, 46)
        Me.grpControls.Name = "grpControls"
        Me.grpControls.Size = New System.Drawing.Size(517, 183)
        Me.grpControls.TabIndex = 15
        Me.grpControls.TabStop = False
        '
        'picUploadPreview
        '
        Me.picUploadPreview.Location = New System.Drawing.Point(402, 26)
        Me.picUploadPreview.Name = "picUploadPreview"
        Me.picUploadPreview.Size = New System.Drawing.Size(88, 61)
        Me.picUploadPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picUploadPreview.TabIndex = 15
        Me.picUploadPreview.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(17, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Email Address:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(99, 24)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(282, 20)
        Me.txtEmail.TabIndex = 1
        '
        'chkTerms
        '
        Me.chkTerms.BackColor = System.Drawing.Color.Transparent
        Me.chkTerms.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTerms.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTerms.ForeColor = System.Drawing.Color.Firebrick
        Me.chkTerms.Location = New System.Drawing.Point(19, 135)
        Me.chkTerms.Name = "chkTerms"
        Me.chkTerms.Size = New System.Drawing.Size(374, 42)
        Me.chkTerms.TabIndex = 3
        Me.chkTerms.Text = "I am the copyright owner of this picture and i give TelroNex the right to display " & _
    "publicly. (tick if you agree)"
        Me.chkTerms.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkTerms.UseVisualStyleBackColor = False
        '
        'txtPictureLocation
        '
        Me.txtPictureLocation.BackColor = System.Drawing.SystemColors.Window
        Me.txtPictureLocation.Location = New System.Drawing.Point(19, 61)
        Me.txtPictureLocation.Multiline = True
        Me.txtPictureLocation.Name = "txtPictureLocation"
        Me.txtPictureLocation.ReadOnly = True
        Me.txtPictureLocation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPictureLocation.Size = New System.Drawing.Size(362, 57)
        Me.txtPictureLocation.TabIndex = 9
        '
        'btnBrowse
        '
        Me.btnBrowse.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Location = New System.Drawing.Point(402, 93)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnBrowse.Size = New System.Drawing.Size(90, 25)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "... browse"
        Me.btnBrowse.Values.ExtraText = ""
        Me.btnBrowse.Values.Image = CType(resources.GetObject("btnBrowse.Values.Image"), System.Drawing.Image)
        Me.btnBrowse.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnBrowse.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnBrowse.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnBrowse.Values.Text = "... browse"
        '
        'lblNextMinsToUpload
        '
        Me.lblNextMinsToUpload.AutoSize = True
        Me.lblNextMinsToUpload.BackColor = System.Drawing.Color.Transparent
        Me.lblNextMinsToUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNextMinsToUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextMinsToUpload.ForeColor = System.Drawing.Color.Red
        Me.lblNextMinsToUpload.Location = New System.Drawing.Point(227, 18)
        Me.lblNextMinsToUpload.Name = "lblNextMinsToUpload"
        Me.lblNextMinsToUpload.Size = New System.Drawing.Size(19, 15)
        Me.lblNextMinsToUpload.TabIndex = 10
        Me.lblNextMinsToUpload.Text = "..."
        '
        'lblUploadMsg
        '
        Me.lblUploadMsg.AutoSize = True
        Me.lblUploadMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblUploadMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadMsg.ForeColor = System.Drawing.Color.Green
        Me.lblUploadMsg.Location = New System.Drawing.Point(370, 11)
        Me.lblUploadMsg.Name = "lblUploadMsg"
        Me.lblUploadMsg.Size = New System.Drawing.Size(113, 15)
        Me.lblUploadMsg.TabIndex = 11
        Me.lblUploadMsg.Text = "Starting Upload . . . "
        Me.lblUploadMsg.Visible = False
        '
        'lblNextUploadInfo
        '
        Me.lblNextUploadInfo.AutoSize = True
        Me.lblNextUploadInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblNextUploadInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextUploadInfo.ForeColor = System.Drawing.Color.Firebrick
        Me.lblNextUploadInfo.Location = New System.Drawing.Point(70, 18)
        Me.lblNextUploadInfo.Name = "lblNextUploadInfo"
        Me.lblNextUploadInfo.Size = New System.Drawing.Size(151, 15)
        Me.lblNextUploadInfo.TabIndex = 11
        Me.lblNextUploadInfo.Text = "You can upload in the next"
        '
        'tmrCountDown
        '
        Me.tmrCountDown.Interval = 1000
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ContextMenuStripUpload
        '
        Me.ContextMenuStripUpload.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStripUpload.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JustUploadToolStripMenuItem, Me.ToolStripMenuItem1, Me.UploadAndShareOnFacebookToolStripMenuItem, Me.ToolStripMenuItem2, Me.UploadAndShareOnTwitterToolStripMenuItem})
        Me.ContextMenuStripUpload.Name = "ContextMenuStrip1"
        Me.ContextMenuStripUpload.Size = New System.Drawing.Size(239, 104)
        '
        'JustUploadToolStripMenuItem
        '
        Me.JustUploadToolStripMenuItem.Name = "JustUploadToolStripMenuItem"
        Me.JustUploadToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.JustUploadToolStripMenuItem.Text = "Just Upload"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(235, 6)
        '
        'UploadAndShareOnFacebookToolStripMenuItem
        '
        Me.UploadAndShareOnFacebookToolStripMenuItem.Name = "UploadAndShareOnFacebookToolStripMenuItem"
        Me.UploadAndShareOnFacebookToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UploadAndShareOnFacebookToolStripMenuItem.Text = "Upload and Share on Facebook"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(235, 6)
        '
        'UploadAndShareOnTwitterToolStripMenuItem
        '
        Me.UploadAndShareOnTwitterToolStripMenuItem.Name = "UploadAndShareOnTwitterToolStripMenuItem"
        Me.UploadAndShareOnTwitterToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UploadAndShareOnTwitterToolStripMenuItem.Text = "Upload and Share on Twitter"
        '
        'frmAlbumOnlineUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 272)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAlbumOnlineUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upload Picture to Pet Record Website."
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpControls.ResumeLayout(False)
        Me.grpControls.PerformLayout()
        CType(Me.picUploadPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripUpload.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnUpload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkTerms As System.Windows.Forms.CheckBox
    Friend WithEvents txtPictureLocation As MyPetRecord.UploadPicsLocation
    Friend WithEvents lblNextMinsToUpload As System.Windows.Forms.Label
    Friend WithEvents lblNextUploadInfo As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tmrCountDown As System.Windows.Forms.Timer
    Friend WithEvents grpControls As System.Windows.Forms.GroupBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picLoading As System.Windows.Forms.PictureBox
    Friend WithEvents UploadProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblUploadMsg As System.Windows.Forms.Label
    Friend WithEvents picUploadPreview As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStripUpload As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents JustUploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UploadAndShareOnFacebookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UploadAndShareOnTwitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
