Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


#Region "Declaration"


#End Region

End Class
