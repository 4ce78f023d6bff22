Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSplash))
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblLicense = New System.Windows.Forms.Label()
        Me.tmrLoad = New System.Windows.Forms.Timer(Me.components)
        Me.prgLoading = New System.Windows.Forms.ProgressBar()
        Me.lblLicenseEmail = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblBrandProductTitle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblCopyright.Location = New System.Drawing.Point(12, 343)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(138, 24)
        Me.lblCopyright.TabIndex = 2
        Me.lblCopyright.Text = "(c) Copyright 2012 Example Software" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All rights reseved"
        '
        'lblLicense
        '
        Me.lblLicense.AutoSize = True
        Me.lblLicense.BackColor = System.Drawing.Color.Transparent
        Me.lblLicense.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblLicense.Location = New System.Drawing.Point(244, 343)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(0, 12)
        Me.lblLicense.TabIndex = 3
        '
        'tmrLoad
        '
        '
        'prgLoading
        '
        Me.prgLoading.Location = New System.Drawing.Point(544, 9)
        Me.prgLoading.Maximum = 30
        Me.prgLoading.Name = "prgLoading"
        Me.prgLoading.Size = New System.Drawing.Size(146, 20)
        Me.prgLoading.Step = 1
        Me.prgLoading.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgLoading.TabIndex = 4
        '
        'lblLicenseEmail
        '
        Me.lblLicenseEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLicenseEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblLicenseEmail.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseEmail.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblLicenseEmail.Location = New System.Drawing.Point(311, 354)
        Me.lblLicenseEmail.Name = "lblLicenseEmail"
        Me.lblLicenseEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLicenseEmail.Size = New System.Drawing.Size(377, 23)
        Me.lblLicenseEmail.TabIndex = 5
        Me.lblLicenseEmail.Text = "Licensed to: user@example.com"
        Me.lblLicenseEmail.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLicenseEmail.Visible = False
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblVersion.Location = New System.Drawing.Point(10, 51)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(105, 24)
        Me.lblVersion.TabIndex = 7
        Me.lblVersion.Text = "Version 2.0"
        '
        'lblBrandProductTitle
        '
        Me.lblBrandProductTitle.AutoSize = True
        Me.lblBrandProductTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblBrandProductTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrandProductTitle.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBrandProductTitle.Location = New System.Drawing.Point(8, 9)
        Me.lblBrandProductTitle.Name = "lblBrandProductTitle"
        Me.lblBrandProductTitle.Size = New System.Drawing.Size(220, 33)
        Me.lblBrandProductTitle.TabIndex = 6
        Me.lblBrandProductTitle.Text = "My Pet Record"
        '
        'FrmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(700, 376)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblBrandProductTitle)
        Me.Controls.Add(Me.lblLicenseEmail)
        Me.Controls.Add(Me.prgLoading)
        Me.Controls.Add(Me.lblLicense)
        Me.Controls.Add(Me.lblCopyright)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmSplash"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents tmrLoad As System.Windows.Forms.Timer
    Friend WithEvents prgLoading As System.Windows.Forms.ProgressBar
    Friend WithEvents lblLicenseEmail As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblBrandProductTitle As System.Windows.Forms.Label

End Class
End Namespace
