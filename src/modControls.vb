Imports System.IO

''' <summary>
''' ListView and ComboBox helpers shared by every list of the main window.
''' </summary>
Module modControls

#Region "ListView"

    ''' <summary>
    ''' Looks for strText in column intColumn. With bSearch False only a row equal to strText is
    ''' found and the selection is left alone (the duplicate checks). With bSearch True a row that
    ''' contains strText is found and selected, as the search box does; bSelectAll then selects
    ''' every such row instead of the first only.
    ''' </summary>
    Public Function ListView_FindItem(ByVal lv As ListView, ByVal strText As String, ByVal intColumn As Integer, ByVal bSearch As Boolean, ByVal bMatchCase As Boolean, ByVal bSelectAll As Boolean) As Boolean
        Dim bFound As Boolean = False

        For Each oItem As ListViewItem In lv.Items
            If ListView_isMatch(oItem, strText, intColumn, bSearch, bMatchCase) Then
                If Not bSearch Then Return True
                If Not bFound Then
                    lv.SelectedItems.Clear()
                    oItem.Focused = True
                    oItem.EnsureVisible()
                End If
                oItem.Selected = True
                bFound = True
                If Not bSelectAll Then Exit For
            End If
        Next

        Return bFound
    End Function

    ''' <summary>
    ''' How many rows ListView_FindItem with the same arguments would find.
    ''' </summary>
    Public Function ListView_HowManyEntries(ByVal lv As ListView, ByVal strText As String, ByVal intColumn As Integer, ByVal bSearch As Boolean, ByVal bMatchCase As Boolean) As Integer
        Dim intCount As Integer = 0

        For Each oItem As ListViewItem In lv.Items
            If ListView_isMatch(oItem, strText, intColumn, bSearch, bMatchCase) Then intCount += 1
        Next

        Return intCount
    End Function

    Private Function ListView_isMatch(ByVal oItem As ListViewItem, ByVal strText As String, ByVal intColumn As Integer, ByVal bSearch As Boolean, ByVal bMatchCase As Boolean) As Boolean
        Dim eCompare As StringComparison = StringComparison.OrdinalIgnoreCase

        If intColumn >= oItem.SubItems.Count Then Return False
        If bMatchCase Then eCompare = StringComparison.Ordinal
        If bSearch Then Return strText <> "" AndAlso oItem.SubItems(intColumn).Text.IndexOf(strText, eCompare) >= 0

        Return String.Equals(oItem.SubItems(intColumn).Text, strText, eCompare)
    End Function

    ''' <summary>
    ''' Selects row intIndex alone; an index past the end (an emptied list) does nothing.
    ''' </summary>
    Public Sub ListView_SelectItem(ByVal lv As ListView, ByVal intIndex As Integer)
        If intIndex < 0 OrElse intIndex >= lv.Items.Count Then Exit Sub

        lv.SelectedItems.Clear()
        lv.Items(intIndex).Selected = True
        lv.Items(intIndex).Focused = True
        lv.Items(intIndex).EnsureVisible()
    End Sub

    Public Sub ListView_RemoveSelectedItems(ByVal lv As ListView)
        For Each oItem As ListViewItem In lv.SelectedItems.Cast(Of ListViewItem).ToArray
            lv.Items.Remove(oItem)
        Next
    End Sub

    Public Function ListView_isSelected(ByVal lv As ListView) As Boolean
        Return lv.SelectedItems.Count > 0
    End Function

    ' The Boolean of the two Remove routines below: True when the user asked for the removal (Edit
    ' menu), so each row removed is written to the log; the Delete Files engine and Add List pass
    ' False, having logged their own work.

    ''' <summary>
    ''' Removes the rows whose file (the path in intColumn) no longer exists.
    ''' </summary>
    Public Sub ListView_RemoveDeadFilenames(ByVal lv As ListView, ByVal intColumn As Integer, ByVal bLogRemoved As Boolean)
        For intIndex As Integer = lv.Items.Count - 1 To 0 Step -1
            If Not File.Exists(lv.Items(intIndex).SubItems(intColumn).Text) Then
                If bLogRemoved Then wndMain.logs_Write(lv.Items(intIndex).SubItems(intColumn).Text & " removed from the list because it no longer exists.", True)
                lv.Items.RemoveAt(intIndex)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps the first row of each path in intColumn, ignoring case, and removes the others.
    ''' </summary>
    Public Sub ListView_RemoveDuplicateFilenames(ByVal lv As ListView, ByVal intColumn As Integer, ByVal bLogRemoved As Boolean)
        Dim oSeen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Dim intIndex As Integer = 0

        Do While intIndex < lv.Items.Count
            If oSeen.Add(lv.Items(intIndex).SubItems(intColumn).Text) Then
                intIndex += 1
            Else
                If bLogRemoved Then wndMain.logs_Write(lv.Items(intIndex).SubItems(intColumn).Text & " removed from the list because it is listed twice.", True)
                lv.Items.RemoveAt(intIndex)
            End If
        Loop
    End Sub

#End Region

#Region "ComboBox"

    ''' <summary>
    ''' Adds each line of strFilename to the combo box: the search history.
    ''' </summary>
    Public Sub Combo_Open(ByVal strFilename As String, ByVal cb As ComboBox)
        For Each strLine As String In File.ReadAllLines(strFilename)
            If strLine <> "" Then cb.Items.Add(strLine)
        Next
    End Sub

    Public Sub Combo_Save(ByVal strFilename As String, ByVal cb As ComboBox)
        Dim strLines As New List(Of String)

        For Each oItem As Object In cb.Items
            strLines.Add(oItem.ToString)
        Next

        File.WriteAllLines(strFilename, strLines)
    End Sub

#End Region

End Module
