Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
		Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAddList = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAddFiles = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAddDirectory = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine4 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuRecentFilenames = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRecentLists = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine5 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine7 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDeleteDeadFiles = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDeleteDuplicateFiles = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine10 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuLockLists = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuShowStatusBar = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuShowColumnHeaders = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuSectionSecureFiles = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSectionDeleteFiles = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSectionLogs = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAlwaysOnTop = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuReportBug = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLineReportBug = New System.Windows.Forms.ToolStripSeparator
		Me.MenuItem7 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem
		Me.MenuItem9 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAboutWindows = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.lstvSecureFiles = New System.Windows.Forms.ListView
		Me.chName = New System.Windows.Forms.ColumnHeader
		Me.chStatus = New System.Windows.Forms.ColumnHeader
		Me.chFilename = New System.Windows.Forms.ColumnHeader
		Me.cmSecureFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuNew2 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuStatusLock = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStatusEncrypt = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStatusIgnore = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuSecureDelete = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuIgnore = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDeleteOnly = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuWipeAndDelete = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEncryptAndDelete = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMonitoring = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMonitorLocation = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDelete2 = New System.Windows.Forms.ToolStripMenuItem
		Me.ilImages = New System.Windows.Forms.ImageList(Me.components)
		Me.niSystemTray = New System.Windows.Forms.NotifyIcon(Me.components)
		Me.cmSysTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuAbout2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAboutWindows2 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOpenWnd = New System.Windows.Forms.ToolStripMenuItem
		Me.MenuItem11 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuStart2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStop2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine11 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOptions2 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit2 = New System.Windows.Forms.ToolStripMenuItem
		Me.lstvDeleteFiles = New System.Windows.Forms.ListView
		Me.chName2 = New System.Windows.Forms.ColumnHeader
		Me.chStatus2 = New System.Windows.Forms.ColumnHeader
		Me.chFilename2 = New System.Windows.Forms.ColumnHeader
		Me.cmDeleteFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuNew3 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDF_StatusIgnore = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDF_StatusDeleteOnly = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDF_StatusWipeAndDelete = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDF_StatusEncryptAndDelete = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDelete3 = New System.Windows.Forms.ToolStripMenuItem
		Me.txtLogs = New System.Windows.Forms.TextBox
		Me.cmLogs = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
		Me.tmrTimer = New System.Windows.Forms.Timer(Me.components)
		Me.ttToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.llProtect = New System.Windows.Forms.LinkLabel
		Me.llOptions = New System.Windows.Forms.LinkLabel
		Me.llStop = New System.Windows.Forms.LinkLabel
		Me.llStart = New System.Windows.Forms.LinkLabel
		Me.pSecureFiles = New System.Windows.Forms.Panel
		Me.llNoSecureFiles = New System.Windows.Forms.LinkLabel
		Me.pDeleteFiles = New System.Windows.Forms.Panel
		Me.llNoDeleteFiles = New System.Windows.Forms.LinkLabel
		Me.lstvDirectories = New System.Windows.Forms.ListView
		Me.chDirectory = New System.Windows.Forms.ColumnHeader
		Me.chStatus4 = New System.Windows.Forms.ColumnHeader
		Me.cmMonitoring = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuAddDirectory2 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuMon_Enabled = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMon_Disabled = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDelete5 = New System.Windows.Forms.ToolStripMenuItem
		Me.pMonitoring = New System.Windows.Forms.Panel
		Me.llNoDirectories = New System.Windows.Forms.LinkLabel
		Me.scMonitoring = New System.Windows.Forms.SplitContainer
		Me.lblNoMonitoringLogs = New System.Windows.Forms.Label
		Me.txtMonitoring = New System.Windows.Forms.TextBox
		Me.lstvPrograms = New System.Windows.Forms.ListView
		Me.chProgramName = New System.Windows.Forms.ColumnHeader
		Me.chExtension = New System.Windows.Forms.ColumnHeader
		Me.chStatus3 = New System.Windows.Forms.ColumnHeader
		Me.cmPrograms = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuAddProgram2 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuStatusEnabled = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStatusDisabled = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDelete4 = New System.Windows.Forms.ToolStripMenuItem
		Me.pProgramSecurity = New System.Windows.Forms.Panel
		Me.llNoPrograms = New System.Windows.Forms.LinkLabel
		Me.picS_Monitoring = New System.Windows.Forms.PictureBox
		Me.pSP_Monitoring = New System.Windows.Forms.Panel
		Me.llMonitoring = New System.Windows.Forms.Label
		Me.picS_Logs = New System.Windows.Forms.PictureBox
		Me.picS_ProgramSecurity = New System.Windows.Forms.PictureBox
		Me.picS_DeleteFiles = New System.Windows.Forms.PictureBox
		Me.picS_SecureFiles = New System.Windows.Forms.PictureBox
		Me.pSP_ProgramSecurity = New System.Windows.Forms.Panel
		Me.llProgramSecurity = New System.Windows.Forms.Label
		Me.pSP_Logs = New System.Windows.Forms.Panel
		Me.llLogs = New System.Windows.Forms.Label
		Me.pSP_DeleteFiles = New System.Windows.Forms.Panel
		Me.llDeleteFiles = New System.Windows.Forms.Label
		Me.pSP_SecureFiles = New System.Windows.Forms.Panel
		Me.llSecureFiles = New System.Windows.Forms.Label
		Me.tmrMenuText = New System.Windows.Forms.Timer(Me.components)
		Me.mmMainMenu = New System.Windows.Forms.MenuStrip
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAddProgram = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCopy2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine6 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuLine8 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuSelectAll2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEngine = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStart = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStop = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLine9 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDF_Delete = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuProtection = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuProtect = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuProtectLine1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuCreatePassword = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuProtectLine2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuReset = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuShowSidePanel = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuShowSearchField = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuShowFileInformationPanel = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSectionMonitoring = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSectionProgramSecurity = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNewInstance = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuCenter = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPurchase = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLineReg = New System.Windows.Forms.ToolStripSeparator
		Me.mnuValretia = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHomepage = New System.Windows.Forms.ToolStripMenuItem
		Me.mnufsLockHomepage = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuForum = New System.Windows.Forms.ToolStripMenuItem
		Me.HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.HToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.HToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
		Me.HToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
		Me.HToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
		Me.HToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
		Me.pLogs = New System.Windows.Forms.Panel
		Me.llNoLogs = New System.Windows.Forms.LinkLabel
		Me.pSide = New System.Windows.Forms.Panel
		Me.pFileInfo = New System.Windows.Forms.Panel
		Me.lblModified = New System.Windows.Forms.Label
		Me.lblAccessed = New System.Windows.Forms.Label
		Me.lblCreated = New System.Windows.Forms.Label
		Me.lblSize = New System.Windows.Forms.Label
		Me.lblDescription = New System.Windows.Forms.Label
		Me.pTop = New System.Windows.Forms.Panel
		Me.pButtons = New System.Windows.Forms.Panel
		Me.PictureBox2 = New System.Windows.Forms.PictureBox
		Me.picMain = New System.Windows.Forms.PictureBox
		Me.ssStatusbar = New System.Windows.Forms.Panel
		Me.pSideStatus = New System.Windows.Forms.Panel
		Me.ssProgress = New System.Windows.Forms.ProgressBar
		Me.ssFilesInList = New System.Windows.Forms.Label
		Me.ssStatus = New System.Windows.Forms.Label
		Me.pSearch = New System.Windows.Forms.Panel
		Me.cbSearch = New System.Windows.Forms.ComboBox
		Me.bSearch = New System.Windows.Forms.Button
		Me.llSearch = New System.Windows.Forms.Label
		Me.picCorner = New System.Windows.Forms.PictureBox
		Me.picWnd = New System.Windows.Forms.PictureBox
		Me.cmSecureFiles.SuspendLayout()
		Me.cmSysTray.SuspendLayout()
		Me.cmDeleteFiles.SuspendLayout()
		Me.cmLogs.SuspendLayout()
		Me.pSecureFiles.SuspendLayout()
		Me.pDeleteFiles.SuspendLayout()
		Me.cmMonitoring.SuspendLayout()
		Me.pMonitoring.SuspendLayout()
		Me.scMonitoring.Panel1.SuspendLayout()
		Me.scMonitoring.Panel2.SuspendLayout()
		Me.scMonitoring.SuspendLayout()
		Me.cmPrograms.SuspendLayout()
		Me.pProgramSecurity.SuspendLayout()
		CType(Me.picS_Monitoring, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pSP_Monitoring.SuspendLayout()
		CType(Me.picS_Logs, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picS_ProgramSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picS_DeleteFiles, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picS_SecureFiles, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pSP_ProgramSecurity.SuspendLayout()
		Me.pSP_Logs.SuspendLayout()
		Me.pSP_DeleteFiles.SuspendLayout()
		Me.pSP_SecureFiles.SuspendLayout()
		Me.mmMainMenu.SuspendLayout()
		Me.pLogs.SuspendLayout()
		Me.pSide.SuspendLayout()
		Me.pFileInfo.SuspendLayout()
		Me.pTop.SuspendLayout()
		Me.pButtons.SuspendLayout()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ssStatusbar.SuspendLayout()
		Me.pSideStatus.SuspendLayout()
		Me.pSearch.SuspendLayout()
		CType(Me.picCorner, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picWnd, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'mnuNew
		'
		Me.mnuNew.Image = CType(resources.GetObject("mnuNew.Image"), System.Drawing.Image)
		Me.mnuNew.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuNew.Name = "mnuNew"
		Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
		Me.mnuNew.Size = New System.Drawing.Size(152, 22)
		Me.mnuNew.Text = "&New..."
		'
		'mnuLine1
		'
		Me.mnuLine1.Name = "mnuLine1"
		Me.mnuLine1.Size = New System.Drawing.Size(149, 6)
		'
		'mnuAddList
		'
		Me.mnuAddList.Name = "mnuAddList"
		Me.mnuAddList.Size = New System.Drawing.Size(152, 22)
		Me.mnuAddList.Text = "Add &List..."
		'
		'mnuAddFiles
		'
		Me.mnuAddFiles.Name = "mnuAddFiles"
		Me.mnuAddFiles.Size = New System.Drawing.Size(152, 22)
		Me.mnuAddFiles.Text = "Add &Files..."
		'
		'mnuAddDirectory
		'
		Me.mnuAddDirectory.Name = "mnuAddDirectory"
		Me.mnuAddDirectory.Size = New System.Drawing.Size(152, 22)
		Me.mnuAddDirectory.Text = "Add &Directory..."
		'
		'mnuLine2
		'
		Me.mnuLine2.Name = "mnuLine2"
		Me.mnuLine2.Size = New System.Drawing.Size(149, 6)
		'
		'mnuOpen
		'
		Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
		Me.mnuOpen.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuOpen.Name = "mnuOpen"
		Me.mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
		Me.mnuOpen.Size = New System.Drawing.Size(152, 22)
		Me.mnuOpen.Text = "&Open..."
		'
		'mnuLine3
		'
		Me.mnuLine3.Name = "mnuLine3"
		Me.mnuLine3.Size = New System.Drawing.Size(149, 6)
		'
		'mnuSave
		'
		Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
		Me.mnuSave.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
		Me.mnuSave.Size = New System.Drawing.Size(152, 22)
		Me.mnuSave.Text = "&Save..."
		'
		'mnuSaveAs
		'
		Me.mnuSaveAs.Name = "mnuSaveAs"
		Me.mnuSaveAs.Size = New System.Drawing.Size(152, 22)
		Me.mnuSaveAs.Text = "Save &As..."
		'
		'mnuLine4
		'
		Me.mnuLine4.Name = "mnuLine4"
		Me.mnuLine4.Size = New System.Drawing.Size(149, 6)
		'
		'mnuRecentFilenames
		'
		Me.mnuRecentFilenames.Name = "mnuRecentFilenames"
		Me.mnuRecentFilenames.Size = New System.Drawing.Size(152, 22)
		Me.mnuRecentFilenames.Text = "&Recent Files:"
		'
		'mnuRecentLists
		'
		Me.mnuRecentLists.Name = "mnuRecentLists"
		Me.mnuRecentLists.Size = New System.Drawing.Size(152, 22)
		Me.mnuRecentLists.Text = "Recent &Lists:"
		'
		'mnuLine5
		'
		Me.mnuLine5.Name = "mnuLine5"
		Me.mnuLine5.Size = New System.Drawing.Size(149, 6)
		'
		'mnuExit
		'
		Me.mnuExit.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
		Me.mnuExit.Size = New System.Drawing.Size(152, 22)
		Me.mnuExit.Text = "E&xit"
		'
		'mnuDelete
		'
		Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
		Me.mnuDelete.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuDelete.Name = "mnuDelete"
		Me.mnuDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
		Me.mnuDelete.Size = New System.Drawing.Size(195, 22)
		Me.mnuDelete.Text = "&Delete..."
		'
		'mnuLine7
		'
		Me.mnuLine7.Name = "mnuLine7"
		Me.mnuLine7.Size = New System.Drawing.Size(192, 6)
		'
		'mnuDeleteDeadFiles
		'
		Me.mnuDeleteDeadFiles.Name = "mnuDeleteDeadFiles"
		Me.mnuDeleteDeadFiles.Size = New System.Drawing.Size(195, 22)
		Me.mnuDeleteDeadFiles.Text = "Delete:  Dead &Files..."
		'
		'mnuDeleteDuplicateFiles
		'
		Me.mnuDeleteDuplicateFiles.Name = "mnuDeleteDuplicateFiles"
		Me.mnuDeleteDuplicateFiles.Size = New System.Drawing.Size(195, 22)
		Me.mnuDeleteDuplicateFiles.Text = "Delete:  D&uplicate Files..."
		'
		'mnuLine10
		'
		Me.mnuLine10.Name = "mnuLine10"
		Me.mnuLine10.Size = New System.Drawing.Size(177, 6)
		'
		'mnuLockLists
		'
		Me.mnuLockLists.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuLockLists.Name = "mnuLockLists"
		Me.mnuLockLists.Size = New System.Drawing.Size(180, 22)
		Me.mnuLockLists.Text = "&Lock Lists (on start)..."
		'
		'mnuShowStatusBar
		'
		Me.mnuShowStatusBar.Name = "mnuShowStatusBar"
		Me.mnuShowStatusBar.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
		Me.mnuShowStatusBar.Size = New System.Drawing.Size(237, 22)
		Me.mnuShowStatusBar.Text = "Show &Status Bar..."
		'
		'mnuShowColumnHeaders
		'
		Me.mnuShowColumnHeaders.Name = "mnuShowColumnHeaders"
		Me.mnuShowColumnHeaders.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
		Me.mnuShowColumnHeaders.Size = New System.Drawing.Size(237, 22)
		Me.mnuShowColumnHeaders.Text = "Show &Column Headers..."
		'
		'ToolStripMenuItem12
		'
		Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
		Me.ToolStripMenuItem12.Size = New System.Drawing.Size(234, 6)
		'
		'mnuSectionSecureFiles
		'
		Me.mnuSectionSecureFiles.Name = "mnuSectionSecureFiles"
		Me.mnuSectionSecureFiles.Size = New System.Drawing.Size(237, 22)
		Me.mnuSectionSecureFiles.Text = "Section:  Secure &Files..."
		'
		'mnuSectionDeleteFiles
		'
		Me.mnuSectionDeleteFiles.Name = "mnuSectionDeleteFiles"
		Me.mnuSectionDeleteFiles.Size = New System.Drawing.Size(237, 22)
		Me.mnuSectionDeleteFiles.Text = "Section:  &Delete Files..."
		'
		'mnuSectionLogs
		'
		Me.mnuSectionLogs.Name = "mnuSectionLogs"
		Me.mnuSectionLogs.Size = New System.Drawing.Size(237, 22)
		Me.mnuSectionLogs.Text = "Section:  &Logs..."
		'
		'mnuAlwaysOnTop
		'
		Me.mnuAlwaysOnTop.Name = "mnuAlwaysOnTop"
		Me.mnuAlwaysOnTop.Size = New System.Drawing.Size(158, 22)
		Me.mnuAlwaysOnTop.Text = "&Always On Top..."
		'
		'mnuReportBug
		'
		Me.mnuReportBug.Name = "mnuReportBug"
		Me.mnuReportBug.Size = New System.Drawing.Size(177, 22)
		Me.mnuReportBug.Text = "&Report Bug..."
		'
		'mnuLineReportBug
		'
		Me.mnuLineReportBug.Name = "mnuLineReportBug"
		Me.mnuLineReportBug.Size = New System.Drawing.Size(174, 6)
		'
		'MenuItem7
		'
		Me.MenuItem7.MergeIndex = 2
		Me.MenuItem7.Name = "MenuItem7"
		Me.MenuItem7.Size = New System.Drawing.Size(174, 6)
		'
		'mnuCheckForUpdates
		'
		Me.mnuCheckForUpdates.MergeIndex = 3
		Me.mnuCheckForUpdates.Name = "mnuCheckForUpdates"
		Me.mnuCheckForUpdates.Size = New System.Drawing.Size(177, 22)
		Me.mnuCheckForUpdates.Text = "&Check For Updates..."
		'
		'MenuItem9
		'
		Me.MenuItem9.MergeIndex = 4
		Me.MenuItem9.Name = "MenuItem9"
		Me.MenuItem9.Size = New System.Drawing.Size(174, 6)
		'
		'mnuAboutWindows
		'
		Me.mnuAboutWindows.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuAboutWindows.MergeIndex = 5
		Me.mnuAboutWindows.Name = "mnuAboutWindows"
		Me.mnuAboutWindows.Size = New System.Drawing.Size(177, 22)
		Me.mnuAboutWindows.Text = "About &Windows..."
		'
		'mnuAbout
		'
		Me.mnuAbout.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuAbout.MergeIndex = 6
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(177, 22)
		Me.mnuAbout.Text = "&About fsLock..."
		'
		'lstvSecureFiles
		'
		Me.lstvSecureFiles.AllowDrop = True
		Me.lstvSecureFiles.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lstvSecureFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chStatus, Me.chFilename})
		Me.lstvSecureFiles.ContextMenuStrip = Me.cmSecureFiles
		Me.lstvSecureFiles.FullRowSelect = True
		Me.lstvSecureFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.lstvSecureFiles.HideSelection = False
		Me.lstvSecureFiles.Location = New System.Drawing.Point(0, 0)
		Me.lstvSecureFiles.Name = "lstvSecureFiles"
		Me.lstvSecureFiles.Size = New System.Drawing.Size(499, 182)
		Me.lstvSecureFiles.SmallImageList = Me.ilImages
		Me.lstvSecureFiles.TabIndex = 2
		Me.lstvSecureFiles.TabStop = False
		Me.ttToolTip.SetToolTip(Me.lstvSecureFiles, "Drop files here")
		Me.lstvSecureFiles.UseCompatibleStateImageBehavior = False
		Me.lstvSecureFiles.View = System.Windows.Forms.View.Details
		'
		'chName
		'
		Me.chName.Text = "Name:"
		Me.chName.Width = 119
		'
		'chStatus
		'
		Me.chStatus.Text = "Status:"
		Me.chStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.chStatus.Width = 90
		'
		'chFilename
		'
		Me.chFilename.Text = "Filename:"
		Me.chFilename.Width = 252
		'
		'cmSecureFiles
		'
		Me.cmSecureFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew2, Me.ToolStripMenuItem7, Me.mnuStatusLock, Me.mnuStatusEncrypt, Me.mnuStatusIgnore, Me.ToolStripMenuItem8, Me.mnuSecureDelete, Me.mnuMonitoring, Me.ToolStripSeparator6, Me.mnuDelete2})
		Me.cmSecureFiles.Name = "cmContext"
		Me.cmSecureFiles.Size = New System.Drawing.Size(165, 176)
		'
		'mnuNew2
		'
		Me.mnuNew2.Image = CType(resources.GetObject("mnuNew2.Image"), System.Drawing.Image)
		Me.mnuNew2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuNew2.Name = "mnuNew2"
		Me.mnuNew2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
		Me.mnuNew2.Size = New System.Drawing.Size(164, 22)
		Me.mnuNew2.Text = "&New..."
		'
		'ToolStripMenuItem7
		'
		Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
		Me.ToolStripMenuItem7.Size = New System.Drawing.Size(161, 6)
		'
		'mnuStatusLock
		'
		Me.mnuStatusLock.Name = "mnuStatusLock"
		Me.mnuStatusLock.Size = New System.Drawing.Size(164, 22)
		Me.mnuStatusLock.Text = "Status:  &Lock..."
		'
		'mnuStatusEncrypt
		'
		Me.mnuStatusEncrypt.Name = "mnuStatusEncrypt"
		Me.mnuStatusEncrypt.Size = New System.Drawing.Size(164, 22)
		Me.mnuStatusEncrypt.Text = "Status:  &Encrypt..."
		'
		'mnuStatusIgnore
		'
		Me.mnuStatusIgnore.Name = "mnuStatusIgnore"
		Me.mnuStatusIgnore.Size = New System.Drawing.Size(164, 22)
		Me.mnuStatusIgnore.Text = "Status:  &Ignore..."
		'
		'ToolStripMenuItem8
		'
		Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
		Me.ToolStripMenuItem8.Size = New System.Drawing.Size(161, 6)
		'
		'mnuSecureDelete
		'
		Me.mnuSecureDelete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIgnore, Me.mnuDeleteOnly, Me.mnuWipeAndDelete, Me.mnuEncryptAndDelete})
		Me.mnuSecureDelete.Name = "mnuSecureDelete"
		Me.mnuSecureDelete.Size = New System.Drawing.Size(164, 22)
		Me.mnuSecureDelete.Text = "&Secure Delete:"
		'
		'mnuIgnore
		'
		Me.mnuIgnore.Name = "mnuIgnore"
		Me.mnuIgnore.Size = New System.Drawing.Size(179, 22)
		Me.mnuIgnore.Text = "&Ignore..."
		'
		'mnuDeleteOnly
		'
		Me.mnuDeleteOnly.Name = "mnuDeleteOnly"
		Me.mnuDeleteOnly.Size = New System.Drawing.Size(179, 22)
		Me.mnuDeleteOnly.Text = "&Delete Only..."
		'
		'mnuWipeAndDelete
		'
		Me.mnuWipeAndDelete.Name = "mnuWipeAndDelete"
		Me.mnuWipeAndDelete.Size = New System.Drawing.Size(179, 22)
		Me.mnuWipeAndDelete.Text = "&Wipe And Delete..."
		'
		'mnuEncryptAndDelete
		'
		Me.mnuEncryptAndDelete.Name = "mnuEncryptAndDelete"
		Me.mnuEncryptAndDelete.Size = New System.Drawing.Size(179, 22)
		Me.mnuEncryptAndDelete.Text = "&Encrypt And Delete..."
		'
		'mnuMonitoring
		'
		Me.mnuMonitoring.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMonitorLocation})
		Me.mnuMonitoring.Name = "mnuMonitoring"
		Me.mnuMonitoring.Size = New System.Drawing.Size(164, 22)
		Me.mnuMonitoring.Text = "&Monitoring:"
		'
		'mnuMonitorLocation
		'
		Me.mnuMonitorLocation.Name = "mnuMonitorLocation"
		Me.mnuMonitorLocation.Size = New System.Drawing.Size(197, 22)
		Me.mnuMonitorLocation.Text = "Monitor File(s) &Location..."
		'
		'ToolStripSeparator6
		'
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(161, 6)
		'
		'mnuDelete2
		'
		Me.mnuDelete2.Image = CType(resources.GetObject("mnuDelete2.Image"), System.Drawing.Image)
		Me.mnuDelete2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuDelete2.Name = "mnuDelete2"
		Me.mnuDelete2.ShortcutKeys = System.Windows.Forms.Keys.Delete
		Me.mnuDelete2.Size = New System.Drawing.Size(164, 22)
		Me.mnuDelete2.Text = "&Delete..."
		'
		'ilImages
		'
		Me.ilImages.ImageStream = CType(resources.GetObject("ilImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ilImages.TransparentColor = System.Drawing.Color.Transparent
		Me.ilImages.Images.SetKeyName(0, "document.png")
		Me.ilImages.Images.SetKeyName(1, "folder.png")
		Me.ilImages.Images.SetKeyName(2, "program.png")
		Me.ilImages.Images.SetKeyName(3, "file_delete.png")
		'
		'niSystemTray
		'
		Me.niSystemTray.ContextMenuStrip = Me.cmSysTray
		Me.niSystemTray.Visible = True
		'
		'cmSysTray
		'
		Me.cmSysTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout2, Me.mnuAboutWindows2, Me.ToolStripMenuItem10, Me.mnuOpenWnd, Me.MenuItem11, Me.mnuStart2, Me.mnuStop2, Me.mnuLine11, Me.mnuOptions2, Me.ToolStripSeparator11, Me.mnuExit2})
		Me.cmSysTray.Name = "cmSysTray"
		Me.cmSysTray.Size = New System.Drawing.Size(162, 182)
		'
		'mnuAbout2
		'
		Me.mnuAbout2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuAbout2.MergeIndex = 0
		Me.mnuAbout2.Name = "mnuAbout2"
		Me.mnuAbout2.Size = New System.Drawing.Size(161, 22)
		Me.mnuAbout2.Text = "About &fsLock..."
		'
		'mnuAboutWindows2
		'
		Me.mnuAboutWindows2.MergeIndex = 1
		Me.mnuAboutWindows2.Name = "mnuAboutWindows2"
		Me.mnuAboutWindows2.Size = New System.Drawing.Size(161, 22)
		Me.mnuAboutWindows2.Text = "About &Windows..."
		'
		'ToolStripMenuItem10
		'
		Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
		Me.ToolStripMenuItem10.Size = New System.Drawing.Size(158, 6)
		'
		'mnuOpenWnd
		'
		Me.mnuOpenWnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mnuOpenWnd.MergeIndex = 5
		Me.mnuOpenWnd.Name = "mnuOpenWnd"
		Me.mnuOpenWnd.Size = New System.Drawing.Size(161, 22)
		Me.mnuOpenWnd.Text = "&Open"
		'
		'MenuItem11
		'
		Me.MenuItem11.MergeIndex = 6
		Me.MenuItem11.Name = "MenuItem11"
		Me.MenuItem11.Size = New System.Drawing.Size(158, 6)
		'
		'mnuStart2
		'
		Me.mnuStart2.Image = CType(resources.GetObject("mnuStart2.Image"), System.Drawing.Image)
		Me.mnuStart2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuStart2.Name = "mnuStart2"
		Me.mnuStart2.ShortcutKeys = System.Windows.Forms.Keys.F1
		Me.mnuStart2.Size = New System.Drawing.Size(161, 22)
		Me.mnuStart2.Text = "&Start..."
		'
		'mnuStop2
		'
		Me.mnuStop2.Image = CType(resources.GetObject("mnuStop2.Image"), System.Drawing.Image)
		Me.mnuStop2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuStop2.Name = "mnuStop2"
		Me.mnuStop2.ShortcutKeys = System.Windows.Forms.Keys.F2
		Me.mnuStop2.Size = New System.Drawing.Size(161, 22)
		Me.mnuStop2.Text = "S&top..."
		'
		'mnuLine11
		'
		Me.mnuLine11.Name = "mnuLine11"
		Me.mnuLine11.Size = New System.Drawing.Size(158, 6)
		'
		'mnuOptions2
		'
		Me.mnuOptions2.Image = CType(resources.GetObject("mnuOptions2.Image"), System.Drawing.Image)
		Me.mnuOptions2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuOptions2.Name = "mnuOptions2"
		Me.mnuOptions2.Size = New System.Drawing.Size(161, 22)
		Me.mnuOptions2.Text = "O&ptions..."
		'
		'ToolStripSeparator11
		'
		Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
		Me.ToolStripSeparator11.Size = New System.Drawing.Size(158, 6)
		'
		'mnuExit2
		'
		Me.mnuExit2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuExit2.MergeIndex = 7
		Me.mnuExit2.Name = "mnuExit2"
		Me.mnuExit2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
		Me.mnuExit2.Size = New System.Drawing.Size(161, 22)
		Me.mnuExit2.Text = "E&xit"
		'
		'lstvDeleteFiles
		'
		Me.lstvDeleteFiles.AllowDrop = True
		Me.lstvDeleteFiles.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lstvDeleteFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName2, Me.chStatus2, Me.chFilename2})
		Me.lstvDeleteFiles.ContextMenuStrip = Me.cmDeleteFiles
		Me.lstvDeleteFiles.FullRowSelect = True
		Me.lstvDeleteFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.lstvDeleteFiles.HideSelection = False
		Me.lstvDeleteFiles.Location = New System.Drawing.Point(0, 0)
		Me.lstvDeleteFiles.Name = "lstvDeleteFiles"
		Me.lstvDeleteFiles.Size = New System.Drawing.Size(499, 182)
		Me.lstvDeleteFiles.SmallImageList = Me.ilImages
		Me.lstvDeleteFiles.TabIndex = 4
		Me.lstvDeleteFiles.TabStop = False
		Me.ttToolTip.SetToolTip(Me.lstvDeleteFiles, "Drop files here")
		Me.lstvDeleteFiles.UseCompatibleStateImageBehavior = False
		Me.lstvDeleteFiles.View = System.Windows.Forms.View.Details
		'
		'chName2
		'
		Me.chName2.Text = "Name:"
		Me.chName2.Width = 119
		'
		'chStatus2
		'
		Me.chStatus2.Text = "Status:"
		Me.chStatus2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.chStatus2.Width = 90
		'
		'chFilename2
		'
		Me.chFilename2.Text = "Filename:"
		Me.chFilename2.Width = 252
		'
		'cmDeleteFiles
		'
		Me.cmDeleteFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew3, Me.ToolStripSeparator7, Me.mnuDF_StatusIgnore, Me.mnuDF_StatusDeleteOnly, Me.mnuDF_StatusWipeAndDelete, Me.mnuDF_StatusEncryptAndDelete, Me.ToolStripSeparator8, Me.mnuDelete3})
		Me.cmDeleteFiles.Name = "cmContext"
		Me.cmDeleteFiles.Size = New System.Drawing.Size(221, 148)
		'
		'mnuNew3
		'
		Me.mnuNew3.Image = CType(resources.GetObject("mnuNew3.Image"), System.Drawing.Image)
		Me.mnuNew3.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuNew3.Name = "mnuNew3"
		Me.mnuNew3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
		Me.mnuNew3.Size = New System.Drawing.Size(220, 22)
		Me.mnuNew3.Text = "&New..."
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(217, 6)
		'
		'mnuDF_StatusIgnore
		'
		Me.mnuDF_StatusIgnore.Name = "mnuDF_StatusIgnore"
		Me.mnuDF_StatusIgnore.Size = New System.Drawing.Size(220, 22)
		Me.mnuDF_StatusIgnore.Text = "Status:  &Ignore..."
		'
		'mnuDF_StatusDeleteOnly
		'
		Me.mnuDF_StatusDeleteOnly.Name = "mnuDF_StatusDeleteOnly"
		Me.mnuDF_StatusDeleteOnly.Size = New System.Drawing.Size(220, 22)
		Me.mnuDF_StatusDeleteOnly.Text = "Status:  Delete &Only..."
		'
		'mnuDF_StatusWipeAndDelete
		'
		Me.mnuDF_StatusWipeAndDelete.Name = "mnuDF_StatusWipeAndDelete"
		Me.mnuDF_StatusWipeAndDelete.Size = New System.Drawing.Size(220, 22)
		Me.mnuDF_StatusWipeAndDelete.Text = "Status:  &Wipe And Delete..."
		'
		'mnuDF_StatusEncryptAndDelete
		'
		Me.mnuDF_StatusEncryptAndDelete.Name = "mnuDF_StatusEncryptAndDelete"
		Me.mnuDF_StatusEncryptAndDelete.Size = New System.Drawing.Size(220, 22)
		Me.mnuDF_StatusEncryptAndDelete.Text = "Status:  &Encrypt And Delete..."
		'
		'ToolStripSeparator8
		'
		Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
		Me.ToolStripSeparator8.Size = New System.Drawing.Size(217, 6)
		'
		'mnuDelete3
		'
		Me.mnuDelete3.Image = CType(resources.GetObject("mnuDelete3.Image"), System.Drawing.Image)
		Me.mnuDelete3.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuDelete3.Name = "mnuDelete3"
		Me.mnuDelete3.ShortcutKeys = System.Windows.Forms.Keys.Delete
		Me.mnuDelete3.Size = New System.Drawing.Size(220, 22)
		Me.mnuDelete3.Text = "&Delete..."
		'
		'txtLogs
		'
		Me.txtLogs.BackColor = System.Drawing.SystemColors.Window
		Me.txtLogs.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtLogs.ContextMenuStrip = Me.cmLogs
		Me.txtLogs.HideSelection = False
		Me.txtLogs.Location = New System.Drawing.Point(0, 0)
		Me.txtLogs.Multiline = True
		Me.txtLogs.Name = "txtLogs"
		Me.txtLogs.ReadOnly = True
		Me.txtLogs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtLogs.Size = New System.Drawing.Size(499, 182)
		Me.txtLogs.TabIndex = 0
		Me.txtLogs.TabStop = False
		'
		'cmLogs
		'
		Me.cmLogs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopy, Me.ToolStripSeparator2, Me.mnuSelectAll})
		Me.cmLogs.Name = "cmLogs"
		Me.cmLogs.Size = New System.Drawing.Size(157, 54)
		'
		'mnuCopy
		'
		Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
		Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuCopy.Name = "mnuCopy"
		Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
		Me.mnuCopy.Size = New System.Drawing.Size(156, 22)
		Me.mnuCopy.Text = "&Copy"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(153, 6)
		'
		'mnuSelectAll
		'
		Me.mnuSelectAll.Name = "mnuSelectAll"
		Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
		Me.mnuSelectAll.Size = New System.Drawing.Size(156, 22)
		Me.mnuSelectAll.Text = "Select &All"
		'
		'llProtect
		'
		Me.llProtect.ActiveLinkColor = System.Drawing.Color.Black
		Me.llProtect.AutoSize = True
		Me.llProtect.DisabledLinkColor = System.Drawing.Color.Black
		Me.llProtect.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
		Me.llProtect.LinkColor = System.Drawing.Color.Black
		Me.llProtect.Location = New System.Drawing.Point(128, 5)
		Me.llProtect.Name = "llProtect"
		Me.llProtect.Size = New System.Drawing.Size(42, 13)
		Me.llProtect.TabIndex = 4
		Me.llProtect.TabStop = True
		Me.llProtect.Text = "Protect"
		Me.llProtect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ttToolTip.SetToolTip(Me.llProtect, "Start protection mode")
		Me.llProtect.VisitedLinkColor = System.Drawing.Color.Black
		'
		'llOptions
		'
		Me.llOptions.ActiveLinkColor = System.Drawing.Color.Black
		Me.llOptions.AutoSize = True
		Me.llOptions.DisabledLinkColor = System.Drawing.Color.Black
		Me.llOptions.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
		Me.llOptions.LinkColor = System.Drawing.Color.Black
		Me.llOptions.Location = New System.Drawing.Point(184, 5)
		Me.llOptions.Name = "llOptions"
		Me.llOptions.Size = New System.Drawing.Size(44, 13)
		Me.llOptions.TabIndex = 3
		Me.llOptions.TabStop = True
		Me.llOptions.Text = "Options"
		Me.llOptions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ttToolTip.SetToolTip(Me.llOptions, "View available options")
		Me.llOptions.VisitedLinkColor = System.Drawing.Color.Black
		'
		'llStop
		'
		Me.llStop.ActiveLinkColor = System.Drawing.Color.Black
		Me.llStop.AutoSize = True
		Me.llStop.DisabledLinkColor = System.Drawing.Color.Black
		Me.llStop.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
		Me.llStop.LinkColor = System.Drawing.Color.Black
		Me.llStop.Location = New System.Drawing.Point(80, 5)
		Me.llStop.Name = "llStop"
		Me.llStop.Size = New System.Drawing.Size(29, 13)
		Me.llStop.TabIndex = 2
		Me.llStop.TabStop = True
		Me.llStop.Text = "Stop"
		Me.llStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ttToolTip.SetToolTip(Me.llStop, "Stop the engine")
		Me.llStop.VisitedLinkColor = System.Drawing.Color.Black
		'
		'llStart
		'
		Me.llStart.ActiveLinkColor = System.Drawing.Color.Black
		Me.llStart.AutoSize = True
		Me.llStart.DisabledLinkColor = System.Drawing.Color.Black
		Me.llStart.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
		Me.llStart.LinkColor = System.Drawing.Color.Black
		Me.llStart.Location = New System.Drawing.Point(32, 5)
		Me.llStart.Name = "llStart"
		Me.llStart.Size = New System.Drawing.Size(31, 13)
		Me.llStart.TabIndex = 1
		Me.llStart.TabStop = True
		Me.llStart.Text = "Start"
		Me.llStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ttToolTip.SetToolTip(Me.llStart, "Start the engine")
		Me.llStart.VisitedLinkColor = System.Drawing.Color.Black
		'
		'pSecureFiles
		'
		Me.pSecureFiles.AllowDrop = True
		Me.pSecureFiles.Controls.Add(Me.llNoSecureFiles)
		Me.pSecureFiles.Controls.Add(Me.lstvSecureFiles)
		Me.pSecureFiles.Location = New System.Drawing.Point(200, 136)
		Me.pSecureFiles.Name = "pSecureFiles"
		Me.pSecureFiles.Size = New System.Drawing.Size(320, 312)
		Me.pSecureFiles.TabIndex = 10
		Me.ttToolTip.SetToolTip(Me.pSecureFiles, "Drop files here")
		'
		'llNoSecureFiles
		'
		Me.llNoSecureFiles.AllowDrop = True
		Me.llNoSecureFiles.DisabledLinkColor = System.Drawing.Color.Blue
		Me.llNoSecureFiles.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llNoSecureFiles.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
		Me.llNoSecureFiles.Location = New System.Drawing.Point(32, 192)
		Me.llNoSecureFiles.Name = "llNoSecureFiles"
		Me.llNoSecureFiles.Size = New System.Drawing.Size(264, 112)
		Me.llNoSecureFiles.TabIndex = 10
		Me.llNoSecureFiles.Text = "No files have been added yet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use the 'File' menu to add new files, or a " & _
			"directory of files to the list." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(You can also drag and drop files from window" & _
			"s explorer onto this window)"
		Me.llNoSecureFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ttToolTip.SetToolTip(Me.llNoSecureFiles, "Drop files here")
		Me.llNoSecureFiles.VisitedLinkColor = System.Drawing.Color.Blue
		'
		'pDeleteFiles
		'
		Me.pDeleteFiles.AllowDrop = True
		Me.pDeleteFiles.Controls.Add(Me.llNoDeleteFiles)
		Me.pDeleteFiles.Controls.Add(Me.lstvDeleteFiles)
		Me.pDeleteFiles.Location = New System.Drawing.Point(200, 136)
		Me.pDeleteFiles.Name = "pDeleteFiles"
		Me.pDeleteFiles.Size = New System.Drawing.Size(320, 312)
		Me.pDeleteFiles.TabIndex = 9
		Me.ttToolTip.SetToolTip(Me.pDeleteFiles, "Drop files here")
		'
		'llNoDeleteFiles
		'
		Me.llNoDeleteFiles.AllowDrop = True
		Me.llNoDeleteFiles.DisabledLinkColor = System.Drawing.Color.Blue
		Me.llNoDeleteFiles.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llNoDeleteFiles.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
		Me.llNoDeleteFiles.Location = New System.Drawing.Point(24, 192)
		Me.llNoDeleteFiles.Name = "llNoDeleteFiles"
		Me.llNoDeleteFiles.Size = New System.Drawing.Size(264, 112)
		Me.llNoDeleteFiles.TabIndex = 11
		Me.llNoDeleteFiles.Text = "No files have been added yet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use the 'File' menu to add new files, or a " & _
			"directory of files to the list." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(You can also drag and drop files from window" & _
			"s explorer onto this window)"
		Me.llNoDeleteFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ttToolTip.SetToolTip(Me.llNoDeleteFiles, "Drop files here")
		Me.llNoDeleteFiles.VisitedLinkColor = System.Drawing.Color.Blue
		'
		'lstvDirectories
		'
		Me.lstvDirectories.AllowDrop = True
		Me.lstvDirectories.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lstvDirectories.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDirectory, Me.chStatus4})
		Me.lstvDirectories.ContextMenuStrip = Me.cmMonitoring
		Me.lstvDirectories.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lstvDirectories.FullRowSelect = True
		Me.lstvDirectories.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.lstvDirectories.HideSelection = False
		Me.lstvDirectories.Location = New System.Drawing.Point(0, 0)
		Me.lstvDirectories.Name = "lstvDirectories"
		Me.lstvDirectories.Size = New System.Drawing.Size(272, 75)
		Me.lstvDirectories.SmallImageList = Me.ilImages
		Me.lstvDirectories.TabIndex = 8
		Me.lstvDirectories.TabStop = False
		Me.ttToolTip.SetToolTip(Me.lstvDirectories, "Click item to see details")
		Me.lstvDirectories.UseCompatibleStateImageBehavior = False
		Me.lstvDirectories.View = System.Windows.Forms.View.Details
		'
		'chDirectory
		'
		Me.chDirectory.Text = "Directory:"
		Me.chDirectory.Width = 91
		'
		'chStatus4
		'
		Me.chStatus4.Text = "Status:"
		Me.chStatus4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmMonitoring
		'
		Me.cmMonitoring.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddDirectory2, Me.ToolStripSeparator5, Me.mnuMon_Enabled, Me.mnuMon_Disabled, Me.ToolStripSeparator9, Me.mnuDelete5})
		Me.cmMonitoring.Name = "cmContext"
		Me.cmMonitoring.Size = New System.Drawing.Size(168, 104)
		'
		'mnuAddDirectory2
		'
		Me.mnuAddDirectory2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuAddDirectory2.Name = "mnuAddDirectory2"
		Me.mnuAddDirectory2.Size = New System.Drawing.Size(167, 22)
		Me.mnuAddDirectory2.Text = "&Add Directory..."
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(164, 6)
		'
		'mnuMon_Enabled
		'
		Me.mnuMon_Enabled.Name = "mnuMon_Enabled"
		Me.mnuMon_Enabled.Size = New System.Drawing.Size(167, 22)
		Me.mnuMon_Enabled.Text = "Status:  &Enabled..."
		'
		'mnuMon_Disabled
		'
		Me.mnuMon_Disabled.Name = "mnuMon_Disabled"
		Me.mnuMon_Disabled.Size = New System.Drawing.Size(167, 22)
		Me.mnuMon_Disabled.Text = "Status:  &Disabled..."
		'
		'ToolStripSeparator9
		'
		Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
		Me.ToolStripSeparator9.Size = New System.Drawing.Size(164, 6)
		'
		'mnuDelete5
		'
		Me.mnuDelete5.Image = CType(resources.GetObject("mnuDelete5.Image"), System.Drawing.Image)
		Me.mnuDelete5.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuDelete5.Name = "mnuDelete5"
		Me.mnuDelete5.ShortcutKeys = System.Windows.Forms.Keys.Delete
		Me.mnuDelete5.Size = New System.Drawing.Size(167, 22)
		Me.mnuDelete5.Text = "&Delete..."
		'
		'pMonitoring
		'
		Me.pMonitoring.AllowDrop = True
		Me.pMonitoring.Controls.Add(Me.llNoDirectories)
		Me.pMonitoring.Controls.Add(Me.scMonitoring)
		Me.pMonitoring.Location = New System.Drawing.Point(200, 136)
		Me.pMonitoring.Name = "pMonitoring"
		Me.pMonitoring.Size = New System.Drawing.Size(328, 344)
		Me.pMonitoring.TabIndex = 41
		Me.ttToolTip.SetToolTip(Me.pMonitoring, "Drop directories here")
		'
		'llNoDirectories
		'
		Me.llNoDirectories.DisabledLinkColor = System.Drawing.Color.Blue
		Me.llNoDirectories.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llNoDirectories.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
		Me.llNoDirectories.Location = New System.Drawing.Point(16, 224)
		Me.llNoDirectories.Name = "llNoDirectories"
		Me.llNoDirectories.Size = New System.Drawing.Size(304, 112)
		Me.llNoDirectories.TabIndex = 10
		Me.llNoDirectories.Text = "No directories have been added yet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use the 'File' m" & _
			"enu to add new directories to the list." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(You can also drag and drop directories fr" & _
			"om windows explorer onto this window)"
		Me.llNoDirectories.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ttToolTip.SetToolTip(Me.llNoDirectories, "Drop directories here")
		Me.llNoDirectories.VisitedLinkColor = System.Drawing.Color.Blue
		'
		'scMonitoring
		'
		Me.scMonitoring.Location = New System.Drawing.Point(16, 16)
		Me.scMonitoring.Name = "scMonitoring"
		Me.scMonitoring.Orientation = System.Windows.Forms.Orientation.Horizontal
		'
		'scMonitoring.Panel1
		'
		Me.scMonitoring.Panel1.Controls.Add(Me.lblNoMonitoringLogs)
		Me.scMonitoring.Panel1.Controls.Add(Me.txtMonitoring)
		'
		'scMonitoring.Panel2
		'
		Me.scMonitoring.Panel2.Controls.Add(Me.lstvDirectories)
		Me.scMonitoring.Panel2MinSize = 75
		Me.scMonitoring.Size = New System.Drawing.Size(272, 200)
		Me.scMonitoring.SplitterDistance = 121
		Me.scMonitoring.TabIndex = 0
		Me.scMonitoring.TabStop = False
		'
		'lblNoMonitoringLogs
		'
		Me.lblNoMonitoringLogs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNoMonitoringLogs.Location = New System.Drawing.Point(16, 0)
		Me.lblNoMonitoringLogs.Name = "lblNoMonitoringLogs"
		Me.lblNoMonitoringLogs.Size = New System.Drawing.Size(240, 112)
		Me.lblNoMonitoringLogs.TabIndex = 4
		Me.lblNoMonitoringLogs.Text = "No logs are available to be viewed." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Only when the engine is running" & _
			" can logs be viewed)"
		Me.lblNoMonitoringLogs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtMonitoring
		'
		Me.txtMonitoring.AllowDrop = True
		Me.txtMonitoring.BackColor = System.Drawing.SystemColors.Window
		Me.txtMonitoring.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtMonitoring.ContextMenuStrip = Me.cmLogs
		Me.txtMonitoring.Location = New System.Drawing.Point(0, 0)
		Me.txtMonitoring.Multiline = True
		Me.txtMonitoring.Name = "txtMonitoring"
		Me.txtMonitoring.ReadOnly = True
		Me.txtMonitoring.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtMonitoring.ShortcutsEnabled = False
		Me.txtMonitoring.Size = New System.Drawing.Size(272, 88)
		Me.txtMonitoring.TabIndex = 0
		Me.txtMonitoring.TabStop = False
		Me.ttToolTip.SetToolTip(Me.txtMonitoring, "Drop directories here")
		'
		'lstvPrograms
		'
		Me.lstvPrograms.AllowDrop = True
		Me.lstvPrograms.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lstvPrograms.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chProgramName, Me.chExtension, Me.chStatus3})
		Me.lstvPrograms.ContextMenuStrip = Me.cmPrograms
		Me.lstvPrograms.FullRowSelect = True
		Me.lstvPrograms.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.lstvPrograms.HideSelection = False
		Me.lstvPrograms.Location = New System.Drawing.Point(0, 0)
		Me.lstvPrograms.Name = "lstvPrograms"
		Me.lstvPrograms.Size = New System.Drawing.Size(499, 182)
		Me.lstvPrograms.SmallImageList = Me.ilImages
		Me.lstvPrograms.TabIndex = 7
		Me.lstvPrograms.TabStop = False
		Me.ttToolTip.SetToolTip(Me.lstvPrograms, "Drop programs here")
		Me.lstvPrograms.UseCompatibleStateImageBehavior = False
		Me.lstvPrograms.View = System.Windows.Forms.View.Details
		'
		'chProgramName
		'
		Me.chProgramName.Text = "Program Name:"
		Me.chProgramName.Width = 91
		'
		'chExtension
		'
		Me.chExtension.Text = "Extension:"
		Me.chExtension.Width = 70
		'
		'chStatus3
		'
		Me.chStatus3.Text = "Status:"
		Me.chStatus3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmPrograms
		'
		Me.cmPrograms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddProgram2, Me.ToolStripSeparator1, Me.mnuStatusEnabled, Me.mnuStatusDisabled, Me.ToolStripSeparator4, Me.mnuDelete4})
		Me.cmPrograms.Name = "cmContext"
		Me.cmPrograms.Size = New System.Drawing.Size(168, 104)
		'
		'mnuAddProgram2
		'
		Me.mnuAddProgram2.Image = CType(resources.GetObject("mnuAddProgram2.Image"), System.Drawing.Image)
		Me.mnuAddProgram2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuAddProgram2.Name = "mnuAddProgram2"
		Me.mnuAddProgram2.Size = New System.Drawing.Size(167, 22)
		Me.mnuAddProgram2.Text = "&Add Program..."
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(164, 6)
		'
		'mnuStatusEnabled
		'
		Me.mnuStatusEnabled.Name = "mnuStatusEnabled"
		Me.mnuStatusEnabled.Size = New System.Drawing.Size(167, 22)
		Me.mnuStatusEnabled.Text = "Status:  &Enabled..."
		'
		'mnuStatusDisabled
		'
		Me.mnuStatusDisabled.Name = "mnuStatusDisabled"
		Me.mnuStatusDisabled.Size = New System.Drawing.Size(167, 22)
		Me.mnuStatusDisabled.Text = "Status:  &Disabled..."
		'
		'ToolStripSeparator4
		'
		Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
		Me.ToolStripSeparator4.Size = New System.Drawing.Size(164, 6)
		'
		'mnuDelete4
		'
		Me.mnuDelete4.Image = CType(resources.GetObject("mnuDelete4.Image"), System.Drawing.Image)
		Me.mnuDelete4.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuDelete4.Name = "mnuDelete4"
		Me.mnuDelete4.ShortcutKeys = System.Windows.Forms.Keys.Delete
		Me.mnuDelete4.Size = New System.Drawing.Size(167, 22)
		Me.mnuDelete4.Text = "&Delete..."
		'
		'pProgramSecurity
		'
		Me.pProgramSecurity.AllowDrop = True
		Me.pProgramSecurity.Controls.Add(Me.llNoPrograms)
		Me.pProgramSecurity.Controls.Add(Me.lstvPrograms)
		Me.pProgramSecurity.Location = New System.Drawing.Point(200, 136)
		Me.pProgramSecurity.Name = "pProgramSecurity"
		Me.pProgramSecurity.Size = New System.Drawing.Size(512, 280)
		Me.pProgramSecurity.TabIndex = 38
		Me.ttToolTip.SetToolTip(Me.pProgramSecurity, "Drop programs here")
		'
		'llNoPrograms
		'
		Me.llNoPrograms.DisabledLinkColor = System.Drawing.Color.Blue
		Me.llNoPrograms.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llNoPrograms.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
		Me.llNoPrograms.Location = New System.Drawing.Point(56, 160)
		Me.llNoPrograms.Name = "llNoPrograms"
		Me.llNoPrograms.Size = New System.Drawing.Size(408, 112)
		Me.llNoPrograms.TabIndex = 10
		Me.llNoPrograms.Text = "No programs have been added yet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use the 'File' me" & _
			"nu to add new programs to the list." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(You can also drag and drop programs fro" & _
			"m windows explorer onto this window)"
		Me.llNoPrograms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ttToolTip.SetToolTip(Me.llNoPrograms, "Drop programs here")
		Me.llNoPrograms.VisitedLinkColor = System.Drawing.Color.Blue
		'
		'picS_Monitoring
		'
		Me.picS_Monitoring.BackColor = System.Drawing.Color.Transparent
		Me.picS_Monitoring.Image = CType(resources.GetObject("picS_Monitoring.Image"), System.Drawing.Image)
		Me.picS_Monitoring.Location = New System.Drawing.Point(26, 112)
		Me.picS_Monitoring.Name = "picS_Monitoring"
		Me.picS_Monitoring.Size = New System.Drawing.Size(7, 32)
		Me.picS_Monitoring.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picS_Monitoring.TabIndex = 10
		Me.picS_Monitoring.TabStop = False
		Me.ttToolTip.SetToolTip(Me.picS_Monitoring, "Monitors specific file locations for changes.")
		'
		'pSP_Monitoring
		'
		Me.pSP_Monitoring.BackColor = System.Drawing.Color.White
		Me.pSP_Monitoring.Controls.Add(Me.llMonitoring)
		Me.pSP_Monitoring.Location = New System.Drawing.Point(32, 112)
		Me.pSP_Monitoring.Name = "pSP_Monitoring"
		Me.pSP_Monitoring.Size = New System.Drawing.Size(152, 32)
		Me.pSP_Monitoring.TabIndex = 9
		Me.ttToolTip.SetToolTip(Me.pSP_Monitoring, "Monitors specific file locations for changes.")
		'
		'llMonitoring
		'
		Me.llMonitoring.Location = New System.Drawing.Point(8, 8)
		Me.llMonitoring.Name = "llMonitoring"
		Me.llMonitoring.Size = New System.Drawing.Size(136, 16)
		Me.llMonitoring.TabIndex = 0
		Me.llMonitoring.TabStop = True
		Me.llMonitoring.Text = "Monitoring:"
		Me.llMonitoring.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ttToolTip.SetToolTip(Me.llMonitoring, "Monitors specific file locations for changes.")
		'
		'picS_Logs
		'
		Me.picS_Logs.BackColor = System.Drawing.Color.Transparent
		Me.picS_Logs.Image = CType(resources.GetObject("picS_Logs.Image"), System.Drawing.Image)
		Me.picS_Logs.Location = New System.Drawing.Point(26, 192)
		Me.picS_Logs.Name = "picS_Logs"
		Me.picS_Logs.Size = New System.Drawing.Size(7, 32)
		Me.picS_Logs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picS_Logs.TabIndex = 8
		Me.picS_Logs.TabStop = False
		Me.ttToolTip.SetToolTip(Me.picS_Logs, "Shows a complete set of events that has happened in fsLock.")
		'
		'picS_ProgramSecurity
		'
		Me.picS_ProgramSecurity.BackColor = System.Drawing.Color.Transparent
		Me.picS_ProgramSecurity.Image = CType(resources.GetObject("picS_ProgramSecurity.Image"), System.Drawing.Image)
		Me.picS_ProgramSecurity.Location = New System.Drawing.Point(26, 152)
		Me.picS_ProgramSecurity.Name = "picS_ProgramSecurity"
		Me.picS_ProgramSecurity.Size = New System.Drawing.Size(7, 32)
		Me.picS_ProgramSecurity.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picS_ProgramSecurity.TabIndex = 7
		Me.picS_ProgramSecurity.TabStop = False
		Me.ttToolTip.SetToolTip(Me.picS_ProgramSecurity, "Blocks listed programs from tampering with files.")
		'
		'picS_DeleteFiles
		'
		Me.picS_DeleteFiles.BackColor = System.Drawing.Color.Transparent
		Me.picS_DeleteFiles.Image = CType(resources.GetObject("picS_DeleteFiles.Image"), System.Drawing.Image)
		Me.picS_DeleteFiles.Location = New System.Drawing.Point(26, 72)
		Me.picS_DeleteFiles.Name = "picS_DeleteFiles"
		Me.picS_DeleteFiles.Size = New System.Drawing.Size(7, 32)
		Me.picS_DeleteFiles.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picS_DeleteFiles.TabIndex = 6
		Me.picS_DeleteFiles.TabStop = False
		Me.ttToolTip.SetToolTip(Me.picS_DeleteFiles, "Securely wipes files clean from your hard-drive.")
		'
		'picS_SecureFiles
		'
		Me.picS_SecureFiles.BackColor = System.Drawing.Color.Transparent
		Me.picS_SecureFiles.Image = CType(resources.GetObject("picS_SecureFiles.Image"), System.Drawing.Image)
		Me.picS_SecureFiles.Location = New System.Drawing.Point(26, 32)
		Me.picS_SecureFiles.Name = "picS_SecureFiles"
		Me.picS_SecureFiles.Size = New System.Drawing.Size(7, 32)
		Me.picS_SecureFiles.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picS_SecureFiles.TabIndex = 5
		Me.picS_SecureFiles.TabStop = False
		Me.ttToolTip.SetToolTip(Me.picS_SecureFiles, "Locks and encrypts files added (prevents changes, deletion, etc).")
		'
		'pSP_ProgramSecurity
		'
		Me.pSP_ProgramSecurity.BackColor = System.Drawing.Color.White
		Me.pSP_ProgramSecurity.Controls.Add(Me.llProgramSecurity)
		Me.pSP_ProgramSecurity.Location = New System.Drawing.Point(32, 152)
		Me.pSP_ProgramSecurity.Name = "pSP_ProgramSecurity"
		Me.pSP_ProgramSecurity.Size = New System.Drawing.Size(152, 32)
		Me.pSP_ProgramSecurity.TabIndex = 3
		Me.ttToolTip.SetToolTip(Me.pSP_ProgramSecurity, "Blocks listed programs from tampering with files.")
		'
		'llProgramSecurity
		'
		Me.llProgramSecurity.Location = New System.Drawing.Point(8, 8)
		Me.llProgramSecurity.Name = "llProgramSecurity"
		Me.llProgramSecurity.Size = New System.Drawing.Size(136, 16)
		Me.llProgramSecurity.TabIndex = 0
		Me.llProgramSecurity.TabStop = True
		Me.llProgramSecurity.Text = "Program Security:"
		Me.llProgramSecurity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ttToolTip.SetToolTip(Me.llProgramSecurity, "Blocks listed programs from tampering with files.")
		'
		'pSP_Logs
		'
		Me.pSP_Logs.BackColor = System.Drawing.Color.White
		Me.pSP_Logs.Controls.Add(Me.llLogs)
		Me.pSP_Logs.Location = New System.Drawing.Point(32, 192)
		Me.pSP_Logs.Name = "pSP_Logs"
		Me.pSP_Logs.Size = New System.Drawing.Size(152, 32)
		Me.pSP_Logs.TabIndex = 2
		Me.ttToolTip.SetToolTip(Me.pSP_Logs, "Shows a complete set of events that has happened in fsLock.")
		'
		'llLogs
		'
		Me.llLogs.Location = New System.Drawing.Point(8, 8)
		Me.llLogs.Name = "llLogs"
		Me.llLogs.Size = New System.Drawing.Size(136, 16)
		Me.llLogs.TabIndex = 0
		Me.llLogs.TabStop = True
		Me.llLogs.Text = "Logs:"
		Me.llLogs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ttToolTip.SetToolTip(Me.llLogs, "Shows a complete set of events that has happened in fsLock.")
		'
		'pSP_DeleteFiles
		'
		Me.pSP_DeleteFiles.BackColor = System.Drawing.Color.White
		Me.pSP_DeleteFiles.Controls.Add(Me.llDeleteFiles)
		Me.pSP_DeleteFiles.Location = New System.Drawing.Point(32, 72)
		Me.pSP_DeleteFiles.Name = "pSP_DeleteFiles"
		Me.pSP_DeleteFiles.Size = New System.Drawing.Size(152, 32)
		Me.pSP_DeleteFiles.TabIndex = 1
		Me.ttToolTip.SetToolTip(Me.pSP_DeleteFiles, "Securely wipes files clean from your hard-drive.")
		'
		'llDeleteFiles
		'
		Me.llDeleteFiles.Location = New System.Drawing.Point(8, 8)
		Me.llDeleteFiles.Name = "llDeleteFiles"
		Me.llDeleteFiles.Size = New System.Drawing.Size(136, 16)
		Me.llDeleteFiles.TabIndex = 0
		Me.llDeleteFiles.TabStop = True
		Me.llDeleteFiles.Text = "Delete Files:"
		Me.llDeleteFiles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ttToolTip.SetToolTip(Me.llDeleteFiles, "Securely wipes files clean from your hard-drive.")
		'
		'pSP_SecureFiles
		'
		Me.pSP_SecureFiles.BackColor = System.Drawing.Color.White
		Me.pSP_SecureFiles.Controls.Add(Me.llSecureFiles)
		Me.pSP_SecureFiles.Location = New System.Drawing.Point(32, 32)
		Me.pSP_SecureFiles.Name = "pSP_SecureFiles"
		Me.pSP_SecureFiles.Size = New System.Drawing.Size(152, 32)
		Me.pSP_SecureFiles.TabIndex = 0
		Me.ttToolTip.SetToolTip(Me.pSP_SecureFiles, "Locks and encrypts files added (prevents changes, deletion, etc).")
		'
		'llSecureFiles
		'
		Me.llSecureFiles.Location = New System.Drawing.Point(8, 8)
		Me.llSecureFiles.Name = "llSecureFiles"
		Me.llSecureFiles.Size = New System.Drawing.Size(136, 16)
		Me.llSecureFiles.TabIndex = 0
		Me.llSecureFiles.TabStop = True
		Me.llSecureFiles.Text = "Secure Files:"
		Me.llSecureFiles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ttToolTip.SetToolTip(Me.llSecureFiles, "Locks and encrypts files added (prevents changes, deletion, etc).")
		'
		'tmrMenuText
		'
		Me.tmrMenuText.Interval = 1
		'
		'mmMainMenu
		'
		Me.mmMainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuEngine, Me.mnuProtection, Me.mnuView, Me.mnuWindow, Me.mnuHelp})
		Me.mmMainMenu.Location = New System.Drawing.Point(0, 0)
		Me.mmMainMenu.Name = "mmMainMenu"
		Me.mmMainMenu.Size = New System.Drawing.Size(772, 24)
		Me.mmMainMenu.TabIndex = 5
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuLine1, Me.mnuAddList, Me.mnuAddFiles, Me.mnuAddProgram, Me.mnuAddDirectory, Me.mnuLine2, Me.mnuOpen, Me.mnuLine3, Me.mnuSave, Me.mnuSaveAs, Me.mnuLine4, Me.mnuRecentFilenames, Me.mnuRecentLists, Me.mnuLine5, Me.mnuExit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(35, 20)
		Me.mnuFile.Text = "&File"
		'
		'mnuAddProgram
		'
		Me.mnuAddProgram.Image = CType(resources.GetObject("mnuAddProgram.Image"), System.Drawing.Image)
		Me.mnuAddProgram.Name = "mnuAddProgram"
		Me.mnuAddProgram.Size = New System.Drawing.Size(152, 22)
		Me.mnuAddProgram.Text = "Add &Program..."
		'
		'mnuEdit
		'
		Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopy2, Me.mnuLine6, Me.mnuDelete, Me.mnuLine7, Me.mnuDeleteDeadFiles, Me.mnuDeleteDuplicateFiles, Me.mnuLine8, Me.mnuSelectAll2})
		Me.mnuEdit.Name = "mnuEdit"
		Me.mnuEdit.Size = New System.Drawing.Size(37, 20)
		Me.mnuEdit.Text = "E&dit"
		'
		'mnuCopy2
		'
		Me.mnuCopy2.Image = CType(resources.GetObject("mnuCopy2.Image"), System.Drawing.Image)
		Me.mnuCopy2.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuCopy2.Name = "mnuCopy2"
		Me.mnuCopy2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
		Me.mnuCopy2.Size = New System.Drawing.Size(195, 22)
		Me.mnuCopy2.Text = "&Copy"
		'
		'mnuLine6
		'
		Me.mnuLine6.Name = "mnuLine6"
		Me.mnuLine6.Size = New System.Drawing.Size(192, 6)
		'
		'mnuLine8
		'
		Me.mnuLine8.Name = "mnuLine8"
		Me.mnuLine8.Size = New System.Drawing.Size(192, 6)
		'
		'mnuSelectAll2
		'
		Me.mnuSelectAll2.Name = "mnuSelectAll2"
		Me.mnuSelectAll2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
		Me.mnuSelectAll2.Size = New System.Drawing.Size(195, 22)
		Me.mnuSelectAll2.Text = "Select &All"
		'
		'mnuEngine
		'
		Me.mnuEngine.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStart, Me.mnuStop, Me.mnuLine9, Me.mnuDF_Delete, Me.mnuLine10, Me.mnuLockLists})
		Me.mnuEngine.Name = "mnuEngine"
		Me.mnuEngine.Size = New System.Drawing.Size(51, 20)
		Me.mnuEngine.Text = "&Engine"
		'
		'mnuStart
		'
		Me.mnuStart.Image = CType(resources.GetObject("mnuStart.Image"), System.Drawing.Image)
		Me.mnuStart.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuStart.Name = "mnuStart"
		Me.mnuStart.ShortcutKeys = System.Windows.Forms.Keys.F1
		Me.mnuStart.Size = New System.Drawing.Size(180, 22)
		Me.mnuStart.Text = "&Start..."
		'
		'mnuStop
		'
		Me.mnuStop.Image = CType(resources.GetObject("mnuStop.Image"), System.Drawing.Image)
		Me.mnuStop.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuStop.Name = "mnuStop"
		Me.mnuStop.ShortcutKeys = System.Windows.Forms.Keys.F2
		Me.mnuStop.Size = New System.Drawing.Size(180, 22)
		Me.mnuStop.Text = "S&top..."
		'
		'mnuLine9
		'
		Me.mnuLine9.Name = "mnuLine9"
		Me.mnuLine9.Size = New System.Drawing.Size(177, 6)
		'
		'mnuDF_Delete
		'
		Me.mnuDF_Delete.Image = CType(resources.GetObject("mnuDF_Delete.Image"), System.Drawing.Image)
		Me.mnuDF_Delete.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuDF_Delete.Name = "mnuDF_Delete"
		Me.mnuDF_Delete.Size = New System.Drawing.Size(180, 22)
		Me.mnuDF_Delete.Text = "&Delete..."
		'
		'mnuProtection
		'
		Me.mnuProtection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProtect, Me.mnuProtectLine1, Me.mnuCreatePassword, Me.mnuProtectLine2, Me.mnuReset})
		Me.mnuProtection.Name = "mnuProtection"
		Me.mnuProtection.Size = New System.Drawing.Size(54, 20)
		Me.mnuProtection.Text = "&Protect"
		'
		'mnuProtect
		'
		Me.mnuProtect.Image = CType(resources.GetObject("mnuProtect.Image"), System.Drawing.Image)
		Me.mnuProtect.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuProtect.Name = "mnuProtect"
		Me.mnuProtect.Size = New System.Drawing.Size(168, 22)
		Me.mnuProtect.Text = "&Protect..."
		'
		'mnuProtectLine1
		'
		Me.mnuProtectLine1.Name = "mnuProtectLine1"
		Me.mnuProtectLine1.Size = New System.Drawing.Size(165, 6)
		'
		'mnuCreatePassword
		'
		Me.mnuCreatePassword.Name = "mnuCreatePassword"
		Me.mnuCreatePassword.Size = New System.Drawing.Size(168, 22)
		Me.mnuCreatePassword.Text = "&Create Password..."
		'
		'mnuProtectLine2
		'
		Me.mnuProtectLine2.Name = "mnuProtectLine2"
		Me.mnuProtectLine2.Size = New System.Drawing.Size(165, 6)
		'
		'mnuReset
		'
		Me.mnuReset.Name = "mnuReset"
		Me.mnuReset.Size = New System.Drawing.Size(168, 22)
		Me.mnuReset.Text = "&Reset..."
		'
		'mnuView
		'
		Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowSidePanel, Me.mnuShowStatusBar, Me.mnuShowSearchField, Me.mnuShowFileInformationPanel, Me.mnuShowColumnHeaders, Me.ToolStripMenuItem12, Me.mnuSectionSecureFiles, Me.mnuSectionDeleteFiles, Me.mnuSectionMonitoring, Me.mnuSectionProgramSecurity, Me.mnuSectionLogs, Me.ToolStripMenuItem13, Me.mnuOptions})
		Me.mnuView.Name = "mnuView"
		Me.mnuView.Size = New System.Drawing.Size(41, 20)
		Me.mnuView.Text = "&View"
		'
		'mnuShowSidePanel
		'
		Me.mnuShowSidePanel.Name = "mnuShowSidePanel"
		Me.mnuShowSidePanel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
		Me.mnuShowSidePanel.Size = New System.Drawing.Size(237, 22)
		Me.mnuShowSidePanel.Text = "Show Side &Panel..."
		'
		'mnuShowSearchField
		'
		Me.mnuShowSearchField.Name = "mnuShowSearchField"
		Me.mnuShowSearchField.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
		Me.mnuShowSearchField.Size = New System.Drawing.Size(237, 22)
		Me.mnuShowSearchField.Text = "Show Search &Field..."
		'
		'mnuShowFileInformationPanel
		'
		Me.mnuShowFileInformationPanel.Name = "mnuShowFileInformationPanel"
		Me.mnuShowFileInformationPanel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
		Me.mnuShowFileInformationPanel.Size = New System.Drawing.Size(237, 22)
		Me.mnuShowFileInformationPanel.Text = "Show File &Information..."
		'
		'mnuSectionMonitoring
		'
		Me.mnuSectionMonitoring.Name = "mnuSectionMonitoring"
		Me.mnuSectionMonitoring.Size = New System.Drawing.Size(237, 22)
		Me.mnuSectionMonitoring.Text = "Section:  &Monitoring..."
		'
		'mnuSectionProgramSecurity
		'
		Me.mnuSectionProgramSecurity.Name = "mnuSectionProgramSecurity"
		Me.mnuSectionProgramSecurity.Size = New System.Drawing.Size(237, 22)
		Me.mnuSectionProgramSecurity.Text = "Section:  Program &Security..."
		'
		'ToolStripMenuItem13
		'
		Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
		Me.ToolStripMenuItem13.Size = New System.Drawing.Size(234, 6)
		'
		'mnuOptions
		'
		Me.mnuOptions.Image = CType(resources.GetObject("mnuOptions.Image"), System.Drawing.Image)
		Me.mnuOptions.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuOptions.Name = "mnuOptions"
		Me.mnuOptions.Size = New System.Drawing.Size(237, 22)
		Me.mnuOptions.Text = "&Options..."
		'
		'mnuWindow
		'
		Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAlwaysOnTop, Me.ToolStripMenuItem11, Me.mnuNewInstance, Me.ToolStripSeparator3, Me.mnuCenter})
		Me.mnuWindow.Name = "mnuWindow"
		Me.mnuWindow.Size = New System.Drawing.Size(57, 20)
		Me.mnuWindow.Text = "&Window"
		'
		'ToolStripMenuItem11
		'
		Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
		Me.ToolStripMenuItem11.Size = New System.Drawing.Size(155, 6)
		'
		'mnuNewInstance
		'
		Me.mnuNewInstance.Name = "mnuNewInstance"
		Me.mnuNewInstance.Size = New System.Drawing.Size(158, 22)
		Me.mnuNewInstance.Text = "&New Instance..."
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(155, 6)
		'
		'mnuCenter
		'
		Me.mnuCenter.Name = "mnuCenter"
		Me.mnuCenter.Size = New System.Drawing.Size(158, 22)
		Me.mnuCenter.Text = "&Center..."
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportBug, Me.mnuLineReportBug, Me.mnuPurchase, Me.mnuLineReg, Me.mnuValretia, Me.MenuItem7, Me.mnuCheckForUpdates, Me.MenuItem9, Me.mnuAboutWindows, Me.mnuAbout})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
		Me.mnuHelp.Text = "&Help"
		'
		'mnuPurchase
		'
		Me.mnuPurchase.Name = "mnuPurchase"
		Me.mnuPurchase.Size = New System.Drawing.Size(177, 22)
		Me.mnuPurchase.Text = "&Purchase..."
		'
		'mnuLineReg
		'
		Me.mnuLineReg.Name = "mnuLineReg"
		Me.mnuLineReg.Size = New System.Drawing.Size(174, 6)
		'
		'mnuValretia
		'
		Me.mnuValretia.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHomepage, Me.mnufsLockHomepage, Me.mnuForum})
		Me.mnuValretia.Image = CType(resources.GetObject("mnuValretia.Image"), System.Drawing.Image)
		Me.mnuValretia.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuValretia.Name = "mnuValretia"
		Me.mnuValretia.Size = New System.Drawing.Size(177, 22)
		Me.mnuValretia.Text = "&Valretia:"
		'
		'mnuHomepage
		'
		Me.mnuHomepage.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuHomepage.MergeIndex = 1
		Me.mnuHomepage.Name = "mnuHomepage"
		Me.mnuHomepage.Size = New System.Drawing.Size(137, 22)
		Me.mnuHomepage.Text = "&Homepage..."
		'
		'mnufsLockHomepage
		'
		Me.mnufsLockHomepage.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnufsLockHomepage.Name = "mnufsLockHomepage"
		Me.mnufsLockHomepage.Size = New System.Drawing.Size(137, 22)
		Me.mnufsLockHomepage.Text = "fsLock..."
		'
		'mnuForum
		'
		Me.mnuForum.ImageTransparentColor = System.Drawing.Color.Silver
		Me.mnuForum.MergeIndex = 0
		Me.mnuForum.Name = "mnuForum"
		Me.mnuForum.Size = New System.Drawing.Size(137, 22)
		Me.mnuForum.Text = "&Forums..."
		'
		'HToolStripMenuItem
		'
		Me.HToolStripMenuItem.Name = "HToolStripMenuItem"
		Me.HToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
		Me.HToolStripMenuItem.Text = "h"
		'
		'HToolStripMenuItem1
		'
		Me.HToolStripMenuItem1.Name = "HToolStripMenuItem1"
		Me.HToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
		Me.HToolStripMenuItem1.Text = "h"
		'
		'HToolStripMenuItem2
		'
		Me.HToolStripMenuItem2.Name = "HToolStripMenuItem2"
		Me.HToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
		Me.HToolStripMenuItem2.Text = "h"
		'
		'HToolStripMenuItem3
		'
		Me.HToolStripMenuItem3.Name = "HToolStripMenuItem3"
		Me.HToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
		Me.HToolStripMenuItem3.Text = "h"
		'
		'HToolStripMenuItem4
		'
		Me.HToolStripMenuItem4.Name = "HToolStripMenuItem4"
		Me.HToolStripMenuItem4.Size = New System.Drawing.Size(152, 22)
		Me.HToolStripMenuItem4.Text = "h"
		'
		'HToolStripMenuItem5
		'
		Me.HToolStripMenuItem5.Name = "HToolStripMenuItem5"
		Me.HToolStripMenuItem5.Size = New System.Drawing.Size(152, 22)
		Me.HToolStripMenuItem5.Text = "h"
		'
		'pLogs
		'
		Me.pLogs.Controls.Add(Me.llNoLogs)
		Me.pLogs.Controls.Add(Me.txtLogs)
		Me.pLogs.Location = New System.Drawing.Point(200, 136)
		Me.pLogs.Name = "pLogs"
		Me.pLogs.Size = New System.Drawing.Size(320, 312)
		Me.pLogs.TabIndex = 8
		'
		'llNoLogs
		'
		Me.llNoLogs.DisabledLinkColor = System.Drawing.Color.Blue
		Me.llNoLogs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llNoLogs.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
		Me.llNoLogs.Location = New System.Drawing.Point(8, 192)
		Me.llNoLogs.Name = "llNoLogs"
		Me.llNoLogs.Size = New System.Drawing.Size(304, 112)
		Me.llNoLogs.TabIndex = 11
		Me.llNoLogs.Text = "No event logs have been made yet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(If you do not want f" & _
			"sLock to generate events logs, click here)"
		Me.llNoLogs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.llNoLogs.VisitedLinkColor = System.Drawing.Color.Blue
		'
		'pSide
		'
		Me.pSide.BackColor = System.Drawing.Color.LightSkyBlue
		Me.pSide.Controls.Add(Me.picS_Monitoring)
		Me.pSide.Controls.Add(Me.pSP_Monitoring)
		Me.pSide.Controls.Add(Me.picS_Logs)
		Me.pSide.Controls.Add(Me.picS_ProgramSecurity)
		Me.pSide.Controls.Add(Me.picS_DeleteFiles)
		Me.pSide.Controls.Add(Me.picS_SecureFiles)
		Me.pSide.Controls.Add(Me.pFileInfo)
		Me.pSide.Controls.Add(Me.pSP_ProgramSecurity)
		Me.pSide.Controls.Add(Me.pSP_Logs)
		Me.pSide.Controls.Add(Me.pSP_DeleteFiles)
		Me.pSide.Controls.Add(Me.pSP_SecureFiles)
		Me.pSide.Dock = System.Windows.Forms.DockStyle.Left
		Me.pSide.Location = New System.Drawing.Point(0, 120)
		Me.pSide.Name = "pSide"
		Me.pSide.Size = New System.Drawing.Size(184, 422)
		Me.pSide.TabIndex = 7
		'
		'pFileInfo
		'
		Me.pFileInfo.BackColor = System.Drawing.Color.Transparent
		Me.pFileInfo.Controls.Add(Me.lblModified)
		Me.pFileInfo.Controls.Add(Me.lblAccessed)
		Me.pFileInfo.Controls.Add(Me.lblCreated)
		Me.pFileInfo.Controls.Add(Me.lblSize)
		Me.pFileInfo.Controls.Add(Me.lblDescription)
		Me.pFileInfo.Location = New System.Drawing.Point(8, 296)
		Me.pFileInfo.Name = "pFileInfo"
		Me.pFileInfo.Size = New System.Drawing.Size(168, 88)
		Me.pFileInfo.TabIndex = 4
		'
		'lblModified
		'
		Me.lblModified.AutoSize = True
		Me.lblModified.ForeColor = System.Drawing.Color.White
		Me.lblModified.Location = New System.Drawing.Point(0, 72)
		Me.lblModified.Name = "lblModified"
		Me.lblModified.Size = New System.Drawing.Size(51, 13)
		Me.lblModified.TabIndex = 5
		Me.lblModified.Text = "Modified:"
		'
		'lblAccessed
		'
		Me.lblAccessed.AutoSize = True
		Me.lblAccessed.ForeColor = System.Drawing.Color.White
		Me.lblAccessed.Location = New System.Drawing.Point(0, 56)
		Me.lblAccessed.Name = "lblAccessed"
		Me.lblAccessed.Size = New System.Drawing.Size(56, 13)
		Me.lblAccessed.TabIndex = 4
		Me.lblAccessed.Text = "Accessed:"
		'
		'lblCreated
		'
		Me.lblCreated.AutoSize = True
		Me.lblCreated.ForeColor = System.Drawing.Color.White
		Me.lblCreated.Location = New System.Drawing.Point(0, 40)
		Me.lblCreated.Name = "lblCreated"
		Me.lblCreated.Size = New System.Drawing.Size(50, 13)
		Me.lblCreated.TabIndex = 3
		Me.lblCreated.Text = "Created:"
		'
		'lblSize
		'
		Me.lblSize.AutoSize = True
		Me.lblSize.ForeColor = System.Drawing.Color.White
		Me.lblSize.Location = New System.Drawing.Point(0, 24)
		Me.lblSize.Name = "lblSize"
		Me.lblSize.Size = New System.Drawing.Size(30, 13)
		Me.lblSize.TabIndex = 2
		Me.lblSize.Text = "Size:"
		'
		'lblDescription
		'
		Me.lblDescription.AutoSize = True
		Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblDescription.Location = New System.Drawing.Point(0, 0)
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.Size = New System.Drawing.Size(100, 13)
		Me.lblDescription.TabIndex = 0
		Me.lblDescription.Text = "File Information:"
		'
		'pTop
		'
		Me.pTop.BackColor = System.Drawing.Color.LightSkyBlue
		Me.pTop.Controls.Add(Me.pButtons)
		Me.pTop.Controls.Add(Me.picMain)
		Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
		Me.pTop.Location = New System.Drawing.Point(0, 24)
		Me.pTop.Name = "pTop"
		Me.pTop.Size = New System.Drawing.Size(772, 96)
		Me.pTop.TabIndex = 6
		'
		'pButtons
		'
		Me.pButtons.BackColor = System.Drawing.Color.White
		Me.pButtons.Controls.Add(Me.PictureBox2)
		Me.pButtons.Controls.Add(Me.llProtect)
		Me.pButtons.Controls.Add(Me.llOptions)
		Me.pButtons.Controls.Add(Me.llStop)
		Me.pButtons.Controls.Add(Me.llStart)
		Me.pButtons.Location = New System.Drawing.Point(368, 72)
		Me.pButtons.Name = "pButtons"
		Me.pButtons.Size = New System.Drawing.Size(240, 24)
		Me.pButtons.TabIndex = 3
		'
		'PictureBox2
		'
		Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
		Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
		Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox2.TabIndex = 5
		Me.PictureBox2.TabStop = False
		'
		'picMain
		'
		Me.picMain.Location = New System.Drawing.Point(8, 8)
		Me.picMain.Name = "picMain"
		Me.picMain.Size = New System.Drawing.Size(368, 82)
		Me.picMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picMain.TabIndex = 2
		Me.picMain.TabStop = False
		'
		'ssStatusbar
		'
		Me.ssStatusbar.BackColor = System.Drawing.Color.DodgerBlue
		Me.ssStatusbar.Controls.Add(Me.pSideStatus)
		Me.ssStatusbar.Controls.Add(Me.ssStatus)
		Me.ssStatusbar.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.ssStatusbar.Location = New System.Drawing.Point(0, 542)
		Me.ssStatusbar.Name = "ssStatusbar"
		Me.ssStatusbar.Size = New System.Drawing.Size(772, 32)
		Me.ssStatusbar.TabIndex = 11
		'
		'pSideStatus
		'
		Me.pSideStatus.BackColor = System.Drawing.Color.Transparent
		Me.pSideStatus.Controls.Add(Me.ssProgress)
		Me.pSideStatus.Controls.Add(Me.ssFilesInList)
		Me.pSideStatus.Dock = System.Windows.Forms.DockStyle.Right
		Me.pSideStatus.Location = New System.Drawing.Point(512, 0)
		Me.pSideStatus.Name = "pSideStatus"
		Me.pSideStatus.Size = New System.Drawing.Size(260, 32)
		Me.pSideStatus.TabIndex = 1
		'
		'ssProgress
		'
		Me.ssProgress.BackColor = System.Drawing.SystemColors.Control
		Me.ssProgress.Location = New System.Drawing.Point(8, 8)
		Me.ssProgress.Name = "ssProgress"
		Me.ssProgress.Size = New System.Drawing.Size(112, 16)
		Me.ssProgress.TabIndex = 2
		'
		'ssFilesInList
		'
		Me.ssFilesInList.ForeColor = System.Drawing.Color.White
		Me.ssFilesInList.Location = New System.Drawing.Point(128, 8)
		Me.ssFilesInList.Name = "ssFilesInList"
		Me.ssFilesInList.Size = New System.Drawing.Size(128, 13)
		Me.ssFilesInList.TabIndex = 1
		Me.ssFilesInList.Text = "Files:  None"
		Me.ssFilesInList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'ssStatus
		'
		Me.ssStatus.AutoSize = True
		Me.ssStatus.BackColor = System.Drawing.Color.Transparent
		Me.ssStatus.ForeColor = System.Drawing.Color.White
		Me.ssStatus.Location = New System.Drawing.Point(8, 8)
		Me.ssStatus.Name = "ssStatus"
		Me.ssStatus.Size = New System.Drawing.Size(91, 13)
		Me.ssStatus.TabIndex = 0
		Me.ssStatus.Text = "Status:  Ready..."
		Me.ssStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'pSearch
		'
		Me.pSearch.BackColor = System.Drawing.Color.DodgerBlue
		Me.pSearch.Controls.Add(Me.cbSearch)
		Me.pSearch.Controls.Add(Me.bSearch)
		Me.pSearch.Controls.Add(Me.llSearch)
		Me.pSearch.Location = New System.Drawing.Point(208, 480)
		Me.pSearch.Name = "pSearch"
		Me.pSearch.Size = New System.Drawing.Size(472, 40)
		Me.pSearch.TabIndex = 37
		'
		'cbSearch
		'
		Me.cbSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.cbSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cbSearch.FormattingEnabled = True
		Me.cbSearch.Location = New System.Drawing.Point(56, 8)
		Me.cbSearch.Name = "cbSearch"
		Me.cbSearch.Size = New System.Drawing.Size(121, 21)
		Me.cbSearch.TabIndex = 9
		Me.cbSearch.TabStop = False
		'
		'bSearch
		'
		Me.bSearch.BackColor = System.Drawing.Color.Lavender
		Me.bSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.bSearch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.bSearch.Location = New System.Drawing.Point(376, 8)
		Me.bSearch.Name = "bSearch"
		Me.bSearch.Size = New System.Drawing.Size(56, 21)
		Me.bSearch.TabIndex = 8
		Me.bSearch.TabStop = False
		Me.bSearch.Text = "Search"
		Me.bSearch.UseVisualStyleBackColor = False
		'
		'llSearch
		'
		Me.llSearch.AutoSize = True
		Me.llSearch.BackColor = System.Drawing.Color.Transparent
		Me.llSearch.ForeColor = System.Drawing.Color.White
		Me.llSearch.Location = New System.Drawing.Point(8, 12)
		Me.llSearch.Name = "llSearch"
		Me.llSearch.Size = New System.Drawing.Size(44, 13)
		Me.llSearch.TabIndex = 0
		Me.llSearch.Text = "Search:"
		'
		'picCorner
		'
		Me.picCorner.Image = CType(resources.GetObject("picCorner.Image"), System.Drawing.Image)
		Me.picCorner.Location = New System.Drawing.Point(184, 120)
		Me.picCorner.Name = "picCorner"
		Me.picCorner.Size = New System.Drawing.Size(24, 24)
		Me.picCorner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picCorner.TabIndex = 39
		Me.picCorner.TabStop = False
		'
		'picWnd
		'
		Me.picWnd.Image = CType(resources.GetObject("picWnd.Image"), System.Drawing.Image)
		Me.picWnd.Location = New System.Drawing.Point(688, 424)
		Me.picWnd.Name = "picWnd"
		Me.picWnd.Size = New System.Drawing.Size(101, 102)
		Me.picWnd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picWnd.TabIndex = 40
		Me.picWnd.TabStop = False
		Me.picWnd.Visible = False
		'
		'FrmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(772, 574)
		Me.Controls.Add(Me.picWnd)
		Me.Controls.Add(Me.pSide)
		Me.Controls.Add(Me.pTop)
		Me.Controls.Add(Me.mmMainMenu)
		Me.Controls.Add(Me.ssStatusbar)
		Me.Controls.Add(Me.pSearch)
		Me.Controls.Add(Me.picCorner)
		Me.Controls.Add(Me.pSecureFiles)
		Me.Controls.Add(Me.pLogs)
		Me.Controls.Add(Me.pDeleteFiles)
		Me.Controls.Add(Me.pProgramSecurity)
		Me.Controls.Add(Me.pMonitoring)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MinimumSize = New System.Drawing.Size(681, 550)
		Me.Name = "FrmMain"
		Me.Text = "fsLock"
		Me.cmSecureFiles.ResumeLayout(False)
		Me.cmSysTray.ResumeLayout(False)
		Me.cmDeleteFiles.ResumeLayout(False)
		Me.cmLogs.ResumeLayout(False)
		Me.pSecureFiles.ResumeLayout(False)
		Me.pDeleteFiles.ResumeLayout(False)
		Me.cmMonitoring.ResumeLayout(False)
		Me.pMonitoring.ResumeLayout(False)
		Me.scMonitoring.Panel1.ResumeLayout(False)
		Me.scMonitoring.Panel1.PerformLayout()
		Me.scMonitoring.Panel2.ResumeLayout(False)
		Me.scMonitoring.ResumeLayout(False)
		Me.cmPrograms.ResumeLayout(False)
		Me.pProgramSecurity.ResumeLayout(False)
		CType(Me.picS_Monitoring, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pSP_Monitoring.ResumeLayout(False)
		CType(Me.picS_Logs, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picS_ProgramSecurity, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picS_DeleteFiles, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picS_SecureFiles, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pSP_ProgramSecurity.ResumeLayout(False)
		Me.pSP_Logs.ResumeLayout(False)
		Me.pSP_DeleteFiles.ResumeLayout(False)
		Me.pSP_SecureFiles.ResumeLayout(False)
		Me.mmMainMenu.ResumeLayout(False)
		Me.mmMainMenu.PerformLayout()
		Me.pLogs.ResumeLayout(False)
		Me.pLogs.PerformLayout()
		Me.pSide.ResumeLayout(False)
		Me.pSide.PerformLayout()
		Me.pFileInfo.ResumeLayout(False)
		Me.pFileInfo.PerformLayout()
		Me.pTop.ResumeLayout(False)
		Me.pTop.PerformLayout()
		Me.pButtons.ResumeLayout(False)
		Me.pButtons.PerformLayout()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ssStatusbar.ResumeLayout(False)
		Me.ssStatusbar.PerformLayout()
		Me.pSideStatus.ResumeLayout(False)
		Me.pSearch.ResumeLayout(False)
		Me.pSearch.PerformLayout()
		CType(Me.picCorner, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picWnd, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
