' Handles the main window's menu, tray, keyboard and lifecycle events for fsLock's lists and
' views. Most handlers first call wndCheckProtection(False) and stop on No, then act on whichever
' section menu item is checked, so one set of Edit commands serves the secure-files, delete-files,
' monitoring, program and log views. Open and Save move the secure-files list to and from an .fsl
' file through clsXML_ListView and keep the current path in strOpenedFilename, which Save, Save As
' and New share. View options and window placement are read from and written to oXML under the
' Settings section. While bClosing is False, closing the window either hides it to the tray or
' hands off to the exit handler.
Imports System.IO

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Form -- Save & Open Menu Events"

    ''' <summary>
    ''' Loads an .fsl file into lstvSecureFiles and makes it the current list. The file is
    ''' remembered as LastUsed and added to the recent lists.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click

        Dim ReturnValue As DialogResult
        Dim strFilename As String = ""
        Dim ofOpenDialog As New OpenFileDialog

        Try

            ' A No from the protection check aborts before any dialog is shown. Every handler
            ' below that calls it follows the same rule.
            If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            With ofOpenDialog
                .Title = "Open List..."
                .InitialDirectory = My.Application.Info.DirectoryPath & "\Lists"
                .FileName = ""
                .Filter = "fsLock Lists|*.fsl"
                .FilterIndex = 0
                .Multiselect = False
                ReturnValue = .ShowDialog
                If ReturnValue = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                ' strFilename stays empty if the dialog returns a result other than Cancel with no
                ' file chosen. The empty name is then passed on to the reader.
                If .FileName <> "" Then strFilename = .FileName

                ' The reader fills the list view passed in .List, so the list must be assigned
                ' before Read is called.
                Dim objXMLList As New clsXML_ListView

                With objXMLList
                    .Filename = strFilename
                    .List = lstvSecureFiles
                    .Read(0, True)
                End With

                ' strOpenedFilename is only updated after Read returns. If Read throws, the
                ' previous current list name survives, and the Catch reports the error.
                strOpenedFilename = strFilename
                logs_Write(strFilename & " list opened.", True)

                'Save information
                oXML.Write("Settings", "LastUsed", strOpenedFilename)
                RecentLists_Save(strFilename)

            End With

        Catch ex As Exception
            Dim strMessage As String = "An error occured while while trying to open." & vbNewLine & vbNewLine
            strMessage &= "This function will not continue." & vbNewLine
            wndMessage(strMessage, "Open Error")
            logs_Write("The following error occured:  " & ex.Message, True)
        End Try

    End Sub

    ''' <summary>
    ''' Writes lstvSecureFiles back to the current list file. With no current file it behaves as
    ''' Save As, so a never-saved list still gets a name.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click

        Try
            If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            If strOpenedFilename = "" Then
                mnuSaveAs_Click(Nothing, New System.EventArgs)
                Exit Sub
            End If

            Dim FA As FileAttributes
            ' GetAttributes throws if the file has been removed or moved since it was opened. The
            ' Catch below then reports a save error instead of recreating the file.
            FA = IO.File.GetAttributes(strOpenedFilename)

            ' The attributes are a bit mask, so ReadOnly is tested with And rather than equality.
            ' For example, ReadOnly plus Archive still matches and the write is refused.
            If (FA And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then

                Dim strMessage As String = "The list you have open is Read-Only." & vbNewLine & vbNewLine
                strMessage &= "This function will not continue." & vbNewLine
                wndMessage(strMessage, "Save Error")

            Else

                Dim objXMLList As New clsXML_ListView

                With objXMLList
                    .Filename = strOpenedFilename
                    .List = lstvSecureFiles
                    .Write()
                End With

            End If

        Catch ex As Exception
            Dim strMessage As String = "An error occured while while trying to save." & vbNewLine & vbNewLine
            strMessage &= "This function will not continue." & vbNewLine
            wndMessage(strMessage, "Save Error")
            logs_Write("The following error occured:  " & ex.Message, True)
        End Try

    End Sub

    ''' <summary>
    ''' Called with Nothing arguments by mnuSave_Click when no file is open. It only relies on
    ''' wndSaveAs, not on sender or e.
    ''' </summary>
    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        wndSaveAs(False)
    End Sub

#End Region

#Region "Form -- Edit Menu Events"

    ''' <summary>
    ''' Clears the contents of whichever section is checked. Only the secure-files section also
    ''' forgets the current file and the LastUsed setting, so the next Save goes through Save As.
    ''' </summary>
    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNew.Click, mnuNew2.Click, mnuNew3.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If mnuSectionSecureFiles.Checked Then
            oXML.Write("Settings", "LastUsed", "")
            lstvSecureFiles.Items.Clear()
            strOpenedFilename = ""
        ElseIf mnuSectionDeleteFiles.Checked Then
            lstvDeleteFiles.Items.Clear()
        ElseIf mnuSectionMonitoring.Checked Then
            lstvDirectories.Items.Clear()
            txtMonitoring.Text = ""
        ElseIf mnuSectionProgramSecurity.Checked Then
            lstvPrograms.Items.Clear()
        ElseIf mnuSectionLogs.Checked Then
            Dim strMessage As String = "Clearing the logs will prevent you checking over all events that have happened while fsLock has been open." & vbNewLine & vbNewLine
            strMessage &= "Are you sure you want to clear the logs?"
            Dim ReturnValue As DialogResult
            Dim frmMsgBox As New FrmMessageBox
            frmMsgBox.Message("", "", strMessage, "Clear fsLock Log Confirmation", "Always show this message...", False, True, FrmMessageBox.ButtonTypes.YesNo)
            ReturnValue = frmMsgBox.ShowDialog()

            If ReturnValue = Windows.Forms.DialogResult.Yes Then
                txtLogs.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the selected rows from the checked section's list and then requests selection of
    ''' index 0. The logs section has no list, so Delete does nothing there.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, mnuDelete2.Click, mnuDelete3.Click, mnuDelete4.Click, mnuDelete5.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If mnuSectionSecureFiles.Checked Then
            ListView_RemoveSelectedItems(lstvSecureFiles)
            ListView_SelectItem(lstvSecureFiles, 0)
        ElseIf mnuSectionDeleteFiles.Checked Then
            ListView_RemoveSelectedItems(lstvDeleteFiles)
            ListView_SelectItem(lstvDeleteFiles, 0)
        ElseIf mnuSectionMonitoring.Checked Then
            ListView_RemoveSelectedItems(lstvDirectories)
            ListView_SelectItem(lstvDirectories, 0)
        ElseIf mnuSectionProgramSecurity.Checked Then
            ListView_RemoveSelectedItems(lstvPrograms)
            ListView_SelectItem(lstvPrograms, 0)
        End If

    End Sub

    ''' <summary>
    ''' Only the secure-files and delete-files lists hold file paths, so dead-file removal applies
    ''' to those two sections alone.
    ''' </summary>
    Private Sub mnuDeleteDeadFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteDeadFiles.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If mnuSectionSecureFiles.Checked Then
            ListView_RemoveDeadFilenames(lstvSecureFiles, 2, True)
            ListView_SelectItem(lstvSecureFiles, 0)
        ElseIf mnuSectionDeleteFiles.Checked Then
            ListView_RemoveDeadFilenames(lstvDeleteFiles, 2, True)
            ListView_SelectItem(lstvDeleteFiles, 0)
        End If

    End Sub

    ''' <summary>
    ''' Like dead-file removal, this is limited to the two file-path lists. Other sections ignore
    ''' the command.
    ''' </summary>
    Private Sub mnuDeleteDuplicateFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteDuplicateFiles.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If mnuSectionSecureFiles.Checked Then
            ListView_RemoveDuplicateFilenames(lstvSecureFiles, 2, True)
            ListView_SelectItem(lstvSecureFiles, 0)
        ElseIf mnuSectionDeleteFiles.Checked Then
            ListView_RemoveDuplicateFilenames(lstvDeleteFiles, 2, True)
            ListView_SelectItem(lstvDeleteFiles, 0)
        End If

    End Sub

    ''' <summary>
    ''' Copy and Select All only work on the text-box sections (logs and monitoring output). List
    ''' sections ignore them.
    ''' </summary>
    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click, mnuCopy2.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If mnuSectionLogs.Checked Then txtLogs.Copy()
        If mnuSectionMonitoring.Checked Then txtMonitoring.Copy()

    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click, mnuSelectAll2.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If mnuSectionLogs.Checked Then txtLogs.SelectAll()
        If mnuSectionMonitoring.Checked Then txtMonitoring.SelectAll()

    End Sub

#End Region

    ''' <summary>
    ''' Exits at once unless an engine is running and the ShowExitConfirmation setting is on. In
    ''' that case only a Yes in the warning box exits.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click, mnuExit2.Click
        Try
            If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            If bSECURE_FILES_ENGINE_Running Or bPROGRAMS_ENGINE_Running Or bMONITORING_ENGINE_Running Then
                If oXML.Read("Settings", "ShowExitConfirmation", "1") = True Then
                    Dim strMessage As String = "It has been detected that an engine is still running.  Once you close fsLock, all files and programs will no longer be protected." & vbNewLine & vbNewLine
                    strMessage &= "Are you sure you want to close fsLock?"

                    Dim ReturnValue As DialogResult
                    Dim frmMsgBox As New FrmMessageBox
                    frmMsgBox.Message("Settings", "ShowExitConfirmation", strMessage, "Close fsLock Confirmation", "Always show this message...", True, oXML.Read("Settings", "ShowExitConfirmation", "1"), FrmMessageBox.ButtonTypes.YesNo)
                    ReturnValue = frmMsgBox.ShowDialog()

                    If ReturnValue = Windows.Forms.DialogResult.Yes Then
                        wndExit()
                    End If
                Else
                    wndExit()
                End If
            Else
                wndExit()
            End If
        Catch ex As Exception
            wndExit()
        End Try
    End Sub

    ''' <summary>
    ''' On a Windows shutdown the exit handler runs first, so its engine-running confirmation can
    ''' appear before the normal close logic.
    ''' </summary>
    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = Windows.Forms.CloseReason.WindowsShutDown Then
            mnuExit_Click(Nothing, New System.EventArgs)
        End If

        ' While bClosing is False the close is always cancelled. The form is either hidden to the
        ' tray or passed to mnuExit_Click, which decides whether to really exit.
        If bClosing = False Then
            If oXML.Read("Settings", "UseSystemTraySupport", "1") = True Then
                ' bWasMinimized records whether the window was maximized just before being hidden,
                ' so its earlier state can be brought back later.
                If Me.WindowState = Windows.Forms.FormWindowState.Maximized Then
                    bWasMinimized = True
                Else
                    bWasMinimized = False
                End If

                ' Setting Cancel keeps the form alive. Minimizing before Hide leaves it in the
                ' minimized state while it sits in the tray.
                e.Cancel = True
                Me.WindowState = Windows.Forms.FormWindowState.Minimized
                Me.Hide()

                wndShowSystemTrayWarning()
            Else
                ' Without tray support the close is still cancelled here. The real shutdown then
                ' goes only through mnuExit_Click and its confirmation.
                e.Cancel = True
                mnuExit_Click(Nothing, New System.EventArgs)
            End If
        End If

    End Sub

#Region "Form -- View Menu Events"

    Private Sub mnuOpenWnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenWnd.Click
        wndOpen()
    End Sub

    Private Sub niSystemTray_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles niSystemTray.MouseDoubleClick
        wndOpen()
    End Sub

    Private Sub mnuAlwaysOnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlwaysOnTop.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The menu check mark is the current state. Each click flips it and mirrors it to TopMost
        ' and to the AlwaysOnTop setting ("0" or "1").
        If mnuAlwaysOnTop.Checked = True Then
            mnuAlwaysOnTop.Checked = False
            Me.TopMost = False
            oXML.Write("Settings", "AlwaysOnTop", "0")
        Else
            mnuAlwaysOnTop.Checked = True
            Me.TopMost = True
            oXML.Write("Settings", "AlwaysOnTop", "1")
        End If

    End Sub

#End Region

    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape only closes the window when tray support is on. Through FormClosing, that hides
        ' the window to the tray rather than exiting.
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            If oXML.Read("Settings", "UseSystemTraySupport", "1") = True Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load Window Position
        If oXML.Read("Settings", "RememberWindowPosition", "1") = True Then
            windows_GetPosition(Me, 80)
        Else
            Me.Top = 80
            Me.Left = 80
            Me.Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Top - 80
            Me.Width = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Left - 80
        End If


        'Other
        Dim frmTmp As New FrmSplash
        picMain.Image = frmTmp.picSplash.Image
        frmTmp.Dispose()

        lstvSecureFiles.Dock = DockStyle.Fill
        lstvDeleteFiles.Dock = DockStyle.Fill
        scMonitoring.Dock = DockStyle.Fill
        txtMonitoring.Dock = DockStyle.Fill
        lstvPrograms.Dock = DockStyle.Fill
        txtLogs.Dock = DockStyle.Fill

        lblNoMonitoringLogs.Dock = DockStyle.Fill

        llNoSecureFiles.Dock = DockStyle.Fill
        llNoDeleteFiles.Dock = DockStyle.Fill
        llNoPrograms.Dock = DockStyle.Fill
        llNoDirectories.Dock = DockStyle.Fill
        llNoLogs.Dock = DockStyle.Fill

        ' Each Links.Add takes a start offset and length within the label's own text plus a data
        ' string. If the label wording changes, these ranges must change with it, or the wrong
        ' words become links.
        llNoSecureFiles.Links.Add(56, 3, "addfiles")
        llNoSecureFiles.Links.Add(76, 9, "adddirectory")
        llNoDeleteFiles.Links.Add(56, 3, "addfiles")
        llNoDeleteFiles.Links.Add(76, 9, "adddirectory")
        llNoPrograms.Links.Add(59, 3, "add")
        llNoDirectories.Links.Add(62, 3, "add")
        llNoLogs.Links.Add(95, 4, "disable")

        ' The corner picture goes to the bottom of the z-order. The section panels are then raised
        ' in turn, so pLogs, raised last, ends up on top until another panel is brought forward.
        picCorner.SendToBack()

        pSecureFiles.BringToFront()
        pDeleteFiles.BringToFront()
        pMonitoring.BringToFront()
        pProgramSecurity.BringToFront()
        pLogs.BringToFront()

        ' The monitoring splitter is placed 80 pixels short of the container's height, which
        ' leaves a fixed band for the other pane. The value is computed after docking so the
        ' filled height is used.
        scMonitoring.SplitterDistance = scMonitoring.Height - 80

        ' wndResize runs last, after docking and splitter placement, so it lays out against the
        ' final sizes.
        wndResize()

    End Sub

    ''' <summary>
    ''' Toggles the status bar the same way as always-on-top. wndResize is then called because the
    ''' status bar's visibility changes the space left for the content.
    ''' </summary>
    Private Sub mnuShowStatusBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowStatusBar.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If mnuShowStatusBar.Checked = True Then
            mnuShowStatusBar.Checked = False
            ssStatusbar.Visible = False
            oXML.Write("Settings", "ShowStatusBar", "0")
        Else
            mnuShowStatusBar.Checked = True
            ssStatusbar.Visible = True
            oXML.Write("Settings", "ShowStatusBar", "1")
        End If
        wndResize()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Column headers switch between hidden and Nonclickable on all four lists together, so they
    ''' are shown but clicking them does nothing. The choice is saved as "0" or "1".
    ''' </summary>
    Private Sub mnuShowColumnHeaders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowColumnHeaders.Click

        If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If mnuShowColumnHeaders.Checked = True Then
            mnuShowColumnHeaders.Checked = False
            oXML.Write("Settings", "ShowColumnHeaders", "0")
            lstvSecureFiles.HeaderStyle = ColumnHeaderStyle.None
            lstvDeleteFiles.HeaderStyle = ColumnHeaderStyle.None
            lstvDirectories.HeaderStyle = ColumnHeaderStyle.None
            lstvPrograms.HeaderStyle = ColumnHeaderStyle.None
        Else
            mnuShowColumnHeaders.Checked = True
            oXML.Write("Settings", "ShowColumnHeaders", "1")
            lstvSecureFiles.HeaderStyle = ColumnHeaderStyle.Nonclickable
            lstvDeleteFiles.HeaderStyle = ColumnHeaderStyle.Nonclickable
            lstvDirectories.HeaderStyle = ColumnHeaderStyle.Nonclickable
            lstvPrograms.HeaderStyle = ColumnHeaderStyle.Nonclickable
        End If
        wndResize()
        Me.Refresh()

    End Sub

End Class
