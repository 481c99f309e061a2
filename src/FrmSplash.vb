''' <summary>
''' The splash window that Main shows while the program starts. Its picture is also borrowed as the
''' logo of the main and about windows.
''' </summary>
Public Class FrmSplash

End Class
