' Stand-in for the COM class Scripting.FileSystemObject, which this machine does not have: there is
' no COM here, so CreateObject("Scripting.FileSystemObject") makes this class of the program.
' FrmMain.wndShowFileInfo calls GetFile and reads the three dates of the file it returns.

<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Function GetFile(ByVal strFilename As String) As FileSystemObjectFile
        Return New FileSystemObjectFile(strFilename)
    End Function

End Class

Public Class FileSystemObjectFile

    Private oInfo As System.IO.FileInfo

    Public Sub New(ByVal strFilename As String)
        oInfo = New System.IO.FileInfo(strFilename)
        If Not oInfo.Exists Then Throw New System.IO.FileNotFoundException("File not found", strFilename)
    End Sub

    Public ReadOnly Property DateCreated() As Date
        Get
            Return oInfo.CreationTime
        End Get
    End Property

    Public ReadOnly Property DateLastAccessed() As Date
        Get
            Return oInfo.LastAccessTime
        End Get
    End Property

    Public ReadOnly Property DateLastModified() As Date
        Get
            Return oInfo.LastWriteTime
        End Get
    End Property

End Class
