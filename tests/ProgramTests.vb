''' <summary>
''' The program as a whole, started as it is started by hand.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub StartOpensSecureFilesAndWritesSettings()
        Dim strDirectory As String = Path.GetDirectoryName(GetType(FrmMain).Assembly.Location)
        Dim strSettings As String = Path.Combine(strDirectory, "settings.xml")
        ' Starts the built program under mono as it is started by hand, keeping standard error for
        ' the failure message; settings.xml is deleted first so only this run can create it.
        Dim oStart As New ProcessStartInfo("mono", "fslock.exe /new_instance") With {.WorkingDirectory = strDirectory, .UseShellExecute = False, .RedirectStandardError = True}

        If File.Exists(strSettings) Then File.Delete(strSettings)
        ' MONO_IOMAP set to all makes Mono ignore case and backslashes in paths.
        oStart.EnvironmentVariables("MONO_IOMAP") = "all"
        Using oProgram As Process = Process.Start(oStart)
            Try
                ' Waits up to 60 for the settings file to hold the SecureFiles entry; the program
                ' must still be running then.
                Assert.True(WaitFor(Function() File.Exists(strSettings) AndAlso ReadShared(strSettings).Contains("""SecureFiles"" Value=""-1"""), 60))
                Assert.False(oProgram.HasExited)
            Finally
                ' A program that already quit fails with its error output; one still running is
                ' killed so it does not outlive the test.
                If oProgram.HasExited Then Assert.Fail(oProgram.StandardError.ReadToEnd) Else oProgram.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub NewInstanceLeavesSecondCopyRunning()
        Dim strDirectory As String = Path.GetDirectoryName(GetType(FrmMain).Assembly.Location)
        Dim strSettings As String = Path.Combine(strDirectory, "settings.xml")
        ' Process ids from before the click tell the copy started by New Instance from everything
        ' else; /proc/<id>/cmdline then picks those running fslock.exe, and exactly one must be
        ' found and killed.
        Dim intBefore As Integer() = Process.GetProcesses.Select(Function(o) o.Id).ToArray
        Dim intCopies As Integer

        Prepare()
        If File.Exists(strSettings) Then File.Delete(strSettings)
        ' As the README's start command gives it to the program, and so to the copy it starts.
        Environment.SetEnvironmentVariable("MONO_PATH", strDirectory)
        AnswerMessage(DialogResult.Yes)
        wndMain.mnuNewInstance.PerformClick()

        Try
            Assert.True(WaitFor(Function() File.Exists(strSettings) AndAlso ReadShared(strSettings).Contains("""SecureFiles"" Value=""-1"""), 60))
        Finally
            For Each oCopy As Process In Process.GetProcesses.Where(Function(o) Not intBefore.Contains(o.Id) AndAlso ReadShared("/proc/" & o.Id & "/cmdline").Contains("fslock.exe"))
                oCopy.Kill()
                intCopies += 1
            Next
        End Try
        Assert.Equal(1, intCopies)
    End Sub

    ''' <summary>
    ''' Returns "" when the file cannot be read, for example while the program is still writing it
    ''' or after a process has left /proc, so the waits and the search go on.
    ''' </summary>
    Private Function ReadShared(ByVal strFilename As String) As String
        Try
            Return File.ReadAllText(strFilename)
        Catch ex As IOException
            Return ""
        End Try
    End Function

End Class
