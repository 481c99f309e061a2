' Runs the main window's search bar, menu commands, section switching, drag-and-drop targets and
' link labels. A search reads cbSearch and the checked section menu item to choose a list view or
' the log text box, and records each new term in the combo box and in search.lst beside the
' executable. Many commands first call wndCheckProtection and stop when it returns No, then act on
' the selected rows of a list view or on the engine of each checked section. Settings are read and
' written through oXML, and layout changes end with wndResize and repaints of the gradient panels.
' The drag-drop handlers add folders or programs and, when the matching engine is already running,
' attach a live monitor or process killer at once.
Partial Public Class FrmMain
	Inherits System.Windows.Forms.Form

#Region "Toolbar / Menu / Searching"

#Region "Search"

#Region "bSearch_Click"

    ''' <summary>
    ''' Searches whichever section's menu item is checked, testing them in the order Secure Files,
    ''' Delete Files, Monitoring, Program Security, and otherwise searching the log text. List
    ''' sections pass a hit to ListView_FindItem and focus the list. The log branch steps through
    ''' successive matches on repeated clicks, keeping its place in iLastFoundPos.
    ''' </summary>
    Private Sub bSearch_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles bSearch.Click

        ' Set as soon as one column has produced a hit, so the later column check in the same
        ' click is skipped.
        Dim bFound As Boolean = False

        Try

            If mnuSectionSecureFiles.Checked = True Then

                ' Matches are counted in column 0 (the name) and column 2 (the full path). The
                ' name column wins, and bFound stops the path search from moving the selection a
                ' second time.
                Dim iSearchCount_Output As Integer = ListView_HowManyEntries(lstvSecureFiles, cbSearch.Text, 0, True, False)
                Dim iSearchCount_Filename As Integer = ListView_HowManyEntries(lstvSecureFiles, cbSearch.Text, 2, True, False)

                'Filepath/Folder
                If iSearchCount_Output > 0 And bFound = False Then
                    ' The count only decides whether ListView_FindItem is called, so the column
                    ' index passed here must be the same one that was counted above.
                    ListView_FindItem(lstvSecureFiles, cbSearch.Text, 0, True, False, False)
                    'Set focus to the secure files listview
                    lstvSecureFiles.Focus()

                    bFound = True
                End If

                'Filename
                If iSearchCount_Filename > 0 And bFound = False Then
                    ListView_FindItem(lstvSecureFiles, cbSearch.Text, 2, True, False, False)
                    'Set focus to the secure files listview
                    lstvSecureFiles.Focus()

                    bFound = True
                End If

                'Save search string
                If cbSearch.FindStringExact(cbSearch.Text) = -1 Then
                    ' FindStringExact returns -1 only when no item equals the text (ignoring
                    ' case), so each term is stored once.
                    cbSearch.Items.Add(cbSearch.Text)

                    ' The old search.lst is deleted first and Combo_Save then writes the whole
                    ' combo list, so the file holds the full current item list. In the list
                    ' sections the term is saved even when nothing matched.
                    If File_Exists(My.Application.Info.DirectoryPath & "\search.lst") = True Then File_Delete(My.Application.Info.DirectoryPath & "\search.lst")
                    Combo_Save(My.Application.Info.DirectoryPath & "\search.lst", cbSearch)
                End If

            ElseIf mnuSectionDeleteFiles.Checked = True Then

                ' Same order as Secure Files: the name column is tried before the path column.
                Dim iSearchCount_Output As Integer = ListView_HowManyEntries(lstvDeleteFiles, cbSearch.Text, 0, True, False)
                Dim iSearchCount_Filename As Integer = ListView_HowManyEntries(lstvDeleteFiles, cbSearch.Text, 2, True, False)

                'Filepath/Folder
                If iSearchCount_Output > 0 And bFound = False Then
                    ListView_FindItem(lstvDeleteFiles, cbSearch.Text, 0, True, False, False)
                    'Set focus to the delete files listview
                    lstvDeleteFiles.Focus()

                    bFound = True
                End If

                'Filename
                If iSearchCount_Filename > 0 And bFound = False Then
                    ListView_FindItem(lstvDeleteFiles, cbSearch.Text, 2, True, False, False)
                    'Set focus to the delete files listview
                    lstvDeleteFiles.Focus()

                    bFound = True
                End If

                'Save search string
                If cbSearch.FindStringExact(cbSearch.Text) = -1 Then
                    cbSearch.Items.Add(cbSearch.Text)

                    If File_Exists(My.Application.Info.DirectoryPath & "\search.lst") = True Then File_Delete(My.Application.Info.DirectoryPath & "\search.lst")
                    Combo_Save(My.Application.Info.DirectoryPath & "\search.lst", cbSearch)
                End If

            ElseIf mnuSectionMonitoring.Checked = True Then

                ' Monitoring has one searchable column, column 0, so there is no second pass and
                ' no bFound guard here.
                Dim iSearchCount_Output As Integer = ListView_HowManyEntries(lstvDirectories, cbSearch.Text, 0, True, False)

                'Folder
                If iSearchCount_Output > 0 Then
                    ListView_FindItem(lstvDirectories, cbSearch.Text, 0, True, False, False)
                    'Set focus to the monitoring listview
                    lstvDirectories.Focus()

                    bFound = True
                End If

                'Save search string
                If cbSearch.FindStringExact(cbSearch.Text) = -1 Then
                    cbSearch.Items.Add(cbSearch.Text)

                    If File_Exists(My.Application.Info.DirectoryPath & "\search.lst") = True Then File_Delete(My.Application.Info.DirectoryPath & "\search.lst")
                    Combo_Save(My.Application.Info.DirectoryPath & "\search.lst", cbSearch)
                End If

            ElseIf mnuSectionProgramSecurity.Checked = True Then

                ' Same single-column search as Monitoring, applied to the program list.
                Dim iSearchCount_Output As Integer = ListView_HowManyEntries(lstvPrograms, cbSearch.Text, 0, True, False)

                'Program
                If iSearchCount_Output > 0 Then
                    ListView_FindItem(lstvPrograms, cbSearch.Text, 0, True, False, False)
                    'Set focus to the program security listview
                    lstvPrograms.Focus()

                    bFound = True
                End If

                'Save search string
                If cbSearch.FindStringExact(cbSearch.Text) = -1 Then
                    cbSearch.Items.Add(cbSearch.Text)

                    If File_Exists(My.Application.Info.DirectoryPath & "\search.lst") = True Then File_Delete(My.Application.Info.DirectoryPath & "\search.lst")
                    Combo_Save(My.Application.Info.DirectoryPath & "\search.lst", cbSearch)
                End If

            Else

                ' iLastFoundPos is a form-level field, so the position of the previous hit
                ' survives between clicks and Enter presses.
                Dim iLogSearchPos As Integer

                ' With no selection the search starts fresh at the first character, because InStr
                ' positions are 1-based.
                If txtLogs.SelectionLength = 0 Then
                    iLogSearchPos = 1
                    iLastFoundPos = InStr(iLogSearchPos, txtLogs.Text, cbSearch.Text, CompareMethod.Binary)
                Else
                    ' With text selected, the search resumes just past the previous hit. Example:
                    ' log "abcabc" and term "bc": the first click finds 2 and selects from 0-based
                    ' start 1; the second click starts at 2+2=4 and finds 5.
                    iLogSearchPos = iLastFoundPos + cbSearch.Text.Length
                    iLastFoundPos = InStr(iLogSearchPos, txtLogs.Text, cbSearch.Text, CompareMethod.Binary)
                End If

                ' A miss leaves the selection in place but sets iLastFoundPos to 0. The next click
                ' still sees a selection and starts at the term length, which in the example above
                ' is 0+2=2, so it finds the first hit again.
                If iLastFoundPos > 0 Then
                    ' InStr's 1-based result is turned into the TextBox's 0-based SelectionStart
                    ' by subtracting 1.
                    txtLogs.SelectionStart = iLastFoundPos - 1
                    txtLogs.SelectionLength = cbSearch.Text.Length
                    txtLogs.Select()
                    txtLogs.Focus()

                    'Save search string
                    If cbSearch.FindStringExact(cbSearch.Text) = -1 Then
                        ' Unlike the list branches, the log branch records the term only after it
                        ' was found.
                        cbSearch.Items.Add(cbSearch.Text)

                        If File_Exists(My.Application.Info.DirectoryPath & "\search.lst") = True Then File_Delete(My.Application.Info.DirectoryPath & "\search.lst")
                        Combo_Save(My.Application.Info.DirectoryPath & "\search.lst", cbSearch)
                    End If
                End If

            End If

        Catch ex As Exception
            ' Errors are only written to the log; the user sees no message.
            logs_Write("The following error occured:  " & ex.Message, True)
        End Try

    End Sub

