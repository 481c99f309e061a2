''' <summary>
''' The program as a whole, started as it is started by hand.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub StartOpensSecureFilesAndWritesSettings()
        Dim strDirectory As String = Path.GetDirectoryName(GetType(FrmMain).Assembly.Location)
        Dim strSettings As String = Path.Combine(strDirectory, "settings.xml")
        Dim oStart As New ProcessStartInfo("mono", "fslock.exe /new_instance") With {.WorkingDirectory = strDirectory, .UseShellExecute = False, .RedirectStandardError = True}

        If File.Exists(strSettings) Then File.Delete(strSettings)
        oStart.EnvironmentVariables("MONO_IOMAP") = "all"
        Using oProgram As Process = Process.Start(oStart)
            Try
                Assert.True(WaitFor(Function() File.Exists(strSettings) AndAlso ReadShared(strSettings).Contains("""SecureFiles"" Value=""-1"""), 60))
                Assert.False(oProgram.HasExited)
            Finally
                If oProgram.HasExited Then Assert.Fail(oProgram.StandardError.ReadToEnd) Else oProgram.Kill()
            End Try
        End Using
    End Sub

    Private Function ReadShared(ByVal strFilename As String) As String
        Try
            Return File.ReadAllText(strFilename)
        Catch ex As IOException
            Return ""
        End Try
    End Function

End Class
