''' <summary>
''' The engines: Secure Files, Delete Files, Monitoring and Program Security.
''' </summary>
Public Class EngineTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so Prepare runs again before every
    ''' test here.
    ''' </summary>
    Public Sub New()
        Prepare()
    End Sub

    <Fact>
    Public Sub SecureFilesEncryptsAndLocksThenGivesBackBytes()
        Dim strFilename As String = NewFile("Secret.txt", "the first bytes of the file")
        Dim strLocked As String = NewFile("locked.txt")
        Dim strDirectory As String = Path.Combine(strFolder, "Added Folder")
        Dim strAdded As String = Path.Combine(strDirectory, "Added.txt")

        Directory.CreateDirectory(strDirectory)
        File.WriteAllText(strAdded, "a file of the folder")
        wndMain.sf_Add(strFilename)
        wndMain.sf_Add(strLocked)
        ' Row 0 is marked "Encrypt" in column 1 and the default is set to Encrypt as well, and the
        ' checks below expect both listed files to be encrypted and locked.
        wndMain.lstvSecureFiles.Items(0).SubItems(1).Text = "Encrypt"
        oXML.Write("Defaults", "SecureFiles", "Encrypt")
        ' An error box, if one opens, is closed so that the checks below fail instead of waiting.
        Answer(Of FrmMessageBox)(Sub(f) f.Close())

        ' The loop runs start and stop twice, so a second start must lock and encrypt the same
        ' rows again; strAdded is already expected locked in the first round, right after being
        ' added to the running engine.
        For intRound As Integer = 1 To 2
            wndMain.mnuStart2.PerformClick()
            ' The folder is added while the engine runs, then found in the list at the next start.
            If intRound = 1 Then wndMain.sf_AddDirectory(strDirectory)
            Assert.True(wndMain.bSECURE_FILES_ENGINE_Running)
            Assert.True(File_isLocked(strFilename))
            Assert.True(File_isLocked(strLocked))
            Assert.True(File_isLocked(strAdded))
            ' 27 is the length of "the first bytes of the file" and 20 that of "a file of the
            ' folder"; a file still that long after start was not rewritten.
            Assert.NotEqual(27L, New FileInfo(strFilename).Length)
            Assert.NotEqual(20L, New FileInfo(strAdded).Length)

            wndMain.mnuStop2.PerformClick()
            Assert.False(File_isLocked(strFilename))
            Assert.False(File_isLocked(strLocked))
            Assert.False(File_isLocked(strAdded))
            ' After stop, the original text must come back exactly, which shows the content was
            ' decrypted and not just unlocked.
            Assert.Equal("the first bytes of the file", File.ReadAllText(strFilename))
            Assert.Equal("a file of the folder", File.ReadAllText(strAdded))
        Next
    End Sub

    <Fact>
    Public Sub StopDecryptsOnlyWhatStartEncrypted()
        Dim strHeld As String = NewFile("held.txt", "held elsewhere")
        Dim strSecured As String = NewFile("secured.txt", "secured by the engine")

        oXML.Write("Defaults", "SecureFiles", "Encrypt")
        wndMain.sf_Add(strHeld)
        wndMain.sf_Add(strSecured)
        Answer(Of FrmMessageBox)(Sub(f) f.Close())
        ' The exclusive handle keeps the engine from opening held.txt during start, so stop must
        ' leave its plain text as it is; the handle is released before either file is read.
        Using oHolder As New FileStream(strHeld, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            wndMain.mnuStart2.PerformClick()
            wndMain.mnuStop2.PerformClick()
        End Using

        Assert.False(File_isLocked(strSecured))
        Assert.Equal("secured by the engine", File.ReadAllText(strSecured))
        Assert.Equal("held elsewhere", File.ReadAllText(strHeld))
    End Sub

    <Fact>
    Public Sub DecryptLeavesFileThatIsNotEncrypted()
        Dim strFilename As String = NewFile("plain.txt", "never encrypted")

        ' Asked to decrypt a file that holds no encrypted data, File returns False, and the
        ' content must stay as written.
        Assert.False(New clsEncryption().File(strFilename, clsEncryption.oFileStatus.DecryptFile, True, False))
        Assert.Equal("never encrypted", File.ReadAllText(strFilename))
    End Sub

    <Fact>
    Public Sub DeleteFilesEncryptsThenDeletes()
        Dim strEncrypted As String = NewFile("encrypt.txt")
        Dim strIgnored As String = NewFile("ignore.txt")

        ' With three passes set, the Encrypt & Delete row must end with its file gone and its row
        ' removed, while the Ignore row and its file stay, which leaves a count of 1.
        oXML.Write("Defaults", "NumberofTimesToEncrypt", "3")
        wndMain.df_Add(strEncrypted, "Encrypt & Delete")
        wndMain.df_Add(strIgnored, "Ignore")
        wndMain.DELETE_FILES_ENGINE_Start()

        Assert.False(File.Exists(strEncrypted))
        Assert.True(File.Exists(strIgnored))
        Assert.Equal(1, wndMain.lstvDeleteFiles.Items.Count)
    End Sub

    <Fact>
    Public Sub MonitoringLogsEventsOfFolder()
        wndMain.mnuSectionMonitoring.PerformClick()
        wndMain.monitoring_Add(strFolder)
        wndMain.mnuStart.PerformClick()
        Assert.True(wndMain.bMONITORING_ENGINE_Running)
        ' The file is created only after the engine runs, and the watcher reports on its own, so
        ' each log check waits for the text instead of reading it at once.
        Dim strFilename As String = NewFile("watched.txt")
        Assert.True(WaitFor(Function() CType(wndMain.oMonitoringList(0), clsMonitoring).Logs.Contains("File created: ")))
        File.AppendAllText(strFilename, " changed")
        Assert.True(WaitFor(Function() CType(wndMain.oMonitoringList(0), clsMonitoring).Logs.Contains("File changed: ")))
        Assert.NotEmpty(CType(wndMain.oMonitoringList(0), clsMonitoring).List)
        ' Selecting the folder's row fills txtMonitoring with that entry's log, which must hold
        ' both events.
        ListView_SelectItem(wndMain.lstvDirectories, 0)
        Assert.Contains("File changed: ", wndMain.txtMonitoring.Text)
        Assert.Contains("File created: ", wndMain.txtMonitoring.Text)
        wndMain.mnuStop.PerformClick()
    End Sub

    <Fact>
    Public Sub ProgramSecurityClosesListedProgramUntilStopped()
        wndMain.wndAddProgram("sleep", "exe", "Enabled")
        Answer(Of FrmMessageBox)(Sub(f) f.DialogResult = DialogResult.Yes)
        wndMain.mnuProtect.PerformClick()
        Assert.True(wndMain.bPROGRAMS_ENGINE_Running)
        Using wndAdd As New FrmAddProgram
            wndAdd.Show()
            wndAdd.txtName.Text = "Cat"
            wndAdd.bAdd.PerformClick()
        End Using

        ' While protection runs, a 30-second sleep must end within 5 seconds, so the engine is
        ' expected to close it.
        Using oBlocked As Process = Process.Start("sleep", "30")
            Assert.True(oBlocked.WaitForExit(5000))
        End Using

        ' After stop, the log names cat in lowercase, and sleep must still be running after 1
        ' second; the test kills it itself.
        wndMain.PROGRAMS_ENGINE_Stop(False)
        Assert.Contains("cat blocking was successfully stopped.", wndMain.txtLogs.Text)
        Using oAllowed As Process = Process.Start("sleep", "30")
            Assert.False(oAllowed.WaitForExit(1000))
            oAllowed.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub DropStartFollowsItsSettings()
        ' Each engine has a confirmation setting and a start setting keyed by its name; with every
        ' confirmation set to 0, only the start setting decides: 0 for all three first, then 1 for
        ' all three.
        Dim strEngines As String() = {"SecureFiles", "Monitoring", "ProgramSecurity"}

        wndMain.sf_Add(NewFile("dropped.txt"))
        wndMain.monitoring_Add(strFolder)
        wndMain.wndAddProgram("sleep", "", "Enabled")
        For Each strEngine As String In strEngines
            oXML.Write("Settings", "Show" & strEngine & "EngineStartOnDropConfirmation", "0")
            oXML.Write("Settings", "Start" & strEngine & "EngineOnFileDrop", "0")
        Next
        DropStart()
        ' Or and And here evaluate all three flags, so one engine that behaves wrongly fails the
        ' check.
        Assert.False(wndMain.bSECURE_FILES_ENGINE_Running Or wndMain.bMONITORING_ENGINE_Running Or wndMain.bPROGRAMS_ENGINE_Running)

        For Each strEngine As String In strEngines
            oXML.Write("Settings", "Start" & strEngine & "EngineOnFileDrop", "1")
        Next
        DropStart()
        Assert.True(wndMain.bSECURE_FILES_ENGINE_Running And wndMain.bMONITORING_ENGINE_Running And wndMain.bPROGRAMS_ENGINE_Running)
    End Sub

    <Fact>
    Public Sub EngineThatFailsToStartIsStopped()
        ' Monitoring gets RecursiveMonitoring "yes" and programs a row with only its text; one box
        ' is answered for each engine, and both must end stopped with the Edit menu's Delete
        ' enabled again.
        wndMain.monitoring_Add(strFolder)
        wndMain.lstvPrograms.Items.Add("sleep")
        oXML.Write("Settings", "RecursiveMonitoring", "yes")
        Answer(Of FrmMessageBox)(Sub(f) f.Close())
        Answer(Of FrmMessageBox)(Sub(f) f.Close())

        wndMain.MONITORING_ENGINE_Start()
        wndMain.PROGRAMS_ENGINE_Start()

        Assert.False(wndMain.bMONITORING_ENGINE_Running)
        Assert.False(wndMain.bPROGRAMS_ENGINE_Running)
        Assert.True(wndMain.mnuDelete.Enabled)
    End Sub

    ''' <summary>
    ''' Calls the three confirmation starts one after the other; each reads its own pair of
    ''' settings.
    ''' </summary>
    Private Sub DropStart()
        wndMain.SECURE_FILES_ENGINE_ConfirmationStart()
        wndMain.MONITORING_ENGINE_ConfirmationStart()
        wndMain.PROGRAMS_ENGINE_ConfirmationStart()
    End Sub

    <Fact>
    Public Sub OptionsStartUpSettingStartsProgramEngine()
        wndMain.wndAddProgram("sleep", "", "Enabled")
        ' The Options window is answered by ticking program security at start-up and pressing
        ' Finish, so the setting is saved through the window before StartUp reads it.
        Answer(Of FrmOptions)(Sub(f)
                                  f.chkStartUp_ProgramSecurity.Checked = True
                                  f.bFinish.PerformClick()
                              End Sub)
        wndMain.mnuOptions.PerformClick()

        modMain.StartUp()

        Assert.True(wndMain.bPROGRAMS_ENGINE_Running)
        ' The one listed program must end up as the single entry of the kill list.
        Assert.Equal(1, wndMain.oKillProcessesList.Count)
    End Sub

End Class
