' Wraps Windows shell and system services for the rest of the program: opening URLs and mailto
' links through the shell, querying the internet connection and wave output devices through Win32
' calls, and showing the shell About box. It also saves and restores a form's bounds through oXML
' under the "Position" section. windows_SavePosition and windows_GetPosition use the same keys,
' and GetPosition supplies fallback values derived from intDefault and the primary screen's
' working area.
Option Strict On
Option Explicit On

Imports Microsoft.Win32

Module modWindows
    '====================================================
    ' {Declarations
    '====================================================
    Private Declare Function ShellAbout Lib "Shell32.dll" Alias "ShellAboutA" (ByVal hWnd As Integer, ByVal szApp As String, ByVal szOtherStuff As String, ByVal hIcon As Integer) As Integer
    Private Declare Function waveOutGetNumDevs Lib "winmm.dll" () As Integer
    Private Declare Function InternetGetConnectedState Lib "wininet" (ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Boolean
    ''' <summary>
    ''' The result is the Boolean returned by InternetGetConnectedState; the flags it writes into
    ''' intFlags are not examined.
    ''' </summary>
    Public Function windows_isNetConnected() As Boolean
        '{----Summary
        Dim blnNet As Boolean
        Dim intFlags As Integer
        '----}

        'Retrieve the state of any existing connections
        blnNet = InternetGetConnectedState(intFlags, 0)

        'Return True or False. 
        If blnNet Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub windows_OpenWebsite(ByRef strURLAddress As String)
        '{----Summary
        'Opens a browser with the specified URL
        '----}

        Process.Start(strURLAddress)
    End Sub
    ''' <summary>
    ''' Only the subject is percent-escaped, so "a b" becomes "a%20b"; the address is inserted
    ''' unchanged.
    ''' </summary>
    Public Sub windows_OpenEmail(ByRef strEmailAddress As String, ByRef strEmailSubject As String)
        '{----Summary
        'Opens an Email Client and sets the Email Address and Subject Header
        '----}

        Process.Start("mailto:" & strEmailAddress & "?SUBJECT=" & Uri.EscapeDataString(strEmailSubject))
    End Sub
    Public Sub windows_SavePosition(ByRef FormName As System.Windows.Forms.Form, ByVal intDefault As Integer)
        '{----Summary
        'Saves to the oXML object application location details
        '----}

        If FormName.WindowState <> FormWindowState.Minimized Then
            If FormName.WindowState = FormWindowState.Maximized Then
                ' For a maximized form the offset is stored rather than the real bounds; the size
                ' is the working area minus the form's current Top or Left minus intDefault, e.g.
                ' 1040 - 0 - 10 = 1030.
                Call oXML.Write("Position", "Window_Top", CStr(intDefault))
                Call oXML.Write("Position", "Window_left", CStr(intDefault))
                Call oXML.Write("Position", "Window_Height", CStr(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - FormName.Top - intDefault))
                Call oXML.Write("Position", "Window_Width", CStr(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - FormName.Left - intDefault))

                Call oXML.Write("Position", "Window_Maximized", "1")
            Else
                Call oXML.Write("Position", "Window_Top", CStr(FormName.Top))
                Call oXML.Write("Position", "Window_left", CStr(FormName.Left))
                Call oXML.Write("Position", "Window_Height", CStr(FormName.Height))
                Call oXML.Write("Position", "Window_Width", CStr(FormName.Width))

                Call oXML.Write("Position", "Window_Maximized", "0")
            End If
        End If
    End Sub
    Public Sub windows_GetPosition(ByRef FormName As System.Windows.Forms.Form, ByVal intDefault As Integer)
        '{----Summary
        'Gets from the oXML object application location details
        '----}

        If CBool(oXML.Read("Position", "Window_Maximized", "0")) Then
            ' Top and Left are set first so the size below uses intDefault, e.g. a height of 1040
            ' - 10 - 10 = 1020.
            FormName.Top = intDefault
            FormName.Left = intDefault
            FormName.Height = CInt(Screen.PrimaryScreen.WorkingArea.Height - FormName.Top - intDefault)
            FormName.Width = CInt(Screen.PrimaryScreen.WorkingArea.Width - FormName.Left - intDefault)
            ' The window state is set after the bounds, so those bounds become the size used when
            ' the form is restored.
            FormName.WindowState = FormWindowState.Maximized
        Else
            ' Top and Left are read before Height and Width because the fallback size depends on
            ' them.
            FormName.Top = CInt(oXML.Read("Position", "Window_Top", CStr(intDefault)))
            FormName.Left = CInt(oXML.Read("Position", "Window_left", CStr(intDefault)))
            FormName.Height = CInt(oXML.Read("Position", "Window_Height", CStr(Screen.PrimaryScreen.WorkingArea.Height - FormName.Top - intDefault)))
            FormName.Width = CInt(oXML.Read("Position", "Window_Width", CStr(Screen.PrimaryScreen.WorkingArea.Width - FormName.Left - intDefault)))
        End If
    End Sub
    Public Function windows_isSoundPresent() As Boolean
        '{----Summary
        'Detects whether a soundcard is present
        '----}

        If waveOutGetNumDevs > 0 Then Return True Else Return False
    End Function
    Public Sub windows_About(ByVal Form_hwnd As Integer, ByVal strInfo As String)
        Call ShellAbout(Form_hwnd, "Windows", strInfo, 1)
    End Sub
End Module
