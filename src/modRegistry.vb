' Manages a value under the current user's Run key, which Windows uses to launch programs at
' sign-in. The value is named by the application title.
Imports Microsoft.Win32

Module modRegistry

    Public Sub reg_AddStartup(ByVal strApplicationTitle As String, ByVal strFilename As String)
        ' CreateSubKey opens the key, creating it if needed, and returns it writable, so SetValue
        ' can add or replace the entry.
        Dim rkeyHKCU As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")

        With rkeyHKCU
            .OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            .SetValue(strApplicationTitle, strFilename)
            .Close()
        End With
    End Sub

    Public Sub reg_DeleteStartup(ByVal strApplicationTitle As String)
        Dim rkeyHKCU As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

        With rkeyHKCU
            ' Passing False means a missing value raises no exception.
            .DeleteValue(strApplicationTitle, False)
            .Close()
        End With
    End Sub

    Public Function reg_Exists(ByVal strApplicationTitle As String) As Boolean
        Dim strText As String
        Dim rkeyHKCU As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")

        With rkeyHKCU
            .OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            strText = .GetValue(strApplicationTitle)
            .Close()
        End With

        ' GetValue returns Nothing for a missing value, and VB compares Nothing as equal to "", so
        ' a missing entry returns False.
        If strText = "" Then
            Return False
        Else
            Return True
        End If
    End Function

End Module
