''' <summary>
''' Reusable confirmation dialog. Message fills in the text, title, an optional "always show"
''' checkbox and either Yes/No or a single OK button, then plays a matching system sound. Message
''' also stores a section and setting name, which the FormClosing handler uses to save the checkbox
''' state. Message must therefore run before the form is shown, and if either name is empty, closing
''' saves nothing.
''' </summary>
Public Class FrmMessageBox

#Region " Expanded Areas "
    Private Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' These PlaySound flags are OR-ed together in Sound.
    ''' </summary>
    Private Const SND_PURGE As Integer = &H40
    Private Const SND_APPLICATION As Integer = &H80
    Private Const SND_ASYNC As Integer = &H1

    Enum ButtonTypes
        YesNo
        OK
    End Enum

    Enum SoundType
        SystemAsterisk
        SystemHand
        SystemExclamation
        SystemQuestion
    End Enum

    Private strSection As String
    Private strSetting As String

    ''' <summary>
    ''' Maps each enum value to the system sound alias of the same name, which PlaySound receives as
    ''' its name argument.
    ''' </summary>
    Private Sub Sound(ByVal eSound As SoundType)
        Dim strSoundType As String = ""

        If eSound = SoundType.SystemAsterisk Then strSoundType = "SystemAsterisk"
        If eSound = SoundType.SystemExclamation Then strSoundType = "SystemExclamation"
        If eSound = SoundType.SystemHand Then strSoundType = "SystemHand"
        If eSound = SoundType.SystemQuestion Then strSoundType = "SystemQuestion"


        ' Pending window messages are processed first, so the dialog can update before the
        ' asynchronous sound starts.
        System.Windows.Forms.Application.DoEvents()
        PlaySound(strSoundType, 0, SND_ASYNC Or SND_APPLICATION Or SND_PURGE)
    End Sub

    Public Sub Message(Optional ByVal strSectionName As String = "", Optional ByVal strSettingName As String = "", Optional ByVal strMessage As String = "", Optional ByVal strTitle As String = "", Optional ByVal strSettingTitle As String = "Always show this message...", Optional ByVal bShowSetting As Boolean = True, Optional ByVal bCheckSetting As Boolean = True, Optional ByVal eButtons As ButtonTypes = ButtonTypes.YesNo)
        strSection = strSectionName
        strSetting = strSettingName

        lblMessage.Text = strMessage

        Me.Text = strTitle
        chkSetting.Text = strSettingTitle
        ' Visible is only ever set to False here, so once the checkbox is hidden it stays hidden
        ' on that instance.
        If bShowSetting = False Then chkSetting.Visible = False
        chkSetting.Checked = bCheckSetting

        ' In OK mode the No button becomes the single OK button, so both Enter and Escape close
        ' the dialog with DialogResult.OK.
        If eButtons = ButtonTypes.OK Then
            bYes.Visible = False
            bNo.Text = "&OK"
            bNo.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.AcceptButton = bNo
            Me.CancelButton = bNo
            Sound(SoundType.SystemExclamation)
        Else
            Me.AcceptButton = bYes
            Me.CancelButton = bNo
            Sound(SoundType.SystemQuestion)
        End If
    End Sub

    Private Sub FrmMessageBox_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If strSection <> "" AndAlso strSetting <> "" Then
            ' CInt(True) is -1 in Visual Basic, so a checked box is saved as "-1" and an unchecked
            ' one as "0".
            oXML.Write(strSection, strSetting, CInt(chkSetting.Checked).ToString())
        End If
    End Sub

#End Region

End Class
