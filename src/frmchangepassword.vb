''' <summary>
''' A form for changing the password held in wndMain, checking the old and new entries before
''' storing them. On load it enables the hint button only when a hint exists, uses the main window's
''' picture as its background, and restores two checkbox choices from oXML. bFinish runs its checks
''' in a fixed order and stops at the first one that fails, showing a message and focusing the field
''' concerned. On success it updates the in-memory password and hint. It then either writes an
''' encrypted password and the hint to settings or blanks both, saves the checkbox states, and
''' closes.
''' </summary>
Public Class FrmChangePassword

    Private Sub FrmChangePassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Show / Enable hint button...
        '
        If wndMain.strPasswordHint = "" Then
            bHint.Enabled = False
        Else
            bHint.Enabled = True
        End If

        ' Change button options on form...
        '
        Me.BackgroundImageLayout = ImageLayout.None
        Me.BackgroundImage = wndMain.picWnd.Image
        ' Enter runs the full bFinish validation and Esc closes the form without saving anything.
        Me.AcceptButton = bFinish
        Me.CancelButton = bClose

        ' Stored variables...
        '
        Me.chkShowPasswords.Checked = oXML.Read("PasswordWindows", "ShowPasswords", "0")
        Me.chkSave.Checked = oXML.Read("PasswordWindows", "SavePasswordWithinUse", "0")
    End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub txtOldPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOldPassword.GotFocus
        ' Selecting everything on focus lets a retyped entry replace the old text instead of being
        ' appended to it.
        Me.txtOldPassword.SelectAll()
    End Sub

    Private Sub txtPassword1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword1.GotFocus
        Me.txtPassword1.SelectAll()
    End Sub

    Private Sub txtPassword2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword2.GotFocus
        Me.txtPassword2.SelectAll()
    End Sub

    Private Sub txtHint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHint.GotFocus
        Me.txtHint.SelectAll()
    End Sub

    Private Sub bFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFinish.Click
        Dim msg As String

        ' Check if correct information has been inputted...
        '
        If Me.txtOldPassword.Text = "" Then

            ' Old password required...
            '
            msg = "You have not entered a password into the first field." & vbCrLf & vbCrLf
            msg = msg & "This function will not continue." & vbCrLf
            wndMain.wndMessage(msg, "Change Password Error")
            ' Each failing branch leaves the form open, and the focus move triggers that field's
            ' GotFocus handler, which selects the text for retyping.
            Me.txtOldPassword.Focus()
        ElseIf Me.txtPassword1.Text = "" Then

            ' New password required...
            '
            msg = "You have not entered a password into the second field." & vbCrLf & vbCrLf
            msg = msg & "This function will not continue." & vbCrLf
            wndMain.wndMessage(msg, "Change Password Error")
            Me.txtPassword1.Focus()
        ElseIf Me.txtPassword2.Text = "" Then

            ' Secondary new password required...
            '
            msg = "You have not entered a password into the third field." & vbCrLf & vbCrLf
            msg = msg & "This function will not continue." & vbCrLf
            wndMain.wndMessage(msg, "Change Password Error")
            Me.txtPassword2.Focus()
        ElseIf Me.txtOldPassword.Text <> wndMain.strPassword Then

            ' Old password is incorrect...
            '
            msg = "The old password you have entered is invalid." & vbCrLf & vbCrLf
            ' This comparison is reached only when all three fields are non-empty, and it runs
            ' before the length and match checks.
            msg = msg & "This function will not continue." & vbCrLf
            wndMain.wndMessage(msg, "Change Password Error")
            Me.txtOldPassword.Focus()
        ElseIf Len(Me.txtPassword1.Text) < 4 Or Len(Me.txtPassword2.Text) < 4 Then

            ' New passwords are of inadequate length...
            '
            msg = "The password you use must be longer than 4 characters." & vbCrLf & vbCrLf
            ' This branch is reached when either new entry is under 4 characters, so "abc" stops
            ' here while "abcd" moves on to the match check.
            msg = msg & "This function will not continue." & vbCrLf
            wndMain.wndMessage(msg, "Change Password Error")
            Me.txtPassword1.Focus()
        ElseIf Me.txtPassword1.Text <> Me.txtPassword2.Text Then

            ' New passwords do not match...
            '
            msg = "The passwords you have entered do not match." & vbCrLf & vbCrLf
            msg = msg & "This function will not continue." & vbCrLf
            wndMain.wndMessage(msg, "Change Password Error")
            Me.txtPassword1.Focus()
        Else

            ' All checks passed, lets allow user to change password...
            '
            wndMain.strPassword = Me.txtPassword1.Text
            ' An empty hint is kept as is, which leaves bHint disabled the next time this form
            ' loads.
            wndMain.strPasswordHint = Me.txtHint.Text

            ' Save?
            '
            If Me.chkSave.Checked Then

                ' NOTE: SAVING NEW PASSWORD...
                '
                ' Firstly, lets prepare and encrypt the password...
                '
                Dim oEncrypt As New clsEncryption
                oEncrypt.Data = Me.txtPassword1.Text
                ' Only this encrypted output is written to settings, never the plain text from
                ' txtPassword1.
                Dim strOutput As String = oEncrypt.Encrypt(True)

                ' Then lets save it...
                '
                oXML.Write("Settings", "Password", strOutput)

                ' Lastly, save password hint if applicable...
                '
                oXML.Write("Settings", "PasswordHint", Me.txtHint.Text)
            Else

                ' NOTE: deleting password and hint from database...
                '
                oXML.Write("Settings", "Password", "")
                ' The stored values are cleared, but the in-memory password and hint set above
                ' stay in effect for the running session.
                oXML.Write("Settings", "PasswordHint", "")
            End If

            ' Write password window settings...
            '
            oXML.Write("PasswordWindows", "ShowPasswords", CInt(Me.chkShowPasswords.Checked).ToString)
            oXML.Write("PasswordWindows", "SavePasswordWithinUse", CInt(Me.chkSave.Checked).ToString)

            ' Finally, close window...
            '
            Me.Close()
        End If
    End Sub

    Private Sub bHint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bHint.Click
        Dim msg As String

        ' Remind user with hint...
        '
        msg = "Your password hint is:" & vbCrLf & vbCrLf
        msg = msg & wndMain.strPasswordHint & vbCrLf
        ' The hint comes from wndMain rather than txtHint, so it is the one in effect before this
        ' form saves any change.
        wndMain.wndMessage(msg, "Your Password Hint")
    End Sub

    Private Sub chkShowPasswords_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowPasswords.CheckedChanged
        ' Only the three password fields change masking here, and txtHint always shows its text.
        If Me.chkShowPasswords.Checked Then

            ' Show passwords in text boxes...
            '
            Me.txtOldPassword.UseSystemPasswordChar = False
            Me.txtPassword1.UseSystemPasswordChar = False
            Me.txtPassword2.UseSystemPasswordChar = False
        Else

            ' Show password as asterisks...
            '
            Me.txtOldPassword.UseSystemPasswordChar = True
            Me.txtPassword1.UseSystemPasswordChar = True
            Me.txtPassword2.UseSystemPasswordChar = True
        End If
    End Sub

End Class
