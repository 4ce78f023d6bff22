<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.pnlBoard = New System.Windows.Forms.Panel()
        Me.picIntro = New System.Windows.Forms.PictureBox()
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSearch = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdLicense = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSearch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnBackup = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnRestore = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnView = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.pnlBoard.SuspendLayout()
        CType(Me.picIntro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.AutoScroll = True
        Me.KryptonPanel1.Controls.Add(Me.pnlBoard)
        Me.KryptonPanel1.Controls.Add(Me.KryptonBorderEdge1)
        Me.KryptonPanel1.Controls.Add(Me.Panel1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonPanel1.Size = New System.Drawing.Size(944, 562)
        Me.KryptonPanel1.TabIndex = 1
        '
        'pnlBoard
        '
        Me.pnlBoard.AutoScroll = True
        Me.pnlBoard.BackColor = System.Drawing.Color.Transparent
        Me.pnlBoard.Controls.Add(Me.picIntro)
        Me.pnlBoard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBoard.Location = New System.Drawing.Point(0, 0)
        Me.pnlBoard.Name = "pnlBoard"
        Me.pnlBoard.Size = New System.Drawing.Size(944, 509)
        Me.pnlBoard.TabIndex = 3
        '
        'picIntro
        '
        Me.picIntro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picIntro.Image = CType(resources.GetObject("picIntro.Image"), System.Drawing.Image)
        Me.picIntro.Location = New System.Drawing.Point(0, 0)
        Me.picIntro.Name = "picIntro"
        Me.picIntro.Size = New System.Drawing.Size(944, 509)
        Me.picIntro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picIntro.TabIndex = 0
        Me.picIntro.TabStop = False
        Me.picIntro.Visible = False
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonBorderEdge1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(0, 509)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(944, 1)
        Me.KryptonBorderEdge1.TabIndex = 2
        Me.KryptonBorderEdge1.Text = "KryptonBorderEdge1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.cmdLicense)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnBackup)
        Me.Panel1.Controls.Add(Me.btnRestore)
        Me.Panel1.Controls.Add(Me.btnView)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 510)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 52)
        Me.Panel1.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtSearch.Location = New System.Drawing.Point(512, 15)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtSearch.Size = New System.Drawing.Size(43, 20)
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.Visible = False
        '
        'cmdLicense
        '
        Me.cmdLicense.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Alternate
        Me.cmdLicense.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdLicense.Location = New System.Drawing.Point(783, 10)
        Me.cmdLicense.Name = "cmdLicense"
        Me.cmdLicense.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdLicense.Size = New System.Drawing.Size(149, 30)
        Me.cmdLicense.TabIndex = 1
        Me.cmdLicense.Text = "License"
        Me.cmdLicense.Values.ExtraText = ""
        Me.cmdLicense.Values.Image = Nothing
        Me.cmdLicense.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdLicense.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdLicense.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdLicense.Values.Text = "License"
        '
        'btnSearch
        '
        Me.btnSearch.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnSearch.Location = New System.Drawing.Point(563, 12)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnSearch.Size = New System.Drawing.Size(78, 25)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "Search"
        Me.ToolTip1.SetToolTip(Me.btnSearch, "Search For Pet Using Pet's Name")
        Me.btnSearch.Values.ExtraText = ""
        Me.btnSearch.Values.Image = CType(resources.GetObject("btnSearch.Values.Image"), System.Drawing.Image)
        Me.btnSearch.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnSearch.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnSearch.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnSearch.Values.Text = "Search"
        Me.btnSearch.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnDelete.Location = New System.Drawing.Point(388, 12)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnDelete.Size = New System.Drawing.Size(90, 30)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Click Delete Button to Delete Selected Pet Information")
        Me.btnDelete.Values.ExtraText = ""
        Me.btnDelete.Values.Image = CType(resources.GetObject("btnDelete.Values.Image"), System.Drawing.Image)
        Me.btnDelete.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnDelete.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnDelete.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnDelete.Values.Text = "Delete"
        '
        'btnBackup
        '
        Me.btnBackup.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnBackup.Location = New System.Drawing.Point(287, 12)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnBackup.Size = New System.Drawing.Size(90, 30)
        Me.btnBackup.TabIndex = 5
        Me.btnBackup.Text = "Backup"
        Me.ToolTip1.SetToolTip(Me.btnBackup, "Click Back-Up Button to Back-Up your Database")
        Me.btnBackup.Values.ExtraText = ""
        Me.btnBackup.Values.Image = CType(resources.GetObject("btnBackup.Values.Image"), System.Drawing.Image)
        Me.btnBackup.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnBackup.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnBackup.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnBackup.Values.Text = "Backup"
        '
        'btnRestore
        '
        Me.btnRestore.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnRestore.Location = New System.Drawing.Point(186, 12)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnRestore.Size = New System.Drawing.Size(90, 30)
        Me.btnRestore.TabIndex = 4
        Me.btnRestore.Text = "Restore"
        Me.ToolTip1.SetToolTip(Me.btnRestore, "Click Restore Button to Restore Database from a Specific Backup File")
        Me.btnRestore.Values.ExtraText = ""
        Me.btnRestore.Values.Image = CType(resources.GetObject("btnRestore.Values.Image"), System.Drawing.Image)
        Me.btnRestore.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnRestore.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnRestore.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnRestore.Values.Text = "Restore"
        '
        'btnView
        '
        Me.btnView.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnView.Location = New System.Drawing.Point(99, 12)
        Me.btnView.Name = "btnView"
        Me.btnView.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnView.Size = New System.Drawing.Size(76, 30)
        Me.btnView.TabIndex = 3
        Me.btnView.Text = "  View"
        Me.btnView.Values.ExtraText = ""
        Me.btnView.Values.Image = CType(resources.GetObject("btnView.Values.Image"), System.Drawing.Image)
        Me.btnView.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnView.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnView.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnView.Values.Text = "  View"
        '
        'btnAdd
        '
        Me.btnAdd.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnAdd.Location = New System.Drawing.Point(12, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnAdd.Size = New System.Drawing.Size(76, 30)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "  Add"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Click Add Button to Add New Pet Information")
        Me.btnAdd.Values.ExtraText = ""
        Me.btnAdd.Values.Image = CType(resources.GetObject("btnAdd.Values.Image"), System.Drawing.Image)
        Me.btnAdd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnAdd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnAdd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnAdd.Values.Text = "  Add"
        '
        'FrmMain
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 562)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(960, 600)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmMain"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        Me.pnlBoard.ResumeLayout(False)
        CType(Me.picIntro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSearch As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnSearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnBackup As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRestore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents pnlBoard As System.Windows.Forms.Panel
    Friend WithEvents btnView As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIntro As System.Windows.Forms.PictureBox
    Friend WithEvents cmdLicense As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
