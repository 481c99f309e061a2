Imports System.IO

''' <summary>
''' File and directory helpers for the lists and the engines.
''' </summary>
Module modFiles

    Public Function File_Exists(ByVal strFilename As String) As Boolean
        Return File.Exists(strFilename)
    End Function

    Public Sub File_Delete(ByVal strFilename As String)
        If File.Exists(strFilename) Then File.Delete(strFilename)
    End Sub

    ''' <summary>
    ''' The folder that holds the file, for example "C:\Data" for "C:\Data\a.txt".
    ''' </summary>
    Public Function File_GetPath(ByVal strFilename As String) As String
        Return Path.GetDirectoryName(strFilename)
    End Function

    ''' <summary>
    ''' The extension without its dot, "" when there is none, so a directory gives "".
    ''' </summary>
    Public Function File_Extension(ByVal strFilename As String) As String
        Return Path.GetExtension(strFilename).TrimStart("."c)
    End Function

    ''' <summary>
    ''' The name without folder and extension: "C:\Data\a.txt" gives "a".
    ''' </summary>
    Public Function File_OnlyFilename(ByVal strFilename As String) As String
        Return Path.GetFileNameWithoutExtension(strFilename)
    End Function

    ''' <summary>
    ''' True when another holder keeps the file from being opened for exclusive use. A file that
    ''' does not exist is not locked.
    ''' </summary>
    Public Function File_isLocked(ByVal strFilename As String) As Boolean
        If Not File.Exists(strFilename) Then Return False

        Try
            Using oStream As New FileStream(strFilename, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            End Using
            Return False
        Catch ex As IOException
            Return True
        Catch ex As UnauthorizedAccessException
            Return True
        End Try
    End Function

    Public Function File_CorrectSize(ByVal strFilename As String, ByVal bShowUnit As Boolean) As String
        Return File_CorrectSize_VAL(FileLen(strFilename), bShowUnit)
    End Function

    ''' <summary>
    ''' A byte count as readable text: 2560 gives "2.5 KB", or "2.5" when bShowUnit is False.
    ''' </summary>
    Public Function File_CorrectSize_VAL(ByVal lngSize As Long, ByVal bShowUnit As Boolean) As String
        Dim strUnits() As String = {"bytes", "KB", "MB", "GB", "TB"}
        Dim dblSize As Double = lngSize
        Dim intUnit As Integer = 0

        Do While dblSize >= 1024 AndAlso intUnit < strUnits.Length - 1
            dblSize /= 1024
            intUnit += 1
        Loop

        If bShowUnit Then
            Return Math.Round(dblSize, 2) & " " & strUnits(intUnit)
        Else
            Return CStr(Math.Round(dblSize, 2))
        End If
    End Function

    Public Sub Directory_Create(ByVal strDirectory As String)
        If Not Directory.Exists(strDirectory) Then Directory.CreateDirectory(strDirectory)
    End Sub

    ''' <summary>
    ''' Every folder below strDirectory, at all depths; the folder itself is not included.
    ''' </summary>
    Public Function Directory_getSubFolders(ByVal strDirectory As String) As String()
        Return Directory.GetDirectories(strDirectory, "*", SearchOption.AllDirectories)
    End Function

End Module
