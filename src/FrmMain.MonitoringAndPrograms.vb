' Runs two engines on the main form. The 'Monitoring' engine builds oMonitoringList from the
' enabled rows of lstvDirectories, and the 'Program Security' engine builds oKillProcessesList
' from the enabled rows of lstvPrograms. Each Start pauses tmrTimer and tmrMenuText, disables the
' five delete menu items, sets its running flag and fills its list; each Stop re-enables the
' menus, clears the flag and empties the list. The ConfirmationStart methods optionally ask first,
' then pick a start mode from the Engine settings. Every step reports through logs_Write, and the
' status-bar loops share the bMenuMessageShown flag with other code on the form. The rest of the
' file saves lists or logs, moves selected secure files to the delete list and fills the file-info
' panel.
Imports System.IO

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Monitoring"

    ''' <summary>
    ''' Starts monitoring from the rows of lstvDirectories. eStart chooses what the window does
    ''' after a successful start, and bShowErrors gates the error dialogs. With an empty directory
    ''' list it returns at once, so the timers, menus and running flag are left untouched.
    ''' </summary>
    Public Sub MONITORING_ENGINE_Start(Optional eStart As ENGINE_HowToStart = ENGINE_HowToStart.Normal, Optional bShowErrors As Boolean = True)
        Dim strErrMsg As String

        Try
            If Me.lstvDirectories.Items.Count = 0 Then Return
            Me.lstvDirectories.SelectedItems.Clear()

            ' Both timers are paused while the watcher list is built and turned back on
            ' afterwards. The catch block also turns them on, so a failure part-way through does
            ' not leave them off.
            Me.tmrTimer.Enabled = False
            Me.tmrMenuText.Enabled = False

            ' The delete menu items stay disabled while the engine runs; MONITORING_ENGINE_Stop
            ' enables them again.
            Me.mnuDelete.Enabled = False
            Me.mnuDelete2.Enabled = False
            Me.mnuDelete3.Enabled = False
            Me.mnuDelete4.Enabled = False
            Me.mnuDelete5.Enabled = False

            bMONITORING_ENGINE_Running = True
            Me.logs_Write("The 'Monitoring' engine was started.", True)
            Me.wndAddAllToMonitoringList()
            Me.tmrTimer.Enabled = True
            Me.tmrMenuText.Enabled = True

            Me.wndUpdateAddingSupport()
            Me.wndToolTip()

            ' An empty list here means every row was either not "Enabled" or its watcher failed to
            ' enable. For example, one "Disabled" row and one row whose Enable returns False give
            ' a count of 0 and the error message.
            If Me.oMonitoringList.Count = 0 Then
                If bShowErrors = True Then
                    strErrMsg = "None of the listed directories were able to be monitored." & vbNewLine & vbNewLine
                    strErrMsg &= "This function will not continue." & vbNewLine
                    Me.wndMessage(strErrMsg, "Start Engine Error")
                    Me.MONITORING_ENGINE_Stop()
                End If

            Else
                ' Window handling only runs when at least one watcher started. SystemTray with
                ' UseSystemTraySupport on (default "1") closes the form; with it off it falls back
                ' to minimizing, the same as Minimize.
                If eStart = ENGINE_HowToStart.Minimize Then
                    Me.WindowState = FormWindowState.Minimized
                End If

                If eStart = ENGINE_HowToStart.SystemTray Then
                    If CBool(oXML.Read("Settings", "UseSystemTraySupport", "1")) Then
                        Me.Close()
                    Else
                        Me.WindowState = FormWindowState.Minimized
                    End If
                End If
            End If

        Catch ex As Exception
            If bShowErrors = True Then
                strErrMsg = "An error occured while while trying to start the engine." & vbNewLine & vbNewLine
                strErrMsg &= "This function will not continue." & vbNewLine
                Me.wndMessage(strErrMsg, "Start Engine Error")
            End If

            ' Stop undoes a partial start: it clears the flag, re-enables the menus and disables
            ' any watchers already added. The progress bar is hidden here because an exception
            ' inside wndAddAllToMonitoringList skips that method's own hide.
            Me.MONITORING_ENGINE_Stop(True)
            Me.ssProgress.Visible = False
            Me.tmrTimer.Enabled = True
            Me.tmrMenuText.Enabled = True
            Me.logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Also called from the error paths of MONITORING_ENGINE_Start. There the list may be partly
    ''' built, which wndRemoveAllFromMonitoringList handles because it only walks the entries
    ''' actually added.
    ''' </summary>
    Public Sub MONITORING_ENGINE_Stop(Optional bShowErrors As Boolean = True)
        Dim strErrMsg As String

        Try
            Me.mnuDelete.Enabled = True
            Me.mnuDelete2.Enabled = True
            Me.mnuDelete3.Enabled = True
            Me.mnuDelete4.Enabled = True
            Me.mnuDelete5.Enabled = True

            bMONITORING_ENGINE_Running = False
            Me.logs_Write("The 'Monitoring' engine was stopped.", True)
            Me.wndRemoveAllFromMonitoringList()
            Me.wndUpdateAddingSupport()
            ' txtMonitoring is emptied on every stop, so text that wndSaveAs later writes from the
            ' monitoring section only covers what was added after this point.
            Me.txtMonitoring.Text = ""
            Me.wndToolTip()

        Catch ex As Exception
            If bShowErrors = True Then
                strErrMsg = "An error occured while while trying to stop the engine." & vbNewLine & vbNewLine
                strErrMsg &= "This function will not continue." & vbNewLine
                Me.wndMessage(strErrMsg, "Stop Engine Error")
            End If

            Me.logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Offers to start monitoring after dropped directories have been added. It does nothing when
    ''' StartMonitoringEngineOnFileDrop is off.
    ''' </summary>
    Public Sub MONITORING_ENGINE_ConfirmationStart()
        Dim strMsg As String
        Dim dResult As DialogResult

        ' With this setting off, the engine is not started. With it on, the engine starts after a
        ' Yes to the confirmation, or directly when the confirmation is turned off.
        If CBool(oXML.Read("Settings", "StartMonitoringEngineOnFileDrop", "1")) = True Then
            If CBool(oXML.Read("Settings", "ShowMonitoringEngineStartOnDropConfirmation", "1")) = True Then
                strMsg = "The directories you dragged and dropped have been added, but the engine is not currently running." & vbNewLine & vbNewLine
                strMsg &= "Would you like to start the 'Monitoring' engine now?"

                Dim frmMsg = New FrmMessageBox
                frmMsg.Message("Settings", "ShowMonitoringEngineStartOnDropConfirmation", strMsg, "Start Monitoring Engine Confirmation", "Always show this message...", True, CBool(oXML.Read("Settings", "ShowMonitoringEngineStartOnDropConfirmation", "1")), FrmMessageBox.ButtonTypes.YesNo)
                dResult = frmMsg.ShowDialog

                If dResult = System.Windows.Forms.DialogResult.Yes Then
                    ' The start mode is taken from the first of StartNormally (default "1"),
                    ' StartMinimized and StartInSystemTray that reads true, with Normal when none
                    ' do. For example, "0", "0", "1" gives SystemTray. CBool throws
                    ' InvalidCastException on text that is neither numeric nor True/False, and no
                    ' Try surrounds these reads.
                    If CBool(oXML.Read("Engine", "StartNormally", "1")) = True Then
                        Me.MONITORING_ENGINE_Start(ENGINE_HowToStart.Normal, True)

                    ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) = True Then
                        Me.MONITORING_ENGINE_Start(ENGINE_HowToStart.Minimize, True)

                    ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) = True Then
                        Me.MONITORING_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)

                    Else
                        Me.MONITORING_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                    End If
                End If
            Else
                ' With the confirmation turned off, the same mode chain as the Yes branch runs
                ' without asking.
                If CBool(oXML.Read("Engine", "StartNormally", "1")) = True Then
                    Me.MONITORING_ENGINE_Start(ENGINE_HowToStart.Normal, True)

                ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) = True Then
                    Me.MONITORING_ENGINE_Start(ENGINE_HowToStart.Minimize, True)

                ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) = True Then
                    Me.MONITORING_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)

                Else
                    Me.MONITORING_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates one clsMonitoring per row of lstvDirectories and keeps only those that enable
    ''' successfully. The directory path comes from the item text and the status from column 1.
    ''' </summary>
    Public Sub wndAddAllToMonitoringList()
        Dim oMon As clsMonitoring
        Dim strDirectory As String

        Me.ssProgress.Visible = True
        ' The progress bar counts rows one-based: with 3 directories, Maximum is 3 and Value steps
        ' 1, 2, 3, so it reaches full on the last row.
        Me.ssProgress.Maximum = Me.lstvDirectories.Items.Count

        For i = 0 To Me.lstvDirectories.Items.Count - 1
            Me.ssProgress.Value = (i + 1)

            strDirectory = Me.lstvDirectories.Items(i).Text
            oMon = New clsMonitoring()

            ' Only the exact text "Enabled" starts a watcher; any other status is logged as
            ' ignored, and the clsMonitoring created for that row is simply not kept.
            If Me.lstvDirectories.Items(i).SubItems(1).Text = "Enabled" Then
                oMon.Location = strDirectory
                ' RecursiveMonitoring (default "1") is read again for every directory, so all
                ' watchers in one run share the setting's current value.
                If CBool(oXML.Read("Settings", "RecursiveMonitoring", "1")) = True Then
                    oMon.IncludeSubDirectories = True
                Else
                    oMon.IncludeSubDirectories = False
                End If

                ' Only watchers whose Enable returns True enter oMonitoringList. This is the list
                ' that MONITORING_ENGINE_Start counts for its empty check and that Stop later
                ' disables.
                If oMon.Enable Then
                    Me.oMonitoringList.Add(oMon)
                    Me.logs_Write(strDirectory & " monitoring was successfully started.", True)

                    ' The flag is set each time the status text is written here and cleared after
                    ' the loop.
                    bMenuMessageShown = True
                    Me.ssStatus.Text = strDirectory & " monitoring was successfully started."
                Else
                    Me.logs_Write(strDirectory & " monitoring could not be started.", True)

                    bMenuMessageShown = True
                    Me.ssStatus.Text = strDirectory & " monitoring could not be started."
                End If
            Else
                Me.logs_Write(strDirectory & " monitoring ignored.", True)

                bMenuMessageShown = True
                Me.ssStatus.Text = strDirectory & " monitoring ignored."
            End If
        Next i

        bMenuMessageShown = False
        Me.ssProgress.Visible = False
    End Sub

    ''' <summary>
    ''' Disables every watcher in oMonitoringList, logs each one and then empties the list.
    ''' </summary>
    Public Sub wndRemoveAllFromMonitoringList()
        Dim strDirectory As String

        For i = 0 To Me.oMonitoringList.Count - 1
            DirectCast(Me.oMonitoringList.Item(i), clsMonitoring).Disable(False)
            strDirectory = DirectCast(Me.oMonitoringList.Item(i), clsMonitoring).Location
            ' One trailing backslash is dropped for the log line, so "C:\Data\" is logged as
            ' "C:\Data". The status bar text below uses the Location value unchanged.
            If Microsoft.VisualBasic.Right(strDirectory, 1) = "\" Then
                strDirectory = Microsoft.VisualBasic.Left(strDirectory, strDirectory.Length - 1)
            End If

            Me.logs_Write(strDirectory & " monitoring was successfully stopped.", True)

            bMenuMessageShown = True
            Me.ssStatus.Text = DirectCast(Me.oMonitoringList.Item(i), clsMonitoring).Location & " watching was successfully stopped."
        Next i

        ' Clearing only after the loop keeps the indexes valid while each entry is disabled and
        ' read.
        Me.oMonitoringList.Clear()
    End Sub

    ''' <summary>
    ''' Returns True when the directory was added as a new row and False when ListView_FindItem
    ''' reports it already listed. Only the list is changed, and watching starts at the next engine
    ''' start.
    ''' </summary>
    Public Function monitoring_Add(ByVal strDirectory As String) As Boolean
        If Not modControls.ListView_FindItem(Me.lstvDirectories, strDirectory, 0, False, False, False) Then
            ' The new row's status comes from Defaults/Monitoring (default "Enabled"). With the
            ' default, wndAddAllToMonitoringList treats the row as enabled on the next start.
            Dim strStatus As String = oXML.Read("Defaults", "Monitoring", "Enabled")
            Dim Item As ListViewItem = Me.lstvDirectories.Items.Add(strDirectory, 1)
            Item.SubItems.Add(strStatus)

            Me.logs_Write(strDirectory & " added to the current 'Monitoring' list.", True)
            Return True

        Else
            Me.logs_Write(strDirectory & " already in the current 'Monitoring' list.", True)
            Return False
        End If
    End Function

