<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOptions))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pAdvanced = New System.Windows.Forms.Panel
        Me.lblAdvanced = New System.Windows.Forms.Label
        Me.picAdvanced = New System.Windows.Forms.PictureBox
        Me.pStartUp = New System.Windows.Forms.Panel
        Me.lblStartUp = New System.Windows.Forms.Label
        Me.picStartup = New System.Windows.Forms.PictureBox
        Me.pRecent = New System.Windows.Forms.Panel
        Me.lblRecent = New System.Windows.Forms.Label
        Me.picRecent = New System.Windows.Forms.PictureBox
        Me.pDefaults = New System.Windows.Forms.Panel
        Me.lblDefaults = New System.Windows.Forms.Label
        Me.picDefaults = New System.Windows.Forms.PictureBox
        Me.pSettings = New System.Windows.Forms.Panel
        Me.lblSettings = New System.Windows.Forms.Label
        Me.picSettings = New System.Windows.Forms.PictureBox
        Me.pSEC_Advanced = New System.Windows.Forms.Panel
        Me.chkEnableEventLogging = New System.Windows.Forms.CheckBox
        Me.chkRecursiveMonitoring = New System.Windows.Forms.CheckBox
        Me.chkShowToolTips = New System.Windows.Forms.CheckBox
        Me.chkRememberWindowPosition = New System.Windows.Forms.CheckBox
        Me.chkRecursiveScan = New System.Windows.Forms.CheckBox
        Me.chkRememberLogs = New System.Windows.Forms.CheckBox
        Me.chkUseSystemTraySupport = New System.Windows.Forms.CheckBox
        Me.chkMultipleInstances = New System.Windows.Forms.CheckBox
        Me.chkLockEmptyFiles = New System.Windows.Forms.CheckBox
        Me.CtlLabelLine9 = New ctlLabelLine
        Me.chkAllowDLL = New System.Windows.Forms.CheckBox
        Me.chkAllowEXE = New System.Windows.Forms.CheckBox
        Me.CtlLabelLine10 = New ctlLabelLine
        Me.pSEC_StartUp = New System.Windows.Forms.Panel
        Me.chkShowSystemTrayWarning = New System.Windows.Forms.CheckBox
        Me.chkStartUp_ProgramSecurity = New System.Windows.Forms.CheckBox
        Me.chkStartUp_Monitoring = New System.Windows.Forms.CheckBox
        Me.chkStartUp_SecureFiles = New System.Windows.Forms.CheckBox
        Me.chkCreateTimeStamp = New System.Windows.Forms.CheckBox
        Me.CtlLabelLine4 = New ctlLabelLine
        Me.pLaunching = New System.Windows.Forms.Panel
        Me.rbSystemTray = New System.Windows.Forms.RadioButton
        Me.rbMinimized = New System.Windows.Forms.RadioButton
        Me.rbNormally = New System.Windows.Forms.RadioButton
        Me.rbDisableWS = New System.Windows.Forms.RadioButton
        Me.rbEnableWS = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.CtlLabelLine1 = New ctlLabelLine
        Me.chkShowSplashScreen = New System.Windows.Forms.CheckBox
        Me.pSEC_Recent = New System.Windows.Forms.Panel
        Me.nudRecentLists = New System.Windows.Forms.NumericUpDown
        Me.nudRecentFiles = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CtlLabelLine12 = New ctlLabelLine
        Me.CtlLabelLine7 = New ctlLabelLine
        Me.bResetSearchHistory = New System.Windows.Forms.Button
        Me.bResetRecentLists = New System.Windows.Forms.Button
        Me.bResetRecentFiles = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.pSEC_Defaults = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.cbMonitoring = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.nudEncryptFiles = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.nudWipeFiles = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbDeleteFiles = New System.Windows.Forms.ComboBox
        Me.cbSecureFiles = New System.Windows.Forms.ComboBox
        Me.CtlLabelLine8 = New ctlLabelLine
        Me.CtlLabelLine6 = New ctlLabelLine
        Me.pSEC_Settings = New System.Windows.Forms.Panel
        Me.chkProgramSecurityConfirmation = New System.Windows.Forms.CheckBox
        Me.chkWipeDeleteConfirmation = New System.Windows.Forms.CheckBox
        Me.chkRemoveFilesConfirmation = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbES_SystemTray = New System.Windows.Forms.RadioButton
        Me.rbES_Minimize = New System.Windows.Forms.RadioButton
        Me.rbES_Normal = New System.Windows.Forms.RadioButton
        Me.CtlLabelLine11 = New ctlLabelLine
        Me.CtlLabelLine2 = New ctlLabelLine
        Me.chkSaveConfirmation = New System.Windows.Forms.CheckBox
        Me.chkExitConfirmation = New System.Windows.Forms.CheckBox
        Me.bFinish = New System.Windows.Forms.Button
        Me.bClose = New System.Windows.Forms.Button
        Me.CtlWidthLine2 = New ctlWidthLine
        Me.CtlWidthLine1 = New ctlWidthLine
        Me.Panel1.SuspendLayout()
        Me.pAdvanced.SuspendLayout()
        CType(Me.picAdvanced, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pStartUp.SuspendLayout()
        CType(Me.picStartup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRecent.SuspendLayout()
        CType(Me.picRecent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pDefaults.SuspendLayout()
        CType(Me.picDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSettings.SuspendLayout()
        CType(Me.picSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSEC_Advanced.SuspendLayout()
        Me.pSEC_StartUp.SuspendLayout()
        Me.pLaunching.SuspendLayout()
        Me.pSEC_Recent.SuspendLayout()
        CType(Me.nudRecentLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRecentFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSEC_Defaults.SuspendLayout()
        CType(Me.nudEncryptFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWipeFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSEC_Settings.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.pAdvanced)
        Me.Panel1.Controls.Add(Me.pStartUp)
        Me.Panel1.Controls.Add(Me.pRecent)
        Me.Panel1.Controls.Add(Me.pDefaults)
        Me.Panel1.Controls.Add(Me.pSettings)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(497, 72)
        Me.Panel1.TabIndex = 0
        '
        'pAdvanced
        '
        Me.pAdvanced.Controls.Add(Me.lblAdvanced)
        Me.pAdvanced.Controls.Add(Me.picAdvanced)
        Me.pAdvanced.Location = New System.Drawing.Point(368, 0)
        Me.pAdvanced.Name = "pAdvanced"
        Me.pAdvanced.Size = New System.Drawing.Size(80, 72)
        Me.pAdvanced.TabIndex = 4
        '
        'lblAdvanced
        '
        Me.lblAdvanced.BackColor = System.Drawing.Color.Transparent
        Me.lblAdvanced.Location = New System.Drawing.Point(8, 48)
        Me.lblAdvanced.Name = "lblAdvanced"
        Me.lblAdvanced.Size = New System.Drawing.Size(64, 13)
        Me.lblAdvanced.TabIndex = 1
        Me.lblAdvanced.Text = "Advanced"
        Me.lblAdvanced.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picAdvanced
        '
        Me.picAdvanced.BackColor = System.Drawing.Color.Transparent
        Me.picAdvanced.Image = CType(resources.GetObject("picAdvanced.Image"), System.Drawing.Image)
        Me.picAdvanced.Location = New System.Drawing.Point(24, 8)
        Me.picAdvanced.Name = "picAdvanced"
        Me.picAdvanced.Size = New System.Drawing.Size(32, 32)
        Me.picAdvanced.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAdvanced.TabIndex = 0
        Me.picAdvanced.TabStop = False
        '
        'pStartUp
        '
        Me.pStartUp.Controls.Add(Me.lblStartUp)
        Me.pStartUp.Controls.Add(Me.picStartup)
        Me.pStartUp.Location = New System.Drawing.Point(280, 0)
        Me.pStartUp.Name = "pStartUp"
        Me.pStartUp.Size = New System.Drawing.Size(80, 72)
        Me.pStartUp.TabIndex = 3
        '
        'lblStartUp
        '
        Me.lblStartUp.BackColor = System.Drawing.Color.Transparent
        Me.lblStartUp.Location = New System.Drawing.Point(8, 48)
        Me.lblStartUp.Name = "lblStartUp"
        Me.lblStartUp.Size = New System.Drawing.Size(64, 13)
        Me.lblStartUp.TabIndex = 1
        Me.lblStartUp.Text = "Start-Up"
        Me.lblStartUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picStartup
        '
        Me.picStartup.BackColor = System.Drawing.Color.Transparent
        Me.picStartup.Image = CType(resources.GetObject("picStartup.Image"), System.Drawing.Image)
        Me.picStartup.Location = New System.Drawing.Point(24, 8)
        Me.picStartup.Name = "picStartup"
        Me.picStartup.Size = New System.Drawing.Size(32, 32)
        Me.picStartup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStartup.TabIndex = 0
        Me.picStartup.TabStop = False
        '
        'pRecent
        '
        Me.pRecent.Controls.Add(Me.lblRecent)
        Me.pRecent.Controls.Add(Me.picRecent)
        Me.pRecent.Location = New System.Drawing.Point(192, 0)
        Me.pRecent.Name = "pRecent"
        Me.pRecent.Size = New System.Drawing.Size(80, 72)
        Me.pRecent.TabIndex = 2
        '
        'lblRecent
        '
        Me.lblRecent.BackColor = System.Drawing.Color.Transparent
        Me.lblRecent.Location = New System.Drawing.Point(8, 48)
        Me.lblRecent.Name = "lblRecent"
        Me.lblRecent.Size = New System.Drawing.Size(64, 13)
        Me.lblRecent.TabIndex = 1
        Me.lblRecent.Text = "Recent"
        Me.lblRecent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picRecent
        '
        Me.picRecent.BackColor = System.Drawing.Color.Transparent
        Me.picRecent.Image = CType(resources.GetObject("picRecent.Image"), System.Drawing.Image)
        Me.picRecent.Location = New System.Drawing.Point(24, 8)
        Me.picRecent.Name = "picRecent"
        Me.picRecent.Size = New System.Drawing.Size(32, 32)
        Me.picRecent.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRecent.TabIndex = 0
        Me.picRecent.TabStop = False
        '
        'pDefaults
        '
        Me.pDefaults.Controls.Add(Me.lblDefaults)
        Me.pDefaults.Controls.Add(Me.picDefaults)
        Me.pDefaults.Location = New System.Drawing.Point(104, 0)
        Me.pDefaults.Name = "pDefaults"
        Me.pDefaults.Size = New System.Drawing.Size(80, 72)
        Me.pDefaults.TabIndex = 1
        '
        'lblDefaults
        '
        Me.lblDefaults.BackColor = System.Drawing.Color.Transparent
        Me.lblDefaults.Location = New System.Drawing.Point(8, 48)
        Me.lblDefaults.Name = "lblDefaults"
        Me.lblDefaults.Size = New System.Drawing.Size(64, 13)
        Me.lblDefaults.TabIndex = 1
        Me.lblDefaults.Text = "Defaults"
        Me.lblDefaults.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picDefaults
        '
        Me.picDefaults.BackColor = System.Drawing.Color.Transparent
        Me.picDefaults.Image = CType(resources.GetObject("picDefaults.Image"), System.Drawing.Image)
        Me.picDefaults.Location = New System.Drawing.Point(24, 8)
        Me.picDefaults.Name = "picDefaults"
        Me.picDefaults.Size = New System.Drawing.Size(32, 32)
        Me.picDefaults.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDefaults.TabIndex = 0
        Me.picDefaults.TabStop = False
        '
        'pSettings
        '
        Me.pSettings.BackColor = System.Drawing.Color.White
        Me.pSettings.Controls.Add(Me.lblSettings)
        Me.pSettings.Controls.Add(Me.picSettings)
        Me.pSettings.Location = New System.Drawing.Point(16, 0)
        Me.pSettings.Name = "pSettings"
        Me.pSettings.Size = New System.Drawing.Size(80, 72)
        Me.pSettings.TabIndex = 0
        '
        'lblSettings
        '
        Me.lblSettings.BackColor = System.Drawing.Color.Transparent
        Me.lblSettings.Location = New System.Drawing.Point(8, 48)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(64, 13)
        Me.lblSettings.TabIndex = 1
        Me.lblSettings.Text = "Settings"
        Me.lblSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picSettings
        '
        Me.picSettings.BackColor = System.Drawing.Color.Transparent
        Me.picSettings.Image = CType(resources.GetObject("picSettings.Image"), System.Drawing.Image)
        Me.picSettings.Location = New System.Drawing.Point(24, 8)
        Me.picSettings.Name = "picSettings"
        Me.picSettings.Size = New System.Drawing.Size(32, 32)
        Me.picSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSettings.TabIndex = 0
        Me.picSettings.TabStop = False
        '
        'pSEC_Advanced
        '
        Me.pSEC_Advanced.Controls.Add(Me.chkEnableEventLogging)
        Me.pSEC_Advanced.Controls.Add(Me.chkRecursiveMonitoring)
        Me.pSEC_Advanced.Controls.Add(Me.chkShowToolTips)
        Me.pSEC_Advanced.Controls.Add(Me.chkRememberWindowPosition)
        Me.pSEC_Advanced.Controls.Add(Me.chkRecursiveScan)
        Me.pSEC_Advanced.Controls.Add(Me.chkRememberLogs)
        Me.pSEC_Advanced.Controls.Add(Me.chkUseSystemTraySupport)
        Me.pSEC_Advanced.Controls.Add(Me.chkMultipleInstances)
        Me.pSEC_Advanced.Controls.Add(Me.chkLockEmptyFiles)
        Me.pSEC_Advanced.Controls.Add(Me.CtlLabelLine9)
        Me.pSEC_Advanced.Controls.Add(Me.chkAllowDLL)
        Me.pSEC_Advanced.Controls.Add(Me.chkAllowEXE)
        Me.pSEC_Advanced.Controls.Add(Me.CtlLabelLine10)
        Me.pSEC_Advanced.Location = New System.Drawing.Point(16, 88)
        Me.pSEC_Advanced.Name = "pSEC_Advanced"
        Me.pSEC_Advanced.Size = New System.Drawing.Size(464, 256)
        Me.pSEC_Advanced.TabIndex = 2
        '
        'chkEnableEventLogging
        '
        Me.chkEnableEventLogging.AutoSize = True
        Me.chkEnableEventLogging.Location = New System.Drawing.Point(16, 224)
        Me.chkEnableEventLogging.Name = "chkEnableEventLogging"
        Me.chkEnableEventLogging.Size = New System.Drawing.Size(344, 17)
        Me.chkEnableEventLogging.TabIndex = 38
        Me.chkEnableEventLogging.TabStop = False
        Me.chkEnableEventLogging.Text = "Always log events that happen in fsLock (see the 'Logs' section)..."
        Me.chkEnableEventLogging.UseVisualStyleBackColor = True
        '
        'chkRecursiveMonitoring
        '
        Me.chkRecursiveMonitoring.AutoSize = True
        Me.chkRecursiveMonitoring.Location = New System.Drawing.Point(16, 208)
        Me.chkRecursiveMonitoring.Name = "chkRecursiveMonitoring"
        Me.chkRecursiveMonitoring.Size = New System.Drawing.Size(306, 17)
        Me.chkRecursiveMonitoring.TabIndex = 34
        Me.chkRecursiveMonitoring.TabStop = False
        Me.chkRecursiveMonitoring.Text = "Allow recursive monitoring of directories (can be slower)..."
        Me.chkRecursiveMonitoring.UseVisualStyleBackColor = True
        '
        'chkShowToolTips
        '
        Me.chkShowToolTips.AutoSize = True
        Me.chkShowToolTips.Location = New System.Drawing.Point(16, 192)
        Me.chkShowToolTips.Name = "chkShowToolTips"
        Me.chkShowToolTips.Size = New System.Drawing.Size(405, 17)
        Me.chkShowToolTips.TabIndex = 37
        Me.chkShowToolTips.TabStop = False
        Me.chkShowToolTips.Text = "Show tooltips on the main window (provides extra help and is recommended)..."
        Me.chkShowToolTips.UseVisualStyleBackColor = True
        '
        'chkRememberWindowPosition
        '
        Me.chkRememberWindowPosition.AutoSize = True
        Me.chkRememberWindowPosition.Location = New System.Drawing.Point(16, 176)
        Me.chkRememberWindowPosition.Name = "chkRememberWindowPosition"
        Me.chkRememberWindowPosition.Size = New System.Drawing.Size(284, 17)
        Me.chkRememberWindowPosition.TabIndex = 36
        Me.chkRememberWindowPosition.TabStop = False
        Me.chkRememberWindowPosition.Text = "Always rememeber the position of the main window..."
        Me.chkRememberWindowPosition.UseVisualStyleBackColor = True
        '
        'chkRecursiveScan
        '
        Me.chkRecursiveScan.AutoSize = True
        Me.chkRecursiveScan.Location = New System.Drawing.Point(16, 160)
        Me.chkRecursiveScan.Name = "chkRecursiveScan"
        Me.chkRecursiveScan.Size = New System.Drawing.Size(349, 17)
        Me.chkRecursiveScan.TabIndex = 33
        Me.chkRecursiveScan.TabStop = False
        Me.chkRecursiveScan.Text = "Do a recursive scan on directories that are added (will be slower)..."
        Me.chkRecursiveScan.UseVisualStyleBackColor = True
        '
        'chkRememberLogs
        '
        Me.chkRememberLogs.AutoSize = True
        Me.chkRememberLogs.Location = New System.Drawing.Point(16, 144)
        Me.chkRememberLogs.Name = "chkRememberLogs"
        Me.chkRememberLogs.Size = New System.Drawing.Size(372, 17)
        Me.chkRememberLogs.TabIndex = 31
        Me.chkRememberLogs.TabStop = False
        Me.chkRememberLogs.Text = "Force the 'Logs' section to remember the logs created within each use..."
        Me.chkRememberLogs.UseVisualStyleBackColor = True
        '
        'chkUseSystemTraySupport
        '
        Me.chkUseSystemTraySupport.AutoSize = True
        Me.chkUseSystemTraySupport.Location = New System.Drawing.Point(16, 128)
        Me.chkUseSystemTraySupport.Name = "chkUseSystemTraySupport"
        Me.chkUseSystemTraySupport.Size = New System.Drawing.Size(285, 17)
        Me.chkUseSystemTraySupport.TabIndex = 32
        Me.chkUseSystemTraySupport.TabStop = False
        Me.chkUseSystemTraySupport.Text = "Use system tray support as default (recommended)..."
        Me.chkUseSystemTraySupport.UseVisualStyleBackColor = True
        '
        'chkMultipleInstances
        '
        Me.chkMultipleInstances.AutoSize = True
        Me.chkMultipleInstances.Location = New System.Drawing.Point(16, 112)
        Me.chkMultipleInstances.Name = "chkMultipleInstances"
        Me.chkMultipleInstances.Size = New System.Drawing.Size(250, 17)
        Me.chkMultipleInstances.TabIndex = 27
        Me.chkMultipleInstances.TabStop = False
        Me.chkMultipleInstances.Text = "Allow multiple instances of fsLock to be used..."
        Me.chkMultipleInstances.UseVisualStyleBackColor = True
        '
        'chkLockEmptyFiles
        '
        Me.chkLockEmptyFiles.AutoSize = True
        Me.chkLockEmptyFiles.Location = New System.Drawing.Point(16, 56)
        Me.chkLockEmptyFiles.Name = "chkLockEmptyFiles"
        Me.chkLockEmptyFiles.Size = New System.Drawing.Size(285, 17)
        Me.chkLockEmptyFiles.TabIndex = 29
        Me.chkLockEmptyFiles.TabStop = False
        Me.chkLockEmptyFiles.Text = "Allow locking and encrypting support for empty files..."
        Me.chkLockEmptyFiles.UseVisualStyleBackColor = True
        '
        'CtlLabelLine9
        '
        Me.CtlLabelLine9.Caption = "Program settings:"
        Me.CtlLabelLine9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine9.Location = New System.Drawing.Point(0, 88)
        Me.CtlLabelLine9.Name = "CtlLabelLine9"
        Me.CtlLabelLine9.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine9.TabIndex = 28
        Me.CtlLabelLine9.TabStop = False
        '
        'chkAllowDLL
        '
        Me.chkAllowDLL.AutoSize = True
        Me.chkAllowDLL.Location = New System.Drawing.Point(16, 40)
        Me.chkAllowDLL.Name = "chkAllowDLL"
        Me.chkAllowDLL.Size = New System.Drawing.Size(267, 17)
        Me.chkAllowDLL.TabIndex = 26
        Me.chkAllowDLL.TabStop = False
        Me.chkAllowDLL.Text = "Allow dynamic link libraries (DLL) files to be used..."
        Me.chkAllowDLL.UseVisualStyleBackColor = True
        '
        'chkAllowEXE
        '
        Me.chkAllowEXE.AutoSize = True
        Me.chkAllowEXE.Location = New System.Drawing.Point(16, 24)
        Me.chkAllowEXE.Name = "chkAllowEXE"
        Me.chkAllowEXE.Size = New System.Drawing.Size(224, 17)
        Me.chkAllowEXE.TabIndex = 25
        Me.chkAllowEXE.TabStop = False
        Me.chkAllowEXE.Text = "Allow executable (EXE) files to be used..."
        Me.chkAllowEXE.UseVisualStyleBackColor = True
        '
        'CtlLabelLine10
        '
        Me.CtlLabelLine10.Caption = "Bypassing and lock settings:"
        Me.CtlLabelLine10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine10.Location = New System.Drawing.Point(0, 0)
        Me.CtlLabelLine10.Name = "CtlLabelLine10"
        Me.CtlLabelLine10.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine10.TabIndex = 24
        Me.CtlLabelLine10.TabStop = False
        '
        'pSEC_StartUp
        '
        Me.pSEC_StartUp.Controls.Add(Me.chkShowSystemTrayWarning)
        Me.pSEC_StartUp.Controls.Add(Me.chkStartUp_ProgramSecurity)
        Me.pSEC_StartUp.Controls.Add(Me.chkStartUp_Monitoring)
        Me.pSEC_StartUp.Controls.Add(Me.chkStartUp_SecureFiles)
        Me.pSEC_StartUp.Controls.Add(Me.chkCreateTimeStamp)
        Me.pSEC_StartUp.Controls.Add(Me.CtlLabelLine4)
        Me.pSEC_StartUp.Controls.Add(Me.pLaunching)
        Me.pSEC_StartUp.Controls.Add(Me.rbDisableWS)
        Me.pSEC_StartUp.Controls.Add(Me.rbEnableWS)
        Me.pSEC_StartUp.Controls.Add(Me.Label1)
        Me.pSEC_StartUp.Controls.Add(Me.CtlLabelLine1)
        Me.pSEC_StartUp.Controls.Add(Me.chkShowSplashScreen)
        Me.pSEC_StartUp.Location = New System.Drawing.Point(16, 88)
        Me.pSEC_StartUp.Name = "pSEC_StartUp"
        Me.pSEC_StartUp.Size = New System.Drawing.Size(464, 256)
        Me.pSEC_StartUp.TabIndex = 3
        '
        'chkShowSystemTrayWarning
        '
        Me.chkShowSystemTrayWarning.AutoSize = True
        Me.chkShowSystemTrayWarning.Location = New System.Drawing.Point(16, 104)
        Me.chkShowSystemTrayWarning.Name = "chkShowSystemTrayWarning"
        Me.chkShowSystemTrayWarning.Size = New System.Drawing.Size(362, 17)
        Me.chkShowSystemTrayWarning.TabIndex = 39
        Me.chkShowSystemTrayWarning.TabStop = False
        Me.chkShowSystemTrayWarning.Text = "Show an alert when minimized to the system tray (on start or close)..."
        Me.chkShowSystemTrayWarning.UseVisualStyleBackColor = True
        '
        'chkStartUp_ProgramSecurity
        '
        Me.chkStartUp_ProgramSecurity.AutoSize = True
        Me.chkStartUp_ProgramSecurity.Location = New System.Drawing.Point(16, 88)
        Me.chkStartUp_ProgramSecurity.Name = "chkStartUp_ProgramSecurity"
        Me.chkStartUp_ProgramSecurity.Size = New System.Drawing.Size(262, 17)
        Me.chkStartUp_ProgramSecurity.TabIndex = 34
        Me.chkStartUp_ProgramSecurity.TabStop = False
        Me.chkStartUp_ProgramSecurity.Text = "Start the 'Program Security' engine on start-up..."
        Me.chkStartUp_ProgramSecurity.UseVisualStyleBackColor = True
        '
        'chkStartUp_Monitoring
        '
        Me.chkStartUp_Monitoring.AutoSize = True
        Me.chkStartUp_Monitoring.Location = New System.Drawing.Point(16, 72)
        Me.chkStartUp_Monitoring.Name = "chkStartUp_Monitoring"
        Me.chkStartUp_Monitoring.Size = New System.Drawing.Size(230, 17)
        Me.chkStartUp_Monitoring.TabIndex = 33
        Me.chkStartUp_Monitoring.TabStop = False
        Me.chkStartUp_Monitoring.Text = "Start the 'Monitoring' engine on start-up..."
        Me.chkStartUp_Monitoring.UseVisualStyleBackColor = True
        '
        'chkStartUp_SecureFiles
        '
        Me.chkStartUp_SecureFiles.AutoSize = True
        Me.chkStartUp_SecureFiles.Location = New System.Drawing.Point(16, 56)
        Me.chkStartUp_SecureFiles.Name = "chkStartUp_SecureFiles"
        Me.chkStartUp_SecureFiles.Size = New System.Drawing.Size(237, 17)
        Me.chkStartUp_SecureFiles.TabIndex = 32
        Me.chkStartUp_SecureFiles.TabStop = False
        Me.chkStartUp_SecureFiles.Text = "Start the 'Secure Files' engine on start-up..."
        Me.chkStartUp_SecureFiles.UseVisualStyleBackColor = True
        '
        'chkCreateTimeStamp
        '
        Me.chkCreateTimeStamp.AutoSize = True
        Me.chkCreateTimeStamp.Location = New System.Drawing.Point(16, 40)
        Me.chkCreateTimeStamp.Name = "chkCreateTimeStamp"
        Me.chkCreateTimeStamp.Size = New System.Drawing.Size(249, 17)
        Me.chkCreateTimeStamp.TabIndex = 35
        Me.chkCreateTimeStamp.TabStop = False
        Me.chkCreateTimeStamp.Text = "Create a 'Start Time' log in the 'Logs' section..."
        Me.chkCreateTimeStamp.UseVisualStyleBackColor = True
        '
        'CtlLabelLine4
        '
        Me.CtlLabelLine4.Caption = "Windows settings:"
        Me.CtlLabelLine4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine4.Location = New System.Drawing.Point(0, 136)
        Me.CtlLabelLine4.Name = "CtlLabelLine4"
        Me.CtlLabelLine4.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine4.TabIndex = 31
        Me.CtlLabelLine4.TabStop = False
        '
        'pLaunching
        '
        Me.pLaunching.Controls.Add(Me.rbSystemTray)
        Me.pLaunching.Controls.Add(Me.rbMinimized)
        Me.pLaunching.Controls.Add(Me.rbNormally)
        Me.pLaunching.Location = New System.Drawing.Point(112, 184)
        Me.pLaunching.Name = "pLaunching"
        Me.pLaunching.Size = New System.Drawing.Size(336, 56)
        Me.pLaunching.TabIndex = 30
        '
        'rbSystemTray
        '
        Me.rbSystemTray.AutoSize = True
        Me.rbSystemTray.Location = New System.Drawing.Point(0, 32)
        Me.rbSystemTray.Name = "rbSystemTray"
        Me.rbSystemTray.Size = New System.Drawing.Size(161, 17)
        Me.rbSystemTray.TabIndex = 2
        Me.rbSystemTray.Text = "Launch in the system tray..."
        Me.rbSystemTray.UseVisualStyleBackColor = True
        '
        'rbMinimized
        '
        Me.rbMinimized.AutoSize = True
        Me.rbMinimized.Location = New System.Drawing.Point(0, 16)
        Me.rbMinimized.Name = "rbMinimized"
        Me.rbMinimized.Size = New System.Drawing.Size(119, 17)
        Me.rbMinimized.TabIndex = 1
        Me.rbMinimized.Text = "Launch minimized..."
        Me.rbMinimized.UseVisualStyleBackColor = True
        '
        'rbNormally
        '
        Me.rbNormally.AutoSize = True
        Me.rbNormally.Location = New System.Drawing.Point(0, 0)
        Me.rbNormally.Name = "rbNormally"
        Me.rbNormally.Size = New System.Drawing.Size(126, 17)
        Me.rbNormally.TabIndex = 0
        Me.rbNormally.Text = "Launched normally..."
        Me.rbNormally.UseVisualStyleBackColor = True
        '
        'rbDisableWS
        '
        Me.rbDisableWS.AutoSize = True
        Me.rbDisableWS.Location = New System.Drawing.Point(16, 232)
        Me.rbDisableWS.Name = "rbDisableWS"
        Me.rbDisableWS.Size = New System.Drawing.Size(59, 17)
        Me.rbDisableWS.TabIndex = 29
        Me.rbDisableWS.Text = "Disable"
        Me.rbDisableWS.UseVisualStyleBackColor = True
        '
        'rbEnableWS
        '
        Me.rbEnableWS.AutoSize = True
        Me.rbEnableWS.Location = New System.Drawing.Point(16, 184)
        Me.rbEnableWS.Name = "rbEnableWS"
        Me.rbEnableWS.Size = New System.Drawing.Size(69, 17)
        Me.rbEnableWS.TabIndex = 28
        Me.rbEnableWS.Text = "Enable..."
        Me.rbEnableWS.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(366, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "This setting will allow you to start fsLock when the Windows session starts."
        '
        'CtlLabelLine1
        '
        Me.CtlLabelLine1.Caption = "Start-up settings:"
        Me.CtlLabelLine1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine1.Location = New System.Drawing.Point(0, 0)
        Me.CtlLabelLine1.Name = "CtlLabelLine1"
        Me.CtlLabelLine1.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine1.TabIndex = 26
        Me.CtlLabelLine1.TabStop = False
        '
        'chkShowSplashScreen
        '
        Me.chkShowSplashScreen.AutoSize = True
        Me.chkShowSplashScreen.Location = New System.Drawing.Point(16, 24)
        Me.chkShowSplashScreen.Name = "chkShowSplashScreen"
        Me.chkShowSplashScreen.Size = New System.Drawing.Size(273, 17)
        Me.chkShowSplashScreen.TabIndex = 25
        Me.chkShowSplashScreen.TabStop = False
        Me.chkShowSplashScreen.Text = "Show the splash screen when the program starts..."
        Me.chkShowSplashScreen.UseVisualStyleBackColor = True
        '
        'pSEC_Recent
        '
        Me.pSEC_Recent.Controls.Add(Me.nudRecentLists)
        Me.pSEC_Recent.Controls.Add(Me.nudRecentFiles)
        Me.pSEC_Recent.Controls.Add(Me.Label12)
        Me.pSEC_Recent.Controls.Add(Me.Label11)
        Me.pSEC_Recent.Controls.Add(Me.CtlLabelLine12)
        Me.pSEC_Recent.Controls.Add(Me.CtlLabelLine7)
        Me.pSEC_Recent.Controls.Add(Me.bResetSearchHistory)
        Me.pSEC_Recent.Controls.Add(Me.bResetRecentLists)
        Me.pSEC_Recent.Controls.Add(Me.bResetRecentFiles)
        Me.pSEC_Recent.Controls.Add(Me.Label6)
        Me.pSEC_Recent.Location = New System.Drawing.Point(16, 88)
        Me.pSEC_Recent.Name = "pSEC_Recent"
        Me.pSEC_Recent.Size = New System.Drawing.Size(464, 256)
        Me.pSEC_Recent.TabIndex = 4
        '
        'nudRecentLists
        '
        Me.nudRecentLists.Location = New System.Drawing.Point(208, 152)
        Me.nudRecentLists.Name = "nudRecentLists"
        Me.nudRecentLists.Size = New System.Drawing.Size(120, 21)
        Me.nudRecentLists.TabIndex = 26
        '
        'nudRecentFiles
        '
        Me.nudRecentFiles.Location = New System.Drawing.Point(208, 128)
        Me.nudRecentFiles.Name = "nudRecentFiles"
        Me.nudRecentFiles.Size = New System.Drawing.Size(120, 21)
        Me.nudRecentFiles.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 155)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Maximum number of recent lists:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(163, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Maximum number of recent files:"
        '
        'CtlLabelLine12
        '
        Me.CtlLabelLine12.Caption = "Recent files/lists settings:"
        Me.CtlLabelLine12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine12.Location = New System.Drawing.Point(0, 104)
        Me.CtlLabelLine12.Name = "CtlLabelLine12"
        Me.CtlLabelLine12.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine12.TabIndex = 22
        Me.CtlLabelLine12.TabStop = False
        '
        'CtlLabelLine7
        '
        Me.CtlLabelLine7.Caption = "Reset recent files, lists and search history:"
        Me.CtlLabelLine7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine7.Location = New System.Drawing.Point(0, 40)
        Me.CtlLabelLine7.Name = "CtlLabelLine7"
        Me.CtlLabelLine7.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine7.TabIndex = 20
        Me.CtlLabelLine7.TabStop = False
        '
        'bResetSearchHistory
        '
        Me.bResetSearchHistory.Location = New System.Drawing.Point(304, 64)
        Me.bResetSearchHistory.Name = "bResetSearchHistory"
        Me.bResetSearchHistory.Size = New System.Drawing.Size(136, 24)
        Me.bResetSearchHistory.TabIndex = 19
        Me.bResetSearchHistory.TabStop = False
        Me.bResetSearchHistory.Text = "Reset Search History"
        Me.bResetSearchHistory.UseVisualStyleBackColor = True
        '
        'bResetRecentLists
        '
        Me.bResetRecentLists.Location = New System.Drawing.Point(160, 64)
        Me.bResetRecentLists.Name = "bResetRecentLists"
        Me.bResetRecentLists.Size = New System.Drawing.Size(136, 24)
        Me.bResetRecentLists.TabIndex = 18
        Me.bResetRecentLists.TabStop = False
        Me.bResetRecentLists.Text = "Reset Recent Lists"
        Me.bResetRecentLists.UseVisualStyleBackColor = True
        '
        'bResetRecentFiles
        '
        Me.bResetRecentFiles.Location = New System.Drawing.Point(16, 64)
        Me.bResetRecentFiles.Name = "bResetRecentFiles"
        Me.bResetRecentFiles.Size = New System.Drawing.Size(136, 24)
        Me.bResetRecentFiles.TabIndex = 17
        Me.bResetRecentFiles.TabStop = False
        Me.bResetRecentFiles.Text = "Reset Recent Files"
        Me.bResetRecentFiles.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(464, 32)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "This section will allow you to reset the Recent Files and Recent Lists located on " & _
            "the main window.  You can also reset the search history used on the main window."
        '
        'pSEC_Defaults
        '
        Me.pSEC_Defaults.Controls.Add(Me.Label13)
        Me.pSEC_Defaults.Controls.Add(Me.cbMonitoring)
        Me.pSEC_Defaults.Controls.Add(Me.Label9)
        Me.pSEC_Defaults.Controls.Add(Me.Label10)
        Me.pSEC_Defaults.Controls.Add(Me.Label8)
        Me.pSEC_Defaults.Controls.Add(Me.nudEncryptFiles)
        Me.pSEC_Defaults.Controls.Add(Me.Label7)
        Me.pSEC_Defaults.Controls.Add(Me.nudWipeFiles)
        Me.pSEC_Defaults.Controls.Add(Me.Label4)
        Me.pSEC_Defaults.Controls.Add(Me.Label3)
        Me.pSEC_Defaults.Controls.Add(Me.Label2)
        Me.pSEC_Defaults.Controls.Add(Me.Label5)
        Me.pSEC_Defaults.Controls.Add(Me.cbDeleteFiles)
        Me.pSEC_Defaults.Controls.Add(Me.cbSecureFiles)
        Me.pSEC_Defaults.Controls.Add(Me.CtlLabelLine8)
        Me.pSEC_Defaults.Controls.Add(Me.CtlLabelLine6)
        Me.pSEC_Defaults.Location = New System.Drawing.Point(16, 88)
        Me.pSEC_Defaults.Name = "pSEC_Defaults"
        Me.pSEC_Defaults.Size = New System.Drawing.Size(464, 256)
        Me.pSEC_Defaults.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "'Monitoring':"
        '
        'cbMonitoring
        '
        Me.cbMonitoring.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMonitoring.FormattingEnabled = True
        Me.cbMonitoring.Location = New System.Drawing.Point(104, 112)
        Me.cbMonitoring.Name = "cbMonitoring"
        Me.cbMonitoring.Size = New System.Drawing.Size(128, 21)
        Me.cbMonitoring.TabIndex = 34
        Me.cbMonitoring.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(240, 203)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "times"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(240, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "times"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(104, 224)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(268, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "(When using high values, the deletion may slow down)"
        '
        'nudEncryptFiles
        '
        Me.nudEncryptFiles.Location = New System.Drawing.Point(104, 200)
        Me.nudEncryptFiles.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudEncryptFiles.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEncryptFiles.Name = "nudEncryptFiles"
        Me.nudEncryptFiles.Size = New System.Drawing.Size(128, 21)
        Me.nudEncryptFiles.TabIndex = 30
        Me.nudEncryptFiles.TabStop = False
        Me.nudEncryptFiles.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 203)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Encrypt files"
        '
        'nudWipeFiles
        '
        Me.nudWipeFiles.Location = New System.Drawing.Point(104, 176)
        Me.nudWipeFiles.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudWipeFiles.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudWipeFiles.Name = "nudWipeFiles"
        Me.nudWipeFiles.Size = New System.Drawing.Size(128, 21)
        Me.nudWipeFiles.TabIndex = 28
        Me.nudWipeFiles.TabStop = False
        Me.nudWipeFiles.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Wipe files"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(464, 32)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "This section will allow you to set the default status used when adding data to the" & _
            " 'Secure Files', 'Delete Files' and 'Monitoring' lists."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "'Delete Files':"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "'Secure Files':"
        '
        'cbDeleteFiles
        '
        Me.cbDeleteFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDeleteFiles.FormattingEnabled = True
        Me.cbDeleteFiles.Location = New System.Drawing.Point(104, 88)
        Me.cbDeleteFiles.Name = "cbDeleteFiles"
        Me.cbDeleteFiles.Size = New System.Drawing.Size(128, 21)
        Me.cbDeleteFiles.TabIndex = 20
        Me.cbDeleteFiles.TabStop = False
        '
        'cbSecureFiles
        '
        Me.cbSecureFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSecureFiles.FormattingEnabled = True
        Me.cbSecureFiles.Location = New System.Drawing.Point(104, 64)
        Me.cbSecureFiles.Name = "cbSecureFiles"
        Me.cbSecureFiles.Size = New System.Drawing.Size(128, 21)
        Me.cbSecureFiles.TabIndex = 19
        Me.cbSecureFiles.TabStop = False
        '
        'CtlLabelLine8
        '
        Me.CtlLabelLine8.Caption = "Wiping and encryption settings:"
        Me.CtlLabelLine8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine8.Location = New System.Drawing.Point(0, 152)
        Me.CtlLabelLine8.Name = "CtlLabelLine8"
        Me.CtlLabelLine8.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine8.TabIndex = 25
        Me.CtlLabelLine8.TabStop = False
        '
        'CtlLabelLine6
        '
        Me.CtlLabelLine6.Caption = "Adding default 'Statuses':"
        Me.CtlLabelLine6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine6.Location = New System.Drawing.Point(0, 40)
        Me.CtlLabelLine6.Name = "CtlLabelLine6"
        Me.CtlLabelLine6.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine6.TabIndex = 24
        Me.CtlLabelLine6.TabStop = False
        '
        'pSEC_Settings
        '
        Me.pSEC_Settings.Controls.Add(Me.chkProgramSecurityConfirmation)
        Me.pSEC_Settings.Controls.Add(Me.chkWipeDeleteConfirmation)
        Me.pSEC_Settings.Controls.Add(Me.chkRemoveFilesConfirmation)
        Me.pSEC_Settings.Controls.Add(Me.Panel2)
        Me.pSEC_Settings.Controls.Add(Me.CtlLabelLine11)
        Me.pSEC_Settings.Controls.Add(Me.CtlLabelLine2)
        Me.pSEC_Settings.Controls.Add(Me.chkSaveConfirmation)
        Me.pSEC_Settings.Controls.Add(Me.chkExitConfirmation)
        Me.pSEC_Settings.Location = New System.Drawing.Point(16, 88)
        Me.pSEC_Settings.Name = "pSEC_Settings"
        Me.pSEC_Settings.Size = New System.Drawing.Size(464, 256)
        Me.pSEC_Settings.TabIndex = 6
        '
        'chkProgramSecurityConfirmation
        '
        Me.chkProgramSecurityConfirmation.AutoSize = True
        Me.chkProgramSecurityConfirmation.Location = New System.Drawing.Point(16, 88)
        Me.chkProgramSecurityConfirmation.Name = "chkProgramSecurityConfirmation"
        Me.chkProgramSecurityConfirmation.Size = New System.Drawing.Size(344, 17)
        Me.chkProgramSecurityConfirmation.TabIndex = 32
        Me.chkProgramSecurityConfirmation.TabStop = False
        Me.chkProgramSecurityConfirmation.Text = "Show confirmation before starting the 'Program Security' engine..."
        Me.chkProgramSecurityConfirmation.UseVisualStyleBackColor = True
        '
        'chkWipeDeleteConfirmation
        '
        Me.chkWipeDeleteConfirmation.AutoSize = True
        Me.chkWipeDeleteConfirmation.Location = New System.Drawing.Point(16, 72)
        Me.chkWipeDeleteConfirmation.Name = "chkWipeDeleteConfirmation"
        Me.chkWipeDeleteConfirmation.Size = New System.Drawing.Size(258, 17)
        Me.chkWipeDeleteConfirmation.TabIndex = 21
        Me.chkWipeDeleteConfirmation.TabStop = False
        Me.chkWipeDeleteConfirmation.Text = "Show confirmation before wiping/deleting files..."
        Me.chkWipeDeleteConfirmation.UseVisualStyleBackColor = True
        '
        'chkRemoveFilesConfirmation
        '
        Me.chkRemoveFilesConfirmation.AutoSize = True
        Me.chkRemoveFilesConfirmation.Location = New System.Drawing.Point(16, 56)
        Me.chkRemoveFilesConfirmation.Name = "chkRemoveFilesConfirmation"
        Me.chkRemoveFilesConfirmation.Size = New System.Drawing.Size(415, 17)
        Me.chkRemoveFilesConfirmation.TabIndex = 33
        Me.chkRemoveFilesConfirmation.TabStop = False
        Me.chkRemoveFilesConfirmation.Text = "Show confirmation to remove files when copying from 'Secure List' to 'Delete List" & _
            "'."
        Me.chkRemoveFilesConfirmation.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbES_SystemTray)
        Me.Panel2.Controls.Add(Me.rbES_Minimize)
        Me.Panel2.Controls.Add(Me.rbES_Normal)
        Me.Panel2.Location = New System.Drawing.Point(16, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(440, 56)
        Me.Panel2.TabIndex = 31
        '
        'rbES_SystemTray
        '
        Me.rbES_SystemTray.AutoSize = True
        Me.rbES_SystemTray.Location = New System.Drawing.Point(0, 32)
        Me.rbES_SystemTray.Name = "rbES_SystemTray"
        Me.rbES_SystemTray.Size = New System.Drawing.Size(234, 17)
        Me.rbES_SystemTray.TabIndex = 2
        Me.rbES_SystemTray.Text = "Minimize the window into the system tray..."
        Me.rbES_SystemTray.UseVisualStyleBackColor = True
        '
        'rbES_Minimize
        '
        Me.rbES_Minimize.AutoSize = True
        Me.rbES_Minimize.Location = New System.Drawing.Point(0, 16)
        Me.rbES_Minimize.Name = "rbES_Minimize"
        Me.rbES_Minimize.Size = New System.Drawing.Size(205, 17)
        Me.rbES_Minimize.TabIndex = 1
        Me.rbES_Minimize.Text = "Minimize the window to the taskbar..."
        Me.rbES_Minimize.UseVisualStyleBackColor = True
        '
        'rbES_Normal
        '
        Me.rbES_Normal.AutoSize = True
        Me.rbES_Normal.Location = New System.Drawing.Point(0, 0)
        Me.rbES_Normal.Name = "rbES_Normal"
        Me.rbES_Normal.Size = New System.Drawing.Size(199, 17)
        Me.rbES_Normal.TabIndex = 0
        Me.rbES_Normal.Text = "Leave the window in normal focus..."
        Me.rbES_Normal.UseVisualStyleBackColor = True
        '
        'CtlLabelLine11
        '
        Me.CtlLabelLine11.Caption = "Engine(s) settings (for when one is started):"
        Me.CtlLabelLine11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine11.Location = New System.Drawing.Point(0, 120)
        Me.CtlLabelLine11.Name = "CtlLabelLine11"
        Me.CtlLabelLine11.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine11.TabIndex = 25
        Me.CtlLabelLine11.TabStop = False
        '
        'CtlLabelLine2
        '
        Me.CtlLabelLine2.Caption = "Standard confirmations:"
        Me.CtlLabelLine2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlLabelLine2.Location = New System.Drawing.Point(0, 0)
        Me.CtlLabelLine2.Name = "CtlLabelLine2"
        Me.CtlLabelLine2.Size = New System.Drawing.Size(464, 13)
        Me.CtlLabelLine2.TabIndex = 23
        Me.CtlLabelLine2.TabStop = False
        '
        'chkSaveConfirmation
        '
        Me.chkSaveConfirmation.AutoSize = True
        Me.chkSaveConfirmation.Location = New System.Drawing.Point(16, 40)
        Me.chkSaveConfirmation.Name = "chkSaveConfirmation"
        Me.chkSaveConfirmation.Size = New System.Drawing.Size(385, 17)
        Me.chkSaveConfirmation.TabIndex = 20
        Me.chkSaveConfirmation.TabStop = False
        Me.chkSaveConfirmation.Text = "Show save confirmation (on exit) when the 'Secure Files' list is not saved..."
        Me.chkSaveConfirmation.UseVisualStyleBackColor = True
        '
        'chkExitConfirmation
        '
        Me.chkExitConfirmation.AutoSize = True
        Me.chkExitConfirmation.Location = New System.Drawing.Point(16, 24)
        Me.chkExitConfirmation.Name = "chkExitConfirmation"
        Me.chkExitConfirmation.Size = New System.Drawing.Size(293, 17)
        Me.chkExitConfirmation.TabIndex = 19
        Me.chkExitConfirmation.TabStop = False
        Me.chkExitConfirmation.Text = "Show exit confirmation when the engines are running..."
        Me.chkExitConfirmation.UseVisualStyleBackColor = True
        '
        'bFinish
        '
        Me.bFinish.Location = New System.Drawing.Point(328, 368)
        Me.bFinish.Name = "bFinish"
        Me.bFinish.Size = New System.Drawing.Size(72, 24)
        Me.bFinish.TabIndex = 7
        Me.bFinish.Text = "&Finish"
        Me.bFinish.UseVisualStyleBackColor = True
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.Location = New System.Drawing.Point(408, 368)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 8
        Me.bClose.Text = "&Close"
        Me.bClose.UseVisualStyleBackColor = True
        '
        'CtlWidthLine2
        '
        Me.CtlWidthLine2.Location = New System.Drawing.Point(16, 344)
        Me.CtlWidthLine2.Name = "CtlWidthLine2"
        Me.CtlWidthLine2.Size = New System.Drawing.Size(464, 16)
        Me.CtlWidthLine2.TabIndex = 9
        Me.CtlWidthLine2.TabStop = False
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(0, 64)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(528, 16)
        Me.CtlWidthLine1.TabIndex = 1
        Me.CtlWidthLine1.TabStop = False
        '
        'FrmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 409)
        Me.ControlBox = False
        Me.Controls.Add(Me.CtlWidthLine2)
        Me.Controls.Add(Me.bFinish)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Controls.Add(Me.pSEC_StartUp)
        Me.Controls.Add(Me.pSEC_Advanced)
        Me.Controls.Add(Me.pSEC_Settings)
        Me.Controls.Add(Me.pSEC_Defaults)
        Me.Controls.Add(Me.pSEC_Recent)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.Panel1.ResumeLayout(False)
        Me.pAdvanced.ResumeLayout(False)
        Me.pAdvanced.PerformLayout()
        CType(Me.picAdvanced, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pStartUp.ResumeLayout(False)
        Me.pStartUp.PerformLayout()
        CType(Me.picStartup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pRecent.ResumeLayout(False)
        Me.pRecent.PerformLayout()
        CType(Me.picRecent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pDefaults.ResumeLayout(False)
        Me.pDefaults.PerformLayout()
        CType(Me.picDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pSettings.ResumeLayout(False)
        Me.pSettings.PerformLayout()
        CType(Me.picSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pSEC_Advanced.ResumeLayout(False)
        Me.pSEC_Advanced.PerformLayout()
        Me.pSEC_StartUp.ResumeLayout(False)
        Me.pSEC_StartUp.PerformLayout()
        Me.pLaunching.ResumeLayout(False)
        Me.pLaunching.PerformLayout()
        Me.pSEC_Recent.ResumeLayout(False)
        Me.pSEC_Recent.PerformLayout()
        CType(Me.nudRecentLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRecentFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pSEC_Defaults.ResumeLayout(False)
        Me.pSEC_Defaults.PerformLayout()
        CType(Me.nudEncryptFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWipeFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pSEC_Settings.ResumeLayout(False)
        Me.pSEC_Settings.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pSettings As System.Windows.Forms.Panel
    Friend WithEvents lblSettings As System.Windows.Forms.Label
    Friend WithEvents picSettings As System.Windows.Forms.PictureBox
    Friend WithEvents pDefaults As System.Windows.Forms.Panel
    Friend WithEvents lblDefaults As System.Windows.Forms.Label
    Friend WithEvents picDefaults As System.Windows.Forms.PictureBox
    Friend WithEvents pRecent As System.Windows.Forms.Panel
    Friend WithEvents lblRecent As System.Windows.Forms.Label
    Friend WithEvents picRecent As System.Windows.Forms.PictureBox
    Friend WithEvents pStartUp As System.Windows.Forms.Panel
    Friend WithEvents lblStartUp As System.Windows.Forms.Label
    Friend WithEvents picStartup As System.Windows.Forms.PictureBox
    Friend WithEvents pAdvanced As System.Windows.Forms.Panel
    Friend WithEvents lblAdvanced As System.Windows.Forms.Label
    Friend WithEvents picAdvanced As System.Windows.Forms.PictureBox
    Friend WithEvents CtlWidthLine1 As ctlWidthLine
    Friend WithEvents pSEC_Advanced As System.Windows.Forms.Panel
    Friend WithEvents pSEC_StartUp As System.Windows.Forms.Panel
    Friend WithEvents pSEC_Recent As System.Windows.Forms.Panel
    Friend WithEvents pSEC_Defaults As System.Windows.Forms.Panel
    Friend WithEvents pSEC_Settings As System.Windows.Forms.Panel
    Friend WithEvents CtlLabelLine4 As ctlLabelLine
    Friend WithEvents pLaunching As System.Windows.Forms.Panel
    Friend WithEvents rbSystemTray As System.Windows.Forms.RadioButton
    Friend WithEvents rbMinimized As System.Windows.Forms.RadioButton
    Friend WithEvents rbNormally As System.Windows.Forms.RadioButton
    Friend WithEvents rbDisableWS As System.Windows.Forms.RadioButton
    Friend WithEvents rbEnableWS As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtlLabelLine1 As ctlLabelLine
    Friend WithEvents chkShowSplashScreen As System.Windows.Forms.CheckBox
    Friend WithEvents CtlLabelLine2 As ctlLabelLine
    Friend WithEvents chkSaveConfirmation As System.Windows.Forms.CheckBox
    Friend WithEvents chkExitConfirmation As System.Windows.Forms.CheckBox
    Friend WithEvents chkWipeDeleteConfirmation As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbDeleteFiles As System.Windows.Forms.ComboBox
    Friend WithEvents cbSecureFiles As System.Windows.Forms.ComboBox
    Friend WithEvents CtlLabelLine8 As ctlLabelLine
    Friend WithEvents CtlLabelLine6 As ctlLabelLine
    Friend WithEvents CtlLabelLine7 As ctlLabelLine
    Friend WithEvents bResetSearchHistory As System.Windows.Forms.Button
    Friend WithEvents bResetRecentLists As System.Windows.Forms.Button
    Friend WithEvents bResetRecentFiles As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtlLabelLine9 As ctlLabelLine
    Friend WithEvents chkMultipleInstances As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowDLL As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowEXE As System.Windows.Forms.CheckBox
    Friend WithEvents CtlLabelLine10 As ctlLabelLine
    Friend WithEvents bFinish As System.Windows.Forms.Button
    Friend WithEvents bClose As System.Windows.Forms.Button
    Friend WithEvents CtlWidthLine2 As ctlWidthLine
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbES_SystemTray As System.Windows.Forms.RadioButton
    Friend WithEvents rbES_Minimize As System.Windows.Forms.RadioButton
    Friend WithEvents rbES_Normal As System.Windows.Forms.RadioButton
    Friend WithEvents CtlLabelLine11 As ctlLabelLine
    Friend WithEvents chkProgramSecurityConfirmation As System.Windows.Forms.CheckBox
    Friend WithEvents nudWipeFiles As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudEncryptFiles As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkLockEmptyFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemoveFilesConfirmation As System.Windows.Forms.CheckBox
    Friend WithEvents nudRecentLists As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudRecentFiles As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CtlLabelLine12 As ctlLabelLine
    Friend WithEvents chkRememberLogs As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseSystemTraySupport As System.Windows.Forms.CheckBox
    Friend WithEvents chkRecursiveScan As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbMonitoring As System.Windows.Forms.ComboBox
    Friend WithEvents chkStartUp_ProgramSecurity As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartUp_Monitoring As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartUp_SecureFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkRecursiveMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents chkRememberWindowPosition As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowToolTips As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreateTimeStamp As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableEventLogging As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSystemTrayWarning As System.Windows.Forms.CheckBox
End Class
