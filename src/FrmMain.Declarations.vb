Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


#Region "Declaration"

    ' The last hit position of the Logs search (InStr counts from 1; 0 after a miss).
    Public iLastFoundPos As Integer

#End Region

End Class
