Option Strict Off
Option Explicit On
Partial Public Class FrmMain
	Inherits System.Windows.Forms.Form

	'This string will store the opened XML or TXT files filename for comparison later on...
	Public strOpenedFilename As String = ""
	
	'This prevents the logging functions from executing
	Public bAllowLogging As Boolean = False
	
	'This prevents the resize end from executing its commands
	Public bClosing As Boolean = False
	
	'This prevents the resize end from working while the window is still being opened...
	Public bWasMinimized As Boolean = False
	
	'These keep track of the engines...
	Public bSECURE_FILES_ENGINE_Running As Boolean = False
	Public bMONITORING_ENGINE_Running As Boolean = False
	Public bPROGRAMS_ENGINE_Running As Boolean = False
	
	' Keeps track if the program has been hidden using the key lock
    Public bIsProtected As Boolean = False

    ' This boolean is used to prevent the user from opening more than one instance of the program window...
    Public bWndOpen As Boolean = False

    ' This is for the programs engine...
    Public oKillProcessesList As ArrayList = New ArrayList

    ' This is for the directory engine...
    Public oMonitoringList As ArrayList = New ArrayList

#Region "Constructors"

    Public Sub New()
		'Fixes the visual styles not work bug when perforimg InstallFromSource and LaunchProgram within the same EXE...
		'I hate using the do events command, but it was necessary here...(It caused problems when doing several things in a row)
		Application.EnableVisualStyles()
		Application.DoEvents()
		
		InitializeComponent()
	End Sub

#End Region

