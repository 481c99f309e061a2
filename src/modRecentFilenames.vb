Partial Module modRecentFilenames

    ''' <summary>
    ''' Upper bound of the recent-file slots Filename1 to FilenameN. Main sets it from the settings.
    ''' </summary>
    Public intMAXFILES As Integer

    ''' <summary>
    ''' Counts only the filled slots before the first empty one, so entries after a gap are not
    ''' counted.
    ''' </summary>
    Public Function RecentFilenames_Count() As Integer
        Dim i As Integer
        Dim intCount As Integer
        Dim strText As String

        intCount = 0

        For i = 1 To intMAXFILES
            strText = oXML.Read("RecentFilenames", "Filename" & i, "")
            If strText = "" Then
                Exit For
            Else
                intCount += 1
            End If
        Next

        Return intCount
    End Function

    ''' <summary>
    ''' Unlike Count, this checks every slot, so a gap does not hide later entries.
    ''' </summary>
    Public Function RecentFilenames_isClear() As Boolean
        Dim i As Integer
        Dim bIsClear As Boolean
        Dim strText As String

        ' if list is clear, return true; otherwise, return false 

        bIsClear = True

        For i = 1 To intMAXFILES
            strText = oXML.Read("RecentFilenames", "Filename" & i, "")
            If strText <> "" Then bIsClear = False
        Next

        Return bIsClear
    End Function

    Public Sub RecentFilenames_Clear()
        Dim i As Integer

        ' clear list of recently closed files 

        For i = 1 To intMAXFILES
            oXML.Write("RecentFilenames", "Filename" & i, "")
        Next
    End Sub

    Public Sub RecentFilenames_RemoveMenus()
        ' remove menus that had listed any recently filenames used 

        Try
            wndMain.mnuRecentFilenames.DropDownItems.Clear()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Empties the slot and shifts every later slot down by one. Removing 2 from A, B, C leaves A,
    ''' C and an empty slot.
    ''' </summary>
    Public Sub RecentFilenames_Remove(ByVal intPosition As Integer)
        Dim i As Integer
        Dim strText As String

        ' remove files if user is force to remove recently used files

        ' remove current selected file 
        oXML.Write("RecentFilenames", "Filename" & intPosition, "")

        ' "rearrange" list of recently closed files 
        For i = intPosition + 1 To intMAXFILES
            ' get text from next recently filename
            strText = oXML.Read("RecentFilenames", "Filename" & i, "")
            ' write next recently filename into current recently filename
            oXML.Write("RecentFilenames", "Filename" & i - 1, strText)
            ' delete next reverently filenames 
            oXML.Write("RecentFilenames", "Filename" & i, "")
        Next

        RecentFilenames_Open()
    End Sub

    ''' <summary>
    ''' Puts the new name in slot 1 and shifts the rest down, so the entry in the last slot drops
    ''' off. A name already present, compared without case, leaves the list unchanged and does not
    ''' move it to the top. Index 0 of the array is unused.
    ''' </summary>
    Public Sub RecentFilenames_Save(ByVal strFilename As String)
        Dim i As Integer
        Dim strText(intMAXFILES) As String

        ' check if most recently closed file already exist in list 
        For i = 1 To intMAXFILES
            strText(i) = oXML.Read("RecentFilenames", "Filename" & i, "")
            If LCase(strText(i)) = LCase(strFilename) Then Exit Sub
        Next

        oXML.Write("RecentFilenames", "Filename1", strFilename)

        For i = 2 To intMAXFILES
            oXML.Write("RecentFilenames", "Filename" & i, strText(i - 1))
        Next

        RecentFilenames_Open()
    End Sub

    ''' <summary>
    ''' Builds the menu again from the settings: an item for each filled slot, named "RecentFilename" and
    ''' its slot, which FrmMain.RecentFilename_Click reads back.
    ''' </summary>
    Public Sub RecentFilenames_Open()
        Dim i As Integer
        Dim strText As String
        Dim oItem As ToolStripMenuItem

        RecentFilenames_RemoveMenus()

        For i = 1 To intMAXFILES
            strText = oXML.Read("RecentFilenames", "Filename" & i, "")
            If strText <> "" Then
                oItem = New ToolStripMenuItem(Format(i, Number(intMAXFILES)) & "  " & strText)
                oItem.Name = "RecentFilename" & i
                AddHandler oItem.Click, AddressOf wndMain.RecentFilename_Click
                wndMain.mnuRecentFilenames.DropDownItems.Add(oItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns one zero fewer than the number of digits in intMax, followed by "#". For example 30
    ''' gives "0#" and 100 gives "00#".
    ''' </summary>
    Public Function Number(ByVal intMax As Integer) As String
        Dim i As Integer
        Dim strText As String
        Dim strMax As String

        strText = ""
        strMax = CStr(intMax)

        For i = 1 To Len(strMax) - 1
            strText &= "0"
        Next

        strText &= "#"

        Return strText
    End Function

End Module
