''' <summary>
''' A password-creation dialog that checks two typed entries, hands the accepted password and hint
''' to wndMain, and can also store them through oXML. On load it restores the two checkbox states
''' from oXML, and on finish it writes them back, so the choices carry over between openings. A
''' successful finish also calls wndMain.wndResize, runs wndMain's timer tick handler once, and then
''' closes the dialog.
''' </summary>
Public Class FrmCreatePassword

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub txtPassword1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword1.GotFocus
        txtPassword1.SelectAll()
    End Sub
    Private Sub txtPassword2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword2.GotFocus
        txtPassword2.SelectAll()
    End Sub
    Private Sub txtHint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHint.GotFocus
        txtHint.SelectAll()
    End Sub

    Private Sub bFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFinish.Click
        Dim strMessage As String
        ' Each failed check shows a message, moves focus to the relevant field and exits, so
        ' nothing is stored until every check passes.
        If txtPassword1.Text = "" Then
            strMessage = "You have not entered a password into the first field." & vbCrLf & vbCrLf
            strMessage = strMessage & "This function will not continue." & vbCrLf
            wndMain.wndMessage(strMessage, "Create Password Error")
            txtPassword1.Focus()
            Exit Sub
        End If
        If txtPassword2.Text = "" Then
            strMessage = "You have not entered a password into the second field." & vbCrLf & vbCrLf
            strMessage = strMessage & "This function will not continue." & vbCrLf
            wndMain.wndMessage(strMessage, "Create Password Error")
            txtPassword2.Focus()
            Exit Sub
        End If
        ' Either entry under four characters stops here: "abc" fails, while "abcd" passes.
        If Len(txtPassword1.Text) < 4 Or Len(txtPassword2.Text) < 4 Then
            strMessage = "The password you use must be longer than 4 characters." & vbCrLf & vbCrLf
            strMessage = strMessage & "This function will not continue." & vbCrLf
            wndMain.wndMessage(strMessage, "Create Password Error")
            txtPassword1.Focus()
            Exit Sub
        End If
        If txtPassword1.Text <> txtPassword2.Text Then
            strMessage = "The passwords you have entered do not match." & vbCrLf & vbCrLf
            strMessage = strMessage & "This function will not continue." & vbCrLf
            wndMain.wndMessage(strMessage, "Create Password Error")
            txtPassword1.Focus()
            Exit Sub
        End If
        ' The password is handed to wndMain whether or not it is saved, so it is available for the
        ' current session either way.
        wndMain.strPassword = txtPassword1.Text
        wndMain.strPasswordHint = txtHint.Text
        wndMain.wndResize()
        'Perform save
        If chkSave.Checked Then
            Dim oEnc As New clsEncryption
            Dim strEncrypted As String
            ' Data has to be set before Encrypt is called, since the stored value is whatever
            ' Encrypt returns for it.
            oEnc.Data = txtPassword1.Text
            strEncrypted = oEnc.Encrypt(True)
            oXML.Write("Settings", "Password", strEncrypted)
            oXML.Write("Settings", "PasswordHint", txtHint.Text)
        Else
            ' When saving is off, blank values overwrite any password and hint stored earlier.
            oXML.Write("Settings", "Password", "")
            oXML.Write("Settings", "PasswordHint", "")
        End If
        ' CType turns True into -1 and False into 0, so the setting is stored as "-1" or "0".
        oXML.Write("PasswordWindows", "ShowPasswords", CType(chkShowPasswords.Checked, Integer).ToString)
        oXML.Write("PasswordWindows", "SavePasswordWithinUse", CType(chkSave.Checked, Integer).ToString)
        'Update timer
        wndMain.tmrTimer_Tick(Nothing, New System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticking the box unmasks both password fields, and clearing it masks them again.
    ''' </summary>
    Private Sub chkShowPasswords_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowPasswords.CheckedChanged
        If chkShowPasswords.Checked Then
            txtPassword1.UseSystemPasswordChar = False
            txtPassword2.UseSystemPasswordChar = False
        Else
            txtPassword1.UseSystemPasswordChar = True
            txtPassword2.UseSystemPasswordChar = True
        End If
    End Sub

    Private Sub FrmCreatePassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImageLayout = ImageLayout.None
        Me.BackgroundImage = wndMain.picWnd.Image
        ' Enter triggers Finish and Escape triggers Close.
        Me.AcceptButton = bFinish
        Me.CancelButton = bClose

        ' A missing setting falls back to "0", which gives False; a stored "-1" converts back to
        ' True.
        Me.chkShowPasswords.Checked = CType(oXML.Read("PasswordWindows", "ShowPasswords", "0"), Boolean)
        Me.chkSave.Checked = CType(oXML.Read("PasswordWindows", "SavePasswordWithinUse", "0"), Boolean)
    End Sub
End Class
