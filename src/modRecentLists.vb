Partial Module modRecentLists

    ''' <summary>
    ''' Upper bound of the recent-list slots List1 to ListN. Main sets it from the settings.
    ''' </summary>
    Public intMAXLISTS As Integer

    ''' <summary>
    ''' Stops at the first empty slot, so entries after a gap are not counted.
    ''' </summary>
    Public Function RecentLists_Count() As Integer
        Dim i As Integer
        Dim intCount As Integer
        Dim strText As String

        intCount = 0

        For i = 1 To intMAXLISTS
            strText = oXML.Read("RecentLists", "List" & i, "")
            If strText = "" Then
                Exit For
            Else
                intCount += 1
            End If
        Next

        Return intCount
    End Function

    ''' <summary>
    ''' Checks every slot, so a gap does not hide later entries.
    ''' </summary>
    Public Function RecentLists_isClear() As Boolean
        Dim i As Integer
        Dim bIsClear As Boolean
        Dim strText As String

        ' if list is clear, return true; otherwise, return false 

        bIsClear = True

        For i = 1 To intMAXLISTS
            strText = oXML.Read("RecentLists", "List" & i, "")
            If strText <> "" Then bIsClear = False
        Next

        Return bIsClear
    End Function

    Public Sub RecentLists_Clear()
        Dim i As Integer

        ' clear list of recently opened lists 

        For i = 1 To intMAXLISTS
            oXML.Write("RecentLists", "List" & i, "")
        Next
    End Sub

    Public Sub RecentLists_RemoveMenus()
        ' remove menus that has listed any recently opened lists 

        Try
            wndMain.mnuRecentLists.DropDownItems.Clear()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Empties the slot and shifts the later slots down by one. The last slot ends up empty.
    ''' </summary>
    Public Sub RecentLists_Remove(ByVal intPosition As Integer)
        Dim i As Integer
        Dim strText As String

        ' remove lists if user is force to remove recently used lists

        ' remove current selected list 
        oXML.Write("RecentLists", "List" & intPosition, "")

        ' "rearrange" list of recently opened lists 
        For i = intPosition + 1 To intMAXLISTS
            ' get text from next recently filename
            strText = oXML.Read("RecentLists", "List" & i, "")
            ' write next recently filename into current recently filename
            oXML.Write("RecentLists", "List" & i - 1, strText)
            ' delete next reverently filenames 
            oXML.Write("RecentLists", "List" & i, "")
        Next

        RecentLists_Open()
    End Sub

    ''' <summary>
    ''' New lists go to slot 1 and the rest shift down, so the last entry drops off. A name already
    ''' present, compared without case, leaves the order unchanged.
    ''' </summary>
    Public Sub RecentLists_Save(ByVal strFilename As String)
        Dim i As Integer
        Dim strText(intMAXLISTS) As String

        ' check if most recently closed file already exist in list 
        For i = 1 To intMAXLISTS
            strText(i) = oXML.Read("RecentLists", "List" & i, "")
            If LCase(strText(i)) = LCase(strFilename) Then Exit Sub
        Next

        oXML.Write("RecentLists", "List1", strFilename)

        For i = 2 To intMAXLISTS
            oXML.Write("RecentLists", "List" & i, strText(i - 1))
        Next

        RecentLists_Open()
    End Sub

    ''' <summary>
    ''' Builds the menu again from the settings: an item for each filled slot, named "RecentList" and
    ''' its slot, which FrmMain.RecentList_Click reads back.
    ''' </summary>
    Public Sub RecentLists_Open()
        Dim i As Integer
        Dim strText As String
        Dim oItem As ToolStripMenuItem

        RecentLists_RemoveMenus()

        For i = 1 To intMAXLISTS
            strText = oXML.Read("RecentLists", "List" & i, "")
            If strText <> "" Then
                oItem = New ToolStripMenuItem(Format(i, Number(intMAXLISTS)) & "  " & strText)
                oItem.Name = "RecentList" & i
                AddHandler oItem.Click, AddressOf wndMain.RecentList_Click
                wndMain.mnuRecentLists.DropDownItems.Add(oItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' For example 30 gives "0#" and 100 gives "00#".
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
