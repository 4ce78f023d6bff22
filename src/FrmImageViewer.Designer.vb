<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImageViewer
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImageViewer))
        Me.picAlbum = New System.Windows.Forms.PictureBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnSendToTelronex = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picAlbum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picAlbum
        '
        Me.picAlbum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picAlbum.Location = New System.Drawing.Point(0, 0)
        Me.picAlbum.Name = "picAlbum"
        Me.picAlbum.Size = New System.Drawing.Size(632, 461)
        Me.picAlbum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAlbum.TabIndex = 0
        Me.picAlbum.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSendToTelronex})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(224, 26)
        '
        'btnSendToTelronex
        '
        Me.btnSendToTelronex.Image = CType(resources.GetObject("btnSendToTelronex.Image"), System.Drawing.Image)
        Me.btnSendToTelronex.Name = "btnSendToTelronex"
        Me.btnSendToTelronex.Size = New System.Drawing.Size(223, 22)
        Me.btnSendToTelronex.Text = "Send picture to Telronex.com"
        '
        'FrmImageViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(632, 461)
        Me.Controls.Add(Me.picAlbum)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmImageViewer"
        Me.ShowInTaskbar = False
        Me.Text = "Album - ImageViewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.picAlbum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picAlbum As PictureBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents btnSendToTelronex As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
End Class
