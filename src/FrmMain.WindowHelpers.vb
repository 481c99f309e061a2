' Keeps the main window in step with the protection engines and the chosen section, and handles
' opening lists, adding items and shutting down. wndShowSection is the hub: it shows one section
' panel, saves the choice to oXML, then calls wndResize to lay out the panels and
' wndUpdateAddingSupport to enable or disable that section's add commands. Most user actions first
' go through wndCheckProtection, which asks for the password with FrmEnterPassword and uses
' bWndOpen to avoid stacking a second prompt. Shutdown runs wndExit, which may offer to save the
' list and then calls wndSaveSettings to stop the engines and write lists, column widths and
' window position before Close.
Imports System.IO
Imports System.Diagnostics
Imports System.Runtime.InteropServices

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a multi-line tray tooltip from the three engine flags; the Programs line is left out
    ''' when bLite is True, so that build shows only Files and Monitoring.
    ''' </summary>
    Sub wndToolTip()
        '***Description:  Displays program status in System Tray Icon tooltip.

        Dim strToolTip As String = "fsLock:" & vbNewLine

        If bSECURE_FILES_ENGINE_Running = True Then strToolTip &= "Files:  On" & vbNewLine _
            Else strToolTip &= "Files:  Off" & vbNewLine
        If bMONITORING_ENGINE_Running = True Then strToolTip &= "Monitoring:  On" & vbNewLine _
            Else strToolTip &= "Monitoring:  Off" & vbNewLine
        If bLite = False Then
            If bPROGRAMS_ENGINE_Running = True Then strToolTip &= "Programs:  On" _
                Else strToolTip &= "Programs:  Off"
        End If

        ' With every engine off and bLite False, the text reads "fsLock:", "Files:  Off",
        ' "Monitoring:  Off", "Programs:  Off" on four lines; the last line has no trailing
        ' newline, so the tooltip does not end in a blank line.
        niSystemTray.Text = strToolTip
    End Sub
    ''' <summary>
    ''' Enables or disables the add commands and drag-and-drop for whichever section menu is
    ''' checked. When Lock Lists is checked and that section's engine is running, adding is blocked;
    ''' otherwise it is allowed. mnuAddDirectory and mnuRecentFilenames are shared by several
    ''' sections, so each block sets them again instead of relying on their last state.
    ''' </summary>
    Sub wndUpdateAddingSupport()
        If mnuSectionSecureFiles.Checked = True Then
            If mnuLockLists.Checked = True AndAlso bSECURE_FILES_ENGINE_Running = True Then
                mnuAddFiles.Enabled = False
                mnuAddDirectory.Enabled = False
                mnuRecentFilenames.Enabled = False
                lstvSecureFiles.AllowDrop = False
            Else
                mnuAddFiles.Enabled = True
                mnuAddDirectory.Enabled = True
                mnuRecentFilenames.Enabled = True
                lstvSecureFiles.AllowDrop = True
            End If
        End If

        ' Delete Files has no lock check, so its add commands are always enabled; no list's
        ' AllowDrop is changed here.
        If mnuSectionDeleteFiles.Checked = True Then
            mnuAddFiles.Enabled = True
            mnuAddDirectory.Enabled = True
            mnuRecentFilenames.Enabled = True
        End If

        ' Monitoring only adds directories, so mnuAddFiles keeps whatever state an earlier section
        ' gave it.
        If mnuSectionMonitoring.Checked = True Then
            If mnuLockLists.Checked = True AndAlso bMONITORING_ENGINE_Running = True Then
                mnuAddDirectory.Enabled = False
                mnuAddDirectory2.Enabled = False
                lstvDirectories.AllowDrop = False
            Else
                mnuAddDirectory.Enabled = True
                mnuAddDirectory2.Enabled = True
                lstvDirectories.AllowDrop = True
            End If
        End If

        If mnuSectionProgramSecurity.Checked = True Then
            If mnuLockLists.Checked = True AndAlso bPROGRAMS_ENGINE_Running = True Then
                mnuAddProgram.Enabled = False
                mnuAddProgram2.Enabled = False
                mnuRecentFilenames.Enabled = False
                lstvPrograms.AllowDrop = False
            Else
                mnuAddProgram.Enabled = True
                mnuAddProgram2.Enabled = True
                mnuRecentFilenames.Enabled = True
                lstvPrograms.AllowDrop = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Yes when the action may go on and No when it must stop; callers test only for No.
    ''' With bOverride True, the password is asked whenever strPassword is set, even if bIsProtected
    ''' is False. Otherwise it is asked only when bIsProtected is True and no prompt is already
    ''' open.
    ''' </summary>
    Function wndCheckProtection(Optional ByVal bOverride As Boolean = False) As DialogResult
        If bOverride = True Then 'Program is protected, therefore need to check with user if a list is going to be created/opened/or saved.
            ' When strPassword is empty, the prompt is skipped and Yes is returned.
            If strPassword <> "" Then
                Dim Dlg_EnterPassword As New FrmEnterPassword
                ' bWndOpen stays True while the modal dialog runs; during that time the
                ' non-override branch shows no second dialog.
                bWndOpen = True
                wndCheckProtection = Dlg_EnterPassword.ShowDialog()
                Dlg_EnterPassword = Nothing
            Else
                bWndOpen = False
                wndCheckProtection = DialogResult.Yes
                Exit Function
            End If
            bWndOpen = False
            ' Any result other than Yes, such as Cancel or closing the dialog, becomes No.
            If wndCheckProtection = Windows.Forms.DialogResult.Yes Then
                wndCheckProtection = Windows.Forms.DialogResult.Yes
            Else
                wndCheckProtection = Windows.Forms.DialogResult.No
            End If
        Else
            If bIsProtected = True AndAlso bWndOpen = False Then 'Program is protected, therefore need to check with user if a list is going to be created/opened/or saved.
                If strPassword <> "" Then
                    Dim Dlg_EnterPassword As New FrmEnterPassword
                    bWndOpen = True
                    wndCheckProtection = Dlg_EnterPassword.ShowDialog()
                    Dlg_EnterPassword = Nothing
                Else
                    bWndOpen = False
                    wndCheckProtection = DialogResult.Yes
                    Exit Function
                End If
                bWndOpen = False
                If wndCheckProtection = Windows.Forms.DialogResult.Yes Then
                    wndCheckProtection = Windows.Forms.DialogResult.Yes
                Else
                    wndCheckProtection = Windows.Forms.DialogResult.No
                End If
            Else
                ' Not protected, or a prompt is already open: bWndOpen is cleared and the action
                ' is allowed.
                bWndOpen = False
                wndCheckProtection = DialogResult.Yes
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Sizes each section panel to fill the client area to the right of its left edge, with a
    ''' 16-pixel margin. Room is left below for the status bar and, when it is shown, the search
    ''' panel. Nothing is done while the window is minimized.
    ''' </summary>
    Sub wndResize()
        '====================================================================
        '***Description:  Workaround to to 'Mono-chrome' Toolbar Icons Wrapped
        '                under complex situations.
        '***Note:  Found through testing.
        '====================================================================

        If WindowState <> FormWindowState.Minimized Then

            Dim iSearchHeight As Integer = 0

            ' The search panel takes its own height plus a 16-pixel gap. The two tests exclude
            ' each other, so exactly one applies.
            If mnuShowSearchField.Checked = True Then iSearchHeight = pSearch.Height + 16
            If mnuShowSearchField.Checked = False Then iSearchHeight = 0

            pSecureFiles.Width = ClientSize.Width - pSecureFiles.Left - 16
            pDeleteFiles.Width = ClientSize.Width - pDeleteFiles.Left - 16
            pMonitoring.Width = ClientSize.Width - pMonitoring.Left - 16
            pProgramSecurity.Width = ClientSize.Width - pProgramSecurity.Left - 16
            pLogs.Width = ClientSize.Width - pLogs.Left - 16

            pSearch.Width = ClientSize.Width - pSearch.Left - 16

            If mnuShowStatusBar.Checked = True Then
                ' Example: ClientSize.Height 600, Top 100, status bar 22 and a search panel 30
                ' high (iSearchHeight 46) give 600 - 100 - 16 - 22 - 46 = 416.
                pSecureFiles.Height = ClientSize.Height - pSecureFiles.Top - 16 - ssStatusbar.Height - iSearchHeight
                pDeleteFiles.Height = ClientSize.Height - pDeleteFiles.Top - 16 - ssStatusbar.Height - iSearchHeight
                pMonitoring.Height = ClientSize.Height - pMonitoring.Top - 16 - ssStatusbar.Height - iSearchHeight
                pProgramSecurity.Height = ClientSize.Height - pProgramSecurity.Top - 16 - ssStatusbar.Height - iSearchHeight
                pLogs.Height = ClientSize.Height - pLogs.Top - 16 - ssStatusbar.Height - iSearchHeight
            Else
                pSecureFiles.Height = ClientSize.Height - pSecureFiles.Top - 16 - iSearchHeight
                pDeleteFiles.Height = ClientSize.Height - pDeleteFiles.Top - 16 - iSearchHeight
                pMonitoring.Height = ClientSize.Height - pMonitoring.Top - 16 - iSearchHeight
                pProgramSecurity.Height = ClientSize.Height - pProgramSecurity.Top - 16 - iSearchHeight
                pLogs.Height = ClientSize.Height - pLogs.Top - 16 - iSearchHeight
            End If


            ' The search panel sits 16 pixels below pSecureFiles, using its current Top, read
            ' before the panel tops are set below. With the numbers above it lands at 100 + 416 +
            ' 16 = 532.
            pSearch.Top = pSecureFiles.Top + pSecureFiles.Height + 16
            ' The search box fills the panel width minus its left offset, a 16-pixel gap and the
            ' button width; the button sits 8 pixels in from the right edge.
            cbSearch.Width = pSearch.Width - cbSearch.Left - 16 - bSearch.Width
            bSearch.Left = pSearch.Width - bSearch.Width - 8
            pButtons.Left = pTop.Width - pButtons.Width

            ' All five section panels share one Top, 16 pixels below pTop, so they overlap exactly
            ' and only visibility decides which one is seen.
            pSecureFiles.Top = pTop.Top + pTop.Height + 16
            pDeleteFiles.Top = pTop.Top + pTop.Height + 16
            pMonitoring.Top = pTop.Top + pTop.Height + 16
            pProgramSecurity.Top = pTop.Top + pTop.Height + 16
            pLogs.Top = pTop.Top + pTop.Height + 16

            ' pFileInfo is pinned to the bottom of pSide, with a bottom gap equal to its own Left
            ' offset.
            pFileInfo.Top = pSide.Height - pFileInfo.Height - pFileInfo.Left
        End If
    End Sub

    ''' <summary>
    ''' Shows one section and resets the others. All panels are hidden and all section menus
    ''' unchecked, and every selector label, panel and picture gets the hand cursor and a regular
    ''' font. The passed set then gets a bold font, the arrow cursor and a checked menu. The caller
    ''' passes the label, panel, picture, menu item and content panel that belong to the same
    ''' section.
    ''' </summary>
    Sub wndShowSection(ByVal lblSectionSelector As Label, ByVal pSectionSelector As Panel, ByVal picSectionSelector As PictureBox, ByVal mnSectionSelector As ToolStripMenuItem, ByVal pLoadPanel As Panel)

        pSecureFiles.Visible = False
        pDeleteFiles.Visible = False
        pMonitoring.Visible = False
        pProgramSecurity.Visible = False
        pLogs.Visible = False

        mnuSectionSecureFiles.Checked = False
        mnuSectionDeleteFiles.Checked = False
        mnuSectionMonitoring.Checked = False
        mnuSectionProgramSecurity.Checked = False
        mnuSectionLogs.Checked = False

        llSecureFiles.Cursor = Cursors.Hand
        llDeleteFiles.Cursor = Cursors.Hand
        llMonitoring.Cursor = Cursors.Hand
        llProgramSecurity.Cursor = Cursors.Hand
        llLogs.Cursor = Cursors.Hand

        pSP_SecureFiles.Cursor = Cursors.Hand
        pSP_DeleteFiles.Cursor = Cursors.Hand
        pSP_Monitoring.Cursor = Cursors.Hand
        pSP_ProgramSecurity.Cursor = Cursors.Hand
        pSP_Logs.Cursor = Cursors.Hand

        picS_SecureFiles.Cursor = Cursors.Hand
        picS_DeleteFiles.Cursor = Cursors.Hand
        picS_Monitoring.Cursor = Cursors.Hand
        picS_ProgramSecurity.Cursor = Cursors.Hand
        picS_Logs.Cursor = Cursors.Hand

        ' A new Font is built for each label because a .NET Font cannot be changed in place; only
        ' the style differs from the current font.
        llSecureFiles.Font = New Font(llSecureFiles.Font.FontFamily, llSecureFiles.Font.Size, FontStyle.Regular)
        llDeleteFiles.Font = New Font(llDeleteFiles.Font.FontFamily, llDeleteFiles.Font.Size, FontStyle.Regular)
        llMonitoring.Font = New Font(llProgramSecurity.Font.FontFamily, llProgramSecurity.Font.Size, FontStyle.Regular)
        llProgramSecurity.Font = New Font(llProgramSecurity.Font.FontFamily, llProgramSecurity.Font.Size, FontStyle.Regular)
        llLogs.Font = New Font(llLogs.Font.FontFamily, llLogs.Font.Size, FontStyle.Regular)

        pLoadPanel.Visible = True
        lblSectionSelector.Font = New Font(lblSectionSelector.Font.FontFamily, lblSectionSelector.Font.Size, FontStyle.Bold)
        lblSectionSelector.Cursor = Cursors.Arrow
        pSectionSelector.Cursor = Cursors.Arrow
        picSectionSelector.Cursor = Cursors.Arrow
        mnSectionSelector.Checked = True

        ' Each section's checked state is saved under "Sections". CInt of a VB Boolean gives -1
        ' for True and 0 for False, so the stored values are "-1" and "0".
        oXML.Write("Sections", "SecureFiles", CInt(mnuSectionSecureFiles.Checked).ToString)
        oXML.Write("Sections", "DeleteFiles", CInt(mnuSectionDeleteFiles.Checked).ToString)
        oXML.Write("Sections", "Monitoring", CInt(mnuSectionMonitoring.Checked).ToString)
        oXML.Write("Sections", "ProgramSecurity", CInt(mnuSectionProgramSecurity.Checked).ToString)
        oXML.Write("Sections", "Logs", CInt(mnuSectionLogs.Checked).ToString)

        ' Layout and add-command state are refreshed last, because wndUpdateAddingSupport branches
        ' on the menu checks set above.
        wndResize()

        wndUpdateAddingSupport()
    End Sub

