''' <summary>
''' The main window's own state, the password, the dialogs and the stand-ins they reach.
''' </summary>
Public Class WindowTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so Prepare runs before each one and gives it a
    ''' fresh folder, settings file and emptied lists on the shared main window.
    ''' </summary>
    Public Sub New()
        Prepare()
    End Sub

    <Fact>
    Public Sub SavedPasswordIsAskedForAfterRestartAndProtect()
        Dim wndCreate As New FrmCreatePassword

        wndCreate.Show()
        wndCreate.txtPassword1.Text = "secret"
        wndCreate.txtPassword2.Text = "secret"
        wndCreate.chkSave.Checked = True
        wndCreate.bFinish.PerformClick()
        Assert.Equal("&Change Password...", wndMain.mnuCreatePassword.Text)
        Assert.DoesNotContain("secret", File.ReadAllText(oXML.Filename))

        wndMain.strPassword = ""
        modMain.Settings()
        Assert.Equal("secret", wndMain.strPassword)

        ' Answers must be queued before the click, because the modal dialog blocks PerformClick
        ' until the timer answers it.
        Answer(Of FrmMessageBox)(Sub(f) f.DialogResult = DialogResult.No)
        wndMain.mnuProtect.PerformClick()
        Assert.True(wndMain.bIsProtected)
        ' The three answers below are taken strictly in queue order, each only when a modal form
        ' of its type is on top: the wrong password first, then the message box that follows it,
        ' then the right password.
        Answer(Of FrmEnterPassword)(Sub(f)
                                        f.txtPassword.Text = "wrong"
                                        f.bFinish.PerformClick()
                                    End Sub)
        Answer(Of FrmMessageBox)(Sub(f) f.DialogResult = DialogResult.OK)
        Answer(Of FrmEnterPassword)(Sub(f)
                                        Assert.True(f.Visible)
                                        f.txtPassword.Text = "secret"
                                        f.bFinish.PerformClick()
                                    End Sub)
        ' Opening the protected window is what brings up the password prompt that the queued
        ' answers fill in.
        wndMain.wndOpen()
        Assert.False(wndMain.bIsProtected)

        ' Closing the prompt without a password must leave the password set, so the menu text
        ' stays on Change.
        Answer(Of FrmEnterPassword)(Sub(f) f.bClose.PerformClick())
        wndMain.mnuReset.PerformClick()
        Assert.Equal("&Change Password...", wndMain.mnuCreatePassword.Text)
        Answer(Of FrmEnterPassword)(Sub(f)
                                        f.txtPassword.Text = "secret"
                                        f.bFinish.PerformClick()
                                    End Sub)
        wndMain.mnuReset.PerformClick()
        Assert.Equal("&Create Password...", wndMain.mnuCreatePassword.Text)
    End Sub

    <Fact>
    Public Sub TrayOpenShowsWindowThatCloseHid()
        ' Close only hides the window, which is why the tray menu can show it again.
        wndMain.Close()
        Assert.False(wndMain.Visible)

        wndMain.mnuOpenWnd.PerformClick()
        Assert.True(wndMain.Visible)
    End Sub

    <Fact>
    Public Sub TimerCountsRowsAndShowsLinksOfEmptySections()
        ' The tick handler is called directly with no sender, so the counts and links update
        ' without waiting for the timer.
        wndMain.tmrTimer_Tick(Nothing, EventArgs.Empty)
        Assert.True(wndMain.llNoSecureFiles.Visible)
        Assert.Equal("Files:  None", wndMain.ssFilesInList.Text)

        wndMain.sf_Add(NewFile("counted.txt"))
        wndMain.tmrTimer_Tick(Nothing, EventArgs.Empty)
        Assert.False(wndMain.llNoSecureFiles.Visible)
        Assert.Equal("Files:  1", wndMain.ssFilesInList.Text)
        Assert.Equal("Status:  Ready...", wndMain.ssStatus.Text)
        Assert.False(wndMain.pFileInfo.Visible)

        ' With a row selected, the next tick shows the file information panel.
        ListView_SelectItem(wndMain.lstvSecureFiles, 0)
        wndMain.tmrTimer_Tick(Nothing, EventArgs.Empty)
        Assert.True(wndMain.pFileInfo.Visible)
    End Sub

    <Fact>
    Public Sub InformationPanelChoiceSurvivesRestart()
        wndMain.mnuShowFileInformationPanel.Checked = True
        wndMain.mnuShowFileInformationPanel.PerformClick()
        ' This second change is not saved, so the reload below must bring back the value the click
        ' stored.
        wndMain.mnuShowFileInformationPanel.Checked = True

        modMain.Settings()

        Assert.False(wndMain.mnuShowFileInformationPanel.Checked)
    End Sub

    <Fact>
    Public Sub MessageBoxAndAboutWindowsAnswer()
        Dim wndMessage As New FrmMessageBox

        wndMessage.Message("", "", "Are you sure?", "Question", "Always show this message...", False, True, FrmMessageBox.ButtonTypes.YesNo)
        Answer(Of FrmMessageBox)(Sub(f) f.bYes.PerformClick())
        ' ShowDialog blocks until the queued answer clicks Yes, and its result is what the button
        ' set.
        Assert.Equal(DialogResult.Yes, wndMessage.ShowDialog())

        windows_About(0, "")
    End Sub

    <Fact>
    Public Sub UpdateCheckTellsNewerSameOrUnreachable()
        ' The address becomes a file URI, so the check reads this local file; 99.0 stands above
        ' the program's own version.
        Dim strAddress As String = NewFile("version.txt", "99.0")

        Assert.Contains("A newer version", UpdateAnswer(strAddress))
        File.WriteAllText(strAddress, My.Application.Info.Version.ToString)
        Assert.Contains("the newest version", UpdateAnswer(strAddress))
        File.WriteAllText(strAddress, "no version here")
        Assert.Contains("could not be checked", UpdateAnswer(strAddress))
        Assert.Contains("could not be checked", UpdateAnswer(Path.Combine(strFolder, "missing.txt")))
    End Sub

    ''' <summary>
    ''' The status text is captured inside the answer, while the updates dialog is still open,
    ''' before the answer closes it.
    ''' </summary>
    Private Function UpdateAnswer(ByVal strFilename As String) As String
        Dim strText As String = ""

        oXML.Write("Updates", "Address", New Uri(strFilename).AbsoluteUri)
        Answer(Of FrmUpdates)(Sub(f)
                                  strText = f.lblStatus.Text
                                  f.bClose.PerformClick()
                              End Sub)
        wndMain.mnuCheckForUpdates.PerformClick()
        Return strText
    End Function

End Class
