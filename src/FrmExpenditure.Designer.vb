<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExpenditure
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExpenditure))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.cboType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.dtpDate = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAllExpenditureCost = New System.Windows.Forms.Label()
        Me.lblExpenditureOwnerCost = New System.Windows.Forms.Label()
        Me.lblExpenditureOwner = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.picAvatar = New System.Windows.Forms.PictureBox()
        Me.lstExpenditure = New System.Windows.Forms.ListView()
        Me.NoteDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ExpenditureType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ExCost = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Notes = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.KryptonPanel1.SuspendLayout
        Me.GroupBox1.SuspendLayout
        CType(Me.picAvatar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnDelete)
        Me.KryptonPanel1.Controls.Add(Me.GroupBox1)
        Me.KryptonPanel1.Controls.Add(Me.Label4)
        Me.KryptonPanel1.Controls.Add(Me.lblAllExpenditureCost)
        Me.KryptonPanel1.Controls.Add(Me.lblExpenditureOwnerCost)
        Me.KryptonPanel1.Controls.Add(Me.lblExpenditureOwner)
        Me.KryptonPanel1.Controls.Add(Me.lblTitle)
        Me.KryptonPanel1.Controls.Add(Me.picAvatar)
        Me.KryptonPanel1.Controls.Add(Me.lstExpenditure)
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
        Me.btnDelete.Enabled = false
        Me.btnDelete.Location = New System.Drawing.Point(123, 525)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnDelete.Size = New System.Drawing.Size(105, 35)
        Me.btnDelete.TabIndex = 46
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.Values.ExtraText = ""
        Me.btnDelete.Values.Image = CType(resources.GetObject("btnDelete.Values.Image"),System.Drawing.Image)
        Me.btnDelete.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnDelete.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnDelete.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnDelete.Values.Text = "Delete"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtCost)
        Me.GroupBox1.Controls.Add(Me.cboType)
        Me.GroupBox1.Controls.Add(Me.txtNote)
        Me.GroupBox1.Controls.Add(Me.dtpDate)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 307)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(870, 178)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(165, 43)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(699, 20)
        Me.txtCost.TabIndex = 1
        '
        'cboType
        '
        Me.cboType.DropBackStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.cboType.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cboType.DropDownWidth = 303
        Me.cboType.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cboType.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cboType.Location = New System.Drawing.Point(165, 16)
        Me.cboType.Name = "cboType"
        Me.cboType.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cboType.Size = New System.Drawing.Size(699, 21)
        Me.cboType.TabIndex = 0
        '
        'txtNote
        '
        Me.txtNote.BackColor = System.Drawing.Color.White
        Me.txtNote.Location = New System.Drawing.Point(165, 69)
        Me.txtNote.Multiline = true
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(699, 68)
        Me.txtNote.TabIndex = 2
        '
        'dtpDate
        '
        Me.dtpDate.CalendarDayOfWeekStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.CalendarDay
        Me.dtpDate.CalendarDayStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.CalendarDay
        Me.dtpDate.CalendarHeaderStyle = CType(3, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.dtpDate.CalendarTodayDate = New Date(2012, 10, 13, 0, 0, 0, 0)
        Me.dtpDate.CustomFormat = "dd-MMM-yyyy HH:mm:ss"
        Me.dtpDate.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.dtpDate.Location = New System.Drawing.Point(165, 143)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(699, 21)
        Me.dtpDate.TabIndex = 3
        Me.dtpDate.UpDownButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 14)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Date:"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 14)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Note:"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 14)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Cost:"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 14)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Expenditure Type:"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 290)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 14)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Expenditure for all pets:"
        '
        'lblAllExpenditureCost
        '
        Me.lblAllExpenditureCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblAllExpenditureCost.BackColor = System.Drawing.Color.Transparent
        Me.lblAllExpenditureCost.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblAllExpenditureCost.Location = New System.Drawing.Point(826, 290)
        Me.lblAllExpenditureCost.Name = "lblAllExpenditureCost"
        Me.lblAllExpenditureCost.Size = New System.Drawing.Size(116, 23)
        Me.lblAllExpenditureCost.TabIndex = 22
        Me.lblAllExpenditureCost.Text = "0"
        Me.lblAllExpenditureCost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExpenditureOwnerCost
        '
        Me.lblExpenditureOwnerCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblExpenditureOwnerCost.BackColor = System.Drawing.Color.Transparent
        Me.lblExpenditureOwnerCost.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblExpenditureOwnerCost.ForeColor = System.Drawing.Color.Red
        Me.lblExpenditureOwnerCost.Location = New System.Drawing.Point(823, 267)
        Me.lblExpenditureOwnerCost.Name = "lblExpenditureOwnerCost"
        Me.lblExpenditureOwnerCost.Size = New System.Drawing.Size(119, 23)
        Me.lblExpenditureOwnerCost.TabIndex = 22
        Me.lblExpenditureOwnerCost.Text = "0"
        Me.lblExpenditureOwnerCost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExpenditureOwner
        '
        Me.lblExpenditureOwner.AutoSize = true
        Me.lblExpenditureOwner.BackColor = System.Drawing.Color.Transparent
        Me.lblExpenditureOwner.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblExpenditureOwner.Location = New System.Drawing.Point(9, 267)
        Me.lblExpenditureOwner.Name = "lblExpenditureOwner"
        Me.lblExpenditureOwner.Size = New System.Drawing.Size(37, 14)
        Me.lblExpenditureOwner.TabIndex = 22
        Me.lblExpenditureOwner.Text = "Date:"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = true
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 31)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(0, 23)
        Me.lblTitle.TabIndex = 21
        '
        'picAvatar
        '
        Me.picAvatar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.picAvatar.BackColor = System.Drawing.Color.Transparent
        Me.picAvatar.Location = New System.Drawing.Point(852, 3)
        Me.picAvatar.Name = "picAvatar"
        Me.picAvatar.Size = New System.Drawing.Size(90, 90)
        Me.picAvatar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAvatar.TabIndex = 20
        Me.picAvatar.TabStop = false
        '
        'lstExpenditure
        '
        Me.lstExpenditure.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NoteDate, Me.ExpenditureType, Me.ExCost, Me.Notes})
        Me.lstExpenditure.FullRowSelect = true
        Me.lstExpenditure.GridLines = true
        Me.lstExpenditure.Location = New System.Drawing.Point(12, 99)
        Me.lstExpenditure.MultiSelect = false
        Me.lstExpenditure.Name = "lstExpenditure"
        Me.lstExpenditure.Size = New System.Drawing.Size(870, 161)
        Me.lstExpenditure.TabIndex = 18
        Me.lstExpenditure.UseCompatibleStateImageBehavior = false
        Me.lstExpenditure.View = System.Windows.Forms.View.Details
        '
        'NoteDate
        '
        Me.NoteDate.Text = "Date"
        Me.NoteDate.Width = 87
        '
        'ExpenditureType
        '
        Me.ExpenditureType.Text = "Expenditure Type"
        Me.ExpenditureType.Width = 112
        '
        'ExCost
        '
        Me.ExCost.Text = "Cost"
        Me.ExCost.Width = 69
        '
        'Notes
        '
        Me.Notes.Text = "Notes"
        Me.Notes.Width = 177
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnSave.Location = New System.Drawing.Point(12, 524)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnSave.Size = New System.Drawing.Size(105, 35)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        Me.btnSave.Values.ExtraText = ""
        Me.btnSave.Values.Image = CType(resources.GetObject("btnSave.Values.Image"),System.Drawing.Image)
        Me.btnSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnSave.Values.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(777, 525)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnClose.Size = New System.Drawing.Size(105, 35)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = " Back"
        Me.btnClose.Values.ExtraText = ""
        Me.btnClose.Values.Image = CType(resources.GetObject("btnClose.Values.Image"),System.Drawing.Image)
        Me.btnClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnClose.Values.Text = " Back"
        '
        'FrmExpenditure
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(954, 572)
        Me.ControlBox = false
        Me.Controls.Add(Me.KryptonPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(960, 600)
        Me.Name = "FrmExpenditure"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmExpenditure"
        CType(Me.KryptonPanel1,System.ComponentModel.ISupportInitialize).EndInit
        Me.KryptonPanel1.ResumeLayout(false)
        Me.KryptonPanel1.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.picAvatar,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lstExpenditure As System.Windows.Forms.ListView
    Friend WithEvents NoteDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ExpenditureType As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents dtpDate As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblExpenditureOwnerCost As System.Windows.Forms.Label
    Friend WithEvents lblExpenditureOwner As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picAvatar As System.Windows.Forms.PictureBox
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblAllExpenditureCost As System.Windows.Forms.Label
    Friend WithEvents ExCost As System.Windows.Forms.ColumnHeader
    Friend WithEvents Notes As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
