''' <summary>
''' Lets the user view and change the program's options, which are kept as string keys in named
''' sections of the oXML settings store. On load, FrmOptions_Load selects the Settings section
''' through wndSection, then READ fills every control from stored values and uses a default wherever
''' a key is absent. The section click handlers only switch which content panel is shown. bFinish
''' runs SAVE, which writes the controls back and applies some changes at once: to wndMain, to the
''' recent-list limits and to the startup registry entry; it then calls Settings() and closes. The
''' reset buttons act immediately and are not undone by closing without saving.
''' </summary>
Public Class FrmOptions

#Region "SAVE/READ OPTIONS"

    ''' <summary>
    ''' Checkboxes and radio buttons are stored through CInt on the Boolean, so a checked control
    ''' writes "-1" and an unchecked one "0"; READ turns both back with CBool, where any nonzero
    ''' number is True. Combo boxes store their visible text, and numeric fields store their value
    ''' as text.
    ''' </summary>
    Private Function SAVE() As Boolean
        ' Keys are written one at a time. If a write throws, the ones before it are already in the
        ' file, the ones after it are skipped and False is returned, which bFinish_Click reports.
        Try
            oXML.Write("Settings", "ShowExitConfirmation", CInt(chkExitConfirmation.Checked).ToString)
            oXML.Write("Settings", "ShowSaveConfirmation", CInt(chkSaveConfirmation.Checked).ToString)
            oXML.Write("Settings", "ShowRemoveFilesConfirmation", CInt(chkRemoveFilesConfirmation.Checked).ToString)
            oXML.Write("Settings", "ShowWipeDeleteConfirmation", CInt(chkWipeDeleteConfirmation.Checked).ToString)
            oXML.Write("Settings", "ShowProgramSecurityStartConfirmation", CInt(chkProgramSecurityConfirmation.Checked).ToString)

            ' There is one key per engine-start radio button; READ takes the first of these three,
            ' in this order, that is nonzero.
            oXML.Write("Engine", "StartNormally", CInt(rbES_Normal.Checked).ToString)
            oXML.Write("Engine", "StartMinimized", CInt(rbES_Minimize.Checked).ToString)
            oXML.Write("Engine", "StartInSystemTray", CInt(rbES_SystemTray.Checked).ToString)

            oXML.Write("Defaults", "SecureFiles", cbSecureFiles.Text)
            oXML.Write("Defaults", "DeleteFiles", cbDeleteFiles.Text)
            oXML.Write("Defaults", "Monitoring", cbMonitoring.Text)
            oXML.Write("Defaults", "NumberofTimesToWipe", nudWipeFiles.Value.ToString)
            oXML.Write("Defaults", "NumberofTimesToEncrypt", nudEncryptFiles.Value.ToString)

            oXML.Write("Settings", "RecentFilenamesAllowed", nudRecentFiles.Value.ToString)
            oXML.Write("Settings", "RecentListsAllowed", nudRecentLists.Value.ToString)
            ' The recent-list limits take effect in memory right away, not only when the settings
            ' are next read.
            intMAXFILES = CInt(nudRecentFiles.Value)
            intMAXLISTS = CInt(nudRecentLists.Value)

            ' Start with Windows is kept in two places: the registry entry named fsLock, which
            ' READ checks to set these radio buttons, and the StartWithWindowsSession key, which
            ' READ does not read. Disabling it passes an empty path to reg_AddStartup.
            If rbEnableWS.Checked Then
                reg_AddStartup("fsLock", My.Application.Info.DirectoryPath & "\fslock.exe")
                oXML.Write("Settings", "StartWithWindowsSession", "1")
            Else
                reg_AddStartup("fsLock", "")
                oXML.Write("Settings", "StartWithWindowsSession", "0")
            End If

            oXML.Write("Launching", "Normally", CInt(rbNormally.Checked).ToString)
            oXML.Write("Launching", "Minimized", CInt(rbMinimized.Checked).ToString)
            oXML.Write("Launching", "SystemTray", CInt(rbSystemTray.Checked).ToString)

            oXML.Write("StartUp", "ShowSplashScreen", CInt(chkShowSplashScreen.Checked).ToString)
            oXML.Write("StartUp", "CreateTimeStamp", CInt(chkCreateTimeStamp.Checked).ToString)

            oXML.Write("StartUp", "StartSecureFilesEngine", CInt(chkStartUp_SecureFiles.Checked).ToString)
            oXML.Write("StartUp", "StartMonitoringEngine", CInt(chkStartUp_Monitoring.Checked).ToString)
            oXML.Write("StartUp", "StartProgramSecurityEngine", CInt(chkStartUp_ProgramSecurity.Checked).ToString)

            oXML.Write("StartUp", "ShowSystemTrayWarning", CInt(chkShowSystemTrayWarning.Checked).ToString)

            oXML.Write("Settings", "AllowEXEFiles", CInt(chkAllowEXE.Checked).ToString)
            oXML.Write("Settings", "AllowDLLFiles", CInt(chkAllowDLL.Checked).ToString)

            oXML.Write("Settings", "LockEmptyFiles", CInt(chkLockEmptyFiles.Checked).ToString)
            oXML.Write("Settings", "AllowMultipleInstances", CInt(chkMultipleInstances.Checked).ToString)
            oXML.Write("Settings", "RememberTheSystemLogs", CInt(chkRememberLogs.Checked).ToString)

            oXML.Write("Settings", "UseSystemTraySupport", CInt(chkUseSystemTraySupport.Checked).ToString)
            oXML.Write("Settings", "DoRecursiveDirectoryScan", CInt(chkRecursiveScan.Checked).ToString)
            oXML.Write("Settings", "RecursiveMonitoring", CInt(chkRecursiveMonitoring.Checked).ToString)
            oXML.Write("Settings", "RememberWindowPosition", CInt(chkRememberWindowPosition.Checked).ToString)
            oXML.Write("Settings", "ShowToolTips", CInt(chkShowToolTips.Checked).ToString)
            oXML.Write("Settings", "LogsAllEvents", CInt(chkEnableEventLogging.Checked).ToString)

            ' SetupLogs runs only after every key has been written. The tooltip and tray changes
            ' below are applied to wndMain directly, so they show at once.
            SetupLogs()
            If chkShowToolTips.Checked = True Then
                wndMain.ttToolTip.Active = True
            Else
                wndMain.ttToolTip.Active = False
            End If
            ' Turning tray support on shows the icon using the main window's icon; turning it off
            ' only hides it.
            If chkUseSystemTraySupport.Checked Then
                wndMain.niSystemTray.Visible = True
                wndMain.niSystemTray.Icon = wndMain.Icon
                wndMain.niSystemTray.InitializeLifetimeService()
                wndMain.wndToolTip()
            Else
                wndMain.niSystemTray.Visible = False
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Every read passes a default that is used when the key is missing. The strings go through
    ''' CBool and CInt outside any Try, so a stored value that is neither a number nor True/False,
    ''' or a number outside a NumericUpDown's Minimum and Maximum, raises an exception out of the
    ''' form's Load handler.
    ''' </summary>
    Private Sub READ()
        chkExitConfirmation.Checked = CBool(oXML.Read("Settings", "ShowExitConfirmation", "1"))
        chkSaveConfirmation.Checked = CBool(oXML.Read("Settings", "ShowSaveConfirmation", "1"))
        chkRemoveFilesConfirmation.Checked = CBool(oXML.Read("Settings", "ShowRemoveFilesConfirmation", "1"))
        chkWipeDeleteConfirmation.Checked = CBool(oXML.Read("Settings", "ShowWipeDeleteConfirmation", "1"))
        chkProgramSecurityConfirmation.Checked = CBool(oXML.Read("Settings", "ShowProgramSecurityStartConfirmation", "1"))

        ' Only the first nonzero key in the order Normal, Minimized, SystemTray is used. For
        ' example, StartNormally "0" with both others "-1" selects Minimized. If all three are
        ' "0", Normal is chosen.
        If CBool(oXML.Read("Engine", "StartNormally", "1")) Then
            rbES_Normal.Checked = True
        ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) Then
            rbES_Minimize.Checked = True
        ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) Then
            rbES_SystemTray.Checked = True
        Else
            rbES_Normal.Checked = True
        End If

        ' When bLite is set, the program-security confirmation checkbox keeps its loaded value but
        ' cannot be changed.
        If bLite Then chkProgramSecurityConfirmation.Enabled = False Else chkProgramSecurityConfirmation.Enabled = True

        ' The fixed choice lists are filled before the stored texts are assigned below; SAVE
        ' writes back whichever of these texts is showing.
        cbSecureFiles.Items.Add("Lock")
        cbSecureFiles.Items.Add("Encrypt")
        cbSecureFiles.Items.Add("Ignore")
        cbDeleteFiles.Items.Add("Ignore")
        cbDeleteFiles.Items.Add("Delete Only")
        cbDeleteFiles.Items.Add("Wipe & Delete")
        cbDeleteFiles.Items.Add("Encrypt & Delete")
        cbMonitoring.Items.Add("Enabled")
        cbMonitoring.Items.Add("Disabled")

        cbSecureFiles.Text = oXML.Read("Defaults", "SecureFiles", "Lock")
        cbDeleteFiles.Text = oXML.Read("Defaults", "DeleteFiles", "Wipe & Delete")
        cbMonitoring.Text = oXML.Read("Defaults", "Monitoring", "Enabled")
        nudWipeFiles.Value = CInt(oXML.Read("Defaults", "NumberofTimesToWipe", "1"))
        nudEncryptFiles.Value = CInt(oXML.Read("Defaults", "NumberofTimesToEncrypt", "1"))

        ' Each reset button is enabled only when there is something to clear: a recent list that
        ' is not clear, or a search.lst file in the program folder.
        If RecentFilenames_isClear() Then bResetRecentFiles.Enabled = False Else bResetRecentFiles.Enabled = True
        If RecentLists_isClear() Then bResetRecentLists.Enabled = False Else bResetRecentLists.Enabled = True
        If File_Exists(My.Application.Info.DirectoryPath & "\search.lst") Then
            bResetSearchHistory.Enabled = True
        Else
            bResetSearchHistory.Enabled = False
        End If

        nudRecentFiles.Value = CInt(oXML.Read("Settings", "RecentFilenamesAllowed", "30"))
        nudRecentLists.Value = CInt(oXML.Read("Settings", "RecentListsAllowed", "30"))

        ' This radio pair comes from whether the fsLock startup entry exists in the registry, not
        ' from the settings file. Checking a radio button fires its CheckedChanged handler, which
        ' sets pLaunching.Enabled.
        If reg_Exists("fsLock") Then rbEnableWS.Checked = True Else rbDisableWS.Checked = True

        ' Each launching radio button is set from its own key; with the defaults only Normally is
        ' checked.
        rbNormally.Checked = CBool(oXML.Read("Launching", "Normally", "1"))
        rbMinimized.Checked = CBool(oXML.Read("Launching", "Minimized", "0"))
        rbSystemTray.Checked = CBool(oXML.Read("Launching", "SystemTray", "0"))

        chkShowSplashScreen.Checked = CBool(oXML.Read("StartUp", "ShowSplashScreen", "1"))
        chkCreateTimeStamp.Checked = CBool(oXML.Read("StartUp", "CreateTimeStamp", "1"))

        chkStartUp_SecureFiles.Checked = CBool(oXML.Read("StartUp", "StartSecureFilesEngine", "0"))
        chkStartUp_Monitoring.Checked = CBool(oXML.Read("StartUp", "StartMonitoringEngine", "0"))
        chkStartUp_ProgramSecurity.Checked = CBool(oXML.Read("StartUp", "StartProgramSecurityEngine", "0"))

        chkShowSystemTrayWarning.Checked = CBool(oXML.Read("StartUp", "ShowSystemTrayWarning", "1"))

        chkAllowEXE.Checked = CBool(oXML.Read("Settings", "AllowEXEFiles", "0"))
        chkAllowDLL.Checked = CBool(oXML.Read("Settings", "AllowDLLFiles", "0"))

        chkLockEmptyFiles.Checked = CBool(oXML.Read("Settings", "LockEmptyFiles", "1"))
        chkMultipleInstances.Checked = CBool(oXML.Read("Settings", "AllowMultipleInstances", "0"))
        chkRememberLogs.Checked = CBool(oXML.Read("Settings", "RememberTheSystemLogs", "0"))

        chkUseSystemTraySupport.Checked = CBool(oXML.Read("Settings", "UseSystemTraySupport", "1"))
        chkRecursiveScan.Checked = CBool(oXML.Read("Settings", "DoRecursiveDirectoryScan", "0"))

        chkRecursiveMonitoring.Checked = CBool(oXML.Read("Settings", "RecursiveMonitoring", "1"))
        chkRememberWindowPosition.Checked = CBool(oXML.Read("Settings", "RememberWindowPosition", "1"))
        chkShowToolTips.Checked = CBool(oXML.Read("Settings", "ShowToolTips", "1"))
        chkEnableEventLogging.Checked = CBool(oXML.Read("Settings", "LogsAllEvents", "1"))

        ' CheckedChanged fires only when a value changes, so if loading left the tray checkbox at
        ' its designer value, the handler below never ran; this repeats its disabling of both tray
        ' options.
        If Not chkUseSystemTraySupport.Checked Then
            rbSystemTray.Enabled = False
            rbES_SystemTray.Enabled = False
        End If
    End Sub

#End Region

#Region "SECTION EVENTS"

    ''' <summary>
    ''' pPanelToShow is the content panel to display, and pSectionPanel and lblSectionLabel are the
    ''' navigation entry to mark as selected. Everything is first reset to the unselected look:
    ''' content hidden, hand cursor, white background and regular font. The chosen entry then gets
    ''' an arrow cursor, a bold label and a light gray background, so when pPanelToShow is one of
    ''' the five content panels, exactly one section is visible afterwards.
    ''' </summary>
    Public Sub wndSection(ByVal pPanelToShow As Panel, ByVal lblSectionLabel As Label, ByVal pSectionPanel As Panel)
        'Hide Them All
        pSEC_Settings.Visible = False
        pSEC_Defaults.Visible = False
        pSEC_Recent.Visible = False
        pSEC_StartUp.Visible = False
        pSEC_Advanced.Visible = False

        pSettings.Cursor = Cursors.Hand
        pDefaults.Cursor = Cursors.Hand
        pRecent.Cursor = Cursors.Hand
        pStartUp.Cursor = Cursors.Hand
        pAdvanced.Cursor = Cursors.Hand
        pSettings.BackColor = Color.White
        pDefaults.BackColor = Color.White
        pRecent.BackColor = Color.White
        pStartUp.BackColor = Color.White
        pAdvanced.BackColor = Color.White
        ' Each label gets a new Font built from its current family and size, so only the style
        ' changes.
        lblSettings.Font = New Font(lblSettings.Font.FontFamily, lblSettings.Font.Size, FontStyle.Regular)
        lblDefaults.Font = New Font(lblDefaults.Font.FontFamily, lblDefaults.Font.Size, FontStyle.Regular)
        lblRecent.Font = New Font(lblRecent.Font.FontFamily, lblRecent.Font.Size, FontStyle.Regular)
        lblStartUp.Font = New Font(lblStartUp.Font.FontFamily, lblStartUp.Font.Size, FontStyle.Regular)
        lblAdvanced.Font = New Font(lblAdvanced.Font.FontFamily, lblAdvanced.Font.Size, FontStyle.Regular)

        pPanelToShow.Visible = True
        pSectionPanel.Cursor = Cursors.Arrow
        lblSectionLabel.Font = New Font(lblSectionLabel.Font.FontFamily, lblSectionLabel.Font.Size, FontStyle.Bold)
        pSectionPanel.BackColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' Panel, label and picture clicks share one handler; the Visible check skips rebuilding the
    ''' fonts when the section is already open.
    ''' </summary>
    Private Sub pSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pSettings.Click, lblSettings.Click, picSettings.Click
        If Not pSEC_Settings.Visible Then wndSection(pSEC_Settings, lblSettings, pSettings)
    End Sub
    Private Sub pDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pDefaults.Click, lblDefaults.Click, picDefaults.Click
        If Not pSEC_Defaults.Visible Then wndSection(pSEC_Defaults, lblDefaults, pDefaults)
    End Sub
    Private Sub pRecent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pRecent.Click, lblRecent.Click, picRecent.Click
        If Not pSEC_Recent.Visible Then wndSection(pSEC_Recent, lblRecent, pRecent)
    End Sub
    Private Sub pStartUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pStartUp.Click, lblStartUp.Click, picStartup.Click
        If Not pSEC_StartUp.Visible Then wndSection(pSEC_StartUp, lblStartUp, pStartUp)
    End Sub
    Private Sub pAdvanced_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pAdvanced.Click, lblAdvanced.Click, picAdvanced.Click
        If Not pSEC_Advanced.Visible Then wndSection(pSEC_Advanced, lblAdvanced, pAdvanced)
    End Sub
    ''' <summary>
    ''' The Settings section is shown before READ fills the controls. AcceptButton and CancelButton
    ''' make Enter run bFinish_Click, which saves and closes, and Escape run bClose_Click, which
    ''' closes without saving.
    ''' </summary>
    Private Sub FrmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        wndSection(pSEC_Settings, lblSettings, pSettings)
        READ()
        Me.AcceptButton = bFinish
        Me.CancelButton = bClose
    End Sub

#End Region

#Region "RESET"

    ''' <summary>
    ''' The steps run in this order: the stored list is cleared, its menu entries are removed, and
    ''' RecentFilenames_Open is called afterwards. The button is then disabled, matching READ's rule
    ''' that it is enabled only when the list is not clear. This takes effect at once, and closing
    ''' with bClose does not undo it.
    ''' </summary>
    Private Sub bResetRecentFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bResetRecentFiles.Click
        Call RecentFilenames_Clear()
        Call RecentFilenames_RemoveMenus()
        Call RecentFilenames_Open()
        bResetRecentFiles.Enabled = False
    End Sub
    ''' <summary>
    ''' Follows the same sequence as bResetRecentFiles_Click, applied to the recent lists.
    ''' </summary>
    Private Sub bResetRecentLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bResetRecentLists.Click
        Call RecentLists_Clear()
        Call RecentLists_RemoveMenus()
        Call RecentLists_Open()
        bResetRecentLists.Enabled = False
    End Sub
    ''' <summary>
    ''' Removes the saved search history from the program folder and empties the search box on
    ''' wndMain, both its items and its current text. The File_Exists check skips the delete when
    ''' the file is already gone.
    ''' </summary>
    Private Sub bResetSearchHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bResetSearchHistory.Click
        If File_Exists(My.Application.Info.DirectoryPath & "\search.lst") Then File_Delete(My.Application.Info.DirectoryPath & "\search.lst")
        wndMain.cbSearch.Items.Clear()
        wndMain.cbSearch.Text = ""
        bResetSearchHistory.Enabled = False
    End Sub

#End Region

#Region "SAVE/CLOSE"

    Private Sub bFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFinish.Click
        ' The settings file is written before Settings() is called. A failed save keeps the window
        ' open, so the user sees that the options were not all saved.
        If SAVE() = False Then
            wndMain.wndMessage("An error occured while while trying to save the options." & vbNewLine & vbNewLine & "This function will not continue." & vbNewLine, "Save Options Error")
            Exit Sub
        End If
        Settings()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closes without calling SAVE, so edits to the controls are dropped, but resets already done
    ''' stay in effect.
    ''' </summary>
    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

#End Region

#Region "Others"

    ''' <summary>
    ''' pLaunching follows the start-with-Windows choice: this handler enables it, and
    ''' rbDisableWS_CheckedChanged disables it.
    ''' </summary>
    Private Sub rbEnableWS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEnableWS.CheckedChanged
        pLaunching.Enabled = True
    End Sub
    Private Sub rbDisableWS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDisableWS.CheckedChanged
        pLaunching.Enabled = False
    End Sub
    ''' <summary>
    ''' Turning tray support off disables both tray radio buttons, and if either one was selected,
    ''' moves that group's selection to its Normal choice. Turning it back on only re-enables them
    ''' and does not restore the earlier selection.
    ''' </summary>
    Private Sub chkUseSystemTraySupport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseSystemTraySupport.CheckedChanged
        If Not chkUseSystemTraySupport.Checked Then
            rbSystemTray.Enabled = False
            rbES_SystemTray.Enabled = False
            If rbSystemTray.Checked Then
                rbSystemTray.Checked = False
                rbNormally.Checked = True
            End If
            If rbES_SystemTray.Checked Then
                rbES_SystemTray.Checked = False
                rbES_Normal.Checked = True
            End If
        Else
            rbSystemTray.Enabled = True
            rbES_SystemTray.Enabled = True
        End If
    End Sub

#End Region

End Class