#End Region

#Region "pSearch_Paint"

    ''' <summary>
    ''' Paints the search bar background with a diagonal gradient over the panel's full size.
    ''' FrmMain_SizeChanged and mnuCenter_Click call Refresh on it so the gradient is redrawn after
    ''' a size change.
    ''' </summary>
    Private Sub pSearch_Paint(ByVal sender As System.Object, _
                              ByVal e As System.Windows.Forms.PaintEventArgs) _
                              Handles pSearch.Paint

        Try

            'Leave this here...If the window is being minimized and maximized repeatedly
            'This will prevent an error
            If Me.WindowState = FormWindowState.Minimized Then

            Else
                Dim oRect As New Rectangle(0, 0, pSearch.Width, pSearch.Height)
                ' LinearGradientBrush rejects a rectangle with zero width or height, which is why
                ' the minimized state is skipped above. The empty Catch also swallows any other
                ' painting error.
                Dim oBrush As New System.Drawing.Drawing2D.LinearGradientBrush(oRect, _
                                                                               Color.LightSkyBlue, _
                                                                               Color.DarkBlue, _
                                                                               System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
                e.Graphics.FillRectangle(oBrush, oRect)
                ' The brush holds a GDI+ resource, so it is disposed on every paint instead of
                ' waiting for finalization.
                oBrush.Dispose()
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "cbSearch_KeyDown"

    Private Sub cbSearch_KeyDown(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.KeyEventArgs) _
                                 Handles cbSearch.KeyDown

        ' Enter runs the same search as the button, so pressing Enter repeatedly in the logs
        ' section walks from one match to the next.
        If e.KeyCode = Keys.Enter Then bSearch_Click(Nothing, New EventArgs)

    End Sub

#End Region

#Region "pSearch_Resize"

    Private Sub pSearch_Resize(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles pSearch.Resize

        ' Each control is centred vertically in pSearch, and the button and combo are raised by
        ' one more pixel. Example: a panel 40 high and a button 23 high give 20 - 11.5 - 1 = 7.5,
        ' which CInt rounds to the even value 8.
        bSearch.Top = CInt(pSearch.Height / 2 - bSearch.Height / 2 - 1)
        cbSearch.Top = CInt(pSearch.Height / 2 - cbSearch.Height / 2 - 1)
        llSearch.Top = CInt(pSearch.Height / 2 - llSearch.Height / 2)

    End Sub

#End Region

#End Region

#Region "Menu"

#Region "mnuProtect_Click"

    ''' <summary>
    ''' Marks the program as protected and, when system tray support is on, closes the main window.
    ''' Before that it offers to start the engines if either the secure files engine or the programs
    ''' engine is not running.
    ''' </summary>
    Private Sub mnuProtect_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles mnuProtect.Click, llProtect.Click

        'Close 'fsLock', activating the protection

        'Check to see if the engines are running
        If bSECURE_FILES_ENGINE_Running = False Or bPROGRAMS_ENGINE_Running = False Then

            'We will start the engines as a backup in case the user tries to
            'harm their computer
            Dim strMsg As String = "You have not started either engine." & ControlChars.CrLf & ControlChars.CrLf
            strMsg &= "Would you like to start the engines before protecting fsLock?"

            Dim oDialogResult As DialogResult

            Dim oDialog As New FrmMessageBox
            With oDialog
                ' The dialog is built with a Yes/No button set, and only its DialogResult decides
                ' what happens next.
                .Message("", "", strMsg, "Start Engines Confirmation", "Always show this message...", False, True, FrmMessageBox.ButtonTypes.YesNo)
                oDialogResult = .ShowDialog()
            End With

            ' Yes calls start for both engines whichever of them was already running; the
            ' monitoring engine is not started here.
            If oDialogResult = Windows.Forms.DialogResult.Yes Then
                SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal, True)
                PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Normal, True)
            End If

        End If

        ' Protection is switched on whatever the answer to the prompt was.
        bIsProtected = True

        'Exit 'fsLock'
        If CBool(oXML.Read("Settings", "UseSystemTraySupport", "1")) = True Then
            ' The setting defaults to "1" when missing, so the window closes unless tray support
            ' was explicitly turned off.
            Me.Close()
        End If

    End Sub

