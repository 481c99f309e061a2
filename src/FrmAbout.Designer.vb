<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblBuild = New System.Windows.Forms.Label
        Me.llWebsite = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.llEmail = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblEdition = New System.Windows.Forms.Label
        Me.llfsLock = New System.Windows.Forms.LinkLabel
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Designed and programmed by Jane Doe"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(16, 144)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(61, 13)
        Me.lblVersion.TabIndex = 3
        Me.lblVersion.Text = "Version 0.0"
        '
        'lblBuild
        '
        Me.lblBuild.AutoSize = True
        Me.lblBuild.BackColor = System.Drawing.Color.Transparent
        Me.lblBuild.ForeColor = System.Drawing.Color.Black
        Me.lblBuild.Location = New System.Drawing.Point(16, 160)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(52, 13)
        Me.lblBuild.TabIndex = 4
        Me.lblBuild.Text = "Build #00"
        '
        'llWebsite
        '
        Me.llWebsite.AutoSize = True
        Me.llWebsite.BackColor = System.Drawing.Color.Transparent
        Me.llWebsite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llWebsite.ForeColor = System.Drawing.Color.Black
        Me.llWebsite.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.llWebsite.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.llWebsite.Location = New System.Drawing.Point(16, 192)
        Me.llWebsite.Name = "llWebsite"
        Me.llWebsite.Size = New System.Drawing.Size(144, 13)
        Me.llWebsite.TabIndex = 5
        Me.llWebsite.TabStop = True
        Me.llWebsite.Text = "http://www.vendor.example/"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(280, 56)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "fsLock is a simple program that will protect, lock, encrypt delete and monitor files/programs that you specify.  Additional options are also available for adding and saving."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 304)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Questions? Email Jane Doe At:"
        '
        'llEmail
        '
        Me.llEmail.AutoSize = True
        Me.llEmail.BackColor = System.Drawing.Color.Transparent
        Me.llEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llEmail.ForeColor = System.Drawing.Color.Black
        Me.llEmail.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.llEmail.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.llEmail.Location = New System.Drawing.Point(16, 320)
        Me.llEmail.Name = "llEmail"
        Me.llEmail.Size = New System.Drawing.Size(120, 13)
        Me.llEmail.TabIndex = 8
        Me.llEmail.TabStop = True
        Me.llEmail.Text = "support@vendor.example"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 352)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(280, 48)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Warning: This application was designed and programmed by Example Software.  No unauthorised decompiling is allowed."
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Location = New System.Drawing.Point(16, 16)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(283, 86)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 11
        Me.picLogo.TabStop = False
        '
        'lblEdition
        '
        Me.lblEdition.AutoSize = True
        Me.lblEdition.BackColor = System.Drawing.Color.Transparent
        Me.lblEdition.ForeColor = System.Drawing.Color.Black
        Me.lblEdition.Location = New System.Drawing.Point(16, 128)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.Size = New System.Drawing.Size(39, 13)
        Me.lblEdition.TabIndex = 12
        Me.lblEdition.Text = "Edition"
        '
        'llfsLock
        '
        Me.llfsLock.AutoSize = True
        Me.llfsLock.BackColor = System.Drawing.Color.Transparent
        Me.llfsLock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llfsLock.ForeColor = System.Drawing.Color.Black
        Me.llfsLock.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.llfsLock.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.llfsLock.Location = New System.Drawing.Point(16, 208)
        Me.llfsLock.Name = "llfsLock"
        Me.llfsLock.Size = New System.Drawing.Size(128, 13)
        Me.llfsLock.TabIndex = 13
        Me.llfsLock.TabStop = True
        Me.llfsLock.Text = "http://www.lockapp.example/"
        '
        'FrmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(316, 410)
        Me.ControlBox = False
        Me.Controls.Add(Me.llfsLock)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.llEmail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.llWebsite)
        Me.Controls.Add(Me.lblBuild)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents llWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents llEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblEdition As System.Windows.Forms.Label
    Friend WithEvents llfsLock As System.Windows.Forms.LinkLabel
    Friend WithEvents lblBuild As System.Windows.Forms.Label
End Class
