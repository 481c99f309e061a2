''' <summary>
''' The Secure Files and Delete Files lists: adding, editing, searching, the list files and the
''' recent menus.
''' </summary>
Public Class ListTests

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so Prepare runs before every test here.
    ''' </summary>
    Public Sub New()
        Prepare()
    End Sub

    <Fact>
    Public Sub AddingRefusesListedAndLockedFiles()
        Dim strFree As String = NewFile("free.txt")
        Dim strHeld As String = NewFile("held.txt")

        Assert.True(wndMain.sf_Add(strFree))
        ' Only the part after the test folder is upper-cased, so the folder stays as created; the
        ' add must be refused for a path that differs only in the case of its name.
        Assert.False(wndMain.sf_Add(strFree.ToUpper.Replace(strFolder.ToUpper, strFolder)))
        ' An exclusive handle makes the file locked and sf_Add must refuse it, leaving the free
        ' file as the only row, shown by its name without folder and extension.
        Using oHolder As New FileStream(strHeld, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Assert.False(wndMain.sf_Add(strHeld))
        End Using
        Assert.Equal(1, wndMain.lstvSecureFiles.Items.Count)
        Assert.Equal("free", wndMain.lstvSecureFiles.Items(0).Text)
    End Sub

    <Fact>
    Public Sub AddingFolderScansItsSubfolders()
        Dim strTop As String = Path.Combine(strFolder, "scan")
        Dim strSub As String = Path.Combine(strTop, "a", "b")

        Directory.CreateDirectory(strSub)
        File.WriteAllText(Path.Combine(strSub, "deep.txt"), "x")
        File.WriteAllText(Path.Combine(strTop, "top.txt"), "x")
        ' Directory_getSubFolders returns scan\a and scan\a\b but not scan itself, hence the
        ' separate first call; a holds no file, so top.txt and deep.txt make the 2 rows.
        wndMain.df_AddDirectory(strTop)
        For Each strDirectory As String In Directory_getSubFolders(strTop)
            wndMain.df_AddDirectory(strDirectory)
        Next

        Assert.Equal(2, wndMain.lstvDeleteFiles.Items.Count)
    End Sub

    <Fact>
    Public Sub EditRemovesSelectedDeadAndDuplicateFiles()
        Dim strKept As String = NewFile("kept.txt")
        Dim strGone As String = NewFile("gone.txt")
        Dim strSelected As String = NewFile("selected.txt")

        wndMain.sf_Add(strKept)
        wndMain.sf_Add(strGone)
        wndMain.sf_Add(strSelected)
        ' A clone of row 0 appended at the end duplicates kept.txt, and gone.txt is deleted from
        ' disk: dead removal drops gone, duplicate removal drops the later clone, leaving kept and
        ' selected at indexes 0 and 1.
        wndMain.lstvSecureFiles.Items.Add(CType(wndMain.lstvSecureFiles.Items(0).Clone, ListViewItem))
        File.Delete(strGone)

        wndMain.mnuDeleteDeadFiles.PerformClick()
        wndMain.mnuDeleteDuplicateFiles.PerformClick()
        ' Deleting selected at index 1 leaves only kept, which is expected to be selected
        ' afterwards.
        ListView_SelectItem(wndMain.lstvSecureFiles, 1)
        wndMain.mnuDelete.PerformClick()

        Assert.Equal(1, wndMain.lstvSecureFiles.Items.Count)
        Assert.Equal(strKept, wndMain.lstvSecureFiles.Items(0).SubItems(2).Text)
        Assert.True(wndMain.lstvSecureFiles.Items(0).Selected)
    End Sub

    <Fact>
    Public Sub SearchSelectsHitAndKeepsHistory()
        Dim strHistory As String = Path.Combine(My.Application.Info.DirectoryPath, "search.lst")
        Dim cbReopened As New ComboBox

        wndMain.sf_Add(NewFile("alpha.txt"))
        wndMain.sf_Add(NewFile("report-2026.txt"))
        If Not wndMain.mnuShowSearchField.Checked Then wndMain.mnuShowSearchField.PerformClick()
        wndMain.cbSearch.Items.Clear()
        ' "PORT" lies inside "report-2026" only when case is ignored, so exactly one row must be
        ' selected; the term must also reach search.lst, read back into a fresh combo box.
        wndMain.cbSearch.Text = "PORT"
        wndMain.bSearch.PerformClick()

        Assert.Equal(1, wndMain.lstvSecureFiles.SelectedItems.Count)
        Assert.Equal("report-2026", wndMain.lstvSecureFiles.SelectedItems(0).Text)
        Combo_Open(strHistory, cbReopened)
        Assert.Equal({"PORT"}, cbReopened.Items.Cast(Of String).ToArray)
    End Sub

    <Fact>
    Public Sub InformationPanelShowsSizeAndDates()
        ' 2560 bytes gives 2560 / 1024 = 2.5 KB; with the second file selected too, 5120 bytes
        ' give 5 KB, and the Modified line is expected empty.
        Dim strFirst As String = NewFile("first.bin", New String("x"c, 2560))

        wndMain.sf_Add(strFirst)
        wndMain.sf_Add(NewFile("second.bin", New String("y"c, 2560)))
        wndMain.lstvSecureFiles.Items(0).Selected = True
        Assert.Equal("Size: 2.5 KB", wndMain.lblSize.Text)
        Assert.Equal("Modified: " & File.GetLastWriteTime(strFirst), wndMain.lblModified.Text)
        Assert.StartsWith("Created: ", wndMain.lblCreated.Text)

        wndMain.lstvSecureFiles.Items(1).Selected = True
        Assert.Equal("Size: 5 KB", wndMain.lblSize.Text)
        Assert.Equal("", wndMain.lblModified.Text)

        ' Each file is grown to 1536 MB, that is 1.5 GB; both selected make 3072 MB, shown as 3
        ' GB. Item 1 is deselected and selected again so the panel is worked out anew.
        For Each oItem As ListViewItem In wndMain.lstvSecureFiles.Items
            Using oStream As New FileStream(oItem.SubItems(2).Text, FileMode.Open)
                oStream.SetLength(1536L * 1024 * 1024)
            End Using
        Next
        wndMain.lstvSecureFiles.Items(1).Selected = False
        wndMain.lstvSecureFiles.Items(1).Selected = True
        Assert.Equal("Size: 3 GB", wndMain.lblSize.Text)
    End Sub

    <Fact>
    Public Sub ListsSavedAtExitOpenAgainAtStart()
        Dim strList As String = Path.Combine(strFolder, "saved.fsl")
        Dim oList As New clsXML_ListView With {.Filename = strList, .List = wndMain.lstvSecureFiles}

        wndMain.sf_Add(NewFile("one.txt"))
        wndMain.sf_Add(NewFile("two.txt"))
        wndMain.lstvSecureFiles.Items(1).SubItems(1).Text = "Encrypt"
        wndMain.wndAddProgram("sleep", "exe", "Disabled")
        wndMain.monitoring_Add(strFolder)
        oList.Write()
        ' The list is written to saved.fsl, made the opened file, and settings are saved; AllRows
        ' records every row before the three lists are cleared, and Open must rebuild them with
        ' the same text in the same order.
        wndMain.strOpenedFilename = strList
        wndMain.wndSaveSettings()
        Dim strSaved As String() = AllRows()
        wndMain.lstvSecureFiles.Items.Clear()
        wndMain.lstvPrograms.Items.Clear()
        wndMain.lstvDirectories.Items.Clear()

        modMain.Open()

        Assert.Equal(strSaved, AllRows())
        ' The program row's image index must come back as well, which the row texts alone do not
        ' show.
        Assert.Equal(2, wndMain.lstvPrograms.Items(0).ImageIndex)
    End Sub

    <Fact>
    Public Sub AddListMergesWithoutDuplicates()
        Dim strList As String = Path.Combine(strFolder, "merge.fsl")
        Dim oList As New clsXML_ListView With {.Filename = strList, .List = wndMain.lstvSecureFiles}

        wndMain.sf_Add(NewFile("one.txt"))
        oList.Write()
        wndMain.sf_Add(NewFile("two.txt"))
        ' merge.fsl holds only one.txt; after reading it into the list that has one and two and
        ' removing duplicates by the path in column 2, exactly 2 rows must remain.
        oList.Read(0, True)
        ListView_RemoveDuplicateFilenames(wndMain.lstvSecureFiles, 2, False)

        Assert.Equal(2, wndMain.lstvSecureFiles.Items.Count)
    End Sub

    <Fact>
    Public Sub RecentFilenamesMenuAddsToSectionShown()
        Dim strOld As String = NewFile("old.txt")
        Dim strNew As String = NewFile("new.txt")
        Dim oItem As ToolStripItem

        wndMain.sf_Add(strOld)
        wndMain.sf_Add(strNew)
        ' The file added last comes first, named RecentFilename1 and shown as "01", two spaces,
        ' then the path.
        oItem = wndMain.mnuRecentFilenames.DropDownItems(0)
        Assert.Equal("RecentFilename1", oItem.Name)
        Assert.Equal("01  " & strNew, oItem.Text)

        ' With Delete Files shown, the recent entry adds the file to that list rather than to
        ' Secure Files.
        wndMain.mnuSectionDeleteFiles.PerformClick()
        oItem.PerformClick()
        Assert.Equal(strNew, wndMain.lstvDeleteFiles.Items(0).SubItems(2).Text)

        ' After clearing, reopening must give an empty menu, so the clear outlasts a reload of the
        ' menu.
        RecentFilenames_Clear()
        RecentFilenames_Open()
        Assert.Equal(0, wndMain.mnuRecentFilenames.DropDownItems.Count)
    End Sub

    <Fact>
    Public Sub RecentListOpensOrLeavesMenuWhenGone()
        Dim strList As String = Path.Combine(strFolder, "recent.fsl")
        Dim strGone As String = Path.Combine(strFolder, "gone.fsl")

        wndMain.sf_Add(NewFile("listed.txt"))
        Call New clsXML_ListView With {.Filename = strList, .List = wndMain.lstvSecureFiles}.Write()
        File.Copy(strList, strGone)
        wndMain.lstvSecureFiles.Items.Clear()
        RecentLists_Clear()
        ' gone.fsl is saved first and recent.fsl last, so recent.fsl becomes RecentList1 and the
        ' copy RecentList2.
        RecentLists_Save(strGone)
        RecentLists_Save(strList)

        ' With protection on, the password window is closed without an entry and the list must
        ' stay empty; once protection is off, the same item opens the list and records it as
        ' opened.
        wndMain.strPassword = "secret"
        wndMain.bIsProtected = True
        Answer(Of FrmEnterPassword)(Sub(f) f.bClose.PerformClick())
        wndMain.mnuRecentLists.DropDownItems("RecentList1").PerformClick()
        Assert.Equal(0, wndMain.lstvSecureFiles.Items.Count)
        wndMain.bIsProtected = False

        wndMain.mnuRecentLists.DropDownItems("RecentList1").PerformClick()
        Assert.Equal(1, wndMain.lstvSecureFiles.Items.Count)
        Assert.Equal(strList, wndMain.strOpenedFilename)

        ' With gone.fsl deleted, its item opens a window that is closed, and the entry must leave
        ' the menu, one item remaining.
        File.Delete(strGone)
        Answer(Of Form)(Sub(f) f.Close())
        wndMain.mnuRecentLists.DropDownItems("RecentList2").PerformClick()
        Assert.Equal(1, wndMain.mnuRecentLists.DropDownItems.Count)
    End Sub

    ''' <summary>
    ''' Flattens every row of the three lists, in this order, into "text|subitem|..." strings, so
    ''' Equal compares content and order together.
    ''' </summary>
    Private Function AllRows() As String()
        Return Rows(wndMain.lstvSecureFiles).Concat(Rows(wndMain.lstvPrograms)).Concat(Rows(wndMain.lstvDirectories)).ToArray
    End Function

    Private Function Rows(ByVal lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(o) String.Join("|", o.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray
    End Function

End Class
