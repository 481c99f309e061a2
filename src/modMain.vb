' Starts the application and hands control to the main window. The public Main points the shared
' settings store (oXML) at settings.xml beside the executable and may show a splash. It then
' passes the command line to the private overload. That overload enforces the single-instance
' rule, reads the recent-item limits, creates the working folders and stamps version data into the
' settings. It then configures wndMain through SetVersion, Settings, Open, SetupLogs and StartUp,
' and runs the message loop. Destroy runs once the loop ends. The module-level fields are shared
' with the rest of the program, so oXML.Filename must be set before any Read or Write.
Option Explicit On
Imports System.IO
Imports System.Reflection

Module modMain

    ''' <summary>
    ''' Single main window, referenced directly by the recent-item modules and by every setup
    ''' routine below.
    ''' </summary>
    Public wndMain As New FrmMain
    Public wndSplash As New FrmSplash
    ''' <summary>
    ''' Settings store; each Read passes a section, a key and a default that is used when the key is
    ''' absent.
    ''' </summary>
    Public oXML As New clsXML
    Public SECURE_LIST As New clsSecureFileList
    Public strTestInfo As String
    ''' <summary>
    ''' Set to True in Main before SetVersion runs, which selects the reduced menu and panel layout.
    ''' </summary>
    Public bLite As Boolean

#Region "Main"

    ''' <summary>
    ''' Windows Forms requires a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()>
    Public Sub Main()
        ' Must be set before SetVersion reads it inside the private Main.
        bLite = True
        ' Every later Read and Write depends on this path, so it is assigned first.
        oXML.Filename = My.Application.Info.DirectoryPath & "\settings.xml"

        ' The flag is read as a string such as "1" or "0" and converted to a Boolean, so "1" shows
        ' the splash.
        If oXML.Read("StartUp", "ShowSplashScreen", "1") Then
            wndSplash.Show()
        End If

        strTestInfo = ""

        ' Pumps pending messages so the splash can paint before the long setup that follows.
        Application.DoEvents()

        ' Element 0 of GetCommandLineArgs is the program path, so real arguments start at index 1.
        Main(Environment.GetCommandLineArgs)

    End Sub

    Private Sub Main(ByVal strArguments() As String)
        Dim strText As String
        Dim oFrmMsgBox As FrmMessageBox
        Dim bMakeNewInstance As Boolean

        bMakeNewInstance = True
        ' Only the first real argument is checked; "/new_instance" anywhere inside it skips the
        ' instance check entirely.
        If strArguments.Length > 1 Then
            If InStr(strArguments(1), "/new_instance") > 0 Then
                bMakeNewInstance = False
            End If
        End If

        If (bMakeNewInstance = True) Then
            If Not CBool(oXML.Read("Settings", "AllowMultipleInstances", "0")) Then
                ' The process list includes this process, so UBound is 0 when it runs alone. With
                ' two copies running the array has two entries, UBound is 1, and this copy shows
                ' the message and ends.
                If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
                    strText = "It has been detected that there is another version of this application already running." & vbCrLf & vbCrLf
                    strText = strText & "This application will now be closed."
                    oFrmMsgBox = New FrmMessageBox
                    oFrmMsgBox.Message("Settings", "AllowMultipleInstances", strText, Assembly.GetExecutingAssembly.GetName.Name & " Already Running", "Allow multiple instances of fsLock to be used...", True, False, FrmMessageBox.ButtonTypes.OK)
                    oFrmMsgBox.ShowDialog()
                    End
                End If
            End If
        End If

        ' Both limits must be set before RecentFilenames_Open and RecentLists_Open, which loop
        ' from 1 up to them.
        intMAXFILES = oXML.Read("Settings", "RecentFilenamesAllowed", "30")
        intMAXLISTS = oXML.Read("Settings", "RecentListsAllowed", "30")
        ' Creates the Updates, Lists and Logs folders next to the executable.
        Directory_Create(My.Application.Info.DirectoryPath & "\Updates")
        Directory_Create(My.Application.Info.DirectoryPath & "\Lists")
        Directory_Create(My.Application.Info.DirectoryPath & "\Logs")

        ' Stored under a section named by the application title, e.g. Version "2.1" and Build
        ' "#37".
        oXML.Write(My.Application.Info.Title, "Version", My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor)
        oXML.Write(My.Application.Info.Title, "Build", "#" & My.Application.Info.Version.Build)

        oXML.Write(My.Application.Info.Title, "BetaInformation", strTestInfo)

        RecentFilenames_Open()
        RecentLists_Open()

        With wndMain
            ' open lists automatically 
            SetVersion()
            ' Settings runs before Open, so the section and layout are chosen before the lists are
            ' filled.
            Settings()
            Open()

            .wndGetColumnSizes()

            ' turning on system tray support

            If oXML.Read("Settings", "UseSystemTraySupport", "1") Then
                ' The tray icon reuses the main window's icon.
                .niSystemTray.Icon = .Icon
                .niSystemTray.InitializeLifetimeService()
            End If

            ' hide bug report menu when there is no test information

            If strTestInfo = "" Then
                ' strTestInfo is set to "" in the public Main, so on that path both bug-report
                ' menu items are hidden.
                .mnuReportBug.Visible = False
                .mnuLineReportBug.Visible = False
            Else
                .mnuReportBug.Visible = True
                .mnuLineReportBug.Visible = True
            End If

            ' open search list

            If File_Exists(My.Application.Info.DirectoryPath & "\search.lst") Then
                Combo_Open(My.Application.Info.DirectoryPath & "\search.lst", .cbSearch)
            End If

            ' stop engines

            .SECURE_FILES_ENGINE_Stop(False, False)

            ' SetupLogs may switch away from a hidden Logs section, so it runs after Settings has
            ' picked the section.
            SetupLogs()

            ' Logging is enabled only from here, after the log section is set up.
            .bAllowLogging = True

            If oXML.Read("StartUp", "CreateTimeStamp", "1") Then
                ' Writes a start marker, a separator line and a blank line, so each session begins
                ' visibly in the log.
                .logs_Write("fsLock started:  " & Now & ".", False)
                .logs_Write("------------------------------------------------------------------------------------------------------", False)
                .logs_Write("", False)
            End If

            .ssProgress.Visible = False
            ' Runs the timer handler once immediately, so the status is current before the first
            ' interval elapses.
            .tmrTimer_Tick(Nothing, New EventArgs)
            .tmrTimer.Enabled = True
            .tmrMenuText.Enabled = True

            ' Engines start only after the window, the lists and logging are ready.
            StartUp()
            .wndToolTip()
        End With

        ' close splash screen

        If oXML.Read("StartUp", "ShowSplashScreen", "1") Then
            ' Re-reads the same flag as the public Main, so the splash is closed only when it was
            ' shown.
            wndSplash.Close()
            wndSplash = Nothing
        End If

        ' Launch options apply only when starting with the Windows session. "Minimized" takes
        ' precedence over "SystemTray".
        If oXML.Read("Settings", "StartWithWindowsSession", "0") Then
            If oXML.Read("Launching", "Minimized", "0") Then
                wndMain.WindowState = FormWindowState.Minimized
            ElseIf oXML.Read("Launching", "SystemTray", "0") Then
                ' Tray start: the window is hidden and a message loop is run without a form.
                wndMain.WindowState = FormWindowState.Minimized
                wndMain.Hide()
                wndMain.wndShowSystemTrayWarning()
                ' The loop runs without showing the window, and ends when the closed window is
                ' disposed.
                AddHandler wndMain.Disposed, Sub() Application.ExitThread()
                Application.Run()
                ' Destroy runs here and the sub exits, so the Destroy call at the end is not
                ' reached twice.
                Destroy()
                Exit Sub
            End If

            ' Blocks until the main window closes. Destroy runs after that.
            Application.Run(wndMain)
        Else
            ' Blocks until the main window closes.
            Application.Run(wndMain)
        End If

        Destroy()

    End Sub

    ''' <summary>
    ''' Clean-up after the message loop ends. The tray icon is disposed only when tray support is
    ''' on, because only then was it given an icon. The shared references are then cleared.
    ''' </summary>
    Private Sub Destroy()


        If oXML.Read("Settings", "UseSystemTraySupport", "1") Then
            wndMain.niSystemTray.Dispose()
        End If

        wndMain = Nothing
        oXML = Nothing
        SECURE_LIST = Nothing
    End Sub

#End Region

#Region "Setup"

    ''' <summary>
    ''' Shows or hides the Logs menu, panel and picture together. If Logs was the active section
    ''' when hidden, the Secure Files section is selected instead.
    ''' </summary>
    Public Sub SetupLogs()
        With wndMain
            If Not CBool(oXML.Read("Settings", "LogsAllEvents", "1")) Then
                .mnuSectionLogs.Visible = False
                .pSP_Logs.Visible = False
                .picS_Logs.Visible = False
                If .mnuSectionLogs.Checked Then .mnuSectionSecureFiles.PerformClick()
            Else
                .mnuSectionLogs.Visible = True
                .pSP_Logs.Visible = True
                .picS_Logs.Visible = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Switches between two layouts. With bLite True, the program-security items are hidden and the
    ''' Logs panel takes their place. Otherwise Logs sits 8 pixels below them, e.g. Top 100 and
    ''' Height 40 give Top 148.
    ''' </summary>
    Public Sub SetVersion()
        With wndMain
            If bLite = True Then
                .mnuSectionProgramSecurity.Visible = False
                .pSP_ProgramSecurity.Visible = False
                .pSP_Logs.Top = .pSP_ProgramSecurity.Top
                .picS_Logs.Top = .pSP_ProgramSecurity.Top
                .picS_ProgramSecurity.Visible = False
                .mnuPurchase.Visible = True
                .mnuLineReg.Visible = True
            Else
                .mnuSectionProgramSecurity.Visible = True
                .pSP_ProgramSecurity.Visible = True
                .pSP_Logs.Top = .pSP_ProgramSecurity.Top + .pSP_ProgramSecurity.Height + 8
                .picS_Logs.Top = .pSP_ProgramSecurity.Top + .pSP_ProgramSecurity.Height + 8
                .picS_ProgramSecurity.Visible = True
                .mnuPurchase.Visible = False
                .mnuLineReg.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each engine is started independently by its own flag, and all three default to off.
    ''' </summary>
    Public Sub StartUp()
        With wndMain
            If oXML.Read("StartUp", "StartSecureFilesEngine", "0") Then
                .SECURE_FILES_ENGINE_Start(FrmMain.ENGINE_HowToStart.Normal, False)
            End If

            If oXML.Read("StartUp", "StartMonitoringEngine", "0") Then
                .MONITORING_ENGINE_Start(FrmMain.ENGINE_HowToStart.Normal, False)
            End If

            If oXML.Read("StartUp", "StartProgramSecurityEngine", "0") Then
                .PROGRAMS_ENGINE_Start(FrmMain.ENGINE_HowToStart.Normal, False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies the stored display options to wndMain and loads the password. Each option both
    ''' checks its menu item and updates the control it governs, so the two stay in step.
    ''' </summary>
    Public Sub Settings()
        Dim oEncrypt As clsEncryption
        Dim strText As String

        With wndMain
            ' password

            If (oXML.Read("Settings", "Password", "") <> "") Then


                ' decrypt password
                oEncrypt = New clsEncryption
                ' The stored password is kept encrypted; it is decrypted through clsEncryption's
                ' Data and Decrypt. When no password is stored, strPassword is left untouched.
                oEncrypt.Data = oXML.Read("Settings", "Password", "")
                strText = oEncrypt.Decrypt

                .strPassword = strText
                .strPasswordHint = oXML.Read("Settings", "PasswordHint", "")
            End If

            ' always on top
            If oXML.Read("Settings", "AlwaysOnTop", "0") Then
                .mnuAlwaysOnTop.Checked = True
                .TopMost = True
            Else
                .mnuAlwaysOnTop.Checked = False
                .TopMost = False
            End If

            ' status bar
            If oXML.Read("Settings", "ShowStatusBar", "1") Then
                .mnuShowStatusBar.Checked = True
                .ssStatusbar.Visible = True
            Else
                .mnuShowStatusBar.Checked = False
                .ssStatusbar.Visible = False
            End If

            ' search panel
            If oXML.Read("Settings", "ShowSearchField", "0") Then
                .pSearch.Visible = True
                .mnuShowSearchField.Checked = True
            Else
                .mnuShowSearchField.Checked = False
                .pSearch.Visible = False
            End If

            ' column headers
            If oXML.Read("Settings", "ShowColumnHeaders", "1") Then
                .mnuShowColumnHeaders.Checked = True
                .lstvSecureFiles.HeaderStyle = ColumnHeaderStyle.Nonclickable
                .lstvDeleteFiles.HeaderStyle = ColumnHeaderStyle.Nonclickable
                .lstvDirectories.HeaderStyle = ColumnHeaderStyle.Nonclickable
                .lstvPrograms.HeaderStyle = ColumnHeaderStyle.Nonclickable
            Else
                .mnuShowColumnHeaders.Checked = False
                .lstvSecureFiles.HeaderStyle = ColumnHeaderStyle.None
                .lstvDeleteFiles.HeaderStyle = ColumnHeaderStyle.None
                .lstvDirectories.HeaderStyle = ColumnHeaderStyle.None
                .lstvPrograms.HeaderStyle = ColumnHeaderStyle.None
            End If

            ' lock lists when the secure files engine is started
            If oXML.Read("Settings", "LockListsOnEngineStart", "0") Then
                .mnuLockLists.Checked = True
            Else
                .mnuLockLists.Checked = False
            End If

            ' section
            If oXML.Read("Sections", "SecureFiles", "1") Then
                ' The first section whose flag is on is selected, in this order. SecureFiles
                ' defaults to "1", so it wins unless it is set to "0".
                .mnuSectionSecureFiles.PerformClick()
            ElseIf oXML.Read("Sections", "DeleteFiles", "0") Then
                .mnuSectionDeleteFiles.PerformClick()
            ElseIf oXML.Read("Sections", "Monitoring", "0") Then
                .mnuSectionMonitoring.PerformClick()
            ElseIf oXML.Read("Sections", "ProgramSecurity", "0") Then
                .mnuSectionProgramSecurity.PerformClick()
            ElseIf oXML.Read("Sections", "Logs", "0") Then
                .mnuSectionLogs.PerformClick()
            End If

            ' show side
            If oXML.Read("Settings", "ShowSidePanel", "1") Then
                .mnuShowSidePanel.Checked = True
                .pSide.Visible = True

                ' Content panels start 16 pixels right of the side panel, e.g. a width of 200
                ' gives Left 216. Without the side panel they start at 16.
                .pSecureFiles.Left = .pSide.Width + 16
                .pDeleteFiles.Left = .pSide.Width + 16
                .pProgramSecurity.Left = .pSide.Width + 16
                .pLogs.Left = .pSide.Width + 16
                .pSearch.Left = .pSide.Width + 16
                .picCorner.Visible = True
            Else
                .mnuShowSidePanel.Checked = False
                .pSide.Visible = False

                .pSecureFiles.Left = 16
                .pDeleteFiles.Left = 16
                .pProgramSecurity.Left = 16
                .pLogs.Left = 16
                .pSearch.Left = 16
                .picCorner.Visible = False
            End If

            ' show file information panel?
            If oXML.Read("Settings", "ShowFileInformationPanel", "1") Then
                .mnuShowFileInformationPanel.Checked = True
            Else
                .mnuShowFileInformationPanel.Checked = False
            End If

            ' tooltips support
            If oXML.Read("Settings", "ShowToolTips", "1") Then
                .ttToolTip.Active = True
            Else
                .ttToolTip.Active = False
            End If

            ' Called last so the layout reflects every visibility change above.
            .wndResize()
        End With
    End Sub

    ''' <summary>
    ''' Fills three list views from files: the last-used secure-files list, plus programs.fsp and
    ''' directories.fsd beside the executable. Each one is read only when its file exists. Each view
    ''' is read with a different first argument.
    ''' </summary>
    Public Sub Open()
        Dim oLIST_SECURE_FILES As clsXML_ListView
        Dim oLIST_PROGRAMS As clsXML_ListView
        Dim oLIST_DIRECTORIES As clsXML_ListView
        Dim strList As String

        ' open last used
        strList = oXML.Read("Settings", "LastUsed", "")

        ' One Try covers all three loads. An exception in one of them skips the ones after it, and
        ' is reported.
        Try
            If strList <> "" Then
                If File.Exists(strList) Then
                    oLIST_SECURE_FILES = New clsXML_ListView
                    oLIST_SECURE_FILES.Filename = strList
                    oLIST_SECURE_FILES.List = wndMain.lstvSecureFiles
                    oLIST_SECURE_FILES.Read(0, True)
                    oLIST_SECURE_FILES = Nothing
                    ' Recorded as the current list only after a successful read.
                    wndMain.strOpenedFilename = strList
                    wndMain.logs_Write(strList & " list opened on startup.", True)
                End If
            End If

            ' open programs list
            If File.Exists(My.Application.Info.DirectoryPath & "\programs.fsp") Then
                oLIST_PROGRAMS = New clsXML_ListView
                oLIST_PROGRAMS.Filename = My.Application.Info.DirectoryPath & "\programs.fsp"
                oLIST_PROGRAMS.List = wndMain.lstvPrograms
                oLIST_PROGRAMS.Read(2, True)
                oLIST_PROGRAMS = Nothing
            End If

            ' open directories list
            If File.Exists(My.Application.Info.DirectoryPath & "\directories.fsd") Then
                oLIST_DIRECTORIES = New clsXML_ListView
                oLIST_DIRECTORIES.Filename = My.Application.Info.DirectoryPath & "\directories.fsd"
                oLIST_DIRECTORIES.List = wndMain.lstvDirectories
                oLIST_DIRECTORIES.Read(1, True)
                oLIST_DIRECTORIES = Nothing
            End If
        Catch ex As Exception
            ' Any failure is shown to the user instead of stopping startup.
            wndMain.wndMessage("An error occured while while trying to open the lists." & vbNewLine & vbNewLine & ex.Message & vbNewLine, "Open Lists Error")
        End Try
    End Sub

#End Region

End Module
