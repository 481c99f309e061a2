Imports System.Collections.Generic

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Prepares the program's shared objects for a test: settings of its own in a new folder with the
''' confirmations off, the engines stopped, the lists empty and the main window shown. Also answers
''' the modal dialogs that a job opens.
''' </summary>
Module TestWindow

    Public strFolder As String

    Private oAnswers As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private oInFlight As Form

    Public Sub Prepare()
        strFolder = Path.Combine(Path.GetTempPath(), "fsLock-Test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strFolder)
        oXML.Filename = Path.Combine(strFolder, "settings.xml")
        For Each strSetting As String In {"ShowWipeDeleteConfirmation", "ShowProgramSecurityStartConfirmation", "ShowRemoveFilesConfirmation", "RememberWindowPosition"}
            oXML.Write("Settings", strSetting, "0")
        Next
        intMAXFILES = 30
        intMAXLISTS = 30

        With wndMain
            If .bSECURE_FILES_ENGINE_Running Then .SECURE_FILES_ENGINE_Stop(True, False)
            If .bMONITORING_ENGINE_Running Then .MONITORING_ENGINE_Stop(False)
            If .bPROGRAMS_ENGINE_Running Then .PROGRAMS_ENGINE_Stop(False)
            .lstvSecureFiles.Items.Clear()
            .lstvDeleteFiles.Items.Clear()
            .lstvDirectories.Items.Clear()
            .lstvPrograms.Items.Clear()
            .strPassword = ""
            .bIsProtected = False
            .bAllowLogging = True
            modMain.SetVersion()
            modMain.Settings()
            .Show()
            .mnuSectionSecureFiles.PerformClick()
        End With
        RecentFilenames_Open()
        oAnswers.Clear()
    End Sub

    Public Function NewFile(ByVal strName As String, Optional ByVal strText As String = "fsLock test data") As String
        Dim strFilename As String = Path.Combine(strFolder, strName)

        File.WriteAllText(strFilename, strText)
        Return strFilename
    End Function

    ''' <summary>
    ''' The next modal dialog of type T that opens gets oAction, in the order given.
    ''' </summary>
    Public Sub Answer(Of T As Form)(ByVal oAction As Action(Of T))
        oAnswers.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) oAction(CType(f, T))))
        If oAnswers.Count = 1 Then
            Dim tmrAnswer As New Timer With {.Interval = 50}
            AddHandler tmrAnswer.Tick, AddressOf tmrAnswer_Tick
            tmrAnswer.Start()
        End If
    End Sub

    Public Sub AnswerMessage(ByVal eResult As DialogResult)
        Answer(Of FrmMessageBox)(Sub(f) f.DialogResult = eResult)
    End Sub

    Private Sub tmrAnswer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim oTop As Form = Nothing
        Dim oPrevious As Form = oInFlight

        If oAnswers.Count = 0 Then
            CType(sender, Timer).Dispose()
            Exit Sub
        End If
        For Each oForm As Form In Application.OpenForms
            If oForm.Modal AndAlso oForm.Visible Then oTop = oForm
        Next
        If oTop Is Nothing OrElse oTop Is oInFlight OrElse Not oAnswers.Peek.Key.IsAssignableFrom(oTop.GetType) Then Exit Sub

        oInFlight = oTop
        oAnswers.Dequeue.Value.Invoke(oTop)
        oInFlight = oPrevious
    End Sub

    ''' <summary>
    ''' Lets the window handle its messages until bDone is True or the seconds pass.
    ''' </summary>
    Public Function WaitFor(ByVal bDone As Func(Of Boolean), Optional ByVal intSeconds As Integer = 10) As Boolean
        Dim dtEnd As Date = Now.AddSeconds(intSeconds)

        Do Until bDone()
            If Now > dtEnd Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function

End Module
