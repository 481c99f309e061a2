Imports System.IO

Public Class clsMonitoring

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive its events; it raises nothing until
    ''' Enable sets EnableRaisingEvents.
    ''' </summary>
    Private WithEvents oWatcher As New FileSystemWatcher
    ''' <summary>
    ''' Newline-separated activity log: Enable replaces it with a start header, each handler appends
    ''' one line, Disable appends a footer and Clear empties it.
    ''' </summary>
    Private strLogs As String
    ''' <summary>
    ''' Distinct paths touched, filled only through Add; starting as an empty array rather than
    ''' Nothing lets Add read Length and UBound on the first call.
    ''' </summary>
    Private strFilenames() As String = {}
    Private bIncludeDeletedFilesInList As Boolean = False

    Private Delegate Sub CreatedEventHandler(ByVal FullPath As String)
    Private Delegate Sub DeletedEventHandler(ByVal FilePath As String)
    Private Delegate Sub ChangedEventHandler(ByVal FullPath As String)
    Private Delegate Sub RenamedEventHandler(ByVal OldFileName As String, ByVal newFileName As String)

    Private Event Created As CreatedEventHandler
    Private Event Deleted As DeletedEventHandler
    Private Event Changed As ChangedEventHandler
    Private Event Renamed As RenamedEventHandler

    Public Sub New()
        ' Watches name, size, write time, creation time, attribute and security changes; the
        ' folder itself is chosen later through Location.
        oWatcher.NotifyFilter = NotifyFilters.Attributes Or NotifyFilters.CreationTime Or NotifyFilters.DirectoryName Or NotifyFilters.FileName Or NotifyFilters.LastWrite Or NotifyFilters.Security Or NotifyFilters.Size
    End Sub

    Public ReadOnly Property List() As String()
        Get
            Return strFilenames
        End Get
    End Property


    Public Property Location() As String
        Get
            Return oWatcher.Path
        End Get
        Set(ByVal value As String)
            ' A trailing backslash is added first, so C:\Temp is checked and stored as C:\Temp\; a
            ' folder that does not exist is ignored without error and the previous path stays.
            If Right(value, 1) <> "\" Then value = value & "\"

            If Directory.Exists(value) = True Then
                oWatcher.Path = value
            End If
        End Set
    End Property

    Public Property IncludeDeletedFilesInList() As Boolean
        Get
            Return bIncludeDeletedFilesInList
        End Get
        Set(ByVal value As Boolean)
            bIncludeDeletedFilesInList = value
        End Set
    End Property

    Public ReadOnly Property Logs() As String
        Get
            Return strLogs
        End Get
    End Property

    Public Property IncludeSubDirectories() As Boolean
        Get
            Return oWatcher.IncludeSubdirectories
        End Get
        Set(ByVal value As Boolean)
            oWatcher.IncludeSubdirectories = value
        End Set
    End Property

    Private Sub oWatcher_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles oWatcher.Created
        ' Only the first entry after Clear gets no leading newline; after Enable the log already
        ' holds its header, so the Else branch is the usual path.
        If strLogs = "" Then
            strLogs = "File created: " & e.FullPath & "."
        Else

            strLogs = strLogs & vbNewLine & "File created: " & e.FullPath & "."

        End If
        Add(e.FullPath)
    End Sub

    Private Sub oWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles oWatcher.Changed
        ' Only this handler raises the class's own event, and it does so before its log line is
        ' written.
        RaiseEvent Changed(e.FullPath)

        If strLogs = "" Then
            strLogs = "File changed: " & e.FullPath & "."
        Else
            strLogs = strLogs & vbNewLine & "File changed: " & e.FullPath & "."
        End If

        Add(e.FullPath)
    End Sub

    Private Sub oWatcher_Renamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs) Handles oWatcher.Renamed
        If strLogs = "" Then
            strLogs = "File renamed: " & e.OldFullPath & " to " & e.FullPath & "."
        Else
            strLogs = strLogs & vbNewLine & "File renamed: " & e.OldFullPath & " to " & e.FullPath & "."
        End If

        ' Only the new path is added; the old path stays in the list if it was already there.
        Add(e.FullPath)
    End Sub

    Private Sub oWatcher_Deleted(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles oWatcher.Deleted
        If strLogs = "" Then
            strLogs = "File deleted: " & e.FullPath & "."
        Else
            strLogs = strLogs & vbNewLine & "File deleted: " & e.FullPath & "."
        End If

        ' Deleted paths are always logged but join the list only when IncludeDeletedFilesInList is
        ' set.
        If IncludeDeletedFilesInList = True Then
            Add(e.FullPath)
        End If
    End Sub

    Private Sub Add(ByVal strFilename As String)
        Dim lInt1 As Integer
        Dim bAdd As Boolean = True

        ' Linear, case-insensitive scan, so C:\A.txt and c:\a.TXT count as one entry and the first
        ' spelling seen is kept.
        If strFilenames.Length > 0 Then
            For lInt1 = 0 To strFilenames.Length - 1
                If strFilenames(lInt1).ToLower = strFilename.ToLower Then
                    bAdd = False
                    Exit For
                End If
            Next
        End If

        If bAdd = True Then
            ' The array grows by one per new path; from the initial empty array UBound is -1, so
            ' the first ReDim creates index 0.
            ReDim Preserve strFilenames(UBound(strFilenames) + 1)
            strFilenames(UBound(strFilenames)) = strFilename
        End If

    End Sub

    Private Sub Reset()

        ReDim strFilenames(0)

    End Sub

    Public Function Enable() As Boolean
        Try

            ' An exception here reaches the Catch before the log is touched; on success the log is
            ' replaced, not appended, so text from an earlier session is discarded.
            oWatcher.EnableRaisingEvents = True
            strLogs = "File watching for '" & oWatcher.Path & "' started."
            strLogs = strLogs & vbNewLine & "------------------------------------------------------------------------------------------------------"
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Disable(Optional ByVal bClearLogs As Boolean = False) As Boolean
        Try

            oWatcher.EnableRaisingEvents = False
            strLogs = strLogs & vbNewLine & "------------------------------------------------------------------------------------------------------"
            strLogs = strLogs & vbNewLine & "File watching for '" & oWatcher.Path & "' stopped."
            ' Clearing happens after the footer is appended, so with bClearLogs the log ends empty
            ' rather than holding the stop message.
            If bClearLogs = True Then Clear()
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub Clear()
        strLogs = ""
    End Sub

End Class