#End Region

#Region "mnuCreatePassword_Click"

    ''' <summary>
    ''' Picks the dialog from the menu caption. The exact text "&amp;Create Password..." opens the
    ''' create form and any other caption opens the change form, so whatever sets this caption
    ''' decides which dialog appears.
    ''' </summary>
    Private Sub mnuCreatePassword_Click(ByVal sender As Object, _
                                        ByVal e As System.EventArgs) _
                                        Handles mnuCreatePassword.Click

        'Create / change password

        If mnuCreatePassword.Text = "&Create Password..." Then
            'Create password
            With New FrmCreatePassword
                .ShowDialog()
            End With
        Else
            'Change password
            With New FrmChangePassword
                .ShowDialog()
            End With
        End If

    End Sub

#End Region

#Region "mnuReset_Click"

    ''' <summary>
    ''' Clears the stored password and hint after the protection check, which is called with True
    ''' here, unlike the other menu commands in this file.
    ''' </summary>
    Private Sub mnuReset_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles mnuReset.Click

        'Reset fsLock

        If wndCheckProtection(True) = Windows.Forms.DialogResult.No Then Exit Sub

        'Delete password
        strPassword = ""
        ' The in-memory strPassword and the saved settings are cleared together so the two agree.
        oXML.Write("Settings", "Password", "")
        oXML.Write("Settings", "PasswordHint", "")

        ' Runs the timer handler at once so whatever it updates reflects the cleared password
        ' without waiting for the next tick.
        tmrTimer_Tick(Nothing, New EventArgs)

    End Sub

#End Region

#Region "mnuStatusEnabled_Click"

    ''' <summary>
    ''' Sets the status subitem 2 of every selected program row to "Enabled"; only the list text
    ''' changes here.
    ''' </summary>
    Private Sub mnuStatusEnabled_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles mnuStatusEnabled.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Walks all items by index and skips those that are not selected, so rows are updated in
        ' list order.
        For iCount As Integer = 0 To lstvPrograms.Items.Count - 1
            If lstvPrograms.Items(iCount).Selected = True Then
                lstvPrograms.Items(iCount).SubItems(2).Text = "Enabled"
            End If
        Next

    End Sub

#End Region

#Region "mnuStatusDisabled_Click"

    ''' <summary>
    ''' Mirrors mnuStatusEnabled_Click, writing "Disabled" into subitem 2 of the selected program
    ''' rows.
    ''' </summary>
    Private Sub mnuStatusDisabled_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                        Handles mnuStatusDisabled.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        For iCount As Integer = 0 To lstvPrograms.Items.Count - 1
            If lstvPrograms.Items(iCount).Selected = True Then
                lstvPrograms.Items(iCount).SubItems(2).Text = "Disabled"
            End If
        Next

    End Sub

#End Region

#Region "Add Program -> mnuAddProgram_Click"

    ''' <summary>
    ''' Both Add Program menu items open the FrmAddProgram dialog after the protection check; adding
    ''' the entry is left to that form.
    ''' </summary>
    Private Sub mnuAddProgram_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles mnuAddProgram.Click, _
                                            mnuAddProgram2.Click

        'Add program - open a dialog that will allow the user to choose
        'a program

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        With New FrmAddProgram
            .ShowDialog()
        End With

    End Sub

#End Region

#Region "mnuStart_Click"

    ''' <summary>
    ''' Starts the engine of each checked section among Secure Files, Monitoring and Program
    ''' Security; with Delete Files or Logs selected nothing starts.
    ''' </summary>
    Private Sub mnuStart_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles mnuStart.Click, llStart.Click, mnuStart2.Click

        'Start selected section

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The start-mode settings are tested in a fixed order: StartNormally, then StartMinimized,
        ' then StartInSystemTray. StartNormally defaults to "1", so a missing key starts normally,
        ' a tray start needs both earlier flags false, and if all three read false the engine
        ' still starts normally.
        If mnuSectionSecureFiles.Checked = True Then
            'Secure Files

            If CBool(oXML.Read("Engine", "StartNormally", "1")) = True Then
                SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal, True)
            ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) = True Then
                SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Minimize, True)
            ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) = True Then
                SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)
            Else
                SECURE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal, True)
            End If

        End If

        '----------------------------------------------------------------------

        If mnuSectionMonitoring.Checked = True Then
            'Monitoring Files

            If CBool(oXML.Read("Engine", "StartNormally", "1")) = True Then
                ' The monitoring engine uses the same start-mode order and defaults.
                MONITORING_ENGINE_Start(ENGINE_HowToStart.Normal, True)
            ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) = True Then
                MONITORING_ENGINE_Start(ENGINE_HowToStart.Minimize, True)
            ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) = True Then
                MONITORING_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)
            Else
                MONITORING_ENGINE_Start(ENGINE_HowToStart.Normal, True)
            End If

        End If

        '----------------------------------------------------------------------

        If mnuSectionProgramSecurity.Checked = True Then
            'Program Security

            If CBool(oXML.Read("Engine", "StartNormally", "1")) = True Then
                ' The programs engine follows the same order once more.
                PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Normal, True)
            ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) = True Then
                PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Minimize, True)
            ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) = True Then
                PROGRAMS_ENGINE_Start(ENGINE_HowToStart.SystemTray, True)
            Else
                PROGRAMS_ENGINE_Start(ENGINE_HowToStart.Normal, True)
            End If

        End If

    End Sub

#End Region

#Region "mnuStop_Click"

    ''' <summary>
    ''' Stops the engine of each checked section; Delete Files and Logs have no engine to stop here.
    ''' The secure files stop takes two flags, the other two stops take one.
    ''' </summary>
    Private Sub mnuStop_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles mnuStop.Click, llStop.Click, mnuStop2.Click

        'Stop selected section

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        If mnuSectionSecureFiles.Checked = True Then
            'Secure Files
            SECURE_FILES_ENGINE_Stop(True, True)
        End If

        If mnuSectionMonitoring.Checked = True Then
            'Monitoring files
            MONITORING_ENGINE_Stop(True)
        End If

        If mnuSectionProgramSecurity.Checked = True Then
            'Program Security
            PROGRAMS_ENGINE_Stop(True)
        End If

    End Sub

#End Region

#Region "mnuCenter_Click"

    ''' <summary>
    ''' Places the window with an 80-pixel margin inside the primary screen's working area, leaving
    ''' the maximized state first if needed, then repaints the gradient panels and may save the
    ''' position.
    ''' </summary>
    Private Sub mnuCenter_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles mnuCenter.Click

        'Toggle between whether the window should be centerd (default size)
        '-OR-
        'Whether it's in full screen mode [minus a little off the window coninues to look pretty]

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        ' A maximized form does not show new Top, Left, Width and Height values, so it is set back
        ' to Normal before the bounds are applied; a form that is not maximized gets the same
        ' bounds directly.
        If Me.WindowState = FormWindowState.Maximized Then
            'Convert to centered window mode
            Me.WindowState = FormWindowState.Normal

            Me.Top = 80
            Me.Left = 80
            ' Height and width subtract the 80-pixel offset and a further 80 pixels. Example: a
            ' 1920x1040 working area gives a 1760x880 window at (80, 80). Top and Left are
            ' absolute and not offset by the working area's own origin.
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - Me.Top - 80
            Me.Width = Screen.PrimaryScreen.WorkingArea.Width - Me.Left - 80
        Else
            'Convert to full screen mode

            Me.Top = 80
            Me.Left = 80
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - Me.Top - 80
            Me.Width = Screen.PrimaryScreen.WorkingArea.Width - Me.Left - 80

        End If

        'Refresh controls
        pSide.Refresh()
        ssStatusbar.Refresh()
        pSearch.Refresh()

        ' The position is saved only when RememberWindowPosition is on, which defaults to "1", and
        ' the same 80 is passed along.
        If CBool(oXML.Read("Settings", "RememberWindowPosition", "1")) = True Then windows_SavePosition(Me, 80)

    End Sub

