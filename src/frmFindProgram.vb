''' <summary>
''' Lists running processes so the user can pick one; after OK, ProcessName holds the chosen list
''' entry.
''' </summary>
Public Class FrmFindProgram

#Region "Variables"

    Private strRETURN_Name As String
    Private strRETURN_Extension As String

#End Region

#Region "Properties"

    ''' <summary>
    ''' If the user closes without OK, this keeps whatever value it had before the dialog opened.
    ''' </summary>
    Public Property ProcessName() As String
        Get
            Return strRETURN_Name
        End Get
        Set(ByVal Value As String)
            strRETURN_Name = Value
        End Set
    End Property

#End Region

#Region "Functions which act on the whole form"
    ''' <summary>
    ''' The list is cleared first, so repeated calls do not pile up entries. Several instances of
    ''' one program each add their own line, so names can repeat.
    ''' </summary>
    Public Sub wndGetProcesses()
        ' This sub fills the list box with all processes running
        ' on the active computer

        ' clean up the list from previous runs
        lstProcesses.Items.Clear()

        ' declare variables
        Dim oProcess As System.Diagnostics.Process
        Dim myModule As ProcessModule
        Dim strFilename, strProcessName As String

        ' for every process running, add it
        Dim myProcesses() As Process = Process.GetProcesses
        ' DoEvents runs once per process to keep the window painting during a long enumeration.
        For Each oProcess In myProcesses
            ' Allow the screen to refresh.
            System.Windows.Forms.Application.DoEvents()

            ' GetProcesses returns processes you may not have access to,
            ' and these throw an exception when you try to call oProcess.MainModule.FileName  and  oProcess.ModuleName
            ' oProcess.MainModule.FileName lists full path to module file.
            ' oProcess.ModuleName lists the module file name

            ' handle exceptions
            Try
                ' ModuleName keeps the extension, such as "notepad.exe", while ProcessName in the
                ' catch drops it, such as "notepad". One list can hold both forms.
                myModule = oProcess.MainModule
                strFilename = myModule.FileName
                strProcessName = myModule.ModuleName
                lstProcesses.Items.Add(strProcessName)
            Catch ex As Exception
                ' If there is an exception, the process name may be different to the filename
                ' take the process name in this case
                lstProcesses.Items.Add(oProcess.ProcessName)
            End Try
            oProcess.Dispose()
        Next
    End Sub
#End Region

    Private Sub FrmFindProgram_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Handles the form load event, and
        ' adds all the processes running on the computer
        ' to the processes list box.

        ' update screen.
        System.Windows.Forms.Application.DoEvents()

        ' Tell windows to get processes. 
        Call wndGetProcesses()

        ' select click and make OK button appropriately enabled/disabled
        lstProcesses_SelectedIndexChanged(Nothing, New System.EventArgs)

        ' set buttons
        AcceptButton = bOK
        CancelButton = bClose
    End Sub

#Region "Buttons"
    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        ' close the form
        Me.Close()

    End Sub
    ''' <summary>
    ''' Load calls this directly with a Nothing sender, so it must not use sender. OK stays disabled
    ''' until an item is picked.
    ''' </summary>
    Private Sub lstProcesses_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProcesses.SelectedIndexChanged
        ' make the OK button active or inactive

        If lstProcesses.SelectedIndex = -1 Then
            ' nothing is selected. 
            bOK.Enabled = False
        Else
            ' an item is selected so enable OK button
            bOK.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' lstProcesses.Text is the selected entry's display string, with or without an extension as it
    ''' was added.
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        ' return the value

        If lstProcesses.SelectedIndex <> -1 Then
            ' put the process name in the return variable
            ProcessName = lstProcesses.Text
            Me.Close()
        End If

    End Sub
#End Region

End Class
