#Region " Imports "

Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

#End Region

Partial Public Class FrmMain
	Inherits System.Windows.Forms.Form

#Region " Status Menu Items "

	''' <summary>
	''' Only SubItems(1), the status column, changes, and only on selected rows. With nothing
	''' selected the list is left untouched.
	''' </summary>
	Private Sub mnuStatusLock_Click(sender As System.Object, e As System.EventArgs) Handles mnuStatusLock.Click
		'EVENT HANDLER:  Status > Lock

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'LETS LOOP THROUGH EACH ITEM IN THE LIST
		For INDEX_NUMBER As Integer = 0 To lstvSecureFiles.Items.Count - 1
			'IF THE INDEX NUMBER ISN'T SELECTED THEN GO TO THE NEXT
			'IF IT IS SELECTED THEN SET THE STATUS OF THE ITEM
			If lstvSecureFiles.Items(INDEX_NUMBER).Selected Then lstvSecureFiles.Items(INDEX_NUMBER).SubItems(1).Text = "Lock"
		Next
	End Sub
	''' <summary>
	''' Same rule as Lock: only the status column of selected rows changes.
	''' </summary>
	Private Sub mnuStatusIgnore_Click(sender As System.Object, e As System.EventArgs) Handles mnuStatusIgnore.Click
		'EVENT HANDLER:  Status > Ignore

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'LETS LOOP THROUGH EACH ITEM IN THE LIST
		For INDEX_NUMBER As Integer = 0 To lstvSecureFiles.Items.Count - 1
			'IF THE INDEX NUMBER ISN'T SELECTED THEN GO TO THE NEXT
			'IF IT IS SELECTED THEN SET THE STATUS OF THE ITEM
			If lstvSecureFiles.Items(INDEX_NUMBER).Selected Then lstvSecureFiles.Items(INDEX_NUMBER).SubItems(1).Text = "Ignore"
		Next
	End Sub
	
#End Region

#Region " Help "

	Private Sub mnuReportBug_Click(sender As System.Object, e As System.EventArgs) Handles mnuReportBug.Click
		'EVENT HANDLER:  Help > Report Bug To Us

		'OPEN UP AN EMAIL TO
		Dim strEmail As String = "bugs@valretia.example"
		Dim strSubject As String = "fsLock Bug Report"
		windows_OpenEmail(strEmail, strSubject)

	End Sub
	Private Sub mnufsLockHomepage_Click(sender As System.Object, e As System.EventArgs) Handles mnufsLockHomepage.Click
		'EVENT HANDLER:  Help > On The Web > fsLock Homepage

		'OPEN UP A WEBSITE
		Dim strWebsite As String = "http://www.fslock.example/"
		windows_OpenWebsite(strWebsite)

	End Sub
	Private Sub mnuForum_Click(sender As System.Object, e As System.EventArgs) Handles mnuForum.Click
		'EVENT HANDLER:  Help > On The Web > Forum

		'OPEN UP A WEBSITE
		Dim strWebsite As String = "http://www.valretia.example/forum/"
		windows_OpenWebsite(strWebsite)

	End Sub
	Private Sub mnuHomepage_Click(sender As System.Object, e As System.EventArgs) Handles mnuHomepage.Click
		'EVENT HANDLER:  Help > On The Web > Homepage

		'OPEN UP A WEBSITE
		Dim strWebsite As String = "http://www.valretia.example/"
		windows_OpenWebsite(strWebsite)

	End Sub
	Private Sub mnuCheckForUpdates_Click(sender As System.Object, e As System.EventArgs) Handles mnuCheckForUpdates.Click
		'EVENT HANDLER:  Help > Check For Updates...

		'START UP THE FORM
		Dim FORM As New FrmUpdates
		FORM.ShowDialog()

		'UNLOAD THE FORM
		FORM.Dispose()
	End Sub
    Private Sub mnuAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuAbout.Click, mnuAbout2.Click
        'EVENT HANDLER:  Help > About fsLock

        'OPEN A NEW CHILD FORM, AND DISPLAY IT
        Dim FORM As New FrmAbout
        FORM.ShowDialog()

        'UNLOAD THE FORM
        FORM.Dispose()

    End Sub
    Private Sub mnuAboutWindows_Click(sender As System.Object, e As System.EventArgs) Handles mnuAboutWindows.Click, mnuAboutWindows2.Click
        'EVENT HANDLER:  Help > About Windows

        'OPEN A NEW CHILD FORM, AND DISPLAY IT
        windows_About(Handle.ToInt32, "")

    End Sub

#End Region

#Region " Drag & Drop Support "

	Private Sub lstvSecureFiles_DragDrop(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles llNoSecureFiles.DragDrop, pSecureFiles.DragDrop, lstvSecureFiles.DragDrop
		'PURPOSE:  Handles dragging and dropping 1 or more files onto the ListView control

		Dim strMessage As String    'USED FOR MESSAGEBOX STRING AND ERROR STRING FOR MESSAGEBOX FUNCTION (WND_MESSAGE)

		' Any exception ends the whole drop. Items added before it stay in the list, the remaining
		' paths are not handled, and the confirmation start at the end of either branch is not
		' reached. If no FileDrop data is present, GetData returns Nothing and strFiles.Length
		' throws into the Catch. DragEnter normally refuses such drops first.
		Try
			'CHECK IF THE WINDOW IS PROTECTED
			If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

			'IF FILES ARE DRAGGED USING A NEW WAY OF DROPPING THEN LETS CARRY ON SMOOTHLY BY USING THE NEW METHOD OF DROPPING FILES
			Dim strFiles As String() = e.Data.GetData(DataFormats.FileDrop)

			'DO WE HAVE JUST ONE ITEM BEING DROPPED?  IF SO, IS IT AN FSL FILE?

			'GET CURRENT LIST COUNT
			Dim CurrentCount As Integer = lstvSecureFiles.Items.Count

			' Only a drop of exactly one item whose extension compares to "fsl" is loaded as a
			' list. When several items are dropped, an .fsl among them is added in the loop below
			' as an ordinary file. CurrentCount is taken before anything is loaded or added. The
			' confirmation start at the end of each branch runs only if the list grew, so a drop
			' that adds nothing starts nothing.
			If strFiles.Length = 1 AndAlso File_Extension(strFiles(0)).ToLower = "fsl" Then
				'PURPOSE:  LOADS LISTS, ETC.

				'OPEN THE FILE TO THE SCREEN, AND PROCESS
                Dim oLIST_SECURE_FILES As New clsXML_ListView
                ' The dropped path becomes strOpenedFilename. Later drops refuse to add that path,
                ' along with oXML.Filename.
                With oLIST_SECURE_FILES
                    .Filename = strFiles(0)
                    .List = lstvSecureFiles
                    .Read(0, True)
                End With
                oLIST_SECURE_FILES = Nothing

				'KEEP RECORD OF OPENED FILE
				strOpenedFilename = strFiles(0)

				'WRITE TO LOG
				logs_Write(strFiles(0) & " list opened.", True)

				'PREPARE SOME VARIABLES
				oXML.Write("Settings", "LastUsed", strOpenedFilename)

				'TRACK THE LAST USED FILE
				RecentLists_Save(strFiles(0))

				'KEEP WATCH OUT FOR ANY FILES BEING 'ADDED'
				If lstvSecureFiles.Items.Count > CurrentCount Then SECURE_FILES_ENGINE_ConfirmationStart()
			Else
				'ITERATE THROUGH EACH FILE ADDING IT/HER/HIM TO THE F*CKIN LIST!!!!!!!!!!!!!!!!!!!!

				'GO THROUGH EACH ONE IN TURN
				For INDEX_NUMBER As Integer = 0 To strFiles.Length - 1
					'GET FILENAME
					Dim FILENAME As String = strFiles(INDEX_NUMBER)

					'IS THE CURRENT INDEX FILENAME AN ACTUAL FILE OR A DIRECTORY?
					If System.IO.Directory.Exists(FILENAME) = False Then
						'THIS IS AN ACTUAL FILE, AND NOT A DIRECTORY

						'IF THE FILE IS THE SAME AS THE ONE WE ARE WORKING WITH, OR OUR APPLICATIONS XML CONFIGURATION FILE, THEN DO NOT ADD
						If FILENAME <> strOpenedFilename AndAlso FILENAME <> oXML.Filename Then
							'LETS ADD SOME SENSE TO THIS PROGRAM RESPONSIVE NATURE...CHECK FOR OTHER WINDOWS MESSAGES BEFORE CONTINUING
							System.Windows.Forms.Application.DoEvents()

                            'NOW ADD THE FILE TO THE LIST
                            'CHECK IF PERHAPS WE SHOULD LOCK IT STRAIGHT AWAY
                            If sf_Add(FILENAME) AndAlso bSECURE_FILES_ENGINE_Running = True Then
                                ' Locking happens only when sf_Add returns True while the secure
                                ' files engine is running. When sf_Add returns False, nothing is
                                ' locked here.
                                sf_Lock(FILENAME)
                            End If
						End If
					Else
						'ADD TO DIRECTORY LIST
						sf_AddDirectory(FILENAME)


						' This branch is reached only for dropped directories, whatever their name.
						' CBool turns the stored text into a flag: "1" gives
						' True and "0" gives False. Text that is neither a number nor True/False
						' throws, lands in the Catch and stops the rest of the drop.
						If CBool(oXML.Read("Settings", "DoRecursiveDirectoryScan", "0")) = True Then
							Dim strDir As String

							' The dropped folder itself was added just above, so this loop adds
							' only what Directory_getSubFolders returns for it.
							For Each strDir In Directory_getSubFolders(FILENAME)
								'ADD TO DIRECTORY LIST
								sf_AddDirectory(strDir)
							Next strDir
						End If

					End If
				Next

				'KEEP WATCH OUT FOR ANY FILES BEING 'ADDED'
				If lstvSecureFiles.Items.Count > CurrentCount Then SECURE_FILES_ENGINE_ConfirmationStart()
			End If
		Catch ex As Exception
			'SOMETHING STRANGE HAPPENED
			strMessage = "An error occured while while trying to add the files." & vbNewLine & vbNewLine
			strMessage &= "This function will not continue." & vbNewLine
			wndMessage(strMessage, "Add Files Error")

			'WRITE TO LOG
			logs_Write("The following error occured:  " & ex.Message, True)
		End Try
	End Sub
	''' <summary>
	''' Setting Effect to Copy is what lets the DragDrop handler fire. With None the cursor shows
	''' the no-drop sign and the drop is refused. The empty-list label, the panel and the list share
	''' this handler, so files can be dropped on any of them.
	''' </summary>
	Private Sub lstvSecureFiles_DragEnter(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles lstvSecureFiles.DragEnter, pSecureFiles.DragEnter, llNoSecureFiles.DragEnter
		'PURPOSE:  Changes the mouse icon when dragged over the list to replace the default icon for the 'Not' icon (and vice versa)
		'		   	whenever this event handler is fired

		Dim strMessage As String    'USED FOR MESSAGEBOX STRING AND ERROR STRING FOR MESSAGEBOX FUNCTION (WND_MESSAGE)

		Try
			'NOW CHECK THAT WE ARE DRAG AND DROPPING FILES, AND NOT TEXT OR OTHER ITEMS
			If e.Data.GetDataPresent(DataFormats.FileDrop) Then
				'WE HAVE FILE(S) BEING DRAGGED OVER THE LIST

				'CAUSE THE MOUSE POINTER (ICON) TO SHOW WE ARE 'COPYING' THAT LOT TO THE LIST
				e.Effect = DragDropEffects.Copy

			Else
				'THINGS (WHATEVER THE HELL THEY ARE) ARE BEING DROPPED INTO THE LIST WHICH DON'T REALLY BELONG IN IT'S EQUIVALENT
				'ELECTRONIC CONTAINER THE LIST!
				e.Effect = DragDropEffects.None

			End If
		Catch ex As Exception
			'SOMETHING STRANGE HAPPENED
			strMessage = "An error occured while while trying to add the files." & vbNewLine & vbNewLine
			strMessage &= "This function will not continue." & vbNewLine
			wndMessage(strMessage, "Add Files Error")

			'WRITE TO LOG
			logs_Write("The following error occured:  " & ex.Message, True)
		End Try
	End Sub

#End Region

#Region " Engine Menu Items "

	''' <summary>
	''' The setting is stored as "1" or "0", the same form the settings in this file are read back
	''' in with CBool. wndUpdateAddingSupport runs after the setting is saved, whichever way it was
	''' switched.
	''' </summary>
	Private Sub mnuLockList_Click(sender As System.Object, e As System.EventArgs) Handles mnuLockLists.Click
		'EVENT HANDLER:  Engine > Lock Lists (Checkbox Menu Item)

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'IS THE MENU SET TO 'TRUE'?  IF SO, THEN SWITCH TO FALSE
		If mnuLockLists.Checked = True Then
			'SWITCH IS OFF WITH NEXT LINE OF CODE
			mnuLockLists.Checked = False

			'UPDATE SETTINGS
			oXML.Write("Settings", "LockListsOnEngineStart", "0")
		Else
			'NOW SWITCH IT BACK ON, AND UPDATE SETTINGS
			mnuLockLists.Checked = True
			oXML.Write("Settings", "LockListsOnEngineStart", "1")
		End If
		
		'UPDATE ADDING BUTTONS AND LIST
		wndUpdateAddingSupport()
	End Sub

#End Region

#region " Delete Files Menu Items "

	''' <summary>
	''' wndSendToDeleteList receives the status as text, so this string has to match the ones the
	''' delete list status items write.
	''' </summary>
	Private Sub mnuDeleteOnly_Click(sender As System.Object, e As System.EventArgs) Handles mnuDeleteOnly.Click
		'EVENT HANDLER:  Secure Delete > Delete Only (Menu Item)

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'SEND US OFF TO THE DELETE LIST
		wndSendToDeleteList("Delete Only")

	End Sub
	Private Sub mnuWipeAndDelete_Click(sender As System.Object, e As System.EventArgs) Handles mnuWipeAndDelete.Click
		'EVENT HANDLER:  Secure Delete > Wipe And Delete (Menu Item)

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'SEND US OFF TO THE DELETE LIST
		wndSendToDeleteList("Wipe & Delete")

	End Sub
	
	''' <summary>
	''' The statuses written here, "Ignore", "Delete Only" and "Wipe &amp; Delete", are the same
	''' strings passed to wndSendToDeleteList and df_Add.
	''' </summary>
	Private Sub mnuDF_StatusIgnore_Click(sender As System.Object, e As System.EventArgs) Handles mnuDF_StatusIgnore.Click
		'EVENT HANDLER:  Status > Ignore (Delete Files Sub Menu Item)

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'LETS LOOP THROUGH EACH ITEM IN THE LIST
		For INDEX_NUMBER As Integer = 0 To lstvDeleteFiles.Items.Count - 1
			'IF THE INDEX NUMBER ISN'T SELECTED THEN GO TO THE NEXT
			'IF IT IS SELECTED THEN SET THE STATUS OF THE ITEM
			If lstvDeleteFiles.Items(INDEX_NUMBER).Selected Then lstvDeleteFiles.Items(INDEX_NUMBER).SubItems(1).Text = "Ignore"
		Next
	End Sub
	Private Sub mnuDF_StatusDeleteOnly_Click(sender As System.Object, e As System.EventArgs) Handles mnuDF_StatusDeleteOnly.Click
		'EVENT HANDLER:  Status > Delete Only (Delete Files Sub Menu Item)

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'LETS LOOP THROUGH EACH ITEM IN THE LIST
		For INDEX_NUMBER As Integer = 0 To lstvDeleteFiles.Items.Count - 1
			'IF THE INDEX NUMBER ISN'T SELECTED THEN GO TO THE NEXT
			'IF IT IS SELECTED THEN SET THE STATUS OF THE ITEM
			If lstvDeleteFiles.Items(INDEX_NUMBER).Selected Then lstvDeleteFiles.Items(INDEX_NUMBER).SubItems(1).Text = "Delete Only"
		Next
	End Sub
	Private Sub mnuDF_StatusWipeAndDelete_Click(sender As System.Object, e As System.EventArgs) Handles mnuDF_StatusWipeAndDelete.Click
		'EVENT HANDLER:  Status > Wipe And Delete (Delete Files Sub Menu Item)

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'LETS LOOP THROUGH EACH ITEM IN THE LIST
		For INDEX_NUMBER As Integer = 0 To lstvDeleteFiles.Items.Count - 1
			'IF THE INDEX NUMBER ISN'T SELECTED THEN GO TO THE NEXT
			'IF IT IS SELECTED THEN SET THE STATUS OF THE ITEM
			If lstvDeleteFiles.Items(INDEX_NUMBER).Selected Then lstvDeleteFiles.Items(INDEX_NUMBER).SubItems(1).Text = "Wipe & Delete"
		Next
	End Sub

#End Region

#Region " Other Items "

	Private Sub mnuIgnore_Click(sender As System.Object, e As System.EventArgs) Handles mnuIgnore.Click
		'EVENT HANDLER:  Secure Delete > Ignore

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'SEND US OFF TO THE DELETE LIST
		wndSendToDeleteList("Ignore")

	End Sub
	''' <summary>
	''' StartNormally is read first and defaults to "1", so the minimized and tray settings are
	''' consulted only once it is stored as "0". If none of the three is set, the engine still
	''' starts normally.
	''' </summary>
	Private Sub mnuDF_Delete_Click(sender As System.Object, e As System.EventArgs) Handles mnuDF_Delete.Click
		'EVENT HANDLER:  Start

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'LETS SELECT AN APPROPRIATE THING TO DO BASED ON USERS WILL (CURSED IF YOU DO!)
		'DEFAULT SHOULD BE START NORMALLY
		If CBool(oXML.Read("Engine", "StartNormally", "1")) = True Then
			'USER WANTS TO START THE ENGINE IN NORMAL WINDOW STYLE
			DELETE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal)

			'FINISHED HERE
		ElseIf CBool(oXML.Read("Engine", "StartMinimized", "0")) = True Then
			'USER WANTS TO START THE ENGINE IN MINIMIZED WINDOW STYLE
			DELETE_FILES_ENGINE_Start(ENGINE_HowToStart.Minimize)

			'FINISHED HERE
		ElseIf CBool(oXML.Read("Engine", "StartInSystemTray", "0")) = True Then
			'USER WANTS TO START THE ENGINE IN THE SYSTEM TRAY
			DELETE_FILES_ENGINE_Start(ENGINE_HowToStart.SystemTray)

			'FINISHED HERE
		Else
			'SOMETHING HAS GONE WRONG TO GET HERE, SO LETS USE WHAT IS KNOWN TO WORK
			DELETE_FILES_ENGINE_Start(ENGINE_HowToStart.Normal)

			'FINISHED HERE
		End If
	End Sub