#Region "MessageBox"
    ''' <summary>
    ''' Shows a modal FrmMessageBox with only an OK button, passing empty strings where other
    ''' callers pass a settings section and key.
    ''' </summary>
    Sub wndMessage(ByVal strMessage As String, ByVal strTitle As String)
        Dim frmMsg As New FrmMessageBox
        frmMsg.Message("", "", strMessage, strTitle, "Always show this message...", False, True, FrmMessageBox.ButtonTypes.OK)
        frmMsg.ShowDialog()
    End Sub
#End Region

#Region "Open/Save"

    ''' <summary>
    ''' Brings the window forward once the protection check passes. bIsProtected is cleared here, so
    ''' later calls to wndCheckProtection without override return Yes at once.
    ''' </summary>
    Sub wndOpen()
        '====================================================================
        '***Description: Handles Open events.
        '====================================================================

        If wndCheckProtection() = Windows.Forms.DialogResult.No Then Exit Sub

        bIsProtected = False

        ' A hidden or minimized window is shown again, maximized when bWasMinimized is True and
        ' normal otherwise.
        If WindowState = FormWindowState.Minimized OrElse Not Visible Then
            If bWasMinimized = True Then
                Show()
                WindowState = FormWindowState.Maximized
                Focus()
            Else
                Show()
                WindowState = FormWindowState.Normal
                Focus()
            End If
        Else
            ' An already visible window is raised by briefly setting TopMost, which is turned back
            ' off unless Always On Top is checked.
            TopMost = True
            Focus()
            If mnuAlwaysOnTop.Checked = False Then TopMost = False
        End If
    End Sub


    ''' <summary>
    ''' Stops any running engine first, then saves state. The programs and directories files are
    ''' deleted and rewritten only when their list has items, so an empty list leaves no file
    ''' behind.
    ''' </summary>
    Sub wndSaveSettings()
        '====================================================================
        '***Description: Saves settings required to close fsLock.
        '***Note: All programs must be stopped and lists must be saved.
        '====================================================================

        'Stop Security
        If bSECURE_FILES_ENGINE_Running = True Then SECURE_FILES_ENGINE_Stop(True, False)
        If bMONITORING_ENGINE_Running = True Then MONITORING_ENGINE_Stop(False)
        If bPROGRAMS_ENGINE_Running = True Then PROGRAMS_ENGINE_Stop(False)

        ' LastUsed is written only when a list file is open, so an unsaved list keeps the earlier
        ' value.
        If strOpenedFilename <> "" Then oXML.Write("Settings", "LastUsed", strOpenedFilename)

        If File.Exists(My.Application.Info.DirectoryPath & "\programs.fsp") Then File.Delete(My.Application.Info.DirectoryPath & "\programs.fsp")
        If File.Exists(My.Application.Info.DirectoryPath & "\directories.fsd") Then File.Delete(My.Application.Info.DirectoryPath & "\directories.fsd")

        ' Each clsXML_ListView is given the target file and the ListView, writes once, and is then
        ' released.
        If lstvPrograms.Items.Count > 0 Then
            Dim oLIST_PROGRAMS As New clsXML_ListView
            oLIST_PROGRAMS.Filename = My.Application.Info.DirectoryPath & "\programs.fsp"
            oLIST_PROGRAMS.List = lstvPrograms
            oLIST_PROGRAMS.Write()
            oLIST_PROGRAMS = Nothing
        End If

        If lstvDirectories.Items.Count > 0 Then
            Dim oLIST_DIRECTORIES As New clsXML_ListView
            oLIST_DIRECTORIES.Filename = My.Application.Info.DirectoryPath & "\directories.fsd"
            oLIST_DIRECTORIES.List = lstvDirectories
            oLIST_DIRECTORIES.Write()
            oLIST_DIRECTORIES = Nothing
        End If

        wndSaveColumnSizes()

        ' Window position is saved unless RememberWindowPosition reads as false; the default "1"
        ' makes CBool return True when the key is missing.
        If CBool(oXML.Read("Settings", "RememberWindowPosition", "1")) = True Then windows_SavePosition(Me, 80)
    End Sub

    ''' <summary>
    ''' The save prompt appears only when the Secure Files list has items, strOpenedFilename is
    ''' empty and ShowSaveConfirmation is on. Every path that closes runs wndSaveSettings before
    ''' setting bClosing and calling Close.
    ''' </summary>
    Sub wndExit()
        '====================================================================
        '***Description: Kills Security Engine and exits program.
        '====================================================================

        If lstvSecureFiles.Items.Count > 0 AndAlso strOpenedFilename = "" Then
            If CBool(oXML.Read("Settings", "ShowSaveConfirmation", "1")) = True Then
                Dim strText As String = "You have not saved the current list, which will be lost the next time you open fsLock." & vbNewLine & vbNewLine
                strText &= "Would you like to save the list now before closing fsLock?"
                Dim Result As DialogResult
                Dim frmMsg As New FrmMessageBox

                frmMsg.Message("Settings", "ShowSaveConfirmation", strText, "Save List Confirmation", "Always show this message...", True, _
                               CBool(oXML.Read("Settings", "ShowSaveConfirmation", "1")), FrmMessageBox.ButtonTypes.YesNo)
                Result = frmMsg.ShowDialog()
                If Result = Windows.Forms.DialogResult.Yes Then
                    ' When wndSaveAs(True) returns False, nothing else runs and the window stays
                    ' open.
                    If wndSaveAs(True) = True Then
                        wndSaveSettings()
                        bClosing = True
                        Close()
                    End If
                Else
                    ' Answering No closes without saving the list.
                    wndSaveSettings()
                    bClosing = True
                    Close()
                End If
            Else
                wndSaveSettings()
                bClosing = True
                Close()
            End If
        Else
            wndSaveSettings()
            bClosing = True
            Close()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Widths are stored under a section and column key; wndGetColumnSizes reads the same keys
    ''' back, so the two methods must change together.
    ''' </summary>
    Sub wndSaveColumnSizes()
        oXML.Write("SecureFiles", "Name", chName.Width)
        oXML.Write("SecureFiles", "Status", chStatus.Width)
        oXML.Write("SecureFiles", "Filename", chFilename.Width)
        oXML.Write("DeleteFiles", "Name", chName2.Width)
        oXML.Write("DeleteFiles", "Status", chStatus2.Width)
        oXML.Write("DeleteFiles", "Filename", chFilename2.Width)
        oXML.Write("Monitoring", "Directory", chDirectory.Width)
        oXML.Write("Monitoring", "Status", chStatus4.Width)
        oXML.Write("ProgramSecurity", "ProcessName", chProgramName.Width)
        oXML.Write("ProgramSecurity", "Extension", chExtension.Width)
        oXML.Write("ProgramSecurity", "Status", chStatus3.Width)
    End Sub

    ''' <summary>
    ''' The third argument to Read gives the width used when a key is missing, and the string result
    ''' is converted implicitly to the Integer width.
    ''' </summary>
    Sub wndGetColumnSizes()
        chName.Width = oXML.Read("SecureFiles", "Name", "120")
        chStatus.Width = oXML.Read("SecureFiles", "Status", "90")
        chFilename.Width = oXML.Read("SecureFiles", "Filename", "250")
        chName2.Width = oXML.Read("DeleteFiles", "Name", "120")
        chStatus2.Width = oXML.Read("DeleteFiles", "Status", "90")
        chFilename2.Width = oXML.Read("DeleteFiles", "Filename", "250")
        chDirectory.Width = oXML.Read("Monitoring", "Directory", "250")
        chStatus4.Width = oXML.Read("Monitoring", "Status", "90")
        chProgramName.Width = oXML.Read("ProgramSecurity", "ProcessName", "170")
        chExtension.Width = oXML.Read("ProgramSecurity", "Extension", "80")
        chStatus3.Width = oXML.Read("ProgramSecurity", "Status", "100")
    End Sub

    ''' <summary>
    ''' Opens a recent list picked from a menu item whose name ends in its index. For "RecentList3",
    ''' 11 - 10 = 1 character is kept, giving "3", so the key read is "List3".
    ''' </summary>
    Sub RecentList_Click(ByVal sender As Object, ByVal e As EventArgs)
        'CUSTOM RECENT LIST PROCESS FOR QUICK LAUNCH SUPPORT...
        Dim strText As String
        Dim strValueToFind As String = "RecentList", strName As String, Index As String, strFilename As String

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            strName = CType(sender, ToolStripMenuItem).Name
            Index = Microsoft.VisualBasic.Strings.Right(strName, strName.Length - strValueToFind.Length)
            strFilename = oXML.Read("RecentLists", "List" & Index, "")
            ' A missing file is reported and its entry removed with RecentLists_Remove, using the
            ' same index.
            If File.Exists(strFilename) = True Then
                Dim oLIST_SECURE_FILES As New clsXML_ListView
                oLIST_SECURE_FILES.Filename = strFilename
                oLIST_SECURE_FILES.List = lstvSecureFiles
                ' The file is loaded into lstvSecureFiles and becomes the opened list, which
                ' changes what wndExit treats as already saved.
                oLIST_SECURE_FILES.Read(0, True)
                oLIST_SECURE_FILES = Nothing
                strOpenedFilename = strFilename
                oXML.Write("Settings", "LastUsed", strOpenedFilename)
                logs_Write(strFilename & " list opened.", True)
            Else
                strText = "It has been detected the recent list you are trying to open does not exist." & vbNewLine & vbNewLine
                strText &= "Please check the list location before attempting to open it." & vbNewLine
                MsgBox(strText, MsgBoxStyle.Exclamation, "Recent List Not Found")
                RecentLists_Remove(Index)
            End If
        Catch ex As Exception
            ' Any error, including a sender that is not a ToolStripMenuItem, is only logged.
            logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a recent filename to the current section. For "RecentFilename12", 16 - 14 = 2
    ''' characters are kept, so the key read is "Filename12".
    ''' </summary>
    Sub RecentFilename_Click(ByVal sender As Object, ByVal e As EventArgs)
        'CUSTOM RECENT QUICK ADD PROCESS FOR QUICK LAUNCH SUPPORT...
        Dim strText As String
        Dim strValueToFind As String = "RecentFilename"

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            Dim strName As String = CType(sender, ToolStripMenuItem).Name
            Dim Index As String = Microsoft.VisualBasic.Strings.Right(strName, strName.Length - strValueToFind.Length)
            Dim strFilename As String = oXML.Read("RecentFilenames", "Filename" & Index, "")
            If File_Exists(strFilename) = True Then

                If mnuSectionSecureFiles.Checked = True Then
                    ' The opened list file and the settings file (oXML.Filename) are never added,
                    ' so the program does not lock or delete its own data files.
                    If strFilename <> strOpenedFilename AndAlso strFilename <> oXML.Filename Then
                        Application.DoEvents()
                        ' sf_Lock runs only when sf_Add reports the file was added and the Secure
                        ' Files engine is running.
                        If sf_Add(strFilename) = True AndAlso bSECURE_FILES_ENGINE_Running = True Then sf_Lock(strFilename)
                    End If
                Else
                    ' Every section other than Secure Files sends the file to the Delete Files
                    ' list with the default status of the options, including Program Security,
                    ' where this menu is enabled.
                    If strFilename <> strOpenedFilename AndAlso strFilename <> oXML.Filename Then
                        If bSECURE_FILES_ENGINE_Running = True Then
                            Application.DoEvents()
                            ' While the Secure Files engine is running, a file already in
                            ' SECURE_LIST is skipped, so it is not put in both lists.
                            If SECURE_LIST.Find(strFilename) = False Then df_Add(strFilename)
                        Else
                            Application.DoEvents()
                            df_Add(strFilename)
                        End If
                    End If
                End If
            Else
                strText = "It has been detected the recent filename you are trying to open does not exist." & vbNewLine & vbNewLine
                strText &= "Please check the recent file before attempting to open it." & vbNewLine
                MsgBox(strText, MsgBoxStyle.Exclamation, "Recent Filename Not Found")
                RecentFilenames_Remove(Index)
            End If
        Catch ex As Exception
            logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub

