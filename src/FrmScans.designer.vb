<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmScans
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmScans))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblImage = New System.Windows.Forms.Label()
        Me.picScan = New System.Windows.Forms.PictureBox()
        Me.txtCaption = New System.Windows.Forms.TextBox()
        Me.txtNoteText = New System.Windows.Forms.TextBox()
        Me.dtpDate = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picAvatar = New System.Windows.Forms.PictureBox()
        Me.lstScans = New System.Windows.Forms.ListView()
        Me.No = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Caption = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ScanDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Description = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Extension = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnViewThumnails = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picScan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.GroupBox1)
        Me.KryptonPanel1.Controls.Add(Me.picAvatar)
        Me.KryptonPanel1.Controls.Add(Me.lstScans)
        Me.KryptonPanel1.Controls.Add(Me.btnViewThumnails)
        Me.KryptonPanel1.Controls.Add(Me.btnDelete)
        Me.KryptonPanel1.Controls.Add(Me.btnSave)
        Me.KryptonPanel1.Controls.Add(Me.btnClose)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel1.Size = New System.Drawing.Size(954, 572)
        Me.KryptonPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.KryptonGroup1)
        Me.GroupBox1.Controls.Add(Me.txtCaption)
        Me.GroupBox1.Controls.Add(Me.txtNoteText)
        Me.GroupBox1.Controls.Add(Me.dtpDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 242)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(929, 262)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup1.Location = New System.Drawing.Point(13, 19)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblImage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picScan)
        Me.KryptonGroup1.Size = New System.Drawing.Size(221, 237)
        Me.KryptonGroup1.TabIndex = 29
        '
        'lblImage
        '
        Me.lblImage.AutoEllipsis = True
        Me.lblImage.BackColor = System.Drawing.Color.Transparent
        Me.lblImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImage.Location = New System.Drawing.Point(13, 74)
        Me.lblImage.Name = "lblImage"
        Me.lblImage.Size = New System.Drawing.Size(193, 54)
        Me.lblImage.TabIndex = 3
        Me.lblImage.Text = "Click to add a scan"
        Me.lblImage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picScan
        '
        Me.picScan.BackColor = System.Drawing.Color.Transparent
        Me.picScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picScan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picScan.Location = New System.Drawing.Point(0, 0)
        Me.picScan.Name = "picScan"
        Me.picScan.Size = New System.Drawing.Size(219, 235)
        Me.picScan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScan.TabIndex = 0
        Me.picScan.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picScan, "Click to add a scan")
        '
        'txtCaption
        '
        Me.txtCaption.Location = New System.Drawing.Point(340, 62)
        Me.txtCaption.Name = "txtCaption"
        Me.txtCaption.Size = New System.Drawing.Size(581, 21)
        Me.txtCaption.TabIndex = 1
        '
        'txtNoteText
        '
        Me.txtNoteText.BackColor = System.Drawing.Color.White
        Me.txtNoteText.Location = New System.Drawing.Point(340, 101)
        Me.txtNoteText.Multiline = True
        Me.txtNoteText.Name = "txtNoteText"
        Me.txtNoteText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNoteText.Size = New System.Drawing.Size(581, 150)
        Me.txtNoteText.TabIndex = 2
        '
        'dtpDate
        '
        Me.dtpDate.CalendarDayOfWeekStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.CalendarDay
        Me.dtpDate.CalendarDayStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.CalendarDay
        Me.dtpDate.CalendarHeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Calendar
        Me.dtpDate.CalendarTodayDate = New Date(2012, 10, 13, 0, 0, 0, 0)
        Me.dtpDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpDate.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.dtpDate.Location = New System.Drawing.Point(340, 20)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(328, 21)
        Me.dtpDate.TabIndex = 0
        Me.dtpDate.UpDownButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(275, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Caption:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(284, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 14)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Notes:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(290, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 14)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Date:"
        '
        'picAvatar
        '
        Me.picAvatar.BackColor = System.Drawing.Color.Transparent
        Me.picAvatar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAvatar.Location = New System.Drawing.Point(807, 12)
        Me.picAvatar.Name = "picAvatar"
        Me.picAvatar.Size = New System.Drawing.Size(135, 165)
        Me.picAvatar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAvatar.TabIndex = 25
        Me.picAvatar.TabStop = False
        '
        'lstScans
        '
        Me.lstScans.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.No, Me.Caption, Me.ScanDate, Me.Description, Me.Extension})
        Me.lstScans.FullRowSelect = True
        Me.lstScans.GridLines = True
        Me.lstScans.Location = New System.Drawing.Point(12, 12)
        Me.lstScans.MultiSelect = False
        Me.lstScans.Name = "lstScans"
        Me.lstScans.Size = New System.Drawing.Size(789, 165)
        Me.lstScans.TabIndex = 18
        Me.lstScans.UseCompatibleStateImageBehavior = False
        Me.lstScans.View = System.Windows.Forms.View.Details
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
        Me.Description.Width = 260
        '
        'Extension
        '
        Me.Extension.Text = "Extension"
        Me.Extension.Width = 0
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
        Me.btnDelete.Location = New System.Drawing.Point(228, 183)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnDelete.Size = New System.Drawing.Size(110, 35)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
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
        Me.btnSave.Size = New System.Drawing.Size(100, 35)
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
        Me.btnClose.Location = New System.Drawing.Point(828, 525)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnClose.Size = New System.Drawing.Size(114, 35)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = " Back"
        Me.btnClose.Values.ExtraText = ""
        Me.btnClose.Values.Image = CType(resources.GetObject("btnClose.Values.Image"), System.Drawing.Image)
        Me.btnClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnClose.Values.Text = " Back"
        '
        'FrmScans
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
        Me.Name = "FrmScans"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmScans"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picScan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lstScans As System.Windows.Forms.ListView
    Friend WithEvents No As System.Windows.Forms.ColumnHeader
    Friend WithEvents Caption As System.Windows.Forms.ColumnHeader
    Friend WithEvents ScanDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnViewThumnails As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents Extension As System.Windows.Forms.ColumnHeader
    Friend WithEvents picAvatar As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblImage As System.Windows.Forms.Label
    Friend WithEvents picScan As System.Windows.Forms.PictureBox
    Friend WithEvents txtCaption As System.Windows.Forms.TextBox
    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents dtpDate As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
