<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPetInformation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPetInformation))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnAddPetBreed = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddPetType = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picAvatar = New System.Windows.Forms.PictureBox()
        Me.cboPedigree = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cboAvatar = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonBorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.btnRefresh = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnHome = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAwards = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnMedicals = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAlbum = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScans = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNotes = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cboPetBreed = New EnhancedDefaultComboBox()
        Me.cboPetType = New EnhancedDefaultComboBox()
        Me.dtpPetPurchase = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.dtpPetBirthday = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPetPurchaseFrom = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPetName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnConnectToTelronex = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.btnConnectToTelronex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnAddPetBreed)
        Me.KryptonPanel1.Controls.Add(Me.btnAddPetType)
        Me.KryptonPanel1.Controls.Add(Me.picAvatar)
        Me.KryptonPanel1.Controls.Add(Me.cboPedigree)
        Me.KryptonPanel1.Controls.Add(Me.cboAvatar)
        Me.KryptonPanel1.Controls.Add(Me.KryptonBorderEdge2)
        Me.KryptonPanel1.Controls.Add(Me.btnRefresh)
        Me.KryptonPanel1.Controls.Add(Me.Panel3)
        Me.KryptonPanel1.Controls.Add(Me.cboPetBreed)
        Me.KryptonPanel1.Controls.Add(Me.cboPetType)
        Me.KryptonPanel1.Controls.Add(Me.dtpPetPurchase)
        Me.KryptonPanel1.Controls.Add(Me.dtpPetBirthday)
        Me.KryptonPanel1.Controls.Add(Me.Label5)
        Me.KryptonPanel1.Controls.Add(Me.txtPetPurchaseFrom)
        Me.KryptonPanel1.Controls.Add(Me.txtPetName)
        Me.KryptonPanel1.Controls.Add(Me.Label4)
        Me.KryptonPanel1.Controls.Add(Me.Label8)
        Me.KryptonPanel1.Controls.Add(Me.Label7)
        Me.KryptonPanel1.Controls.Add(Me.Label6)
        Me.KryptonPanel1.Controls.Add(Me.Label3)
        Me.KryptonPanel1.Controls.Add(Me.Label2)
        Me.KryptonPanel1.Controls.Add(Me.KryptonBorderEdge1)
        Me.KryptonPanel1.Controls.Add(Me.Panel1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel1.Size = New System.Drawing.Size(958, 598)
        Me.KryptonPanel1.TabIndex = 0
        '
        'btnAddPetBreed
        '
        Me.btnAddPetBreed.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnAddPetBreed.Location = New System.Drawing.Point(504, 246)
        Me.btnAddPetBreed.Name = "btnAddPetBreed"
        Me.btnAddPetBreed.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnAddPetBreed.Size = New System.Drawing.Size(21, 21)
        Me.btnAddPetBreed.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnAddPetBreed, "Add new pet breed")
        Me.btnAddPetBreed.Values.ExtraText = ""
        Me.btnAddPetBreed.Values.Image = CType(resources.GetObject("btnAddPetBreed.Values.Image"), System.Drawing.Image)
        Me.btnAddPetBreed.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnAddPetBreed.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnAddPetBreed.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnAddPetBreed.Values.Text = ""
        '
        'btnAddPetType
        '
        Me.btnAddPetType.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnAddPetType.Location = New System.Drawing.Point(504, 195)
        Me.btnAddPetType.Name = "btnAddPetType"
        Me.btnAddPetType.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnAddPetType.Size = New System.Drawing.Size(21, 21)
        Me.btnAddPetType.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnAddPetType, "Add new pet type")
        Me.btnAddPetType.Values.ExtraText = ""
        Me.btnAddPetType.Values.Image = CType(resources.GetObject("btnAddPetType.Values.Image"), System.Drawing.Image)
        Me.btnAddPetType.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnAddPetType.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnAddPetType.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnAddPetType.Values.Text = ""
        '
        'picAvatar
        '
        Me.picAvatar.BackColor = System.Drawing.Color.Transparent
        Me.picAvatar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAvatar.Location = New System.Drawing.Point(755, 76)
        Me.picAvatar.Name = "picAvatar"
        Me.picAvatar.Size = New System.Drawing.Size(180, 182)
        Me.picAvatar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAvatar.TabIndex = 1
        Me.picAvatar.TabStop = False
        '
        'cboPedigree
        '
        Me.cboPedigree.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cboPedigree.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cboPedigree.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPedigree.DropDownWidth = 80
        Me.cboPedigree.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cboPedigree.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboPedigree.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cboPedigree.Location = New System.Drawing.Point(829, 332)
        Me.cboPedigree.Name = "cboPedigree"
        Me.cboPedigree.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cboPedigree.Size = New System.Drawing.Size(106, 21)
        Me.cboPedigree.TabIndex = 6
        '
        'cboAvatar
        '
        Me.cboAvatar.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cboAvatar.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cboAvatar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAvatar.DropDownWidth = 152
        Me.cboAvatar.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cboAvatar.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cboAvatar.Location = New System.Drawing.Point(755, 287)
        Me.cboAvatar.Name = "cboAvatar"
        Me.cboAvatar.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cboAvatar.Size = New System.Drawing.Size(180, 21)
        Me.cboAvatar.TabIndex = 7
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonBorderEdge2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(0, 528)
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(958, 1)
        Me.KryptonBorderEdge2.TabIndex = 9
        Me.KryptonBorderEdge2.Text = "KryptonBorderEdge2"
        '
        'btnRefresh
        '
        Me.btnRefresh.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnRefresh.Location = New System.Drawing.Point(608, 135)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnRefresh.Size = New System.Drawing.Size(115, 30)
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.Text = " Refresh"
        Me.btnRefresh.Values.ExtraText = ""
        Me.btnRefresh.Values.Image = CType(resources.GetObject("btnRefresh.Values.Image"), System.Drawing.Image)
        Me.btnRefresh.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnRefresh.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnRefresh.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnRefresh.Values.Text = " Refresh"
        Me.btnRefresh.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.btnHome)
        Me.Panel3.Controls.Add(Me.btnAwards)
        Me.Panel3.Controls.Add(Me.btnMedicals)
        Me.Panel3.Controls.Add(Me.btnAlbum)
        Me.Panel3.Controls.Add(Me.btnScans)
        Me.Panel3.Controls.Add(Me.btnNotes)
        Me.Panel3.Controls.Add(Me.btnSave)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 529)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(958, 69)
        Me.Panel3.TabIndex = 10
        '
        'btnHome
        '
        Me.btnHome.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnHome.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnHome.Location = New System.Drawing.Point(820, 22)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnHome.Size = New System.Drawing.Size(115, 30)
        Me.btnHome.TabIndex = 35
        Me.btnHome.Text = "HOME"
        Me.btnHome.Values.ExtraText = ""
        Me.btnHome.Values.Image = CType(resources.GetObject("btnHome.Values.Image"), System.Drawing.Image)
        Me.btnHome.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnHome.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnHome.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnHome.Values.Text = "HOME"
        '
        'btnAwards
        '
        Me.btnAwards.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnAwards.Enabled = False
        Me.btnAwards.Location = New System.Drawing.Point(516, 22)
        Me.btnAwards.Name = "btnAwards"
        Me.btnAwards.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnAwards.Size = New System.Drawing.Size(115, 30)
        Me.btnAwards.TabIndex = 4
        Me.btnAwards.Text = " Awards"
        Me.ToolTip1.SetToolTip(Me.btnAwards, "View/Edit Awards")
        Me.btnAwards.Values.ExtraText = ""
        Me.btnAwards.Values.Image = Nothing
        Me.btnAwards.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnAwards.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnAwards.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnAwards.Values.Text = " Awards"
        '
        'btnMedicals
        '
        Me.btnMedicals.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnMedicals.Enabled = False
        Me.btnMedicals.Location = New System.Drawing.Point(392, 22)
        Me.btnMedicals.Name = "btnMedicals"
        Me.btnMedicals.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnMedicals.Size = New System.Drawing.Size(115, 30)
        Me.btnMedicals.TabIndex = 3
        Me.btnMedicals.Text = " Medicals"
        Me.ToolTip1.SetToolTip(Me.btnMedicals, "View/Edit Medical Details")
        Me.btnMedicals.Values.ExtraText = ""
        Me.btnMedicals.Values.Image = Nothing
        Me.btnMedicals.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnMedicals.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnMedicals.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnMedicals.Values.Text = " Medicals"
        '
        'btnAlbum
        '
        Me.btnAlbum.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnAlbum.Enabled = False
        Me.btnAlbum.Location = New System.Drawing.Point(268, 22)
        Me.btnAlbum.Name = "btnAlbum"
        Me.btnAlbum.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnAlbum.Size = New System.Drawing.Size(115, 30)
        Me.btnAlbum.TabIndex = 2
        Me.btnAlbum.Text = " Album"
        Me.ToolTip1.SetToolTip(Me.btnAlbum, "View/Edit Album Details")
        Me.btnAlbum.Values.ExtraText = ""
        Me.btnAlbum.Values.Image = Nothing
        Me.btnAlbum.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnAlbum.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnAlbum.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnAlbum.Values.Text = " Album"
        '
        'btnScans
        '
        Me.btnScans.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnScans.Enabled = False
        Me.btnScans.Location = New System.Drawing.Point(144, 22)
        Me.btnScans.Name = "btnScans"
        Me.btnScans.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnScans.Size = New System.Drawing.Size(115, 30)
        Me.btnScans.TabIndex = 1
        Me.btnScans.Text = " Scans"
        Me.ToolTip1.SetToolTip(Me.btnScans, "View/Edit Scan Details")
        Me.btnScans.Values.ExtraText = ""
        Me.btnScans.Values.Image = Nothing
        Me.btnScans.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnScans.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnScans.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnScans.Values.Text = " Scans"
        '
        'btnNotes
        '
        Me.btnNotes.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnNotes.Enabled = False
        Me.btnNotes.Location = New System.Drawing.Point(20, 22)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnNotes.Size = New System.Drawing.Size(115, 30)
        Me.btnNotes.TabIndex = 0
        Me.btnNotes.Text = " Notes"
        Me.ToolTip1.SetToolTip(Me.btnNotes, "View/Edit Notes")
        Me.btnNotes.Values.ExtraText = ""
        Me.btnNotes.Values.Image = Nothing
        Me.btnNotes.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnNotes.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnNotes.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnNotes.Values.Text = " Notes"
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnSave.Location = New System.Drawing.Point(699, 22)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnSave.Size = New System.Drawing.Size(115, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = " Save"
        Me.btnSave.Values.ExtraText = ""
        Me.btnSave.Values.Image = CType(resources.GetObject("btnSave.Values.Image"), System.Drawing.Image)
        Me.btnSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnSave.Values.Text = " Save"
        '
        'cboPetBreed
        '
        Me.cboPetBreed.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPetBreed.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPetBreed.DropDownWidth = 310
        Me.cboPetBreed.Location = New System.Drawing.Point(189, 298)
        Me.cboPetBreed.Name = "cboPetBreed"
        Me.cboPetBreed.Size = New System.Drawing.Size(310, 22)
        Me.cboPetBreed.TabIndex = 3
        '
        'cboPetType
        '
        Me.cboPetType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPetType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPetType.DropDownWidth = 310
        Me.cboPetType.Location = New System.Drawing.Point(188, 246)
        Me.cboPetType.Name = "cboPetType"
        Me.cboPetType.Size = New System.Drawing.Size(310, 22)
        Me.cboPetType.TabIndex = 2
        '
        'dtpPetPurchase
        '
        Me.dtpPetPurchase.CalendarDayOfWeekStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.CalendarDay
        Me.dtpPetPurchase.CalendarDayStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.CalendarDay
        Me.dtpPetPurchase.CalendarHeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Calendar
        Me.dtpPetPurchase.CalendarTodayDate = New Date(2012, 10, 13, 0, 0, 0, 0)
        Me.dtpPetPurchase.CustomFormat = "dd-MMM-yyyy"
        Me.dtpPetPurchase.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.dtpPetPurchase.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPetPurchase.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.dtpPetPurchase.Location = New System.Drawing.Point(190, 403)
        Me.dtpPetPurchase.Name = "dtpPetPurchase"
        Me.dtpPetPurchase.Size = New System.Drawing.Size(309, 21)
        Me.dtpPetPurchase.TabIndex = 5
        Me.dtpPetPurchase.UpDownButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.dtpPetPurchase.ValueNullable = New Date(2012, 10, 13, 11, 28, 59, 0)
        '
        'dtpPetBirthday
        '
        Me.dtpPetBirthday.CalendarDayOfWeekStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.CalendarDay
        Me.dtpPetBirthday.CalendarDayStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.CalendarDay
        Me.dtpPetBirthday.CalendarHeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Calendar
        Me.dtpPetBirthday.CalendarTodayDate = New Date(2012, 10, 13, 0, 0, 0, 0)
        Me.dtpPetBirthday.CustomFormat = "dd-MMM-yyyy"
        Me.dtpPetBirthday.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.dtpPetBirthday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPetBirthday.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.dtpPetBirthday.Location = New System.Drawing.Point(189, 195)
        Me.dtpPetBirthday.Name = "dtpPetBirthday"
        Me.dtpPetBirthday.Size = New System.Drawing.Size(309, 21)
        Me.dtpPetBirthday.TabIndex = 1
        Me.dtpPetBirthday.UpDownButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.dtpPetBirthday.ValueNullable = New Date(2012, 10, 13, 11, 28, 53, 0)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(73, 298)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 14)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Pet Breed:"
        '
        'txtPetPurchaseFrom
        '
        Me.txtPetPurchaseFrom.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtPetPurchaseFrom.Location = New System.Drawing.Point(189, 350)
        Me.txtPetPurchaseFrom.MaximumSize = New System.Drawing.Size(350, 23)
        Me.txtPetPurchaseFrom.MinimumSize = New System.Drawing.Size(0, 23)
        Me.txtPetPurchaseFrom.Name = "txtPetPurchaseFrom"
        Me.txtPetPurchaseFrom.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtPetPurchaseFrom.Size = New System.Drawing.Size(309, 23)
        Me.txtPetPurchaseFrom.TabIndex = 4
        '
        'txtPetName
        '
        Me.txtPetName.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtPetName.Location = New System.Drawing.Point(189, 142)
        Me.txtPetName.MaximumSize = New System.Drawing.Size(350, 23)
        Me.txtPetName.MinimumSize = New System.Drawing.Size(0, 23)
        Me.txtPetName.Name = "txtPetName"
        Me.txtPetName.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtPetName.Size = New System.Drawing.Size(309, 23)
        Me.txtPetName.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(77, 246)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 14)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Pet Type:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(754, 332)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 14)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Pedigree:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(34, 405)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 14)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Date of Purchase:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(41, 350)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 14)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Purchased From:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(58, 195)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Date of Birth:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(97, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name:"
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonBorderEdge1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(0, 108)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(958, 1)
        Me.KryptonBorderEdge1.TabIndex = 1
        Me.KryptonBorderEdge1.Text = "KryptonBorderEdge1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.btnConnectToTelronex)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(958, 108)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(186, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Fill in the data below."
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(182, 13)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(589, 44)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "New Pet Information"
        '
        'btnConnectToTelronex
        '
        Me.btnConnectToTelronex.BackColor = System.Drawing.Color.Transparent
        Me.btnConnectToTelronex.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConnectToTelronex.Image = CType(resources.GetObject("btnConnectToTelronex.Image"), System.Drawing.Image)
        Me.btnConnectToTelronex.Location = New System.Drawing.Point(14, 13)
        Me.btnConnectToTelronex.Name = "btnConnectToTelronex"
        Me.btnConnectToTelronex.Size = New System.Drawing.Size(80, 80)
        Me.btnConnectToTelronex.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnConnectToTelronex.TabIndex = 1
        Me.btnConnectToTelronex.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnConnectToTelronex, "Connect to telronex.com")
        '
        'FrmPetInformation
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnHome
        Me.ClientSize = New System.Drawing.Size(958, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(960, 600)
        Me.Name = "FrmPetInformation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pet's data page"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.btnConnectToTelronex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cboPetBreed As EnhancedDefaultComboBox
    Friend WithEvents cboPetType As EnhancedDefaultComboBox
    Friend WithEvents dtpPetPurchase As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents dtpPetBirthday As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPetPurchaseFrom As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPetName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnAwards As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnMedicals As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAlbum As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScans As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnNotes As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRefresh As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cboPedigree As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cboAvatar As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picAvatar As System.Windows.Forms.PictureBox
    Friend WithEvents btnAddPetBreed As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddPetType As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnHome As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnConnectToTelronex As System.Windows.Forms.PictureBox

End Class