#End Region

#Region "mnuShowSidePanel_Click"

    ''' <summary>
    ''' Toggles the side panel, stores the choice as "0" or "1" under ShowSidePanel, and moves the
    ''' content panels to start 16 pixels from the left edge or 16 pixels past pSide.
    ''' </summary>
    Private Sub mnuShowSidePanel_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles mnuShowSidePanel.Click

        'Hide / show the left (side) panel

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        If mnuShowSidePanel.Checked = True Then
            'Hide
            mnuShowSidePanel.Checked = False
            pSide.Visible = False

            oXML.Write("Settings", "ShowSidePanel", "0")

            ' With pSide hidden the panels move to x = 16, and the corner picture is hidden as
            ' well.
            pSecureFiles.Left = 16
            pDeleteFiles.Left = 16
            pProgramSecurity.Left = 16
            pLogs.Left = 16
            pSearch.Left = 16
            picCorner.Visible = False
        Else
            'Show
            mnuShowSidePanel.Checked = True
            pSide.Visible = True

            oXML.Write("Settings", "ShowSidePanel", "1")

            ' Example: a pSide 200 pixels wide puts each of these panels at x = 216.
            pSecureFiles.Left = pSide.Width + 16
            pDeleteFiles.Left = pSide.Width + 16
            pProgramSecurity.Left = pSide.Width + 16
            pLogs.Left = pSide.Width + 16
            pSearch.Left = pSide.Width + 16
            picCorner.Visible = True
        End If

        ' wndResize runs after the Left values and visibility have changed, and Refresh then
        ' repaints the form.
        wndResize()
        Me.Refresh()

    End Sub

