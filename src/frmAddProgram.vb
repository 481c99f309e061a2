''' <summary>
''' Lets the user type or pick a program name, checks it, and adds it to the main window's program
''' list as Enabled or Disabled. While the programs engine is running, an Enabled entry also gets a
''' kill-process object that is started and added to the main window's list right away. The "close
''' after adding" checkbox is saved through oXML on each successful add and read back when the form
''' loads.
''' </summary>
Public Class FrmAddProgram

    Private Sub bClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bClose.Click

        Me.Close()

    End Sub

    Private Sub txtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus

        txtName.SelectAll()

    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click

        Dim sMessage As String
        Dim sTxt As String = ""

        If txtName.Text = "" Then
            sMessage = "You have not entered a valid program name." & vbCrLf & vbCrLf
            sMessage = sMessage & "This function will not continue." & vbCrLf

            wndMain.wndMessage(sMessage, "Add Program Error")

            txtName.Focus()

            Exit Sub
        End If

        ' InStr returns a 1-based position or 0, so any name that contains this application's own
        ' assembly name in lower case is rejected.
        If InStr(txtName.Text.ToLower, My.Application.Info.AssemblyName.ToLower) Then
            sMessage = "You have not entered a valid program name." & vbCrLf & vbCrLf
            sMessage = sMessage & "This function will not continue." & vbCrLf

            wndMain.wndMessage(sMessage, "Add Program Error")

            txtName.Focus()

            Exit Sub
        End If

        ' A name already found in the main program list stops the add before anything is changed.
        If ListView_FindItem(wndMain.lstvPrograms, txtName.Text, 0, False, False, False) Then
            sMessage = "The process you have entered is already available in the list." & vbCrLf & vbCrLf
            sMessage = sMessage & "This function will not continue." & vbCrLf

            wndMain.wndMessage(sMessage, "Add Program Error")

            txtName.Focus()

            Exit Sub
        End If

        ' If neither option is checked, the status passed on stays empty.
        If rbEnabled.Checked Then sTxt = "Enabled"
        If rbDisabled.Checked Then sTxt = "Disabled"

        ' The name is split into a file name and an extension, and an empty extension is passed
        ' when the typed name has none.
        If File_Extension(txtName.Text) = "" Then
            wndMain.wndAddProgram(File_OnlyFilename(txtName.Text.Trim), "", sTxt)
        Else
            wndMain.wndAddProgram(File_OnlyFilename(txtName.Text.Trim), File_Extension(txtName.Text).Trim, sTxt)
        End If

        '-------------------------------------------------------------------------------
        'If PROGRAMS ENGINE is active, execute this code 
        '-------------------------------------------------------------------------------

        If wndMain.bPROGRAMS_ENGINE_Running Then
            Dim oItem As New clsKillProcess

            ' Disabled entries are listed but get no running kill-process object; the process name
            ' is trimmed and lowercased.
            If rbEnabled.Checked Then
                If File_Extension(txtName.Text) <> "" Then
                    oItem.ProcessName = File_OnlyFilename(txtName.Text.Trim).ToLower & "." & File_Extension(txtName.Text).Trim.ToLower
                Else
                    oItem.ProcessName = txtName.Text.Trim.ToLower
                End If
                oItem.Start()
                wndMain.oKillProcessesList.Add(oItem)
            End If

        End If

        '-------------------------------------------------------------------------------

        oXML.Write("AddProgram", "CloseWindow", CInt(chkClose.Checked).ToString)

        If chkClose.Checked Then
            Me.Close()
        Else
            ' When the window stays open, the form resets for another entry with Enabled as the
            ' default.
            txtName.Text = ""
            rbEnabled.Checked = True

            txtName.Focus()
        End If

    End Sub

    Private Sub FrmAddProgram_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackgroundImageLayout = ImageLayout.None
        Me.BackgroundImage = wndMain.picWnd.Image

        Me.AcceptButton = bAdd
        Me.CancelButton = bClose

        ' CInt(True) was stored as "-1", and CBool maps any nonzero value back to True; the
        ' default "0" leaves the box unchecked.
        chkClose.Checked = CBool(oXML.Read("AddProgram", "CloseWindow", "0"))

    End Sub

    Private Sub bFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFind.Click

        Dim frmProcess As New FrmFindProgram

        ' ShowDialog blocks until the picker closes, so ProcessName is read afterwards; an empty
        ' name leaves the text box unchanged.
        frmProcess.ShowDialog()

        With frmProcess

            If .ProcessName <> "" Then
                txtName.Text = .ProcessName
            End If

        End With

        frmProcess.Dispose()

    End Sub

End Class
