<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddProgram
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkClose As System.Windows.Forms.CheckBox
    Friend WithEvents CtlWidthLine3 As fsLock.ctlWidthLine
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents bClose As System.Windows.Forms.Button
    Friend WithEvents CtlWidthLine1 As fsLock.ctlWidthLine
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbEnabled As System.Windows.Forms.RadioButton
    Friend WithEvents rbDisabled As System.Windows.Forms.RadioButton
    Friend WithEvents bFind As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkClose = New System.Windows.Forms.CheckBox
        Me.bAdd = New System.Windows.Forms.Button
        Me.bClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.bFind = New System.Windows.Forms.Button
        Me.CtlWidthLine3 = New fsLock.ctlWidthLine
        Me.CtlWidthLine1 = New fsLock.ctlWidthLine
        Me.rbEnabled = New System.Windows.Forms.RadioButton
        Me.rbDisabled = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'chkClose
        '
        Me.chkClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkClose.Location = New System.Drawing.Point(64, 184)
        Me.chkClose.Name = "chkClose"
        Me.chkClose.Size = New System.Drawing.Size(328, 16)
        Me.chkClose.TabIndex = 4
        Me.chkClose.Text = "Close this window after adding the program..."
        '
        'bAdd
        '
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bAdd.Location = New System.Drawing.Point(240, 232)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(72, 24)
        Me.bAdd.TabIndex = 5
        Me.bAdd.Text = "&Add"
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClose.Location = New System.Drawing.Point(320, 232)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 6
        Me.bClose.Text = "&Close"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(64, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Program Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(152, 104)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 21)
        Me.txtName.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(56, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 25)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Add Program:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 40)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "This window will allow you to add a program name to the list on the main window. " & _
            " Once detected, the program will be closed automatically."
        '
        'bFind
        '
        Me.bFind.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bFind.Location = New System.Drawing.Point(360, 104)
        Me.bFind.Name = "bFind"
        Me.bFind.Size = New System.Drawing.Size(32, 21)
        Me.bFind.TabIndex = 1
        Me.bFind.Text = "..."
        Me.bFind.UseVisualStyleBackColor = True
        '
        'CtlWidthLine3
        '
        Me.CtlWidthLine3.Location = New System.Drawing.Point(64, 168)
        Me.CtlWidthLine3.Name = "CtlWidthLine3"
        Me.CtlWidthLine3.Size = New System.Drawing.Size(328, 16)
        Me.CtlWidthLine3.TabIndex = 45
        Me.CtlWidthLine3.TabStop = False
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(16, 208)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(376, 16)
        Me.CtlWidthLine1.TabIndex = 44
        Me.CtlWidthLine1.TabStop = False
        '
        'rbEnabled
        '
        Me.rbEnabled.AutoSize = True
        Me.rbEnabled.Checked = True
        Me.rbEnabled.Location = New System.Drawing.Point(152, 128)
        Me.rbEnabled.Name = "rbEnabled"
        Me.rbEnabled.Size = New System.Drawing.Size(116, 17)
        Me.rbEnabled.TabIndex = 2
        Me.rbEnabled.TabStop = True
        Me.rbEnabled.Text = "Status:  Enabled..."
        Me.rbEnabled.UseVisualStyleBackColor = True
        '
        'rbDisabled
        '
        Me.rbDisabled.AutoSize = True
        Me.rbDisabled.Location = New System.Drawing.Point(152, 144)
        Me.rbDisabled.Name = "rbDisabled"
        Me.rbDisabled.Size = New System.Drawing.Size(118, 17)
        Me.rbDisabled.TabIndex = 3
        Me.rbDisabled.Text = "Status:  Disabled..."
        Me.rbDisabled.UseVisualStyleBackColor = True
        '
        'FrmAddProgram
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(409, 273)
        Me.ControlBox = False
        Me.Controls.Add(Me.rbDisabled)
        Me.Controls.Add(Me.rbEnabled)
        Me.Controls.Add(Me.bFind)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.chkClose)
        Me.Controls.Add(Me.CtlWidthLine3)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAddProgram"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Program"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