#End Region

#Region "mnuShowFileInformationPanel_Click"

    ''' <summary>
    ''' Toggles the file information panel and stores the choice under ShowFileInformationPanel.
    ''' Hiding sets pFileInfo.Visible here, while showing changes only the check mark and the
    ''' setting before wndResize runs.
    ''' </summary>
    Private Sub mnuShowFileInformationPanel_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) _
                                                  Handles mnuShowFileInformationPanel.Click

        'Hide / show the file information panel

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        If mnuShowFileInformationPanel.Checked = True Then
            'Hide
            mnuShowFileInformationPanel.Checked = False
            pFileInfo.Visible = False

            oXML.Write("Settings", "ShowFileInformationPanel", "0")
        Else
            'Show
            mnuShowFileInformationPanel.Checked = True

            oXML.Write("Settings", "ShowFileInformationPanel", "1")
        End If

        wndResize()
        Me.Refresh()

    End Sub

#End Region

#Region "File Information"

#Region "Delete Files (lstvDeleteFiles) -> lstvDeleteFiles_SelectedIndexChanged"

    ''' <summary>
    ''' Each selection change in the delete list refreshes the file information panel from that
    ''' list.
    ''' </summary>
    Private Sub lstvDeleteFiles_SelectedIndexChanged(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) _
                                                     Handles lstvDeleteFiles.SelectedIndexChanged

        wndShowFileInfoPanel(lstvDeleteFiles)

    End Sub

#End Region

#Region "Secure Files (lstvSecureFiles) -> lstvSecureFiles_SelectedIndexChanged"

    ''' <summary>
    ''' Same refresh, driven by the secure files list.
    ''' </summary>
    Private Sub lstvSecureFiles_SelectedIndexChanged(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) _
                                                     Handles lstvSecureFiles.SelectedIndexChanged

        wndShowFileInfoPanel(lstvSecureFiles)

    End Sub

#End Region

#End Region

#Region "Status"

#Region "mnuEncryptAndDelete_Click"

    ''' <summary>
    ''' Passes the "Encrypt &amp; Delete" status text to wndSendToDeleteList after the protection
    ''' check.
    ''' </summary>
    Private Sub mnuEncryptAndDelete_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles mnuEncryptAndDelete.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        wndSendToDeleteList("Encrypt & Delete")

    End Sub

#End Region

#Region "mnuDF_StatusEncryptAndDelete_Click"

    ''' <summary>
    ''' Sets status subitem 1 of each selected Delete Files row to "Encrypt &amp; Delete"; only rows
    ''' already in that list change.
    ''' </summary>
    Private Sub mnuDF_StatusEncryptAndDelete_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) _
                                                   Handles mnuDF_StatusEncryptAndDelete.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        For iCount As Integer = 0 To lstvDeleteFiles.Items.Count - 1
            If lstvDeleteFiles.Items(iCount).Selected = True Then
                lstvDeleteFiles.Items(iCount).SubItems(1).Text = "Encrypt & Delete"
            End If
        Next

    End Sub

#End Region

#Region "FrmMain_SizeChanged"

    ''' <summary>
    ''' The gradient panels paint across their full size, so they are refreshed after every size
    ''' change to redraw the gradient at the new size.
    ''' </summary>
    Private Sub FrmMain_SizeChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles Me.SizeChanged

        pSide.Refresh()
        ssStatusbar.Refresh()
        pSearch.Refresh()

    End Sub

#End Region