#End Region

#Region " Status Bar Menu Text "

	''' <summary>
	''' This timer polls which menu item is highlighted and shows its hint in ssStatus. The first
	''' branch that matches wins, so the items are tested before the menu headings. When nothing is
	''' highlighted, only bMenuMessageShown is cleared and the status text is left as it was.
	''' </summary>
	Private Sub tmrMenuText_Tick(sender As System.Object, e As System.EventArgs) Handles tmrMenuText.Tick
		'EVENT HANDLER:  Timer > Timed Event

		'TOP MENU
		If mnuNew.Selected Or mnuNew2.Selected Or mnuNew3.Selected Then
			'TOP MENU > FILE
			ssStatus.Text = "Create a new list or log." : bMenuMessageShown = True
		ElseIf mnuAddList.Selected Then
			'TOP MENU > FILE
			ssStatus.Text = "Add an existing list to the current list." : bMenuMessageShown = True
		ElseIf mnuAddFiles.Selected Then
			'TOP MENU > FILE
			ssStatus.Text = "Add files to the current list." : bMenuMessageShown = True
		ElseIf (mnuAddProgram.Selected Or mnuAddProgram2.Selected) Then
			'TOP MENU > FILE
			ssStatus.Text = "Adds specific program names to the list." : bMenuMessageShown = True
		ElseIf mnuAddDirectory.Selected Or mnuAddDirectory2.Selected Then
			'TOP MENU > FILE
			ssStatus.Text = "Add a directory (of files) to the current list." : bMenuMessageShown = True
		ElseIf mnuOpen.Selected Then
			'TOP MENU > FILE
			ssStatus.Text = "Open an existing list." : bMenuMessageShown = True
		ElseIf mnuSave.Selected Then
			'TOP MENU > FILE
			ssStatus.Text = "Save the currently open list (if saved)." : bMenuMessageShown = True
		ElseIf mnuSaveAs.Selected Then
			'TOP MENU > FILE
			ssStatus.Text = "Save the current list or log to a file." : bMenuMessageShown = True
		ElseIf mnuRecentFilenames.Selected Then
			'TOP MENU > FILE > RECENT FILENAMES
			ssStatus.Text = "Add a file that has been used before." : bMenuMessageShown = True
		ElseIf mnuRecentLists.Selected Then
			'TOP MENU > FILE > RECENT LISTS
			ssStatus.Text = "Open an existing list that has been used before." : bMenuMessageShown = True
		ElseIf mnuExit.Selected Or mnuExit2.Selected Then
			'TOP MENU > FILE
			ssStatus.Text = "Exit fsLock." : bMenuMessageShown = True

		ElseIf mnuDelete.Selected Or mnuDelete2.Selected Or mnuDelete3.Selected Or mnuDelete4.Selected Or mnuDelete5.Selected Then
			'TOP MENU > EDIT
			ssStatus.Text = "Removes the selected items in the list." : bMenuMessageShown = True
		ElseIf mnuDeleteDeadFiles.Selected Then
			'TOP MENU > EDIT
			ssStatus.Text = "Removes all of the dead files from the list." : bMenuMessageShown = True
		ElseIf mnuDeleteDuplicateFiles.Selected Then
			'TOP MENU > EDIT
			ssStatus.Text = "Removes all of the duplicate files from the list." : bMenuMessageShown = True

		ElseIf mnuStart.Selected Or mnuStart2.Selected Then
			'TOP MENU > ENGINE
			ssStatus.Text = "Starts the engine for the selected section." : bMenuMessageShown = True
		ElseIf mnuStop.Selected Or mnuStop2.Selected Then
			'TOP MENU > ENGINE
			ssStatus.Text = "Stops the engine for the selected section." : bMenuMessageShown = True
		ElseIf mnuDF_Delete.Selected Then
			'TOP MENU > ENGINE
			ssStatus.Text = "Deletes or Wipes the files listed in the 'Delete Files' list." : bMenuMessageShown = True
		ElseIf mnuLockLists.Selected Then
			'TOP MENU > ENGINE
			ssStatus.Text = "Allows/disallows the lists to be locked when the engine starts." : bMenuMessageShown = True

		ElseIf mnuProtect.Selected Then
			'TOP MENU > PROTECTION
			ssStatus.Text = "Protects the window from modification using the entered password." : bMenuMessageShown = True
		ElseIf mnuCreatePassword.Selected Then
			'TOP MENU > PROTECTION
			ssStatus.Text = "Allows you to create/change the protection password." : bMenuMessageShown = True
		ElseIf mnuReset.Selected Then
			'TOP MENU > PROTECTION
			ssStatus.Text = "Resets the protection password." : bMenuMessageShown = True

		ElseIf mnuShowSidePanel.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Show the side panel on the left side of the main window." : bMenuMessageShown = True
		ElseIf mnuShowStatusBar.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Show the status bar at the bottom of the main window." : bMenuMessageShown = True
		ElseIf mnuShowSearchField.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Show the search field on the main toolbar." : bMenuMessageShown = True
		ElseIf mnuShowColumnHeaders.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Show the column headers for each section in the lists on the main window." : bMenuMessageShown = True
		ElseIf mnuShowFileInformationPanel.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Show the file information panel within the side panel (when files are selected)." : bMenuMessageShown = True
		ElseIf mnuSectionSecureFiles.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Opens the 'Secure Files' section of the window." : bMenuMessageShown = True
		ElseIf mnuSectionDeleteFiles.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Opens the 'Delete Files' section of the window." : bMenuMessageShown = True
		ElseIf mnuSectionProgramSecurity.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Opens the 'Program Security' section of the window." : bMenuMessageShown = True
		ElseIf mnuSectionLogs.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Opens the 'Logs' section of the window." : bMenuMessageShown = True
		ElseIf mnuOptions.Selected Or mnuOptions2.Selected Then
			'TOP MENU > VIEW
			ssStatus.Text = "Show the options available in fsLock." : bMenuMessageShown = True

		ElseIf mnuAlwaysOnTop.Selected Then
			'TOP MENU > WINDOW
			ssStatus.Text = "Make this window stay on top of all other open windows/programs." : bMenuMessageShown = True
		ElseIf mnuNewInstance.Selected Then
			'TOP MENU > WINDOW
			ssStatus.Text = "Spawns a new instance of fsLock (other-rides multiple instance setting)." : bMenuMessageShown = True
		ElseIf mnuCenter.Selected Then
			'TOP MENU > WINDOW
			ssStatus.Text = "Center the main window within the screen." : bMenuMessageShown = True

		ElseIf mnuReportBug.Selected Then
			'TOP MENU > HELP
			ssStatus.Text = "Allows you to report any bugs you find in fsLock." : bMenuMessageShown = True
		ElseIf mnuPurchase.Selected Then
			'TOP MENU > HELP
			ssStatus.Text = "Allows you to purchase the full version of fsLock." : bMenuMessageShown = True
		ElseIf mnufsLockHomepage.Selected Then
			'TOP MENU > HELP
			ssStatus.Text = "Go to the main fsLock website, where you can check for updates, etc." : bMenuMessageShown = True
		ElseIf mnuForum.Selected Then
			'TOP MENU > HELP
			ssStatus.Text = "Go to the main Valretia Forum page, where you can post comments, read news, etc." : bMenuMessageShown = True
		ElseIf mnuHomepage.Selected Then
			'TOP MENU > HELP
			ssStatus.Text = "Go to the main Valretia website." : bMenuMessageShown = True
		ElseIf mnuCheckForUpdates.Selected Then
			'TOP MENU > HELP
			ssStatus.Text = "Check for the lastest updates available online." : bMenuMessageShown = True
		ElseIf mnuAboutWindows.Selected Or mnuAboutWindows2.Selected Then
			'TOP MENU > HELP
			ssStatus.Text = "Show information about this version of Microsoft Windows." : bMenuMessageShown = True
		ElseIf mnuAbout.Selected Or mnuAbout2.Selected Then
			'TOP MENU > HELP > ABOUT
			ssStatus.Text = "Show information about this version of fsLock." : bMenuMessageShown = True
		ElseIf mnuValretia.Selected Or mnuAbout2.Selected Then
			'TOP MENU > HELP
			ssStatus.Text = "Show a list of useful links for the Valretia/fsLock sites." : bMenuMessageShown = True

			'HEADINGS
		ElseIf mnuFile.Selected Then
			ssStatus.Text = "Contains all of the list file commands." : bMenuMessageShown = True
		ElseIf mnuEdit.Selected Then
			ssStatus.Text = "Contains edit commands for dealing with the list entries." : bMenuMessageShown = True
		ElseIf mnuEngine.Selected Then
			ssStatus.Text = "Contains all the engine commands." : bMenuMessageShown = True
		ElseIf mnuProtection.Selected Then
			ssStatus.Text = "Contains all the password protection commands." : bMenuMessageShown = True
		ElseIf mnuView.Selected Then
			ssStatus.Text = "Contains all of the viewing options." : bMenuMessageShown = True
		ElseIf mnuWindow.Selected Then
			ssStatus.Text = "Contains all of the window options." : bMenuMessageShown = True
		ElseIf mnuHelp.Selected Then
			ssStatus.Text = "Contains the commands for displaying help." : bMenuMessageShown = True

			'EDIT MENU
		ElseIf mnuCopy.Selected Or mnuCopy2.Selected Then
			'EDIT MENU
			ssStatus.Text = "Copies the selected text from the logs." : bMenuMessageShown = True
		ElseIf mnuSelectAll.Selected Or mnuSelectAll2.Selected Then
			'EDIT MENU
			ssStatus.Text = "Selects all of the text in the current log." : bMenuMessageShown = True

			'SECURE FILES MENU
		ElseIf mnuStatusIgnore.Selected Then
			'SECURE FILES MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected files to:  Ignore." : bMenuMessageShown = True
		ElseIf mnuStatusEncrypt.Selected Then
			'SECURE FILES MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected files to:  Encrypt." : bMenuMessageShown = True
		ElseIf mnuStatusLock.Selected Then
			'SECURE FILES MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected files to:  Lock." : bMenuMessageShown = True
		ElseIf mnuDF_StatusIgnore.Selected Then
			'DELETE FILES MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected files to:  Ignore." : bMenuMessageShown = True
		ElseIf mnuDF_StatusDeleteOnly.Selected Then
			'DELETE FILES MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected files to:  Delete Only." : bMenuMessageShown = True
		ElseIf mnuDF_StatusWipeAndDelete.Selected Then
			'DELETE FILES MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected files to:  Wipe And Delete." : bMenuMessageShown = True
		ElseIf mnuDF_StatusEncryptAndDelete.Selected Then
			'DELETE FILES MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected files to:  Encrypt And Delete." : bMenuMessageShown = True
		ElseIf mnuIgnore.Selected Then
			'SECURE FILES MENU > SECURE DELETE SUB MENU
			ssStatus.Text = "Added the selected files to the Delete Files list under the status:  Ignore." : bMenuMessageShown = True
		ElseIf mnuDeleteOnly.Selected Then
			'SECURE FILES MENU > SECURE DELETE SUB MENU
			ssStatus.Text = "Added the selected files to the Delete Files list under the status:  Delete Only." : bMenuMessageShown = True
		ElseIf mnuWipeAndDelete.Selected Then
			'SECURE FILES MENU > SECURE DELETE SUB MENU
			ssStatus.Text = "Added the selected files to the Delete Files list under the status:  Wipe And Delete." : bMenuMessageShown = True
		ElseIf mnuEncryptAndDelete.Selected Then
			'SECURE FILES MENU > SECURE DELETE SUB MENU
			ssStatus.Text = "Added the selected files to the Delete Files list under the status:  Encrypt And Delete." : bMenuMessageShown = True
		ElseIf mnuSecureDelete.Selected Then
			'SECURE FILES MENU > SECURE DELETE SUB MENU
			ssStatus.Text = "Options available for moving the selected items to the Delete Files section." : bMenuMessageShown = True
		ElseIf mnuMonitorLocation.Selected Then
			'SECURE FILES MENU > MONITORING SUB MENU
			ssStatus.Text = "Added the selected file(s) location(s) to the Monitoring list." : bMenuMessageShown = True
		ElseIf mnuMonitoring.Selected Then
			'SECURE FILES MENU > MONITORING SUB MENU
			ssStatus.Text = "Options available for moving the selected file(s) location(s) to the Monitoring section." : bMenuMessageShown = True

			'PROGRAM SECURITY MENU
		ElseIf mnuOpenWnd.Selected Then
			'PROGRAM SECURITY MENU
			ssStatus.Text = "Re-Opens the main window into the users view." : bMenuMessageShown = True
		ElseIf mnuStatusEnabled.Selected Then
			'PROGRAM SECURITY MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected programs to:  Enabled." : bMenuMessageShown = True
		ElseIf mnuStatusDisabled.Selected Then
			'PROGRAM SECURITY MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected programs to:  Disabled." : bMenuMessageShown = True

			'MONITORING MENU
		ElseIf mnuMon_Enabled.Selected Then
			'MONITORING MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected directories to:  Enabled." : bMenuMessageShown = True
		ElseIf mnuMon_Disabled.Selected Then
			'MONITORING MENU > STATUS SUB MENU
			ssStatus.Text = "Sets the status of the selected directories to:  Disabled." : bMenuMessageShown = True

		Else
			'NO MENU ITEM IS SELECTED
			bMenuMessageShown = False
		End If
	End Sub

	''' <summary>
	''' Brings the window up to date: the password menu, the status bar, the links shown over empty
	''' sections and the file information panel. Also called by hand to do so at once.
	''' </summary>
	Public Sub tmrTimer_Tick(sender As System.Object, e As System.EventArgs) Handles tmrTimer.Tick
		'EVENT HANDLER:  Timer > Timed Event
		Dim lstvShown As ListView = Nothing

		'PROTECTION MENU (mnuCreatePassword_Click picks its dialog by this text)
		If strPassword = "" Then
			mnuCreatePassword.Text = "&Create Password..."
		Else
			mnuCreatePassword.Text = "&Change Password..."
		End If

		'STATUS BAR
		If bMenuMessageShown = False Then ssStatus.Text = "Status:  Ready..."

		If mnuSectionSecureFiles.Checked Then lstvShown = lstvSecureFiles
		If mnuSectionDeleteFiles.Checked Then lstvShown = lstvDeleteFiles
		If mnuSectionMonitoring.Checked Then lstvShown = lstvDirectories
		If mnuSectionProgramSecurity.Checked Then lstvShown = lstvPrograms

		If lstvShown Is Nothing OrElse lstvShown.Items.Count = 0 Then
			ssFilesInList.Text = "Files:  None"
		Else
			ssFilesInList.Text = "Files:  " & lstvShown.Items.Count
		End If

		'THE LINKS LIE OVER THEIR LIST OR TEXT BOX AND SHOW ONLY WHILE IT IS EMPTY
		llNoSecureFiles.Visible = (lstvSecureFiles.Items.Count = 0)
		llNoDeleteFiles.Visible = (lstvDeleteFiles.Items.Count = 0)
		llNoDirectories.Visible = (lstvDirectories.Items.Count = 0)
		llNoPrograms.Visible = (lstvPrograms.Items.Count = 0)
		llNoLogs.Visible = (txtLogs.Text = "")
		lblNoMonitoringLogs.Visible = (txtMonitoring.Text = "")

		'FILE INFORMATION PANEL: ONLY FOR A FILE SELECTED IN A FILE SECTION
		pFileInfo.Visible = mnuShowFileInformationPanel.Checked AndAlso (lstvShown Is lstvSecureFiles OrElse lstvShown Is lstvDeleteFiles) AndAlso ListView_isSelected(lstvShown)
	End Sub

#End Region

#Region " Drag & Drop Support "

	Private Sub lstvDeleteFiles_DragDrop(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles llNoDeleteFiles.DragDrop, pDeleteFiles.DragDrop, lstvDeleteFiles.DragDrop
		'PURPOSE:  Handles dragging and dropping 1 or more files onto the ListView control

		Dim strMessage As String    'USED FOR MESSAGEBOX STRING AND ERROR STRING FOR MESSAGEBOX FUNCTION (WND_MESSAGE)

		Try
			'CHECK IF THE WINDOW IS PROTECTED
			If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

			'IF FILES ARE DRAGGED USING A NEW WAY OF DROPPING THEN LETS CARRY ON SMOOTHLY BY USING THE NEW METHOD OF DROPPING FILES
			Dim strFiles() As String = e.Data.GetData(DataFormats.FileDrop)

			'ITERATE THROUGH EACH FILE ADDING IT/HER/HIM TO THE F*CKIN LIST!!!!!!!!!!!!!!!!!!!!

			'GO THROUGH EACH ONE IN TURN
			For INDEX_NUMBER As Integer = 0 To strFiles.Length - 1

				'GET FILENAME
				Dim FILENAME As String = strFiles(INDEX_NUMBER)

				'NOW ADD THE FILE TO THE LIST

				'IS THE CURRENT INDEX FILENAME AN ACTUAL FILE OR A DIRECTORY?
				If System.IO.Directory.Exists(FILENAME) = False Then
					'THIS IS AN ACTUAL FILE, AND NOT A DIRECTORY

					'IF THE FILE IS THE SAME AS THE ONE WE ARE WORKING WITH, OR OUR APPLICATIONS XML CONFIGURATION FILE, THEN DO NOT ADD
					If FILENAME <> strOpenedFilename AndAlso FILENAME <> oXML.Filename Then
						' While the secure files engine is running, a file already found in
						' SECURE_LIST is left out of the delete list. When the engine is not
						' running, every file is added without that check. Dropped files get the
						' default status of the options. DoEvents in both branches lets the
						' window repaint between files. It also lets other handlers, such as
						' another drop or a menu click, run in the middle of this loop.
						If bSECURE_FILES_ENGINE_Running Then
							'NOW ADD THE FILE TO THE LIST
							'LETS ADD SOME SENSE TO THIS PROGRAM RESPONSIVE NATURE...CHECK FOR OTHER WINDOWS MESSAGES BEFORE CONTINUING
							System.Windows.Forms.Application.DoEvents()

							'IS THE FILE ALREADY IN THE SECURE FILES LIST?
                            If Not SECURE_LIST.Find(FILENAME) Then
                                'NO, ADD IT TO THE LIST AS PER USUAL
                                df_Add(FILENAME)
                            End If
						Else
							'LETS ADD SOME SENSE TO THIS PROGRAM RESPONSIVE NATURE...CHECK FOR OTHER WINDOWS MESSAGES BEFORE CONTINUING
							System.Windows.Forms.Application.DoEvents()

							'NOW ADD THE FILE TO THE LIST
                            df_Add(FILENAME)
						End If
					End If
				Else
					'ADD THE DIRECTORY TO THE LIST
					df_AddDirectory(FILENAME)

					' Every dropped directory, whatever its name, reaches df_AddDirectory above.
					' The CBool rule matches the secure files drop: "1" is True, "0" is False,
					' and other text throws into the Catch.
					If CBool(oXML.Read("Settings", "DoRecursiveDirectoryScan", "0")) = True Then
						Dim strDir As String

						For Each strDir In Directory_getSubFolders(FILENAME)
							'ADD TO DIRECTORY LIST
							df_AddDirectory(strDir)
						Next strDir
					End If

				End If

			Next
		Catch ex As Exception
			'SOMETHING STRANGE HAPPENED
			strMessage = "An error occured while while trying to add the files." & vbNewLine & vbNewLine
			strMessage &= "This function will not continue." & vbNewLine
			wndMessage(strMessage, "Add Files Error")

			'WRITE TO LOG
			logs_Write("The following error occured:  " & ex.Message, True)
		End Try
	End Sub
	''' <summary>
	''' Same rule as for the secure files list: only FileDrop data gets Copy, so only file and
	''' folder paths ever reach lstvDeleteFiles_DragDrop.
	''' </summary>
	Private Sub lstvDeleteFiles_DragEnter(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles llNoDeleteFiles.DragEnter, pDeleteFiles.DragEnter, lstvDeleteFiles.DragEnter
		'PURPOSE:  Changes the mouse icon when dragged over the list to replace the default icon for the 'Not' icon (and vice versa)
		'		   	whenever this event handler is fired

		Dim strMessage As String    'USED FOR MESSAGEBOX STRING AND ERROR STRING FOR MESSAGEBOX FUNCTION (WND_MESSAGE)

		Try
			'NOW CHECK THAT WE ARE DRAG AND DROPPING FILES, AND NOT TEXT OR OTHER ITEMS
			If e.Data.GetDataPresent(DataFormats.FileDrop) Then
				'WE HAVE FILE(S) BEING DRAGGED OVER THE LIST

				'CAUSE THE MOUSE POINTER (ICON) TO SHOW WE ARE 'COPYING' THAT LOT TO THE LIST
				e.Effect = DragDropEffects.Copy

			Else
				'THINGS (WHATEVER THE HELL THEY ARE) ARE BEING DROPPED INTO THE LIST WHICH DON'T REALLY BELONG IN IT'S EQUIVALENT
				'ELECTRONIC CONTAINER THE LIST!
				e.Effect = DragDropEffects.None

			End If
		Catch ex As Exception
			'SOMETHING STRANGE HAPPENED
			strMessage = "An error occured while while trying to add the files." & vbNewLine & vbNewLine
			strMessage &= "This function will not continue." & vbNewLine
			wndMessage(strMessage, "Add Files Error")

			'WRITE TO LOG
			logs_Write("The following error occured:  " & ex.Message, True)
		End Try
	End Sub

#End Region

#Region " View Menu Items "

	Private Sub mnuShowSearchField_Click(sender As System.Object, e As System.EventArgs) Handles mnuShowSearchField.Click
		'EVENT HANDLER:  View > Show Search Field (Checkbox Menu Item)

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'IS THE MENU SET TO 'TRUE'?  IF SO, THEN SWITCH TO FALSE
		If mnuShowSearchField.Checked = True Then
			'SWITCH IS OFF WITH NEXT LINE OF CODE
			mnuShowSearchField.Checked = False
			' Visibility is changed before wndResize runs below, so the layout is worked out with
			' the search field already shown or hidden.
			pSearch.Visible = False

			'UPDATE SETTINGS
			oXML.Write("Settings", "ShowSearchField", "0")
		Else
			pSearch.Visible = True

			'NOW SWITCH IT BACK ON, AND UPDATE SETTINGS
			mnuShowSearchField.Checked = True
			oXML.Write("Settings", "ShowSearchField", "1")
		End If

		'UPDATE CONTROLS ETC.
		Call wndResize()
		Refresh()

	End Sub
	Private Sub mnuOptions_Click(sender As System.Object, e As System.EventArgs) Handles mnuOptions.Click, mnuOptions2.Click, llOptions.Click
		'EVENT HANDLER:  View > Options

		'CHECK IF THE WINDOW IS PROTECTED
		If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

		'START UP THE FORM
		Dim FORM As New FrmOptions
		FORM.ShowDialog()

		'UNLOAD THE FORM
		FORM.Dispose()
	End Sub

#End Region

#Region " Window Menu Items "

	''' <summary>
	''' A new process is started only when the confirmation returns Yes. Any other answer, including
	''' closing the dialog, spawns nothing. The process is started as fslock.exe from the
	''' application folder with "/new_instance". If it fails to start, the error is only written to
	''' the log.
	''' </summary>
	Private Sub mnuNewInstance_Click(sender As System.Object, e As System.EventArgs) Handles mnuNewInstance.Click
		'EVENT HANDLER:  Window > New Instance

		Try
			'CHECK IF THE WINDOW IS PROTECTED
			If wndCheckProtection(False) = Windows.Forms.DialogResult.No Then Return

			'PROMPT THE USER WITH A DIALOG TO CHECK THAT THEY ARE SURE THEY WISH TO CARRY ON
			Dim Dialog As Windows.Forms.DialogResult, strMessage As String

			'CONTINUE WITH THIS INFORMATION
			strMessage = "Spawning a new instance of fsLock might effect some of the settings that are saved in any of the instances currently open." & vbNewLine & vbNewLine
			strMessage &= "Are you sure you want to create a new instance?"
			Dim FORM As New FrmMessageBox
			With FORM
				.Message("", "", strMessage, "Spawn New Instance Confirmation", "Always show this message...", False, True, FrmMessageBox.ButtonTypes.YesNo)

				'LETS SHOW OUR FORM
				Dialog = .ShowDialog
			End With
			FORM.Dispose()

			'SPAWN A NEW INSTANCE IF THE USER CHOOSES YES
			If Dialog = windows.Forms.DialogResult.Yes Then
				'SPAWN A NEW INSTANCE
				Shell(My.Application.Info.DirectoryPath & "\fslock.exe /new_instance", AppWinStyle.NormalFocus)
			End If
		Catch ex As Exception
			'SOMETHING WENT WRONG
			logs_Write("The following error occured:  " & ex.Message, True)
		End Try
	End Sub

#End Region

#Region " Window Events "

	Private Sub FrmMain_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
		'PURPOSE:  Handle the resizing events for this form

		wndResize()
	End Sub
	''' <summary>
	''' ResizeEnd fires once when the user finishes dragging the border, while Resize fires
	''' throughout the drag. These refreshes repaint the gradient areas afterwards. A maximize or
	''' restore raises Resize but not ResizeEnd.
	''' </summary>
	Private Sub FrmMain_ResizeEnd(sender As System.Object, e As System.EventArgs) Handles Me.ResizeEnd
		'PURPOSE:  In an attempt to solve transparancy issues for all area's
		pSide.Refresh()
		ssStatusbar.Refresh()
		pSearch.Refresh()
	End Sub

