<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMedicals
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMedicals))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.picAvatar = New System.Windows.Forms.PictureBox()
        Me.cboVetName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonBorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnPrint = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtCurrentWeight = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIdealWeight = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPhoneNumber = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnWormings = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHealth = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnVisits = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnVacinations = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCalendar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPetName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPetPurchaseFrom = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(954, 108)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(168, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Fill in the data below."
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(164, 13)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(513, 44)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Medical Information"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(33, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(93, 86)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.BorderStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonBorderEdge1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(0, 108)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(954, 1)
        Me.KryptonBorderEdge1.TabIndex = 1
        Me.KryptonBorderEdge1.Text = "KryptonBorderEdge1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(93, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Vet Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(42, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Vet Phone Number:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(81, 272)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 14)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Vaccinations:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(97, 330)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 14)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Vet Visits:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(78, 189)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 14)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Ideal Weight:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(63, 218)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 14)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Current Weight:"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.picAvatar)
        Me.KryptonPanel1.Controls.Add(Me.cboVetName)
        Me.KryptonPanel1.Controls.Add(Me.KryptonBorderEdge2)
        Me.KryptonPanel1.Controls.Add(Me.Panel3)
        Me.KryptonPanel1.Controls.Add(Me.txtCurrentWeight)
        Me.KryptonPanel1.Controls.Add(Me.txtIdealWeight)
        Me.KryptonPanel1.Controls.Add(Me.txtPhoneNumber)
        Me.KryptonPanel1.Controls.Add(Me.btnWormings)
        Me.KryptonPanel1.Controls.Add(Me.btnHealth)
        Me.KryptonPanel1.Controls.Add(Me.btnVisits)
        Me.KryptonPanel1.Controls.Add(Me.btnVacinations)
        Me.KryptonPanel1.Controls.Add(Me.btnCalendar)
        Me.KryptonPanel1.Controls.Add(Me.Label5)
        Me.KryptonPanel1.Controls.Add(Me.Label4)
        Me.KryptonPanel1.Controls.Add(Me.Label9)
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
        Me.KryptonPanel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonPanel1.PanelBackStyle = CType(21, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel1.Size = New System.Drawing.Size(954, 572)
        Me.KryptonPanel1.TabIndex = 0
        '
        'picAvatar
        '
        Me.picAvatar.BackColor = System.Drawing.Color.Transparent
        Me.picAvatar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAvatar.Location = New System.Drawing.Point(792, 28)
        Me.picAvatar.Name = "picAvatar"
        Me.picAvatar.Size = New System.Drawing.Size(150, 150)
        Me.picAvatar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAvatar.TabIndex = 1
        Me.picAvatar.TabStop = False
        '
        'cboVetName
        '
        Me.cboVetName.DropBackStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.cboVetName.DropButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.cboVetName.DropDownWidth = 241
        Me.cboVetName.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cboVetName.ItemStyle = CType(12, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.cboVetName.Location = New System.Drawing.Point(189, 133)
        Me.cboVetName.Name = "cboVetName"
        Me.cboVetName.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cboVetName.Size = New System.Drawing.Size(299, 21)
        Me.cboVetName.TabIndex = 23
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.BorderStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonBorderEdge2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(0, 505)
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(954, 1)
        Me.KryptonBorderEdge2.TabIndex = 22
        Me.KryptonBorderEdge2.Text = "KryptonBorderEdge2"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.btnPrint)
        Me.Panel3.Controls.Add(Me.btnSave)
        Me.Panel3.Controls.Add(Me.btnClose)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 506)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(954, 66)
        Me.Panel3.TabIndex = 21
        '
        'btnPrint
        '
        Me.btnPrint.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnPrint.Location = New System.Drawing.Point(33, 20)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.btnPrint.Size = New System.Drawing.Size(110, 35)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "Print"
        Me.btnPrint.Values.ExtraText = ""
        Me.btnPrint.Values.Image = CType(resources.GetObject("btnPrint.Values.Image"), System.Drawing.Image)
        Me.btnPrint.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnPrint.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnPrint.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnPrint.Values.Text = "Print"
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnSave.Location = New System.Drawing.Point(149, 19)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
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
        Me.btnClose.Location = New System.Drawing.Point(792, 19)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.btnClose.Size = New System.Drawing.Size(150, 35)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = " Back"
        Me.btnClose.Values.ExtraText = ""
        Me.btnClose.Values.Image = CType(resources.GetObject("btnClose.Values.Image"), System.Drawing.Image)
        Me.btnClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnClose.Values.Text = " Back"
        '
        'txtCurrentWeight
        '
        Me.txtCurrentWeight.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtCurrentWeight.Location = New System.Drawing.Point(189, 218)
        Me.txtCurrentWeight.MaximumSize = New System.Drawing.Size(350, 23)
        Me.txtCurrentWeight.MinimumSize = New System.Drawing.Size(0, 23)
        Me.txtCurrentWeight.Name = "txtCurrentWeight"
        Me.txtCurrentWeight.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtCurrentWeight.Size = New System.Drawing.Size(299, 23)
        Me.txtCurrentWeight.TabIndex = 3
        '
        'txtIdealWeight
        '
        Me.txtIdealWeight.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtIdealWeight.Location = New System.Drawing.Point(189, 189)
        Me.txtIdealWeight.MaximumSize = New System.Drawing.Size(350, 23)
        Me.txtIdealWeight.MinimumSize = New System.Drawing.Size(0, 23)
        Me.txtIdealWeight.Name = "txtIdealWeight"
        Me.txtIdealWeight.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtIdealWeight.Size = New System.Drawing.Size(299, 23)
        Me.txtIdealWeight.TabIndex = 2
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtPhoneNumber.Location = New System.Drawing.Point(189, 160)
        Me.txtPhoneNumber.MaximumSize = New System.Drawing.Size(350, 23)
        Me.txtPhoneNumber.MinimumSize = New System.Drawing.Size(0, 23)
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtPhoneNumber.Size = New System.Drawing.Size(299, 23)
        Me.txtPhoneNumber.TabIndex = 1
        '
        'btnWormings
        '
        Me.btnWormings.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnWormings.Location = New System.Drawing.Point(189, 446)
        Me.btnWormings.Name = "btnWormings"
        Me.btnWormings.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.btnWormings.Size = New System.Drawing.Size(299, 42)
        Me.btnWormings.TabIndex = 7
        Me.btnWormings.Text = "View / Edit"
        Me.btnWormings.Values.ExtraText = ""
        Me.btnWormings.Values.Image = Nothing
        Me.btnWormings.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnWormings.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnWormings.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnWormings.Values.Text = "View / Edit"
        '
        'btnHealth
        '
        Me.btnHealth.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnHealth.Location = New System.Drawing.Point(189, 388)
        Me.btnHealth.Name = "btnHealth"
        Me.btnHealth.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.btnHealth.Size = New System.Drawing.Size(299, 42)
        Me.btnHealth.TabIndex = 6
        Me.btnHealth.Text = "View / Edit"
        Me.btnHealth.Values.ExtraText = ""
        Me.btnHealth.Values.Image = Nothing
        Me.btnHealth.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnHealth.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnHealth.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnHealth.Values.Text = "View / Edit"
        '
        'btnVisits
        '
        Me.btnVisits.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnVisits.Location = New System.Drawing.Point(189, 330)
        Me.btnVisits.Name = "btnVisits"
        Me.btnVisits.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.btnVisits.Size = New System.Drawing.Size(299, 42)
        Me.btnVisits.TabIndex = 5
        Me.btnVisits.Text = "View / Edit"
        Me.btnVisits.Values.ExtraText = ""
        Me.btnVisits.Values.Image = Nothing
        Me.btnVisits.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnVisits.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnVisits.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnVisits.Values.Text = "View / Edit"
        '
        'btnVacinations
        '
        Me.btnVacinations.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnVacinations.Location = New System.Drawing.Point(189, 272)
        Me.btnVacinations.Name = "btnVacinations"
        Me.btnVacinations.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.btnVacinations.Size = New System.Drawing.Size(299, 42)
        Me.btnVacinations.TabIndex = 4
        Me.btnVacinations.Text = "View / Edit"
        Me.btnVacinations.Values.ExtraText = ""
        Me.btnVacinations.Values.Image = Nothing
        Me.btnVacinations.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnVacinations.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnVacinations.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnVacinations.Values.Text = "View / Edit"
        '
        'btnCalendar
        '
        Me.btnCalendar.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnCalendar.Location = New System.Drawing.Point(790, 213)
        Me.btnCalendar.Name = "btnCalendar"
        Me.btnCalendar.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.btnCalendar.Size = New System.Drawing.Size(152, 48)
        Me.btnCalendar.TabIndex = 8
        Me.btnCalendar.Text = "Calendar"
        Me.ToolTip1.SetToolTip(Me.btnCalendar, "Connects to your Google Calendar")
        Me.btnCalendar.Values.ExtraText = ""
        Me.btnCalendar.Values.Image = Nothing
        Me.btnCalendar.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnCalendar.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnCalendar.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnCalendar.Values.Text = "Calendar"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(94, 446)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 14)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Wormings:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(71, 388)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 14)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Health Issuses:"
        '
        'txtPetName
        '
        Me.txtPetName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPetName.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtPetName.Location = New System.Drawing.Point(171, 130)
        Me.txtPetName.MaximumSize = New System.Drawing.Size(350, 23)
        Me.txtPetName.MinimumSize = New System.Drawing.Size(0, 23)
        Me.txtPetName.Name = "txtPetName"
        Me.txtPetName.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtPetName.Size = New System.Drawing.Size(309, 23)
        Me.txtPetName.TabIndex = 0
        '
        'txtPetPurchaseFrom
        '
        Me.txtPetPurchaseFrom.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPetPurchaseFrom.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtPetPurchaseFrom.Location = New System.Drawing.Point(171, 282)
        Me.txtPetPurchaseFrom.MaximumSize = New System.Drawing.Size(350, 23)
        Me.txtPetPurchaseFrom.MinimumSize = New System.Drawing.Size(0, 23)
        Me.txtPetPurchaseFrom.Name = "txtPetPurchaseFrom"
        Me.txtPetPurchaseFrom.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtPetPurchaseFrom.Size = New System.Drawing.Size(309, 23)
        Me.txtPetPurchaseFrom.TabIndex = 4
        '
        'FrmMedicals
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(954, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(960, 600)
        Me.Name = "FrmMedicals"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmMedicals"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.picAvatar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtPetName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPetPurchaseFrom As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnCalendar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnWormings As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnHealth As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnVisits As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnVacinations As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtCurrentWeight As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIdealWeight As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPhoneNumber As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picAvatar As System.Windows.Forms.PictureBox
    Friend WithEvents cboVetName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
