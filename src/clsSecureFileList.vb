''' <summary>
''' Keeps files open, and optionally byte-range locked, by holding their FileStreams in a list, and
''' overwrites or deletes files on request. Lock opens and records a stream, Unlock and UnlockAll
''' release and optionally close it, and Find matches a path against the recorded streams by full
''' path, ignoring case. Wipe first releases any stream it holds on the target, then overwrites the
''' file in 4096-byte blocks a given number of times before an optional delete. The directory
''' methods walk matching names with Dir and pass each to modMain.SECURE_LIST.
''' </summary>
Public Class clsSecureFileList
    Enum nOptions
        DeleteFileOnly = 1
        WipeFileOnly = 2
        WipeThenDelete = 3
    End Enum

    ''' <summary>
    ''' Holds the open FileStream objects themselves, not names; each is closed before it leaves the
    ''' list.
    ''' </summary>
    Private oFilenames As New ArrayList

    Public Function Lock(ByVal strFilename As String, Optional ByVal bLock As Boolean = True) As Boolean
        Dim oNewFile As System.IO.FileStream = Nothing

        Try

            ' Take cautionary steps
            If Find(strFilename) = True Then
                ' An already tracked path reports success without opening a second stream or
                ' locking again.
                Return True
            End If

            If Not System.IO.File.Exists(strFilename) Then
                Return False
            End If

            oNewFile = New System.IO.FileStream(strFilename, IO.FileMode.Open)

            If bLock = True Then
                ' The lock covers the file's length at this moment; bytes appended later fall
                ' outside it.
                oNewFile.Lock(0, FileLen(strFilename))
            End If
            oFilenames.Add(oNewFile)

            Return True

        Catch ex As Exception
            ' A stream opened before the failure is closed so no handle is left open outside the
            ' list.
            If oNewFile IsNot Nothing Then oNewFile.Close()
            Return False
        End Try
    End Function

    Public Function LockAll() As Boolean
        Try
            Dim lInt1 As Integer

            For lInt1 = 0 To oFilenames.Count - 1
                CType(oFilenames.Item(lInt1), System.IO.FileStream).Lock(0, FileLen(CType(oFilenames.Item(lInt1), System.IO.FileStream).Name))
            Next

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function LockDirectory(ByVal strDirectory As String, ByVal strExtension As String) As Boolean
        Try
            Dim strCurrent


            ' Dir yields one matching name per call and an empty string when done; the
            ' argument-less Dir() below continues the search started here.
            strCurrent = Dir(strDirectory & "\" & "*." & strExtension.ToLower, FileAttribute.Normal)
            Do Until Len(strCurrent) = 0

                modMain.SECURE_LIST.Lock(strDirectory & "\" & CStr(strCurrent), True)

                strCurrent = Dir()
            Loop

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Unlock(ByVal strFilename As String, Optional ByVal bRemove As Boolean = True) As Boolean
        Try
            Dim lInt1 As Integer

            If Find(strFilename) = False Then Return False

            For lInt1 = 0 To oFilenames.Count - 1

                If CType(oFilenames(lInt1), System.IO.FileStream).Name.ToLower = IO.Path.GetFullPath(strFilename).ToLower Then
                    ' A file that is gone from disk is closed and dropped without unlocking, and
                    ' the method still returns True.
                    If Not System.IO.File.Exists(CType(oFilenames(lInt1), System.IO.FileStream).Name) Then
                        CType(oFilenames(lInt1), System.IO.FileStream).Close()
                        oFilenames.RemoveAt(lInt1)
                        Exit For
                    End If
                    CType(oFilenames(lInt1), System.IO.FileStream).Unlock(0, FileLen(CType(oFilenames(lInt1), System.IO.FileStream).Name))

                    ' Without bRemove the file stays open and listed, only unlocked.
                    If bRemove = True Then
                        CType(oFilenames(lInt1), System.IO.FileStream).Close()
                        oFilenames.RemoveAt(lInt1)
                    End If
                    Exit For
                End If
            Next

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function UnlockDirectory(ByVal strDirectory As String, ByVal strExtension As String) As Boolean
        Try

            Dim strCurrent
            strCurrent = Dir(strDirectory & "\" & "*." & strExtension.ToLower, FileAttribute.Normal)
            Do Until Len(strCurrent) = 0

                modMain.SECURE_LIST.Unlock(strDirectory & "\" & CStr(strCurrent), True)

                strCurrent = Dir()
            Loop

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function UnlockAll(Optional ByVal bCloseFiles As Boolean = True) As Boolean
        Try
            Dim lInt1 As Integer

            For lInt1 = 0 To oFilenames.Count - 1
                If System.IO.File.Exists(CType(oFilenames(lInt1), System.IO.FileStream).Name) = True Then
                    CType(oFilenames(lInt1), System.IO.FileStream).Unlock(0, FileLen(CType(oFilenames(lInt1), System.IO.FileStream).Name))
                End If
                If bCloseFiles = True Then CType(oFilenames(lInt1), System.IO.FileStream).Close()
            Next
            ' Files left open stay listed, so that LockAll can lock them again.
            If bCloseFiles = True Then oFilenames.Clear()

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Wipe(ByVal strFilename As String, ByVal opOption As nOptions, Optional ByVal intHowManyWipes As Integer = 1) As Boolean
        Dim oFileHandle As Integer
        Dim lInt1, lInt2, lInt3 As Integer
        Dim lPosition As Integer
        Dim strSearchText As String
        Dim strReplaceText As String

        If Not System.IO.File.Exists(strFilename) Then Return False

        ' A tracked file is unlocked, closed and dropped first, since Unlock removes by default,
        ' so FileOpen below can open it.
        If Find(strFilename) Then
            Unlock(strFilename)
        End If

        Try

            Select Case opOption
                Case nOptions.DeleteFileOnly
                    System.IO.File.Delete(strFilename)
                    Return True

            End Select

            oFileHandle = FreeFile()        ' Get file handle
            strSearchText = New String("X", 4096)  ' Fill each line with 4096 'X' characters
            strReplaceText = New String(" ", 4096)  ' and an equal amount of spaces

            ' Start a new wipe cycle
            For lInt1 = 1 To intHowManyWipes
                ' Each pass reopens the file; the block count is its length \ 4096 + 1, so a
                ' 5000-byte file gives 2 blocks, a 4096-byte file also 2 and an empty file 1,
                ' covering at least the whole length.
                FileOpen(oFileHandle, strFilename, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

                ' Round the number of lines up by 1 to handle the remainder
                lInt2 = CInt(LOF(oFileHandle) \ 4096 + 1)

                ' Write the 4k strings to the file
                For lInt3 = 1 To lInt2
                    ' Seek gives the 1-based position of the next write; writing the spaces there
                    ' leaves the pointer just past the block, so the next iteration starts on the
                    ' following block.
                    lPosition = CInt(Seek(oFileHandle))                     ' Remember where the text starts
                    FilePut(oFileHandle, strSearchText, -1, False)          ' Write text
                    FilePut(oFileHandle, strReplaceText, lPosition, False)  ' Overwrite text with spaces
                Next lInt3

                FileClose(oFileHandle)
            Next lInt1

            If opOption = nOptions.WipeThenDelete Then

                System.IO.File.Delete(strFilename)

            End If


            Return True

        Catch ex As Exception
            ' Releases the numbered handle if a pass failed while the file was open.
            FileClose(oFileHandle)
            Return False
        End Try

    End Function

    Public Function Find(ByVal strFilename As String) As Boolean
        Dim lInt1 As Integer

        Try
            For lInt1 = 0 To oFilenames.Count - 1
                ' Comparison is on lowercased full paths, so relative or differently cased names
                ' match the stream the file was opened with.
                If CType(oFilenames.Item(lInt1), System.IO.FileStream).Name.ToLower = IO.Path.GetFullPath(strFilename).ToLower Then
                    Return True
                End If
            Next

            Return False

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Count() As Integer
        Return oFilenames.Count
    End Function

End Class
