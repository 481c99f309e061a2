' Gives the main form's empty-area link labels a route into existing commands: the program and
' directory "add" links press the matching Add menu item, but only while that item is enabled. The
' logs "disable" link turns off logging of all events and rebuilds the logs area. A three-value
' start mode enum and a purchase menu item that opens the vendor's page sit alongside them.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Enum ENGINE_HowToStart
        Normal
        Minimize
        SystemTray
    End Enum

#Region " Expanded Areas "
    Private Sub llNoPrograms_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llNoPrograms.LinkClicked
        ' The link's data picks the action, so a click on a link whose data is not "add" does
        ' nothing.
        Dim sAction As String = e.Link.LinkData
        If sAction = "add" Then
            ' The Enabled test means the link can only do what the menu item would currently
            ' allow.
            If mnuAddProgram.Enabled = True Then
                mnuAddProgram.PerformClick()
            End If
        End If
    End Sub
    Private Sub llNoDirectories_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llNoDirectories.LinkClicked
        Dim sAction As String = e.Link.LinkData
        If sAction = "add" Then
            If mnuAddDirectory.Enabled = True Then
                mnuAddDirectory.PerformClick()
            End If
        End If
    End Sub
    Private Sub llNoLogs_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llNoLogs.LinkClicked
        Dim sAction As String = e.Link.LinkData
        ' The setting is written as the string "0" under Settings/LogsAllEvents, and SetupLogs is
        ' called only after that write.
        If sAction = "disable" Then
            oXML.Write("Settings", "LogsAllEvents", "0")
            SetupLogs()
        End If
    End Sub

    Private Sub mnuPurchase_Click(sender As Object, e As EventArgs) Handles mnuPurchase.Click
        windows_OpenWebsite("http://www.shopvendor.example/purchase.php")
    End Sub
#End Region

End Class
