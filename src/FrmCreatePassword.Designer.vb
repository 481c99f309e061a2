<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCreatePassword
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CtlWidthLine1 As fsLock.ctlWidthLine
    Friend WithEvents txtPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents bFinish As System.Windows.Forms.Button
    Friend WithEvents bClose As System.Windows.Forms.Button
    Friend WithEvents txtHint As System.Windows.Forms.TextBox
    Friend WithEvents chkShowPasswords As System.Windows.Forms.CheckBox
    Friend WithEvents chkSave As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPassword1 = New System.Windows.Forms.TextBox
        Me.txtPassword2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CtlWidthLine1 = New fsLock.ctlWidthLine
        Me.bFinish = New System.Windows.Forms.Button
        Me.bClose = New System.Windows.Forms.Button
        Me.txtHint = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkShowPasswords = New System.Windows.Forms.CheckBox
        Me.chkSave = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(56, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 25)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Create Password:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 40)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "This window will allow you to create a password that will be used to protect fsLo" & _
            "ck while its minimized in the system tray.  Passwords should be longer than 4 ch" & _
            "aracters."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(64, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Enter Password:"
        '
        'txtPassword1
        '
        Me.txtPassword1.Location = New System.Drawing.Point(184, 112)
        Me.txtPassword1.Name = "txtPassword1"
        Me.txtPassword1.ShortcutsEnabled = False
        Me.txtPassword1.Size = New System.Drawing.Size(208, 21)
        Me.txtPassword1.TabIndex = 0
        Me.txtPassword1.UseSystemPasswordChar = True
        '
        'txtPassword2
        '
        Me.txtPassword2.Location = New System.Drawing.Point(184, 136)
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.ShortcutsEnabled = False
        Me.txtPassword2.Size = New System.Drawing.Size(208, 21)
        Me.txtPassword2.TabIndex = 1
        Me.txtPassword2.UseSystemPasswordChar = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(64, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Re-Enter Password:"
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(16, 224)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(376, 16)
        Me.CtlWidthLine1.TabIndex = 57
        Me.CtlWidthLine1.TabStop = False
        '
        'bFinish
        '
        Me.bFinish.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bFinish.Location = New System.Drawing.Point(240, 248)
        Me.bFinish.Name = "bFinish"
        Me.bFinish.Size = New System.Drawing.Size(72, 24)
        Me.bFinish.TabIndex = 5
        Me.bFinish.Text = "&Finish"
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClose.Location = New System.Drawing.Point(320, 248)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 6
        Me.bClose.Text = "&Close"
        '
        'txtHint
        '
        Me.txtHint.Location = New System.Drawing.Point(184, 160)
        Me.txtHint.Name = "txtHint"
        Me.txtHint.Size = New System.Drawing.Size(208, 21)
        Me.txtHint.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(64, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Password Hint:"
        '
        'chkShowPasswords
        '
        Me.chkShowPasswords.AutoSize = True
        Me.chkShowPasswords.Location = New System.Drawing.Point(184, 184)
        Me.chkShowPasswords.Name = "chkShowPasswords"
        Me.chkShowPasswords.Size = New System.Drawing.Size(126, 17)
        Me.chkShowPasswords.TabIndex = 3
        Me.chkShowPasswords.Text = "Show password(s)..."
        Me.chkShowPasswords.UseVisualStyleBackColor = True
        '
        'chkSave
        '
        Me.chkSave.AutoSize = True
        Me.chkSave.Location = New System.Drawing.Point(184, 200)
        Me.chkSave.Name = "chkSave"
        Me.chkSave.Size = New System.Drawing.Size(190, 17)
        Me.chkSave.TabIndex = 4
        Me.chkSave.Text = "Save (within each program use)..."
        Me.chkSave.UseVisualStyleBackColor = True
        '
        'FrmCreatePassword
        '
        Me.AcceptButton = Me.bFinish
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(409, 289)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkSave)
        Me.Controls.Add(Me.chkShowPasswords)
        Me.Controls.Add(Me.txtHint)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bFinish)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Controls.Add(Me.txtPassword2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPassword1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmCreatePassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
