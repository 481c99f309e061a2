''' <summary>
''' The engines: Secure Files, Delete Files, Monitoring and Program Security.
''' </summary>
Public Class EngineTests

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
        wndMain.lstvSecureFiles.Items(0).SubItems(1).Text = "Encrypt"
        oXML.Write("Defaults", "SecureFiles", "Encrypt")
        wndMain.sf_AddDirectory(strDirectory)
        ' An error box, if one opens, is closed so that the checks below fail instead of waiting.
        Answer(Of FrmMessageBox)(Sub(f) f.Close())

        For intRound As Integer = 1 To 2
            wndMain.mnuStart2.PerformClick()
            Assert.True(wndMain.bSECURE_FILES_ENGINE_Running)
            Assert.True(File_isLocked(strFilename))
            Assert.True(File_isLocked(strLocked))
            Assert.True(File_isLocked(strAdded))
            Assert.NotEqual(27L, New FileInfo(strFilename).Length)

            wndMain.mnuStop2.PerformClick()
            Assert.False(File_isLocked(strFilename))
            Assert.False(File_isLocked(strLocked))
            Assert.False(File_isLocked(strAdded))
            Assert.Equal("the first bytes of the file", File.ReadAllText(strFilename))
            Assert.Equal("a file of the folder", File.ReadAllText(strAdded))
        Next
    End Sub

    <Fact>
    Public Sub DecryptLeavesFileThatIsNotEncrypted()
        Dim strFilename As String = NewFile("plain.txt", "never encrypted")

        Assert.False(New clsEncryption().File(strFilename, clsEncryption.oFileStatus.DecryptFile, True, False))
        Assert.Equal("never encrypted", File.ReadAllText(strFilename))
    End Sub

    <Fact>
    Public Sub DeleteFilesEncryptsThenDeletes()
        Dim strEncrypted As String = NewFile("encrypt.txt")
        Dim strIgnored As String = NewFile("ignore.txt")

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
        Dim strFilename As String = NewFile("watched.txt")
        Assert.True(WaitFor(Function() CType(wndMain.oMonitoringList(0), clsMonitoring).Logs.Contains("File created: ")))
        File.AppendAllText(strFilename, " changed")
        Assert.True(WaitFor(Function() CType(wndMain.oMonitoringList(0), clsMonitoring).Logs.Contains("File changed: ")))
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

        Using oBlocked As Process = Process.Start("sleep", "30")
            Assert.True(oBlocked.WaitForExit(5000))
        End Using

        wndMain.PROGRAMS_ENGINE_Stop(False)
        Using oAllowed As Process = Process.Start("sleep", "30")
            Assert.False(oAllowed.WaitForExit(1000))
            oAllowed.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub OptionsStartUpSettingStartsProgramEngine()
        wndMain.wndAddProgram("sleep", "", "Enabled")
        Answer(Of FrmOptions)(Sub(f)
                                  f.chkStartUp_ProgramSecurity.Checked = True
                                  f.bFinish.PerformClick()
                              End Sub)
        wndMain.mnuOptions.PerformClick()

        modMain.StartUp()

        Assert.True(wndMain.bPROGRAMS_ENGINE_Running)
        Assert.Equal(1, wndMain.oKillProcessesList.Count)
    End Sub

End Class