#End Region

#Region "Program Security"

    ''' <summary>
    ''' Same flow as MONITORING_ENGINE_Start, except that a confirmation can come first because
    ''' starting closes the listed programs. Any answer other than Yes leaves the timers, menus and
    ''' flag untouched.
    ''' </summary>
    Public Sub PROGRAMS_ENGINE_Start(Optional eStart As ENGINE_HowToStart = ENGINE_HowToStart.Normal, Optional bShowErrors As Boolean = True)
        Dim dResult As DialogResult
        Dim strErrMsg As String

        Try
            If Me.lstvPrograms.Items.Count = 0 Then Return
            Me.lstvPrograms.SelectedItems.Clear()

            ' With ShowProgramSecurityStartConfirmation off, the answer is treated as Yes and the
            ' engine starts without asking.
            If CBool(oXML.Read("Settings", "ShowProgramSecurityStartConfirmation", "1")) = True Then
                strErrMsg = "Once you start the 'Program Security' engine, all listed programs will be close automatically, so ensure the program names you've entered are correct." & vbNewLine & vbNewLine
                strErrMsg &= "Are you sure you want to start the 'Program Security' engine?"

                Dim frmMsg = New FrmMessageBox
                frmMsg.Message("Settings", "ShowProgramSecurityStartConfirmation", strErrMsg, "Start Program Security Confirmation", "Always show this message...", True, CBool(oXML.Read("Settings", "ShowProgramSecurityStartConfirmation", "1")), FrmMessageBox.ButtonTypes.YesNo)
                dResult = frmMsg.ShowDialog
            Else
                dResult = System.Windows.Forms.DialogResult.Yes
            End If

            If dResult = System.Windows.Forms.DialogResult.Yes Then
                Me.tmrTimer.Enabled = False
                Me.tmrMenuText.Enabled = False

                Me.mnuDelete.Enabled = False
                Me.mnuDelete2.Enabled = False
                Me.mnuDelete3.Enabled = False
                Me.mnuDelete4.Enabled = False
                Me.mnuDelete5.Enabled = False

                bPROGRAMS_ENGINE_Running = True
                Me.logs_Write("The 'Program Security' engine was started.", True)
                Me.wndAddAllToKillList()
                Me.tmrTimer.Enabled = True
                Me.tmrMenuText.Enabled = True

                Me.wndUpdateAddingSupport()
                Me.wndToolTip()

                ' Every "Enabled" row is added to oKillProcessesList without any result check, so
                ' an empty list here means that no row was enabled.
                If Me.oKillProcessesList.Count = 0 Then
                    If bShowErrors = True Then
                        strErrMsg = "None of the listed programs were able to be blocked." & vbNewLine & vbNewLine
                        strErrMsg &= "This function will not continue." & vbNewLine
                        Me.wndMessage(strErrMsg, "Start Engine Error")
                        Me.PROGRAMS_ENGINE_Stop()
                    End If

                Else
                    If eStart = ENGINE_HowToStart.Minimize Then
                        Me.WindowState = FormWindowState.Minimized
                    End If

                    If eStart = ENGINE_HowToStart.SystemTray Then
                        If CBool(oXML.Read("Settings", "UseSystemTraySupport", "1")) Then
                            Me.Close()
                        Else
                            Me.WindowState = FormWindowState.Minimized
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            If bShowErrors = True Then
                strErrMsg = "An error occured while while trying to start the engine." & vbNewLine & vbNewLine
                strErrMsg &= "This function will not continue." & vbNewLine
                Me.wndMessage(strErrMsg, "Start Engine Error")
            End If

            ' Stop undoes a partial start, and the progress bar is hidden in case
            ' wndAddAllToKillList failed before hiding it.
            Me.PROGRAMS_ENGINE_Stop(True)
            Me.ssProgress.Visible = False
            Me.tmrTimer.Enabled = True
            Me.tmrMenuText.Enabled = True
            Me.logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors MONITORING_ENGINE_Stop, but it leaves txtMonitoring as it is.
    ''' </summary>
    Public Sub PROGRAMS_ENGINE_Stop(Optional bShowErrors As Boolean = True)
        Dim strErrMsg As String

        Try
            Me.mnuDelete.Enabled = True
            Me.mnuDelete2.Enabled = True
            Me.mnuDelete3.Enabled = True
            Me.mnuDelete4.Enabled = True
            Me.mnuDelete5.Enabled = True

            bPROGRAMS_ENGINE_Running = False
            Me.logs_Write("The 'Program Security' engine was stopped.", True)
            Me.wndRemoveAllFromKillList()
            Me.wndUpdateAddingSupport()
            Me.wndToolTip()

        Catch ex As Exception
            If bShowErrors = True Then
                strErrMsg = "An error occured while while trying to stop the engine." & vbNewLine & vbNewLine
                strErrMsg &= "This function will not continue." & vbNewLine
                Me.wndMessage(strErrMsg, "Stop Engine Error")
            End If

            Me.logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Offers to start program blocking after a drop when StartProgramSecurityEngineOnFileDrop is
    ''' on. It uses the same Yes handling and mode chain as MONITORING_ENGINE_ConfirmationStart.
    ''' </summary>
    Public Sub PROGRAMS_ENGINE_ConfirmationStart()
        Dim strMsg As String
        Dim dResult As DialogResult

        ' With this setting off, the engine is not started. With it on, the engine starts after a
        ' Yes to the confirmation, or directly when the confirmation is turned off.
        If CBool(oXML.Read("Settings", "StartProgramSecurityEngineOnFileDrop", "1")) = True Then
            If CBool(oXML.Read("Settings", "ShowProgramSecurityEngineStartOnDropConfirmation", "1")) = True Then
                strMsg = "The directories you dragged and dropped have been added, but the engine is not currently running." & vbNewLine & vbNewLine
                strMsg &= "Would you like to start the 'ProgramSecurity' engine now?"

                Dim frmMsg = New FrmMessageBox
                frmMsg.Message("Settings", "ShowProgramSecurityEngineStartOnDropConfirmation", strMsg, "Start Program Security Engine Confirmation", "Always show this message...", True, CBool(oXML.Read("Settings", "ShowProgramSecurityEngineStartOnDropConfirmation", "1")), FrmMessageBox.ButtonTypes.YesNo)
                dResult = frmMsg.ShowDialog

                If dResult = System.Windows.Forms.DialogResult.Yes Then
                    ' The first of StartNormally, StartMinimized and StartInSystemTray that reads
                    ' true picks the mode, with Normal otherwise.
                    If CBool(oXML.Read("Engine", "StartNormally", "1")) = True Then
                        Me.PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Normal, True)

                    ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) = True Then
                        Me.PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Minimize, True)

                    ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) = True Then
                        Me.PROGRAMS_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)

                    Else
                        Me.PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                    End If
                End If
            Else
                If CBool(oXML.Read("Engine", "StartNormally", "1")) = True Then
                    Me.PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Normal, True)

                ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) = True Then
                    Me.PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Minimize, True)

                ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) = True Then
                    Me.PROGRAMS_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)

                Else
                    Me.PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one clsKillProcess per enabled row of lstvPrograms. Column 1 holds the extension and
    ''' column 2 the status, in the order wndAddProgram writes them.
    ''' </summary>
    Public Sub wndAddAllToKillList()
        Dim oProg As clsKillProcess
        Dim strProgram As String
        Dim strExtension As String
        Dim strName As String

        Me.ssProgress.Visible = True
        Me.ssProgress.Maximum = Me.lstvPrograms.Items.Count

        For i = 0 To Me.lstvPrograms.Items.Count - 1
            Me.ssProgress.Value = (i + 1)

            strName = Me.lstvPrograms.Items(i).Text
            strExtension = Me.lstvPrograms.Items(i).SubItems(1).Text

            oProg = New clsKillProcess

            ' The name and extension are lowercased and joined: "Notepad" with "EXE" becomes
            ' "notepad.exe". An empty extension leaves just "notepad".
            If strExtension <> "" Then
                strProgram = strName.ToLower & "." & strExtension.ToLower
            Else
                strProgram = strName.ToLower
            End If

            If Me.lstvPrograms.Items(i).SubItems(2).Text = "Enabled" Then
                oProg.ProcessName = strProgram

                ' Start is called before the object joins the list, and no result is checked, so
                ' each enabled row is logged as started.
                oProg.Start()
                Me.oKillProcessesList.Add(oProg)
                Me.logs_Write(strProgram & " blocking was successfully started.", True)

                bMenuMessageShown = True
                Me.ssStatus.Text = strProgram & " blocking was successfully started."
            Else
                Me.logs_Write(strProgram & " was ignored.", True)

                bMenuMessageShown = True
                Me.ssStatus.Text = strProgram & " was ignored."
            End If
        Next i

        bMenuMessageShown = False
        Me.ssProgress.Visible = False
    End Sub

    ''' <summary>
    ''' Aborts every entry in oKillProcessesList, logs its ProcessName and then empties the list.
    ''' </summary>
    Public Sub wndRemoveAllFromKillList()
        For i = 0 To Me.oKillProcessesList.Count - 1
            ' Abort is called before the name is read for the log, and the object stays in the
            ' list until the Clear after the loop.
            DirectCast(Me.oKillProcessesList.Item(i), clsKillProcess).Abort()

            Me.logs_Write(DirectCast(Me.oKillProcessesList.Item(i), clsKillProcess).ProcessName & " blocking was successfully stopped.", True)

            bMenuMessageShown = True
            Me.ssStatus.Text = DirectCast(Me.oKillProcessesList.Item(i), clsKillProcess).ProcessName & " blocking was successfully stopped."
        Next i

        ' Clearing only after the loop keeps the indexes valid while each entry is aborted and
        ' read.
        Me.oKillProcessesList.Clear()
    End Sub

    ''' <summary>
    ''' Adds a row with image index 2 and the columns name, extension and status. New rows default
    ''' to "Enabled", the only status wndAddAllToKillList acts on.
    ''' </summary>
    Public Sub wndAddProgram(ByVal strProgramName As String, ByVal strExtension As String, Optional ByVal strStatus As String = "Enabled")
        Dim Item As ListViewItem = Me.lstvPrograms.Items.Add(strProgramName, 2)
        Item.SubItems.Add(strExtension)
        Item.SubItems.Add(strStatus)
    End Sub

#End Region

#Region "Logging"

    ''' <summary>
    ''' Appends one line to txtLogs only when bAllowLogging is True and LogsAllEvents (default "1")
    ''' is on. bIncludeDate controls a time-of-day prefix only; no date is written.
    ''' </summary>
    Public Sub logs_Write(ByVal strString As String, Optional bIncludeDate As Boolean = True)
        If bAllowLogging = True Then
            If CBool(oXML.Read("Settings", "LogsAllEvents", "1")) = True Then
                ' Each part is padded to two digits, so 9:05:03 becomes "09:05:03" and the line
                ' reads "[09:05:03] - message".
                Dim strTime As String = Format(Hour(Now), "0#") & ":" & Format(Minute(Now), "0#") & ":" & Format(Second(Now), "0#")

                If Me.txtLogs.Text = "" Then
                    If bIncludeDate = True Then
                        Me.txtLogs.Text = "[" & strTime & "] - " & strString & vbNewLine
                    Else
                        Me.txtLogs.Text = strString & vbNewLine
                    End If
                Else
                    If bIncludeDate = True Then
                        Me.txtLogs.Text &= "[" & strTime & "] - " & strString & vbNewLine
                    Else
                        Me.txtLogs.Text &= strString & vbNewLine
                    End If
                End If

                ' When RememberTheSystemLogs (default "0") is on, the whole txtLogs text is
                ' written again to logs.log in the application folder on every call.
                ' OpenMode.Output truncates the file, and Print adds no trailing newline.
                If CBool(oXML.Read("Settings", "RememberTheSystemLogs", "0")) = True Then
                    ' File number 1 is also used by wndSaveAs. wndSaveAs closes it before calling
                    ' logs_Write, and that order has to be kept.
                    FileOpen(1, My.Application.Info.DirectoryPath & "\logs.log", OpenMode.Output)
                    Print(1, Me.txtLogs.Text)
                    ' FileClose without arguments closes every file opened with FileOpen, not just
                    ' number 1.
                    FileClose()
                End If
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Shows a tray balloon explaining that the application is still running. It is skipped when
    ''' StartUp/ShowSystemTrayWarning (default "1") is off.
    ''' </summary>
    Public Sub wndShowSystemTrayWarning()
        If CBool(oXML.Read("StartUp", "ShowSystemTrayWarning", "1")) = True Then
            Dim strMsg As String = "fsLock has been minimized to the system tray." & vbNewLine & vbNewLine
            strMsg &= "All engines will continue to run normally if activated." & vbNewLine & vbNewLine
            strMsg &= "(Right click and selected 'Exit' from the context menu if you want to close fsLock, or 'Open' to re-open it)"

            Me.niSystemTray.BalloonTipText = strMsg
            Me.niSystemTray.BalloonTipTitle = "fsLock Still Running:"
            Me.niSystemTray.BalloonTipIcon = ToolTipIcon.Info
            Me.niSystemTray.ShowBalloonTip(5)
        End If
    End Sub

    ''' <summary>
    ''' Saves either the secure-files list as XML or the monitoring or log text, depending on which
    ''' section menu item is checked. It returns True after writing and False on a protection
    ''' refusal or an error. On Cancel it reaches the end without a Return, so Visual Basic yields
    ''' the Boolean default, False.
    ''' </summary>
    Public Function wndSaveAs(Optional bDefaultListSaving As Boolean = False) As Boolean
        Dim saveDialog As New SaveFileDialog
        Dim strFile As String = ""
        Dim strMsg As String
        Dim strPath As String = ""
        Dim strBrowse As String = ""

        Try
            ' A No from wndCheckProtection ends the save before any dialog is shown.
            If wndCheckProtection(False) = System.Windows.Forms.DialogResult.No Then Return False

            If bDefaultListSaving = True Then
                ' When saving the default list, the secure-files section item is clicked first,
                ' before its Checked state picks the file type below.
                Me.mnuSectionSecureFiles.PerformClick()
            End If

            ' The secure-files section saves ".fsl" lists under "\Lists". Every other section is
            ' offered ".log" under "\Logs".
            If Me.mnuSectionSecureFiles.Checked = True Then
                strBrowse = "fsLock Lists|*.fsl"
                strPath = "\Lists"
            Else
                strBrowse = "Log File|*.log"
                strPath = "\Logs"
            End If

            With saveDialog
                .Title = "Save As..."
                .InitialDirectory = My.Application.Info.DirectoryPath & strPath
                .FileName = ""
                .Filter = strBrowse
                .FilterIndex = 0
                .AddExtension = True
                .OverwritePrompt = True
            End With

            ' Any result other than Cancel carries on to write the file.
            If saveDialog.ShowDialog <> DialogResult.Cancel Then
                If saveDialog.FileName <> "" Then strFile = saveDialog.FileName
                If Me.mnuSectionSecureFiles.Checked = True Then
                    ' clsXML_ListView writes lstvSecureFiles to the chosen file. The path then
                    ' becomes strOpenedFilename, is stored as Settings/LastUsed and is passed to
                    ' RecentLists_Save.
                    Dim oXMLListBox As New clsXML_ListView
                    With oXMLListBox
                        .Filename = strFile
                        .List = Me.lstvSecureFiles
                        .Write()
                    End With
                    oXMLListBox = Nothing

                    Me.strOpenedFilename = strFile
                    Me.logs_Write(strFile & " saved as list.", True)

                    oXML.Write("Settings", "LastUsed", Me.strOpenedFilename)
                    RecentLists_Save(strFile)
                Else

                    ' PrintLine writes the box text plus a newline. If neither the monitoring nor
                    ' the logs section is checked, nothing is written, but True is still returned.
                    If Me.mnuSectionMonitoring.Checked = True Then
                        FileOpen(1, strFile, OpenMode.Output)
                        PrintLine(1, Me.txtMonitoring.Text)
                        FileClose(1)
                    ElseIf Me.mnuSectionLogs.Checked = True Then
                        FileOpen(1, strFile, OpenMode.Output)
                        PrintLine(1, Me.txtLogs.Text)
                        FileClose(1)
                    End If

                End If

                Return True
            End If

        Catch ex As Exception
            strMsg = "An error occured while while trying to save." & vbNewLine & vbNewLine
            strMsg &= "This function will not continue." & vbNewLine
            Me.wndMessage(strMsg, "Save Error")

            Me.logs_Write("The following error occured:  " & ex.Message, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the selected secure files into the delete list under strStatus, then optionally
    ''' removes them from lstvSecureFiles. With the confirmation turned off, removal always happens.
    ''' </summary>
    Public Sub wndSendToDeleteList(ByVal strStatus As String)
        Dim strFile As String
        Dim dResult As DialogResult

        If CBool(oXML.Read("Settings", "ShowRemoveFilesConfirmation", "1")) = True Then
            Dim strMsg As String = "You are about to copy the selected files to the 'Delete Files' list under the status '" & strStatus & "'." & vbNewLine & vbNewLine
            strMsg &= "Would you like to remove these files after copying?"

            Dim frmMsg = New FrmMessageBox
            frmMsg.Message("Settings", "ShowRemoveFilesConfirmation", strMsg, "Remove Files After Copying Confirmation", "Always show this message...", True, CBool(oXML.Read("Settings", "ShowRemoveFilesConfirmation", "1")), FrmMessageBox.ButtonTypes.YesNo)
            dResult = frmMsg.ShowDialog
        Else
            dResult = System.Windows.Forms.DialogResult.Yes
        End If

        ' Every selected file's path (column 2) is passed to df_Add whatever the answer, so
        ' answering No copies the files but keeps them in the list.
        For i = 0 To Me.lstvSecureFiles.Items.Count - 1
            If Me.lstvSecureFiles.Items(i).Selected = True Then
                strFile = Me.lstvSecureFiles.Items(i).SubItems(2).Text
                df_Add(strFile, strStatus)
            End If
        Next i

        ' After removal, index 0 is selected so the list keeps a selection when items remain.
        If dResult = System.Windows.Forms.DialogResult.Yes Then
            ListView_RemoveSelectedItems(Me.lstvSecureFiles)
            ListView_SelectItem(Me.lstvSecureFiles, 0)
        End If
    End Sub

    ''' <summary>
    ''' Sizes and fills pFileInfo for the current selection, calling wndResize only when the panel
    ''' height actually changes. With nothing selected, it changes nothing.
    ''' </summary>
    Public Sub wndShowFileInfoPanel(ByVal lstvList As ListView)
        Dim intPanelHeight As Integer = 0

        If ListView_isSelected(lstvList) = True Then
            If lstvList.SelectedItems.Count > 1 Then
                Dim lngSize As Long = 0
                Dim strSize As String
                Dim strFile As String
                ' FileLen raises FileNotFoundException for a missing path, and nothing here
                ' catches it.
                For i = 0 To lstvList.Items.Count - 1
                    If lstvList.Items(i).Selected = True Then
                        strFile = lstvList.Items(i).SubItems(2).Text
                        lngSize += FileLen(strFile)
                    End If
                Next i

                strSize = File_CorrectSize_VAL(lngSize, True)
                ' A multiple selection shows only the description and size labels. If both are 13
                ' pixels tall, the panel height is 13 + 8 + 13 = 34, and a single file adds the
                ' three date label heights.
                intPanelHeight = Me.lblDescription.Height + 8 + Me.lblSize.Height
                If Me.pFileInfo.Height <> intPanelHeight Then
                    Me.pFileInfo.Height = intPanelHeight
                    Me.wndResize()
                End If

                Me.lblSize.Text = "Size: " & strSize
                ' The date labels are cleared because they only describe a single file.
                Me.lblCreated.Text = ""
                Me.lblAccessed.Text = ""
                Me.lblModified.Text = ""

            Else
                intPanelHeight = Me.lblDescription.Height + 8 + Me.lblSize.Height + Me.lblCreated.Height + Me.lblAccessed.Height + Me.lblModified.Height
                If Me.pFileInfo.Height <> intPanelHeight Then
                    Me.pFileInfo.Height = intPanelHeight
                    Me.wndResize()
                End If

                ' A single selection passes its column-2 path on. If that file is missing,
                ' wndShowFileInfo returns False and the labels keep their earlier text.
                wndShowFileInfo(lstvList.Items(lstvList.SelectedItems(0).Index).SubItems(2).Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the size and date labels for one file and returns True, or returns False before
    ''' touching any label when the file does not exist.
    ''' </summary>
    Public Function wndShowFileInfo(ByVal strFilename As String) As Boolean
        Dim objFSO, objFile

        If File.Exists(strFilename) = False Then Return False

        ' The Scripting.FileSystemObject COM object is used late-bound through untyped variables
        ' for the creation, last-access and last-modified dates. The size comes from
        ' File_CorrectSize instead.
        objFSO = CreateObject("Scripting.FileSystemObject")
        objFile = objFSO.GetFile(strFilename)

        Me.lblSize.Text = "Size: " & File_CorrectSize(strFilename, True)
        Me.lblCreated.Text = "Created: " & objFile.DateCreated
        Me.lblAccessed.Text = "Accessed: " & objFile.DateLastAccessed
        Me.lblModified.Text = "Modified: " & objFile.DateLastModified

        Return True
    End Function

End Class
