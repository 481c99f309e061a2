Imports System.Threading

''' <summary>
''' The Program Security engine for one program: once started, every running process of that name
''' is closed, checking again in the background until Abort.
''' </summary>
Public Class clsKillProcess

    ' How long the background check waits between two looks at the running processes.
    Private Const intINTERVAL As Integer = 250

    Private strProcessName As String = ""
    Private oThread As Thread
    Private oAbort As New ManualResetEvent(False)

    ''' <summary>
    ''' The program's name in lower case, with or without an extension ("notepad.exe" or
    ''' "notepad").
    ''' </summary>
    Public Property ProcessName() As String
        Get
            Return strProcessName
        End Get
        Set(ByVal value As String)
            strProcessName = value
        End Set
    End Property

    Public Sub Start()
        oAbort.Reset()
        oThread = New Thread(AddressOf Watch)
        oThread.IsBackground = True
        oThread.Start()
    End Sub

    Public Sub Abort()
        oAbort.Set()
        If oThread IsNot Nothing Then oThread.Join()
        oThread = Nothing
    End Sub

    ''' <summary>
    ''' Process names carry no extension, so "notepad.exe" is looked for as "notepad".
    ''' </summary>
    Private Sub Watch()
        Dim strName As String = strProcessName

        If InStr(strName, ".") > 0 Then strName = System.IO.Path.GetFileNameWithoutExtension(strName)

        Do
            For Each oProcess As Process In Process.GetProcessesByName(strName)
                Try
                    oProcess.Kill()
                Catch ex As Exception
                    ' It has ended already, or may not be closed: the next look tries again.
                End Try
            Next
        Loop Until oAbort.WaitOne(intINTERVAL)
    End Sub

End Class