#Region "Menu Items"

#Region "Main Menu"
#Region "File"
    ''' <summary>
    ''' Merges a chosen .fsl list into the current Secure Files list instead of replacing it, and
    ''' leaves strOpenedFilename unchanged. Picking the list that is already open does nothing.
    ''' </summary>
    Private Sub mnuAddList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddList.Click
        '====================================================================
        '***Comments: Opens a file that contains a list of items.
        '====================================================================
        Dim ReturnValue As DialogResult
        Dim strFilename As String = ""
        Dim fsDlgOpen As New OpenFileDialog

        If wndCheckProtection() = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            With fsDlgOpen
                .Title = "Add List..."
                .InitialDirectory = My.Application.Info.DirectoryPath & "\Lists"
                .FileName = ""
                .Filter = "fsLock Lists|*.fsl"
                .FilterIndex = 0
                .Multiselect = False

                '----<initial dialog's return value>----
                ReturnValue = .ShowDialog

                If ReturnValue = DialogResult.Cancel Then Exit Sub
                If .FileName <> "" Then strFilename = .FileName

                If strFilename <> strOpenedFilename Then
                    Dim oLIST_Secure_Files As New clsXML_ListView
                    oLIST_Secure_Files.Filename = strFilename
                    oLIST_Secure_Files.List = lstvSecureFiles
                    oLIST_Secure_Files.Read(0, True)
                    oLIST_Secure_Files = Nothing
                    logs_Write(strFilename & " added to the current 'Secure Files' list.", True)
                    ' After merging, the file is recorded in the recent lists, and duplicate rows
                    ' are removed by comparing column index 2 of lstvSecureFiles.
                    RecentLists_Save(strFilename)
                    ListView_RemoveDuplicateFilenames(lstvSecureFiles, 2, False)
                End If
            End With

        Catch ex As Exception
            Dim strMessage As String = "An error occured while while trying to open." & vbNewLine & vbNewLine
            strMessage &= "This function will not continue." & vbNewLine
            wndMessage(strMessage, "Open Error")
            logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the files picked in a multi-select dialog to Secure Files or Delete Files, depending on
    ''' which section is checked; other sections ignore the selection. Each file goes through the
    ''' same exclusions and engine checks as in RecentFilename_Click.
    ''' </summary>
    Private Sub mnuAddFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddFiles.Click

        Dim intButtonValue As Integer
        Dim fsDlgAddFiles As New OpenFileDialog
        Dim strDirectory As String, strFilename As String

        Try
            If wndCheckProtection() = Windows.Forms.DialogResult.No Then Exit Sub

            ' The dialog starts in the LastDirectoryUsed folder, or the desktop when that key is
            ' missing.
            strDirectory = oXML.Read("Settings", "LastDirectoryUsed", Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
            With fsDlgAddFiles
                .Title = "Add Files..."
                .InitialDirectory = strDirectory
                .FileName = ""
                .Filter = "All Files|*.*"
                .FilterIndex = 0
                .Multiselect = True
                intButtonValue = .ShowDialog()
                If intButtonValue = DialogResult.Cancel Then Exit Sub
                If .FileName = "" Then Exit Sub

                If mnuSectionSecureFiles.Checked = True Then
                    For Each strFilename In .FileNames

                        If strFilename <> strOpenedFilename AndAlso strFilename <> oXML.Filename Then
                            ' Application.DoEvents lets the form repaint between files during a
                            ' long selection.
                            Application.DoEvents()
                            If sf_Add(strFilename) = True AndAlso bSECURE_FILES_ENGINE_Running = True Then sf_Lock(strFilename)
                        End If
                    Next
                ElseIf mnuSectionDeleteFiles.Checked = True Then
                    For Each strFilename In .FileNames
                        If strFilename <> strOpenedFilename AndAlso strFilename <> oXML.Filename Then
                            If bSECURE_FILES_ENGINE_Running = True Then
                                Application.DoEvents()
                                If SECURE_LIST.Find(strFilename) = False Then df_Add(strFilename)
                            Else
                                Application.DoEvents()
                                df_Add(strFilename)
                            End If
                        End If
                    Next
                End If

            End With

        Catch ex As Exception
            Dim strMessage As String = "An error occured while trying to add the file(s)." & vbNewLine & vbNewLine
            strMessage &= "This function will not continue." & vbNewLine
            wndMessage(strMessage, "Add Files Error")
            logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both directory menu items. In Monitoring it adds one directory to watch. In Secure
    ''' Files or Delete Files it adds the files of the chosen folder, and of each subfolder when
    ''' DoRecursiveDirectoryScan is on.
    ''' </summary>
    Private Sub mnuAddDirectory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddDirectory.Click, mnuAddDirectory2.Click

        Dim intButtonValue As Integer, strDirectory As String = ""
        Dim fsDlgAddDirectory As New FolderBrowserDialog

        Try
            If wndCheckProtection() = Windows.Forms.DialogResult.No Then Exit Sub

            If mnuSectionMonitoring.Checked = True Then
                With fsDlgAddDirectory
                    .Description = "Please select a directory you want to add:"
                    .ShowNewFolderButton = False
                    intButtonValue = .ShowDialog()
                    If intButtonValue = Windows.Forms.DialogResult.Cancel Then Exit Sub
                    If .SelectedPath <> "" Then strDirectory = .SelectedPath

                    ' A watcher starts at once only when the engine is running and the last row of
                    ' lstvDirectories, taken as the new entry, has the status "Enabled". AndAlso
                    ' stops early, so that row is not read when monitoring_Add returns False.
                    If monitoring_Add(strDirectory) AndAlso bMONITORING_ENGINE_Running AndAlso lstvDirectories.Items(lstvDirectories.Items.Count - 1).SubItems(1).Text = "Enabled" Then
                        Dim oMonitor As New clsMonitoring
                        oMonitor.Location = strDirectory
                        oMonitor.IncludeSubDirectories = True
                        ' The monitor is kept in oMonitoringList only when Enable returns True.
                        If oMonitor.Enable = True Then oMonitoringList.Add(oMonitor)
                    End If
                End With
            Else
                ' The folder dialog opens at the last browsed directory, which is saved again
                ' after the add.
                strDirectory = oXML.Read("Settings", "BrowsedDirectory", "")
                With fsDlgAddDirectory
                    .SelectedPath = strDirectory
                    .Description = "Please select a folder that contains the files you want to add:"
                    .ShowNewFolderButton = False
                    intButtonValue = .ShowDialog()
                    If intButtonValue = Windows.Forms.DialogResult.Cancel Then Exit Sub
                    If .SelectedPath <> "" Then strDirectory = .SelectedPath

                    If Len(strDirectory) > 0 Then
                        If mnuSectionSecureFiles.Checked = True Then
                            sf_AddDirectory(strDirectory)
                            If CBool(oXML.Read("Settings", "DoRecursiveDirectoryScan", "0")) = True Then
                                Dim strDir As String
                                ' Each subfolder from Directory_getSubFolders is added with the
                                ' same routine as the top folder.
                                For Each strDir In Directory_getSubFolders(strDirectory)
                                    sf_AddDirectory(strDir)
                                Next
                            End If
                        ElseIf mnuSectionDeleteFiles.Checked = True Then
                            df_AddDirectory(strDirectory)
                            If CBool(oXML.Read("Settings", "DoRecursiveDirectoryScan", "0")) = True Then
                                Dim strDir As String
                                For Each strDir In Directory_getSubFolders(strDirectory)
                                    df_AddDirectory(strDir)
                                Next
                            End If
                        End If
                        oXML.Write("Settings", "BrowsedDirectory", strDirectory)
                    End If
                End With
            End If

        Catch ex As Exception
            Dim strMessage As String = "An error occured while trying to add the file(s)." & vbNewLine & vbNewLine
            strMessage &= "This function will not continue." & vbNewLine
            wndMessage(strMessage, "Add Files From Directory Error")
            logs_Write("The following error occured:  " & ex.Message, True)
        End Try
    End Sub
#End Region

#End Region

#End Region


End Class
