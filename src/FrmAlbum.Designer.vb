<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAlbum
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
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAlbum))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkAvatar = New System.Windows.Forms.CheckBox
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.lblImage = New System.Windows.Forms.Label
        Me.picAlbum = New System.Windows.Forms.PictureBox
        Me.ContextMenuStripPicOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddPictureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.RotatePictureLeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RotatePictureRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCaption = New System.Windows.Forms.TextBox
        Me.txtNoteText = New System.Windows.Forms.TextBox
        Me.dtpDate = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.picAvatar = New System.Windows.Forms.PictureBox
        Me.lstAlbum = New System.Windows.Forms.ListView
        Me.No = New System.Windows.Forms.ColumnHeader
        Me.Caption = New System.Windows.Forms.ColumnHeader
        Me.ScanDate = New System.Windows.Forms.ColumnHeader
        Me.Description = New System.Windows.Forms.ColumnHeader
        Me.btnViewThumnails = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picAlbum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripPicOptions.SuspendLayout()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.GroupBox1)
        Me.KryptonPanel1.Controls.Add(Me.picAvatar)
        Me.KryptonPanel1.Controls.Add(Me.lstAlbum)
        Me.KryptonPanel1.Controls.Add(Me.btnViewThumnails)
        Me.KryptonPanel1.Controls.Add(Me.btnDelete)
        Me.KryptonPanel1.Controls.Add(Me.btnSave)
        Me.KryptonPanel1.Controls.Add(Me.btnClose)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel1.PanelBackStyle = CType(21, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel1.Size = New System.Drawing.Size(954, 572)
        Me.KryptonPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkAvatar)
        Me.GroupBox1.Controls.Add(Me.KryptonGroup1)
        Me.GroupBox1.Controls.Add(Me.txtCaption)
        Me.GroupBox1.Controls.Add(Me.txtNoteText)
        Me.GroupBox1.Controls.Add(Me.dtpDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 246)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(870, 273)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkAvatar
        '
        Me.chkAvatar.AutoSize = True
        Me.chkAvatar.BackColor = System.Drawing.Color.Transparent
        Me.chkAvatar.Location = New System.Drawing.Point(349, 230)
        Me.chkAvatar.Name = "chkAvatar"
        Me.chkAvatar.Size = New System.Drawing.Size(124, 17)
        Me.chkAvatar.TabIndex = 3
        Me.chkAvatar.Text = "Set as Default profile"
        Me.chkAvatar.UseVisualStyleBackColor = False
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.GroupBackStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.GroupBorderStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(12, 19)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblImage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picAlbum)
        Me.KryptonGroup1.Size = New System.Drawing.Size(220, 229)
        Me.KryptonGroup1.TabIndex = 30
        '
        'lblImage
        '
        Me.lblImage.AutoEllipsis = True
        Me.lblImage.BackColor = System.Drawing.Color.Transparent
        Me.lblImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImage.Location = New System.Drawing.Point(18, 71)
        Me.lblImage.Name = "lblImage"
        Me.lblImage.Size = New System.Drawing.Size(184, 75)
        Me.lblImage.TabIndex = 1
        Me.lblImage.Text = "Click to add a picture"
        Me.lblImage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picAlbum
        '
        Me.picAlbum.BackColor = System.Drawing.Color.Transparent
        Me.picAlbum.ContextMenuStrip = Me.ContextMenuStripPicOptions
        Me.picAlbum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picAlbum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picAlbum.Location = New System.Drawing.Point(0, 0)
        Me.picAlbum.Name = "picAlbum"
        Me.picAlbum.Size = New System.Drawing.Size(218, 227)
        Me.picAlbum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAlbum.TabIndex = 0
        Me.picAlbum.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAlbum, "Click to add a picture")
        '
        'ContextMenuStripPicOptions
        '
        Me.ContextMenuStripPicOptions.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStripPicOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddPictureToolStripMenuItem, Me.ToolStripMenuItem1, Me.RotatePictureLeftToolStripMenuItem, Me.RotatePictureRightToolStripMenuItem, Me.ToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.ContextMenuStripPicOptions.Name = "ContextMenuStripPicOptions"
        Me.ContextMenuStripPicOptions.Size = New System.Drawing.Size(180, 104)
        '
        'AddPictureToolStripMenuItem
        '
        Me.AddPictureToolStripMenuItem.Image = CType(resources.GetObject("AddPictureToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddPictureToolStripMenuItem.Name = "AddPictureToolStripMenuItem"
        Me.AddPictureToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AddPictureToolStripMenuItem.Text = "Add Picture"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(176, 6)
        '
        'RotatePictureLeftToolStripMenuItem
        '
        Me.RotatePictureLeftToolStripMenuItem.Image = CType(resources.GetObject("RotatePictureLeftToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RotatePictureLeftToolStripMenuItem.Name = "RotatePictureLeftToolStripMenuItem"
        Me.RotatePictureLeftToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.RotatePictureLeftToolStripMenuItem.Text = "Rotate Picture Left"
        '
        'RotatePictureRightToolStripMenuItem
        '
        Me.RotatePictureRightToolStripMenuItem.Image = CType(resources.GetObject("RotatePictureRightToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RotatePictureRightToolStripMenuItem.Name = "RotatePictureRightToolStripMenuItem"
        Me.RotatePictureRightToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.RotatePictureRightToolStripMenuItem.Text = "Rotate Picture Right"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(176, 6)
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Image = CType(resources.GetObject("CancelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CancelToolStripMenuItem.Text = "Cancel"
        '
        'txtCaption
        '
        Me.txtCaption.Location = New System.Drawing.Point(349, 52)
        Me.txtCaption.Name = "txtCaption"
        Me.txtCaption.Size = New System.Drawing.Size(505, 21)
        Me.txtCaption.TabIndex = 1
        '
        'txtNoteText
        '
        Me.txtNoteText.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoteText.Location = New System.Drawing.Point(349, 90)
        Me.txtNoteText.Multiline = True
        Me.txtNoteText.Name = "txtNoteText"
        Me.txtNoteText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNoteText.Size = New System.Drawing.Size(505, 134)
        Me.txtNoteText.TabIndex = 2
        '
        'dtpDate
        '
        Me.dtpDate.CalendarDayOfWeekStyle = CType(5, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.dtpDate.CalendarDayStyle = CType(5, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.dtpDate.CalendarHeaderStyle = CType(3, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.dtpDate.CalendarTodayDate = New Date(2012, 10, 13, 0, 0, 0, 0)
        Me.dtpDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpDate.DropButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.dtpDate.Location = New System.Drawing.Point(349, 20)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(315, 21)
        Me.dtpDate.TabIndex = 0
        Me.dtpDate.UpDownButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(253, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Caption:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(262, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 14)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Notes:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(268, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 14)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Date:"
        '
        'picAvatar
        '
        Me.picAvatar.BackColor = System.Drawing.Color.Transparent
        Me.picAvatar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAvatar.Location = New System.Drawing.Point(747, 12)
        Me.picAvatar.Name = "picAvatar"
        Me.picAvatar.Size = New System.Drawing.Size(135, 165)
        Me.picAvatar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAvatar.TabIndex = 24
        Me.picAvatar.TabStop = False
        '
        'lstAlbum
        '
        Me.lstAlbum.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.No, Me.Caption, Me.ScanDate, Me.Description})
        Me.lstAlbum.FullRowSelect = True
        Me.lstAlbum.GridLines = True
        Me.lstAlbum.Location = New System.Drawing.Point(12, 12)
        Me.lstAlbum.MultiSelect = False
        Me.lstAlbum.Name = "lstAlbum"
        Me.lstAlbum.Size = New System.Drawing.Size(729, 165)
        Me.lstAlbum.TabIndex = 18
        Me.lstAlbum.UseCompatibleStateImageBehavior = False
        Me.lstAlbum.View = System.Windows.Forms.View.Details
        '
        'No
        '
        Me.No.Text = "No"
        Me.No.Width = 38
        '
        'Caption
        '
        Me.Caption.Text = "Caption"
        Me.Caption.Width = 120
        '
        'ScanDate
        '
        Me.ScanDate.Text = "Date"
        Me.ScanDate.Width = 100
        '
        'Description
        '
        Me.Description.Text = "Notes"
        Me.Description.Width = 247
        '
        'btnViewThumnails
        '
        Me.btnViewThumnails.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnViewThumnails.Location = New System.Drawing.Point(13, 183)
        Me.btnViewThumnails.Name = "btnViewThumnails"
        Me.btnViewThumnails.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnViewThumnails.Size = New System.Drawing.Size(209, 35)
        Me.btnViewThumnails.TabIndex = 4
        Me.btnViewThumnails.Text = "View Thumbnails"
        Me.btnViewThumnails.Values.ExtraText = ""
        Me.btnViewThumnails.Values.Image = CType(resources.GetObject("btnViewThumnails.Values.Image"), System.Drawing.Image)
        Me.btnViewThumnails.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnViewThumnails.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnViewThumnails.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnViewThumnails.Values.Text = "View Thumbnails"
        '
        'btnDelete
        '
        Me.btnDelete.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(240, 183)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnDelete.Size = New System.Drawing.Size(110, 35)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected picture")
        Me.btnDelete.Values.ExtraText = ""
        Me.btnDelete.Values.Image = CType(resources.GetObject("btnDelete.Values.Image"), System.Drawing.Image)
        Me.btnDelete.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnDelete.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnDelete.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnDelete.Values.Text = "Delete"
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnSave.Location = New System.Drawing.Point(13, 525)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnSave.Size = New System.Drawing.Size(110, 35)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.Values.ExtraText = ""
        Me.btnSave.Values.Image = CType(resources.GetObject("btnSave.Values.Image"), System.Drawing.Image)
        Me.btnSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnSave.Values.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(772, 525)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnClose.Size = New System.Drawing.Size(110, 35)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = " Back"
        Me.btnClose.Values.ExtraText = ""
        Me.btnClose.Values.Image = CType(resources.GetObject("btnClose.Values.Image"), System.Drawing.Image)
        Me.btnClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnClose.Values.Text = " Back"
        '
        'FrmAlbum
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(954, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(960, 600)
        Me.Name = "FrmAlbum"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmAlbum"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picAlbum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripPicOptions.ResumeLayout(False)
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lstAlbum As System.Windows.Forms.ListView
    Friend WithEvents No As System.Windows.Forms.ColumnHeader
    Friend WithEvents Caption As System.Windows.Forms.ColumnHeader
    Friend WithEvents ScanDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnViewThumnails As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents picAvatar As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAvatar As System.Windows.Forms.CheckBox
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblImage As System.Windows.Forms.Label
    Friend WithEvents picAlbum As System.Windows.Forms.PictureBox
    Friend WithEvents txtCaption As System.Windows.Forms.TextBox
    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents dtpDate As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStripPicOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddPictureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RotatePictureLeftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotatePictureRightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
