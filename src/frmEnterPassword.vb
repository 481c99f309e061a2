Public Class FrmEnterPassword

    ''' <summary>
    ''' The hint button is disabled when no hint is stored, so bHint_Click never shows an empty
    ''' hint.
    ''' </summary>
    Private Sub FrmEnterPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' if no hint was entered
        If wndMain.strPasswordHint = "" Then bHint.Enabled = False Else bHint.Enabled = True

        ' set the background image
        BackgroundImageLayout = Windows.Forms.ImageLayout.None
        ' With layout None the image is drawn unscaled from the top-left corner.
        BackgroundImage = wndMain.picWnd.Image

        AcceptButton = bFinish
        CancelButton = bClose

    End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Selecting everything on focus lets a retry after an error message overwrite the rejected
    ''' entry.
    ''' </summary>
    Private Sub txtPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        ' select the text in the password field
        txtPassword.SelectAll()
    End Sub

    Private Sub bHint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bHint.Click
        ' tell the user what the password hint is
        Dim str As String

        str = "Your password hint is:" & vbCrLf & vbCrLf
        str &= wndMain.strPasswordHint & vbCrLf
        wndMain.wndMessage(str, "Your Password Hint")
    End Sub

    ''' <summary>
    ''' Only a nonblank entry equal to wndMain.strPassword reaches the Yes result; bClose returns No
    ''' through its designer DialogResult.
    ''' </summary>
    Private Sub bFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFinish.Click
        Dim str As String
        ' make sure the field is not blank and matches the password
        If txtPassword.Text = "" Then
            ' This check comes before the match, so an empty entry is refused even if
            ' wndMain.strPassword is empty.
            str = "You have not entered a password into the first field." & vbCrLf & vbCrLf
            str &= "This function will not continue." & vbCrLf
            wndMain.wndMessage(str, "Create Password Error")
            txtPassword.Focus()

            Exit Sub
        End If
        If txtPassword.Text <> wndMain.strPassword Then
            str = "The password you have entered is incorrect." & vbCrLf & vbCrLf
            str &= "This function will not continue." & vbCrLf
            wndMain.wndMessage(str, "Create Password Error")
            txtPassword.Focus()

            Exit Sub
        End If

        ' set the return value and end it
        Me.Close()
        Me.DialogResult = Windows.Forms.DialogResult.Yes

        ' end the function
        Exit Sub
    End Sub
End Class