#End Region

#Region " Paint Events "

	''' <summary>
	''' The minimized check avoids building a gradient brush while the panel may have no size. Any
	''' error while painting is swallowed, so the panel is simply left unpainted.
	''' </summary>
	Private Sub pSide_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles pSide.Paint
		'PURPOSE:  Handles the gradient colouring fo the side panel

		Try
			'CHECK WINDOW STATE
			If WindowState <> FormWindowState.Minimized Then
				' The rectangle is half again as tall as the panel, so only the upper two thirds
				' of the gradient is shown and the bottom edge never reaches full DarkBlue. With a
				' height of 400 the brush spans 600 pixels. "/" yields a Double here and the sum
				' is rounded back to Integer, so a height of 401 gives 601.5, which is stored as
				' 602.
				Dim r As New Rectangle(0, 0, pSide.Width, (pSide.Height + (pSide.Height / 2)))
				Dim b As New System.Drawing.Drawing2D.LinearGradientBrush(r, Color.LightSkyBlue, Color.DarkBlue, Drawing2D.LinearGradientMode.Vertical)
				e.Graphics.FillRectangle(b, r)
				b.Dispose()
			End If
		Catch ex As Exception
			'DO NOTHING WITH ERROR
		End Try
	End Sub
	Private Sub ssStatusbar_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles ssStatusbar.Paint
		'PURPOSE:  Handles the gradient colouring fo the status bar

		Try
			'CHECK WINDOW STATE
			If WindowState <> FormWindowState.Minimized Then
				Dim r As New Rectangle(0, 0, ssStatusbar.Width, ssStatusbar.Height)
				' Here the rectangle matches the bar exactly, so the whole gradient is visible,
				' running diagonally instead of top to bottom.
				Dim b As New System.Drawing.Drawing2D.LinearGradientBrush(r, Color.LightSkyBlue, Color.DarkBlue, Drawing2D.LinearGradientMode.BackwardDiagonal)
				e.Graphics.FillRectangle(b, r)
				b.Dispose()
			End If
		Catch ex As Exception
			'DO NOTHING WITH ERROR
		End Try
	End Sub

	''' <summary>
	''' Each of the three items is re-centred on its own height, so they stay vertically centred
	''' whatever height the bar takes.
	''' </summary>
	Private Sub ssStatusbar_Resize(sender As Object, e As System.EventArgs) Handles ssStatusbar.Resize
		'PURPOSE:  Resize within the status bar control

		'MAKE SURE WE ARE IN THE MIDDLE WHEN THE WINDOW IS RESIZED
		ssStatus.Top = (ssStatusbar.Height / 2) - (ssStatus.Height / 2)
		ssFilesInList.Top = (ssStatusbar.Height / 2) - (ssFilesInList.Height / 2)
		ssProgress.Top = (ssStatusbar.Height / 2) - (ssProgress.Height / 2)
	End Sub

#End Region

End Class