#Region "Secure Files Engine"

    ' Parameters...
    ' -----------------
    ' eStart  = How the engine is to start (Normal, Minimized, OR in the SystemTray)
    ' bShowErrors = Show Errors? The only reason that this is here is because the engine is also called on load, and we don't want it to show errors then.
    Public Sub SECURE_FILES_ENGINE_Start(Optional ByVal eStart As ENGINE_HowToStart = ENGINE_HowToStart.Normal, Optional ByVal bShowErrors As Boolean = True)
        Dim strMessage As String
        Dim nCount As Integer
        Dim strFilename As String
        Dim strStatus As String

        Dim oXEncrypt As clsEncryption

        Try
            ' An empty list returns before any timer, menu or flag changes, so the engine is never
            ' marked running with nothing to secure.
            If Me.lstvSecureFiles.Items.Count = 0 Then Exit Sub

            'Now deselect all items in the listview...This is so that the popup menu doesn't show up right away...strange quirk in windows...
            Me.lstvSecureFiles.SelectedItems.Clear()

            'This is where the magic happens...
            '-------------------------------
            Me.tmrTimer.Enabled = False
            Me.tmrMenuText.Enabled = False

            ' We don't want to be able to add or delete files while we're securing them so we have to disable some menu commands
            Me.mnuAddList.Enabled = False
            Me.mnuOpen.Enabled = False
            Me.mnuSave.Enabled = False
            Me.mnuSaveAs.Enabled = False
            Me.mnuRecentLists.Enabled = False
            Me.mnuDelete.Enabled = False
            Me.mnuDelete2.Enabled = False
            Me.mnuDelete3.Enabled = False
            Me.mnuDelete4.Enabled = False
            Me.mnuDelete5.Enabled = False
            Me.mnuDeleteDeadFiles.Enabled = False
            Me.mnuDeleteDuplicateFiles.Enabled = False

            Me.bSECURE_FILES_ENGINE_Running = True

            ' Now to lock the files, depending on their respective status'
            Me.ssProgress.Visible = True
            ' Maximum equals the item count and Value is set to index + 1, so it stays within
            ' 1..Maximum. With 3 items, Value goes 1, 2, 3.
            Me.ssProgress.Maximum = Me.lstvSecureFiles.Items.Count
            For nCount = 0 To Me.lstvSecureFiles.Items.Count - 1
                Me.ssProgress.Value = nCount + 1
                ' Column layout is fixed by sf_Add: 0 is the short name, 1 the status, 2 the full
                ' path.
                strFilename = Me.lstvSecureFiles.Items.Item(nCount).SubItems(2).Text
                ' Status is lowered so that "Lock" and "Encrypt", as written by sf_Add from the
                ' defaults, match the lowercase case labels.
                strStatus = Me.lstvSecureFiles.Items.Item(nCount).SubItems(1).Text.ToLower

                Select Case strStatus

                    Case "lock"
                        ' Under Option Strict Off the setting string is converted to Boolean, so
                        ' "0" gives False. Empty files are skipped only when LockEmptyFiles is
                        ' off. FileLen throws for a missing file, which sends control to the outer
                        ' Catch and stops the engine for every file, not just this one.
                        If oXML.Read("Settings", "LockEmptyFiles", "1") = False Then
                            If FileLen(strFilename) = 0 Then
                                logs_Write(strFilename & " could not be secured because it's empty.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " could not be secured because it's empty."

                                ' Jumps to the label just before Next, skipping the lock attempt
                                ' and the rest of the Select for this file.
                                GoTo NEXT_FILE
                            End If
                        End If

                        If File_isLocked(strFilename) = False Then
                            If SECURE_LIST.Lock(strFilename, True) Then
                                logs_Write(strFilename & " was secured.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " was secured."
                            Else
                                logs_Write(strFilename & " could not be secured.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " could not be secured."
                            End If
                        Else
                            logs_Write(strFilename & " could not be secured because it's already locked.", True)
                            Me.bMenuMessageShown = True
                            Me.ssStatus.Text = strFilename & " could not be secured because it's already locked."
                        End If

                    Case "encrypt"
                        ' Same empty-file rule as the lock case. A missing file here also aborts
                        ' the whole start through the outer Catch.
                        If oXML.Read("Settings", "LockEmptyFiles", "1") = False Then
                            If FileLen(strFilename) = 0 Then
                                logs_Write(strFilename & " could not be encrypted and secured because it's empty.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " could not be encrypted and secured because it's empty."

                                GoTo NEXT_FILE
                            End If
                        End If

                        If File_isLocked(strFilename) = False Then
                            oXEncrypt = New clsEncryption
                            ' Encryption runs before the lock, and the lock's result decides which
                            ' message is logged.
                            Call oXEncrypt.File(strFilename, clsEncryption.oFileStatus.EncryptFile, True, False)

                            If SECURE_LIST.Lock(strFilename, True) Then
                                logs_Write(strFilename & " was encrypted and secured.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " was encrypted and secured."
                            Else
                                ' A file that could not be locked is decrypted again, so only the
                                ' files that Stop unlocks stay encrypted.
                                Call oXEncrypt.File(strFilename, clsEncryption.oFileStatus.DecryptFile, True, False)
                                logs_Write(strFilename & " could not be encrypted and secured.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " could not be encrypted and secured."
                            End If
                        Else
                            logs_Write(strFilename & " could not be secured because it's already locked.", True)
                            Me.bMenuMessageShown = True
                            Me.ssStatus.Text = strFilename & " could not be secured because it's already locked."
                        End If

                    Case Else ' If it's set to ignore
                        logs_Write(strFilename & " was ignored.", True)
                        Me.bMenuMessageShown = True
                        Me.ssStatus.Text = strFilename & " was ignored."

                End Select

NEXT_FILE:

            Next

            ' Cleared only after the loop finishes, so it stays set while the per-file status text
            ' is on screen.
            Me.bMenuMessageShown = False

            Me.ssProgress.Visible = False

            Me.tmrTimer.Enabled = True
            Me.tmrMenuText.Enabled = True

            Me.wndUpdateAddingSupport()
            Me.wndToolTip()

            ' An empty SECURE_LIST means no file was locked. The engine is stopped only when
            ' errors are shown; with bShowErrors False it stays marked as running.
            If SECURE_LIST.Count = 0 Then
                If bShowErrors = True Then
                    strMessage = "None of the listed files were able to be locked/encrypted." & vbNewLine & vbNewLine
                    strMessage = strMessage & "This function will not continue." & vbNewLine
                    wndMessage(strMessage, "Start Engine Error")

                    ' Nothing was locked, so the stop skips the unlock pass and only restores the
                    ' menus and the running flag.
                    Call SECURE_FILES_ENGINE_Stop(False, True)
                End If
            Else
                Select Case eStart

                    Case ENGINE_HowToStart.Minimize
                        Me.WindowState = FormWindowState.Minimized

                    Case ENGINE_HowToStart.SystemTray
                        ' The tray mode closes the form only when system tray support is on.
                        ' Otherwise it falls back to minimizing.
                        If oXML.Read("Settings", "UseSystemTraySupport", "1") Then
                            Me.Close()
                        Else
                            Me.WindowState = FormWindowState.Minimized
                        End If

                End Select
            End If
        Catch ex As Exception
            If bShowErrors = True Then
                strMessage = "An error occured while while trying to start the engine." & vbNewLine & vbNewLine
                strMessage = strMessage & "This function will not continue." & vbNewLine
                wndMessage(strMessage, "Start Engine Error")
            End If

            ' Unlock everything so that a start that failed part way does not leave some files
            ' locked. This call always shows its own errors, whatever bShowErrors was.
            SECURE_FILES_ENGINE_Stop(True, True)
            Me.tmrTimer.Enabled = True
            Me.tmrMenuText.Enabled = True

            Call logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

    ' Parameters...
    ' -----------------
    ' bUnlockFiles = Should the files all be unlocked?
    ' bShowErrors = Show Errors? The only reason that this is here is because the engine is also called on load, and we don't want it to show errors then.
    Public Sub SECURE_FILES_ENGINE_Stop(Optional ByVal bUnlockFiles As Boolean = True, Optional ByVal bShowErrors As Boolean = True)
        Dim strMessage As String
        Dim nCount As Integer
        Dim strFilename As String
        Dim strStatus As String

        Dim oXEncrypt As clsEncryption

        Try
            ' We want to be able to add and delete files once again
            Me.mnuAddList.Enabled = True
            Me.mnuOpen.Enabled = True
            Me.mnuSave.Enabled = True
            Me.mnuSaveAs.Enabled = True
            Me.mnuRecentLists.Enabled = True
            Me.mnuDelete.Enabled = True
            Me.mnuDelete2.Enabled = True
            Me.mnuDelete3.Enabled = True
            Me.mnuDelete4.Enabled = True
            Me.mnuDelete5.Enabled = True
            Me.mnuDeleteDeadFiles.Enabled = True
            Me.mnuDeleteDuplicateFiles.Enabled = True

            Me.bSECURE_FILES_ENGINE_Running = False

            ' Stop passes False here only when nothing was locked, so the unlock pass is skipped.
            If bUnlockFiles = True Then
                ' Now to unlock the files, depending on their respective status'
                Me.ssProgress.Visible = True
                Me.ssProgress.Maximum = Me.lstvSecureFiles.Items.Count
                For nCount = 0 To Me.lstvSecureFiles.Items.Count - 1
                    Me.ssProgress.Value = nCount + 1
                    strFilename = Me.lstvSecureFiles.Items.Item(nCount).SubItems(2).Text
                    strStatus = Me.lstvSecureFiles.Items.Item(nCount).SubItems(1).Text.ToLower

                    Select Case strStatus

                        Case "lock"
                            If SECURE_LIST.Unlock(strFilename, True) = True Then
                                logs_Write(strFilename & " was unsecured.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " was unsecured."
                            Else
                                logs_Write(strFilename & " could not be unsecured.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " could not be unsecured."
                            End If

                        Case "encrypt"
                            ' Only a file that this run locked, and so encrypted, is decrypted.
                            If SECURE_LIST.Unlock(strFilename, True) = True Then
                                oXEncrypt = New clsEncryption
                                Call oXEncrypt.File(strFilename, clsEncryption.oFileStatus.DecryptFile, True, False)
                                logs_Write(strFilename & " was decrypted and unsecured.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " was decrypted and unsecured."
                            Else
                                logs_Write(strFilename & " could not be decrypted and unsecured.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " could not be decrypted and unsecured."
                            End If

                        Case Else ' If it's set to ignore
                            logs_Write(strFilename & " was ignored.", True)
                            Me.bMenuMessageShown = True
                            Me.ssStatus.Text = strFilename & " was ignored."

                    End Select

                Next

                Me.bMenuMessageShown = False

                Me.ssProgress.Visible = False
            End If

            Me.wndUpdateAddingSupport()
            Me.wndToolTip()

        Catch ex As Exception
            If bShowErrors = True Then
                strMessage = "An error occured while while trying to stop the engine." & vbNewLine & vbNewLine
                strMessage = strMessage & "This function will not continue." & vbNewLine
                wndMessage(strMessage, "Stop Engine Error")
            End If

            Call logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

    Public Sub SECURE_FILES_ENGINE_ConfirmationStart()
        Dim strMessage As String

        Dim oDialog As System.Windows.Forms.DialogResult

        ' When StartSecureFilesEngineOnFileDrop is off, the engine is not started. When it is on,
        ' the engine starts after a Yes to the confirmation, or at once when the confirmation is
        ' turned off.
        If oXML.Read("Settings", "StartSecureFilesEngineOnFileDrop", "1") Then
            If oXML.Read("Settings", "ShowSecureFilesEngineStartOnDropConfirmation", "1") Then
                strMessage = "The files you dragged and dropped have been added, but the engine is not currently running." & vbNewLine & vbNewLine
                strMessage = strMessage & "Would you like to start the 'Secure Files' engine now?"
                Dim oWnd As FrmMessageBox = New FrmMessageBox
                Call oWnd.Message("Settings", "ShowSecureFilesEngineStartOnDropConfirmation", strMessage, "Start Secure Files Engine Confirmation", "Always show this message...", True, oXML.Read("Settings", "ShowSecureFilesEngineStartOnDropConfirmation", "1"), FrmMessageBox.ButtonTypes.YesNo)
                oDialog = oWnd.ShowDialog()
                If oDialog = System.Windows.Forms.DialogResult.Yes Then
                    ' StartNormally is checked first and defaults to "1", so minimize or tray mode
                    ' is used only once it is "0". If no mode setting is set, a normal start
                    ' follows.
                    If oXML.Read("Engine", "StartNormally", "1") Then
                        SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                    ElseIf oXML.Read("Engine", "StartMinimized", "0") Then
                        SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Minimize, True)
                    ElseIf oXML.Read("Engine", "StartInSystemTray", "0") Then
                        SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)
                    Else
                        SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                    End If
                End If
            Else
                If oXML.Read("Engine", "StartNormally", "1") Then
                    SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                ElseIf oXML.Read("Engine", "StartMinimized", "0") Then
                    SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Minimize, True)
                ElseIf oXML.Read("Engine", "StartInSystemTray", "0") Then
                    SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)
                Else
                    SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                End If
            End If
        End If
    End Sub

    Public Function sf_Add(ByVal strFilename As String) As Boolean
        Dim strStatus As String
        Dim oListItem As ListViewItem

        ' Duplicates are found by full path in column 2. False is returned for a duplicate, for a
        ' file locked elsewhere, or for an EXE or DLL that the settings do not allow. The
        ' extension rejection writes no log entry.
        If ListView_FindItem(Me.lstvSecureFiles, strFilename, 2, False, False, False) = False Then
            If File_isLocked(strFilename) = False Then
                ' AllowEXEFiles defaults to "0", so executables are refused unless the setting is
                ' turned on.
                If File_Extension(strFilename).ToLower = "exe" AndAlso oXML.Read("Settings", "AllowEXEFiles", "0") = False Then Return False
                If File_Extension(strFilename).ToLower = "dll" AndAlso oXML.Read("Settings", "AllowDLLFiles", "0") = False Then Return False

                ' New entries take the status from the Defaults section, falling back to "Lock".
                strStatus = oXML.Read("Defaults", "SecureFiles", "Lock")

                oListItem = Me.lstvSecureFiles.Items.Add(File_OnlyFilename(strFilename), 0)
                oListItem.SubItems.Add(strStatus)
                oListItem.SubItems.Add(strFilename)

                ' Saves this filename to the Recent Filenames list
                Call RecentFilenames_Save(strFilename)

                Call logs_Write(strFilename & " added to the current 'Secure Files' list.", True)

                Return True
            Else
                Call logs_Write(strFilename & " is already locked by another program.", True)

                Return False
            End If
        Else
            Call logs_Write(strFilename & " already in the current 'Secure Files' list.", True)

            Return False
        End If
    End Function

    ''' <summary>
    ''' Secures a file added while the engine runs, as the start does: with the status Encrypt it
    ''' is encrypted first, and decrypted again when it cannot be locked.
    ''' </summary>
    Public Sub sf_Lock(ByVal strFilename As String)
        Dim oXEncrypt As New clsEncryption
        Dim bEncrypt As Boolean = oXML.Read("Defaults", "SecureFiles", "Lock").ToLower = "encrypt"

        If bEncrypt Then Call oXEncrypt.File(strFilename, clsEncryption.oFileStatus.EncryptFile, True, False)
        If SECURE_LIST.Lock(strFilename, True) = False AndAlso bEncrypt Then Call oXEncrypt.File(strFilename, clsEncryption.oFileStatus.DecryptFile, True, False)
    End Sub

    Public Sub sf_AddDirectory(ByRef strDirectory As String)
        Dim strFilename As String

        ' Dir keeps one enumeration for the whole process. Any Dir call with a pattern made by
        ' sf_Add, by Lock or by an event handler that DoEvents runs would restart it, and this
        ' loop would then walk the wrong folder. Only this folder's files are listed; subfolders
        ' are not visited, and hidden and system files are skipped by Dir's default attributes.
        strFilename = Dir(strDirectory & "\*.*")
        Do While Len(strFilename) > 0
            ' The currently opened list file and the settings file are never added, so the program
            ' does not lock or list its own files.
            If strDirectory & "\" & strFilename <> strOpenedFilename Then
                If strDirectory & "\" & strFilename <> oXML.Filename Then
                    System.Windows.Forms.Application.DoEvents()
                    If sf_Add(strDirectory & "\" & strFilename) = True Then
                        ' A file added while the engine runs is secured at once, and encrypted
                        ' first when its status is Encrypt.
                        If bSECURE_FILES_ENGINE_Running = True Then
                            sf_Lock(strDirectory & "\" & strFilename)
                        End If
                    End If
                End If
            End If

            strFilename = Dir()
        Loop
    End Sub

#End Region

#Region "Delete Files Engine"

    ' Parameters...
    ' -----------------
    ' eStart  = How the engine is to start (Normal, Minimized, OR in the SystemTray)
    Public Sub DELETE_FILES_ENGINE_Start(Optional ByVal eStart As ENGINE_HowToStart = ENGINE_HowToStart.Normal)
        Dim oStatus As DialogResult

        Dim strMessage As String

        Dim nCount As Integer
        Dim strFilename As String
        Dim strStatus As String

        Dim bDeleteFile As Boolean
        Dim oXEncrypt As clsEncryption

        Try
            ' An empty list returns before the confirmation prompt is shown.
            If Me.lstvDeleteFiles.Items.Count = 0 Then Exit Sub

            'Now deselect all items in the listview...This is so that the popup menu doesn't show up right away...strange quirk in windows...
            Me.lstvDeleteFiles.SelectedItems.Clear()

            ' The whole run is refused while the secure engine is running, not only the files it
            ' holds.
            If Me.bSECURE_FILES_ENGINE_Running = True Then
                strMessage = "You cannot delete these files in a secure manor while the file locking engine is running." & vbNewLine & vbNewLine
                strMessage = strMessage & "This function will not continue." & vbNewLine
                wndMessage(strMessage, "Delete/Wipe Files Error")
                Exit Sub
            End If

            ' The confirmation is on by default; turning it off treats the run as answered Yes.
            If oXML.Read("Settings", "ShowWipeDeleteConfirmation", "1") Then
                strMessage = "Once the files are wiped/deleted, you will not be able to get them back again." & vbNewLine & vbNewLine
                strMessage = strMessage & "Are you sure you want to wipe/delete the files that are listed?"
                Dim oWnd As FrmMessageBox = New FrmMessageBox
                Call oWnd.Message("Settings", "ShowWipeDeleteConfirmation", strMessage, "Wipe/Delete Files Confirmation", "Always show this message...", True, oXML.Read("Settings", "ShowWipeDeleteConfirmation", "1"), FrmMessageBox.ButtonTypes.YesNo)
                oStatus = oWnd.ShowDialog()
            Else
                oStatus = System.Windows.Forms.DialogResult.Yes
            End If

            If oStatus = System.Windows.Forms.DialogResult.Yes Then
                'This is where the magic happens...
                '-------------------------------
                Me.tmrTimer.Enabled = False
                Me.tmrMenuText.Enabled = False

                Me.ssProgress.Visible = True
                Me.ssProgress.Maximum = Me.lstvDeleteFiles.Items.Count
                For nCount = 0 To Me.lstvDeleteFiles.Items.Count - 1
                    strFilename = Me.lstvDeleteFiles.Items.Item(nCount).SubItems(2).Text
                    ' Unlike the secure engine, the status is not lowered, so it must match the
                    ' case labels exactly. Any other text matches no case, and the file is left
                    ' untouched with nothing logged.
                    strStatus = Me.lstvDeleteFiles.Items.Item(nCount).SubItems(1).Text

                    bDeleteFile = True

                    'If the secure files engine is running, we need to make sure that it's a file that's not being locked or encrypted...
                    If bSECURE_FILES_ENGINE_Running = True Then
                        If SECURE_LIST.Find(strFilename) Or File_isLocked(strFilename) Then
                            bDeleteFile = False
                        Else
                            bDeleteFile = True
                        End If
                    Else
                        bDeleteFile = True
                    End If

                    Me.ssProgress.Value = nCount + 1

                    If bDeleteFile = True Then
                        Select Case strStatus

                            Case "Ignore"
                                logs_Write(strFilename & " was ignored.", True)
                                Me.bMenuMessageShown = True
                                Me.ssStatus.Text = strFilename & " was ignored."

                            Case "Delete Only"
                                ' Delete only, don't wipe, just delete...
                                If SECURE_LIST.Wipe(strFilename, clsSecureFileList.nOptions.DeleteFileOnly, 1) Then
                                    logs_Write(strFilename & " was deleted.", True)
                                    Me.bMenuMessageShown = True
                                    Me.ssStatus.Text = strFilename & " was deleted."
                                Else
                                    logs_Write(strFilename & " was not deleted.", True)
                                    Me.bMenuMessageShown = True
                                    Me.ssStatus.Text = strFilename & " was not deleted."
                                End If

                            Case "Wipe & Delete"
                                ' Wipe then delete...
                                Dim nWipeTimes As Integer
                                ' This is converted to Integer outside any inner Try. A
                                ' non-numeric setting throws into the outer Catch and ends the run
                                ' for all remaining files.
                                nWipeTimes = oXML.Read("Defaults", "NumberofTimesToWipe", "1")
                                If SECURE_LIST.Wipe(strFilename, clsSecureFileList.nOptions.WipeThenDelete, nWipeTimes) Then
                                    logs_Write(strFilename & " wiped and then deleted.", True)
                                    Me.bMenuMessageShown = True
                                    Me.ssStatus.Text = strFilename & " wiped and then deleted."
                                Else
                                    logs_Write(strFilename & " was not wiped and deleted.", True)
                                    Me.bMenuMessageShown = True
                                    Me.ssStatus.Text = strFilename & " was not wiped and deleted."
                                End If

                            Case "Encrypt & Delete"
                                ' Encrypt then delete...
                                Try
                                    Dim nCount2 As Integer
                                    ' A setting that is not a whole number throws here, but the
                                    ' inner Try limits the failure to this file. Each pass
                                    ' encrypts the output of the previous pass: a setting of "3"
                                    ' gives three passes. With "0" or less the loop never runs,
                                    ' yet the file is still deleted at the next step.
                                    Dim nEncryptTimes As Integer = oXML.Read("Defaults", "NumberofTimesToEncrypt", "1")
                                    For nCount2 = 1 To nEncryptTimes
                                        oXEncrypt = New clsEncryption
                                        Call oXEncrypt.File(strFilename, clsEncryption.oFileStatus.EncryptFile, False, True)
                                    Next

                                    ' The inner Try catches a failed encryption or delete, so one
                                    ' file's failure does not stop the rest of the list.
                                    System.IO.File.Delete(strFilename)
                                    logs_Write(strFilename & " encrypted and then deleted.", True)
                                    Me.bMenuMessageShown = True
                                    Me.ssStatus.Text = strFilename & " encrypted and then deleted."
                                Catch ex As Exception
                                    logs_Write(strFilename & " was not encrypted and deleted.", True)
                                    Me.bMenuMessageShown = True
                                    Me.ssStatus.Text = strFilename & " was not encrypted and deleted."
                                End Try

                        End Select
                    Else
                        logs_Write(strFilename & " was ignored because it's a secured file.", True)
                        Me.bMenuMessageShown = True
                        Me.ssStatus.Text = strFilename & " was ignored because it's a secured file."
                    End If
                Next

                Me.bMenuMessageShown = False

                Me.ssProgress.Visible = False

                Me.tmrTimer.Enabled = True
                Me.tmrMenuText.Enabled = True

                ' Removes all listview items that are no longer alive
                ListView_RemoveDeadFilenames(Me.lstvDeleteFiles, 2, False)

                ' The window mode is applied only after a confirmed run; a No answer leaves the
                ' window as it was.
                If eStart = ENGINE_HowToStart.Minimize Then
                    Me.WindowState = FormWindowState.Minimized
                End If

                If eStart = ENGINE_HowToStart.SystemTray Then
                    If oXML.Read("Settings", "UseSystemTraySupport", "1") Then
                        Me.Close()
                    Else
                        Me.WindowState = FormWindowState.Minimized
                    End If
                End If
            End If
        Catch ex As Exception
            Me.ssProgress.Visible = False
            Me.tmrTimer.Enabled = True
            Me.tmrMenuText.Enabled = True

            strMessage = "An error occured while while trying to delete/wipe the files." & vbNewLine & vbNewLine
            strMessage = strMessage & "This function will not continue." & vbNewLine
            wndMessage(strMessage, "Delete/Wipe Files Error")

            Call logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

    Public Function df_Add(ByVal strFilename As String, Optional ByVal strStatus As String = "") As Boolean
        Dim oListItem As ListViewItem

        ' Same duplicate, lock and extension rules as sf_Add, checked against the delete list.
        If ListView_FindItem(Me.lstvDeleteFiles, strFilename, 2, False, False, False) = False Then
            If File_isLocked(strFilename) = False Then
                If File_Extension(strFilename).ToLower = "exe" AndAlso oXML.Read("Settings", "AllowEXEFiles", "0") = False Then Return False
                If File_Extension(strFilename).ToLower = "dll" AndAlso oXML.Read("Settings", "AllowDLLFiles", "0") = False Then Return False

                Dim strDefaultStatus As String
                strDefaultStatus = oXML.Read("Defaults", "DeleteFiles", "Wipe & Delete")

                ' The Defaults setting is used when a caller passes "" or omits the argument.
                If strStatus = "" Then strStatus = strDefaultStatus

                ' Image index 3 marks delete entries; secure entries use 0.
                oListItem = Me.lstvDeleteFiles.Items.Add(File_OnlyFilename(strFilename), 3)
                oListItem.SubItems.Add(strStatus)
                oListItem.SubItems.Add(strFilename)

                ' Saves this filename to the Recent Filenames list
                Call RecentFilenames_Save(strFilename)

                Call logs_Write(strFilename & " added to the current 'Delete Files' list.", True)
                Return True
            Else
                logs_Write(strFilename & " is already locked by another program.", True)

                Return False
            End If
        Else
            logs_Write(strFilename & " already in the current 'Delete Files' list.", True)

            Return False
        End If
    End Function

    Public Sub df_AddDirectory(ByRef strDirectory As String)
        Dim strFilename As String

        strFilename = Dir(strDirectory & "\*.*")
        Do While Len(strFilename) > 0
            ' Same exclusion of the opened list file and the settings file as in sf_AddDirectory.
            If strDirectory & "\" & strFilename <> strOpenedFilename Then
                If strDirectory & "\" & strFilename <> oXML.Filename Then
                    ' While the secure engine is running, a file already in SECURE_LIST is not
                    ' queued for wiping, so a protected file cannot land in the delete list
                    ' through a folder drop.
                    If bSECURE_FILES_ENGINE_Running = True Then
                        System.Windows.Forms.Application.DoEvents()
                        ' Only if the file is not currently in the secure files list do we add it to the files to wipe list...
                        If SECURE_LIST.Find(strDirectory & "\" & strFilename) = False Then
                            df_Add(strDirectory & "\" & strFilename)
                        End If
                    Else
                        System.Windows.Forms.Application.DoEvents()
                        df_Add(strDirectory & "\" & strFilename)
                    End If
                End If
            End If

            strFilename = Dir()
        Loop
    End Sub

#End Region

End Class
