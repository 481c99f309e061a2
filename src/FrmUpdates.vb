Imports System.Net

''' <summary>
''' Help > Check For Updates: reads the newest version's number from the update address (setting
''' Updates/Address) and tells whether it is newer than this one. Nothing is downloaded.
''' </summary>
Public Class FrmUpdates

    ''' <summary>
    ''' The check runs inside Load, so DownloadString blocks and the window appears only after the
    ''' answer or an error arrives.
    ''' </summary>
    Private Sub FrmUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strAddress As String = oXML.Read("Updates", "Address", "http://www.valretia.example/fslock/version.txt")
        Dim oNewest As Version = Nothing
        Dim strAnswer As String

        ' Enter and Escape both close the window, since Close is its only action.
        Me.AcceptButton = bClose
        Me.CancelButton = bClose

        Try
            Using oClient As New WebClient
                strAnswer = oClient.DownloadString(strAddress).Trim
            End Using
        Catch ex As Exception
            lblStatus.Text = "The latest version could not be checked:" & vbNewLine & ex.Message
            ' Leaving here means strAnswer is always assigned before TryParse reads it.
            Exit Sub
        End Try

        If Not Version.TryParse(strAnswer, oNewest) Then
            lblStatus.Text = "The latest version could not be checked: the answer was not a version number."
        ElseIf oNewest > My.Application.Info.Version Then
            lblStatus.Text = "A newer version of fsLock is available: version " & oNewest.ToString & "." & vbNewLine & "This is version " & My.Application.Info.Version.ToString & "."
        Else
            lblStatus.Text = "You have the newest version of fsLock: version " & My.Application.Info.Version.ToString & "."
        End If
    End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

End Class