#Region "mnuStatusEncrypt_Click"

    ''' <summary>
    ''' Sets status subitem 1 of each selected Secure Files row to "Encrypt".
    ''' </summary>
    Private Sub mnuStatusEncrypt_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles mnuStatusEncrypt.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        For iCount As Integer = 0 To lstvSecureFiles.Items.Count - 1
            If lstvSecureFiles.Items(iCount).Selected = True Then
                lstvSecureFiles.Items(iCount).SubItems(1).Text = "Encrypt"
            End If
        Next

    End Sub

#End Region

#End Region

#Region "Monitoring"

    ''' <summary>
    ''' Changes only the status text of the selected directory rows; monitors already in
    ''' oMonitoringList are left as they are.
    ''' </summary>
    Private Sub mnuMon_Enabled_Click(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles mnuMon_Enabled.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        For iCount As Integer = 0 To lstvDirectories.Items.Count - 1
            If lstvDirectories.Items(iCount).Selected = True Then
                lstvDirectories.Items(iCount).SubItems(1).Text = "Enabled"
            End If
        Next

    End Sub

    ''' <summary>
    ''' Counterpart of mnuMon_Enabled_Click, writing "Disabled" into subitem 1.
    ''' </summary>
    Private Sub mnuMon_Disabled_Click(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles mnuMon_Disabled.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        For iCount As Integer = 0 To lstvDirectories.Items.Count - 1
            If lstvDirectories.Items(iCount).Selected = True Then
                lstvDirectories.Items(iCount).SubItems(1).Text = "Disabled"
            End If
        Next

    End Sub

#Region "lstvDirectories_DragDrop"

    ''' <summary>
    ''' Adds dropped folders to the monitoring list. Entries with an extension are treated as files
    ''' and skipped, and the rest are added when they exist as directories. While the monitoring
    ''' engine runs, an enabled new row also gets a clsMonitoring, which is kept in oMonitoringList
    ''' only if its Enable call returns True.
    ''' </summary>
    Private Sub lstvDirectories_DragDrop(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.DragEventArgs) _
                                         Handles lstvDirectories.DragDrop, _
                                                 llNoDirectories.DragDrop, _
                                                 pMonitoring.DragDrop, _
                                                 txtMonitoring.DragDrop

        'Declare variables
        Dim strMsg As String
        Dim iListviewCount As Integer
        Dim strOrigDrag() As String
        Dim strDrag As String

        'Error handler
        Try

            ' The protection check sits inside the Try, so Exit Sub leaves before any dropped data
            ' is read.
            If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

            'Build list of all files/programs being dragged
            strOrigDrag = CType(e.Data.GetData(DataFormats.FileDrop), String())

            ' The row count before the drop is compared afterwards, so the start confirmation is
            ' asked at most once per drop.
            iListviewCount = lstvDirectories.Items.Count

            ' If the drop carries no FileDrop data, GetData returns Nothing and the Length access
            ' throws into the Catch below.
            For iCount As Integer = 0 To strOrigDrag.Length - 1

                strDrag = strOrigDrag(iCount)

                If Not File_Extension(strDrag).Trim = "" Then
                    'It's a file, do nothing
                Else
                    'It's a directory
                    If System.IO.Directory.Exists(strDrag) Then

                        ' DoEvents lets the window repaint between the directories of a large
                        ' drop.
                        System.Windows.Forms.Application.DoEvents()

                        ' When monitoring_Add returns True, the new row is read as the last item
                        ' in lstvDirectories to get its status.
                        If monitoring_Add(strDrag) Then
                            'Add initial monitoring class...This is the only time it will
                            'be set to 'Autosave'. This ensures that their first attempt
                            'at adding monitoring locations is successful

                            If bMONITORING_ENGINE_Running = True Then
                                'Start up the monitoring [if they desire]
                                If lstvDirectories.Items(lstvDirectories.Items.Count - 1).SubItems(1).Text = "Enabled" Then
                                    Dim oClass As New clsMonitoring

                                    With oClass
                                        .Location = strDrag
                                        .IncludeSubDirectories = True

                                        ' If Enable returns False the row stays in the list but
                                        ' gets no entry in oMonitoringList.
                                        If .Enable = True Then
                                            oMonitoringList.Add(oClass)
                                        End If
                                    End With
                                End If
                            End If

                        End If

                    End If
                End If

            Next

            ' MONITORING_ENGINE_ConfirmationStart is called once if at least one row was added.
            If lstvDirectories.Items.Count > iListviewCount Then
                'We have added locations
                'Confirm with the user whether they want to auto start the engines
                MONITORING_ENGINE_ConfirmationStart()
            End If

        Catch ex As Exception
            ' Any exception abandons the remaining items of the drop, shows a message and logs the
            ' exception text.
            strMsg = "An error occured while while trying to add the directories." & ControlChars.CrLf & ControlChars.CrLf
            strMsg &= "This function will not continue." & ControlChars.CrLf

            wndMessage(strMsg, "Add Directories Error")

            logs_Write("The following error occured:  " & ex.Message, True)
        End Try

    End Sub

#End Region

#Region "lstvDirectories_DragEnter"

    ''' <summary>
    ''' Shows the copy cursor only for FileDrop data and refuses everything else; the same handler
    ''' serves all four monitoring drop targets.
    ''' </summary>
    Private Sub lstvDirectories_DragEnter(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.DragEventArgs) _
                                          Handles lstvDirectories.DragEnter, _
                                                  llNoDirectories.DragEnter, _
                                                  pMonitoring.DragEnter, _
                                                  txtMonitoring.DragEnter

        Try

            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If

        Catch ex As Exception
            Dim strMsg As String

            strMsg = "An error occured while while trying to add the directories." & ControlChars.CrLf & ControlChars.CrLf
            strMsg &= "This function will not continue." & ControlChars.CrLf

            wndMessage(strMsg, "Add Directories Error")

            logs_Write("The following error occured:  " & ex.Message, True)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Shows the log of the selected folder's monitor in txtMonitoring. The box is cleared when
    ''' nothing is selected, when the monitoring engine is not running, or when more than one row is
    ''' selected.
    ''' </summary>
    Private Sub lstvDirectories_SelectedIndexChanged(ByVal sender As Object, _
                                                     ByVal e As System.EventArgs) _
                                                     Handles lstvDirectories.SelectedIndexChanged

        If ListView_isSelected(lstvDirectories) = False Then
            txtMonitoring.Text = ""
            Exit Sub
        End If
        If bMONITORING_ENGINE_Running = False Then
            txtMonitoring.Text = ""
            Exit Sub
        End If

        If lstvDirectories.SelectedItems.Count = 1 Then
            ' Reads the same text as SelectedItems(0).Text, through that item's index in Items.
            Dim strFullPath As String = lstvDirectories.Items(lstvDirectories.SelectedItems(0).Index).Text

            For iCount As Integer = 0 To oMonitoringList.Count - 1

                ' A trailing backslash is added so that "C:\Data" is compared as "C:\Data\"
                ' against each Location; the test repeats on every pass but appends only once.
                If Microsoft.VisualBasic.Strings.Right(strFullPath, 1) <> "\" Then strFullPath &= "\"

                ' Both sides are lowercased, so the comparison ignores case. The first match wins,
                ' and if none matches the box keeps its earlier text.
                If CType(oMonitoringList(iCount), clsMonitoring).Location.ToLower = strFullPath.ToLower Then
                    txtMonitoring.Text = CType(oMonitoringList(iCount), clsMonitoring).Logs
                    Exit For
                End If
            Next
        Else
            txtMonitoring.Text = ""
        End If

    End Sub

#Region "Section"

    ''' <summary>
    ''' For each selected Secure Files row, takes the folder part of the full path in subitem 2 and
    ''' adds it to monitoring with the same live-monitor step as a dropped folder; no start
    ''' confirmation follows here.
    ''' </summary>
    Private Sub mnuMonitorLocation_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
                                         Handles mnuMonitorLocation.Click

        'Monitor locations from secure files

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        For iCount As Integer = 0 To lstvSecureFiles.Items.Count - 1
            If lstvSecureFiles.Items(iCount).Selected = True Then
                Dim strPath As String = File_GetPath(lstvSecureFiles.Items(iCount).SubItems(2).Text)

                If monitoring_Add(strPath) Then
                    'Add initial monitoring class...This is the only time it will
                    'be set to 'Autosave'. This ensures that their first attempt
                    'at adding monitoring locations is successful

                    If bMONITORING_ENGINE_Running = True Then
                        'Start up the monitoring [if they desire]
                        If lstvDirectories.Items(lstvDirectories.Items.Count - 1).SubItems(1).Text = "Enabled" Then
                            Dim oClass As New clsMonitoring

                            With oClass
                                .Location = strPath
                                .IncludeSubDirectories = True

                                If .Enable = True Then
                                    oMonitoringList.Add(oClass)
                                End If
                            End With
                        End If
                    End If

                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Switches to Secure Files unless it is already the checked section. wndShowSection receives
    ''' the section's label, pSP_ panel, picture, menu item and content panel.
    ''' </summary>
    Public Sub mnuSectionSecureFiles_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles picS_SecureFiles.Click, _
                                                                                pSP_SecureFiles.Click, _
                                                                                llSecureFiles.Click, _
                                                                                mnuSectionSecureFiles.Click

        'Show Secure Files [section]

        If mnuSectionSecureFiles.Checked = True Then Exit Sub

        wndShowSection(llSecureFiles, pSP_SecureFiles, picS_SecureFiles, mnuSectionSecureFiles, pSecureFiles)

    End Sub

    ''' <summary>
    ''' Same switch for Delete Files.
    ''' </summary>
    Public Sub mnuSectionDeleteFiles_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles picS_DeleteFiles.Click, _
                                                                                pSP_DeleteFiles.Click, _
                                                                                llDeleteFiles.Click, _
                                                                                mnuSectionDeleteFiles.Click

        'Show Delete Files [section]

        If mnuSectionDeleteFiles.Checked = True Then Exit Sub

        wndShowSection(llDeleteFiles, pSP_DeleteFiles, picS_DeleteFiles, mnuSectionDeleteFiles, pDeleteFiles)

    End Sub

    ''' <summary>
    ''' Same switch for Monitoring.
    ''' </summary>
    Public Sub mnuSectionMonitoring_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles picS_Monitoring.Click, _
                                                                               pSP_Monitoring.Click, _
                                                                               llMonitoring.Click, _
                                                                               mnuSectionMonitoring.Click

        'Show Monitoring [section]

        If mnuSectionMonitoring.Checked = True Then Exit Sub

        wndShowSection(llMonitoring, pSP_Monitoring, picS_Monitoring, mnuSectionMonitoring, pMonitoring)

    End Sub

    ''' <summary>
    ''' Same switch for Program Security.
    ''' </summary>
    Public Sub mnuSectionProgramSecurity_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles picS_ProgramSecurity.Click, _
                                                                                    pSP_ProgramSecurity.Click, _
                                                                                    llProgramSecurity.Click, _
                                                                                    mnuSectionProgramSecurity.Click

        'Show Program Security [section]

        If mnuSectionProgramSecurity.Checked = True Then Exit Sub

        wndShowSection(llProgramSecurity, pSP_ProgramSecurity, picS_ProgramSecurity, mnuSectionProgramSecurity, pProgramSecurity)

    End Sub

    ''' <summary>
    ''' Same switch for Logs, whose content panel is the one bSearch_Click searches when no list
    ''' section is checked.
    ''' </summary>
    Public Sub mnuSectionLogs_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles picS_Logs.Click, _
                                                                         pSP_Logs.Click, _
                                                                         llLogs.Click, _
                                                                         mnuSectionLogs.Click

        'Show Logs [section]

        If mnuSectionLogs.Checked = True Then Exit Sub

        wndShowSection(llLogs, pSP_Logs, picS_Logs, mnuSectionLogs, pLogs)

    End Sub

#End Region

#End Region

#End Region

#Region "Program Security"

#Region "lstvPrograms_DragDrop"

    ''' <summary>
    ''' Adds dropped .exe and .dll files to Program Security. Each item must have an extension,
    ''' exist as a file and not contain this application's assembly name. Accepted names are added
    ''' as "Enabled", and while the programs engine runs a clsKillProcess is started for each one
    ''' and stored in wndMain.oKillProcessesList.
    ''' </summary>
    Private Sub lstvPrograms_DragDrop(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.DragEventArgs) _
                                      Handles lstvPrograms.DragDrop, _
                                              llNoPrograms.DragDrop, _
                                              pProgramSecurity.DragDrop

        'Declare variables
        Dim strMsg As String
        Dim iListviewCount As Integer
        Dim strOrigDrag() As String
        Dim strFilename As String
        Dim strOnlyFilename As String
        Dim strExtension As String

        'Error handler
        Try

            If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

            'Build list of all files/programs being dragged
            strOrigDrag = CType(e.Data.GetData(DataFormats.FileDrop), String())

            ' The row count before the drop is kept so the confirmation below runs only when
            ' something was added.
            iListviewCount = lstvPrograms.Items.Count

            For iCount As Integer = 0 To strOrigDrag.Length - 1

                strFilename = strOrigDrag(iCount)

                If Not File_Extension(strFilename).Trim = "" Then
                    'It's a file

                    If System.IO.File.Exists(strFilename) Then

                        ' The extension test ignores case, so "App.EXE" passes; files with any
                        ' other extension are skipped without a message.
                        If File_Extension(strFilename).ToLower = "exe" Or _
                           File_Extension(strFilename).ToLower = "dll" Then

                            strOnlyFilename = File_OnlyFilename(strFilename)
                            strExtension = File_Extension(strFilename)

                            'Filename = app, cancel
                            If InStr(strOnlyFilename.ToLower, My.Application.Info.AssemblyName.ToLower, CompareMethod.Binary) = 0 Then

                                ' The name check is a substring test that ignores case: with an
                                ' assembly named "Guard", both "guard.exe" and "myguardtool.exe"
                                ' are skipped.
                                System.Windows.Forms.Application.DoEvents()

                                wndAddProgram(strOnlyFilename, strExtension, "Enabled")

                                ' A running engine gets a killer for the new name at once, without
                                ' waiting for the engine to be restarted.
                                If bPROGRAMS_ENGINE_Running = True Then
                                    Dim oClass As New clsKillProcess

                                    oClass.ProcessName = strOnlyFilename
                                    oClass.Start()
                                    wndMain.oKillProcessesList.Add(oClass)
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            ' PROGRAMS_ENGINE_ConfirmationStart runs once if the row count grew during this drop.
            If lstvPrograms.Items.Count > iListviewCount Then
                'We have added new entries
                'Confirm with the user whether they want to auto start the engines
                PROGRAMS_ENGINE_ConfirmationStart()
            End If

        Catch ex As Exception
            ' On any exception the rest of the drop is abandoned, the user is told and the message
            ' is logged.
            strMsg = "An error occured while while trying to add the programs." & ControlChars.CrLf & ControlChars.CrLf
            strMsg &= "This function will not continue." & ControlChars.CrLf

            wndMessage(strMsg, "Add Programs Error")

            logs_Write("The following error occured:  " & ex.Message, True)
        End Try

    End Sub

#End Region

#Region "lstvPrograms_DragEnter"

    ''' <summary>
    ''' Applies the same FileDrop filter as the monitoring targets to the three program security
    ''' drop targets.
    ''' </summary>
    Private Sub lstvPrograms_DragEnter(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.DragEventArgs) _
                                       Handles lstvPrograms.DragEnter, _
                                               llNoPrograms.DragEnter, _
                                               pProgramSecurity.DragEnter

        Try

            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If

        Catch ex As Exception
            Dim strMsg As String

            strMsg = "An error occured while while trying to add the programs." & ControlChars.CrLf & ControlChars.CrLf
            strMsg &= "This function will not continue." & ControlChars.CrLf

            wndMessage(strMsg, "Add Programs Error")

            logs_Write("The following error occured:  " & ex.Message, True)
        End Try

    End Sub

#End Region

#End Region

#Region "SplitContainer"

#Region "scMonitoring_Resize"

    ''' <summary>
    ''' Resizing the split container triggers a relayout only while mnuMonitoring is checked.
    ''' </summary>
    Private Sub scMonitoring_Resize(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles scMonitoring.Resize

        If mnuMonitoring.Checked = True Then wndResize()

    End Sub

#End Region

#Region "scMonitoring_SplitterMoved"

    ''' <summary>
    ''' Moving the splitter always triggers a relayout.
    ''' </summary>
    Private Sub scMonitoring_SplitterMoved(ByVal sender As System.Object, _
                                           ByVal e As System.Windows.Forms.SplitterEventArgs) _
                                           Handles scMonitoring.SplitterMoved

        wndResize()

    End Sub

#End Region

#End Region

#Region "Links"

    ''' <summary>
    ''' Both "no entries" link labels share this handler. The link's LinkData string picks the add
    ''' command, "addfiles" or "adddirectory", and the matching menu item is clicked only while it
    ''' is enabled.
    ''' </summary>
    Private Sub llNoSecureFiles_LinkClicked(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                                            Handles llNoSecureFiles.LinkClicked, _
                                                    llNoDeleteFiles.LinkClicked

        Dim strData As String = CStr(e.Link.LinkData)

        If strData = "addfiles" Then
            If mnuAddFiles.Enabled Then mnuAddFiles.PerformClick()
        End If

        If strData = "adddirectory" Then
            If mnuAddDirectory.Enabled Then mnuAddDirectory.PerformClick()
        End If

    End Sub

#End Region

#End Region

End Class
