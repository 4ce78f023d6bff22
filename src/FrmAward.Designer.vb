<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAward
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAward))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblImage = New System.Windows.Forms.Label()
        Me.picAward = New System.Windows.Forms.PictureBox()
        Me.txtAward = New System.Windows.Forms.TextBox()
        Me.txtPrize = New System.Windows.Forms.TextBox()
        Me.dtpDate = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picAvatar = New System.Windows.Forms.PictureBox()
        Me.lstAward = New System.Windows.Forms.ListView()
        Me.No = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Award = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ScanDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Prize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnViewThumnails = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picAward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnDelete)
        Me.KryptonPanel1.Controls.Add(Me.GroupBox1)
        Me.KryptonPanel1.Controls.Add(Me.picAvatar)
        Me.KryptonPanel1.Controls.Add(Me.lstAward)
        Me.KryptonPanel1.Controls.Add(Me.btnViewThumnails)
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
        'btnDelete
        '
        Me.btnDelete.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(235, 183)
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
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.KryptonGroup1)
        Me.GroupBox1.Controls.Add(Me.txtAward)
        Me.GroupBox1.Controls.Add(Me.txtPrize)
        Me.GroupBox1.Controls.Add(Me.dtpDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 246)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(929, 274)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.picAward)
        Me.KryptonGroup1.Size = New System.Drawing.Size(220, 229)
        Me.KryptonGroup1.TabIndex = 29
        '
        'lblImage
        '
        Me.lblImage.AutoEllipsis = True
        Me.lblImage.BackColor = System.Drawing.Color.Transparent
        Me.lblImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImage.Location = New System.Drawing.Point(15, 74)
        Me.lblImage.Name = "lblImage"
        Me.lblImage.Size = New System.Drawing.Size(192, 53)
        Me.lblImage.TabIndex = 2
        Me.lblImage.Text = "Click to add a picture"
        Me.lblImage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picAward
        '
        Me.picAward.BackColor = System.Drawing.Color.Transparent
        Me.picAward.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picAward.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picAward.Location = New System.Drawing.Point(0, 0)
        Me.picAward.Name = "picAward"
        Me.picAward.Size = New System.Drawing.Size(218, 227)
        Me.picAward.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAward.TabIndex = 0
        Me.picAward.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAward, "Click to add a picture")
        '
        'txtAward
        '
        Me.txtAward.Location = New System.Drawing.Point(320, 57)
        Me.txtAward.Multiline = True
        Me.txtAward.Name = "txtAward"
        Me.txtAward.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAward.Size = New System.Drawing.Size(594, 77)
        Me.txtAward.TabIndex = 1
        '
        'txtPrize
        '
        Me.txtPrize.BackColor = System.Drawing.Color.White
        Me.txtPrize.Location = New System.Drawing.Point(320, 151)
        Me.txtPrize.Multiline = True
        Me.txtPrize.Name = "txtPrize"
        Me.txtPrize.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPrize.Size = New System.Drawing.Size(594, 96)
        Me.txtPrize.TabIndex = 2
        '
        'dtpDate
        '
        Me.dtpDate.CalendarDayOfWeekStyle = CType(5, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.dtpDate.CalendarDayStyle = CType(5, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.dtpDate.CalendarHeaderStyle = CType(3, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.dtpDate.CalendarTodayDate = New Date(2012, 10, 13, 0, 0, 0, 0)
        Me.dtpDate.CustomFormat = "dd-MMM-yyyy HH:mm:ss"
        Me.dtpDate.DropButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.dtpDate.Location = New System.Drawing.Point(320, 19)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(362, 21)
        Me.dtpDate.TabIndex = 0
        Me.dtpDate.UpDownButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(261, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 14)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Award:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(271, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 14)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Prize:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(270, 19)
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
        'lstAward
        '
        Me.lstAward.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.No, Me.Award, Me.ScanDate, Me.Prize})
        Me.lstAward.FullRowSelect = True
        Me.lstAward.GridLines = True
        Me.lstAward.Location = New System.Drawing.Point(12, 12)
        Me.lstAward.MultiSelect = False
        Me.lstAward.Name = "lstAward"
        Me.lstAward.Size = New System.Drawing.Size(789, 165)
        Me.lstAward.TabIndex = 18
        Me.lstAward.UseCompatibleStateImageBehavior = False
        Me.lstAward.View = System.Windows.Forms.View.Details
        '
        'No
        '
        Me.No.Text = "No"
        Me.No.Width = 38
        '
        'Award
        '
        Me.Award.Text = "Award"
        Me.Award.Width = 217
        '
        'ScanDate
        '
        Me.ScanDate.Text = "Date"
        Me.ScanDate.Width = 100
        '
        'Prize
        '
        Me.Prize.Text = "Prize"
        Me.Prize.Width = 150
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
        'btnSave
        '
        Me.btnSave.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnSave.Location = New System.Drawing.Point(13, 526)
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
        Me.btnClose.Location = New System.Drawing.Point(828, 526)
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
        'FrmAward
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
        Me.Name = "FrmAward"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmAward"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picAward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lstAward As System.Windows.Forms.ListView
    Friend WithEvents No As System.Windows.Forms.ColumnHeader
    Friend WithEvents Award As System.Windows.Forms.ColumnHeader
    Friend WithEvents ScanDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnViewThumnails As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Prize As System.Windows.Forms.ColumnHeader
    Friend WithEvents picAvatar As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblImage As System.Windows.Forms.Label
    Friend WithEvents picAward As System.Windows.Forms.PictureBox
    Friend WithEvents txtAward As System.Windows.Forms.TextBox
    Friend WithEvents txtPrize As System.Windows.Forms.TextBox
    Friend WithEvents dtpDate As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
