' Handles the main form's menu and button actions for managing collection groups, for running
' sort, find and print on the active collection window, and for repair tasks on collection and
' report-format files. Groups are folders under MyGblDataDirectory, shown as UBar groups between
' its fixed leading and trailing entries, so the add, rename and delete handlers change the folder
' first and then the matching UBar group. Action buttons find their target by asking each MDI
' child whether it holds MyRecentCollectionName. ValidateAllCollections records in RepairFileName
' the first collection whose type it cannot match, and FixHeader rewrites the header of that file.
' The repair window opened from the menu reaches validation and format resets through events wired
' to this form's methods.
Imports CollectAsst8.PrintLabels
Imports System.IO
Imports Infragistics.Win.UltraWinGrid

Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes a group only when its folder holds no files. Any History subfolder is emptied and
    ''' removed first. The folder is then checked for files, deleted, and its UBar group removed. An
    ''' empty name shows a message and returns without touching the disk.
    ''' </summary>
    Private Sub UBDeleteGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBDeleteGroup.Click
        ' The group picker panel is hidden first, so it closes even when the delete is refused
        ' below.
        UGBGroups.Visible = False

        Dim groupCount As Integer
        Dim fileCount As Integer
        Dim groupFiles As New ArrayList
        Dim groupDirs As New ArrayList
        Dim fileName As String
        Try
            fileName = Trim(UCEGroups.Text)
            If fileName <> "" Then
                ' ArrayList.Adapter wraps the returned collection so it can be indexed like the
                ' other lists in this handler.
                groupDirs = ArrayList.Adapter(My.Computer.FileSystem.GetDirectories(MyGblDataDirectory & "\" & fileName))
                If groupDirs.Count > 0 Then
                    For groupCount = 0 To groupDirs.Count - 1
                        ' History contents are deleted file by file because Directory.Delete
                        ' without the recursive flag only removes an empty folder.
                        If groupDirs.Item(groupCount) = MyGblDataDirectory & fileName & "\History" Then
                            groupFiles = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(MyGblDataDirectory & fileName & "\History"))
                            For fileCount = 0 To groupFiles.Count - 1
                                My.Computer.FileSystem.DeleteFile(groupFiles.Item(fileCount))
                            Next
                            Directory.Delete(MyGblDataDirectory & fileName & "\History")
                            Exit For
                        End If
                    Next
                End If
                If System.IO.Directory.Exists(MyGblDataDirectory & "\" & fileName) Then
                    groupFiles = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(MyGblDataDirectory & "\" & fileName))
                    ' Only files directly in the group folder count as collections.
                    If groupFiles.Count > 0 Then
                        MsgBox("This group contains collections, only empty groups may be deleted!")
                        Exit Sub
                    End If
                    ' A non-recursive delete throws when any subfolder other than History remains,
                    ' and the Catch below reports it.
                    Directory.Delete(MyGblDataDirectory & "\" & fileName)
                    ' User groups are looked up from index 2 up to Count-2, which skips the fixed
                    ' leading entries. The match is by displayed text, which equals the folder
                    ' name.
                    For groupCount = 2 To UBar.Groups.Count - 2
                        If UBar.Groups.Item(groupCount).Text = fileName Then
                            UBar.Groups.RemoveAt(groupCount)
                        End If
                    Next
                End If
            Else
                MsgBox("Please enter a name for the group to delete!")
                Exit Sub
            End If
        Catch exp As Exception
            ' Any I/O error, such as from a locked file, ends the handler here and is reported
            ' silently with its message appended.
            errSM.ErrorCaller = "CollectAsst:Adding Group" & exp.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the group folder with VB's Rename, then relabels the UBar group whose text matched
    ''' the old name.
    ''' </summary>
    Private Sub UBRenameGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBRenameGroup.Click
        UGBGroups.Visible = False
        Dim groupCount As Integer
        Dim fileName As String
        Try
            fileName = Trim(UCEGroups.Text)
            If fileName <> "" Then
                ' The colon puts Rename on the If line, so it runs only when the old folder
                ' exists. The new name is taken, trimmed, from UTENewGroupName.
                If System.IO.Directory.Exists(MyGblDataDirectory & "\" & fileName) Then : Rename(MyGblDataDirectory & "\" & fileName, MyGblDataDirectory & "\" & Trim(UTENewGroupName.Text))
                    For groupCount = 2 To UBar.Groups.Count - 2
                        If UBar.Groups.Item(groupCount).Text = fileName Then
                            UBar.Groups.Item(groupCount).Text = Trim(UTENewGroupName.Text)
                        End If
                    Next
                Else
                    MsgBox("That group name does not exist, please select another!")
                    Exit Sub
                End If
            Else
                MsgBox("Please enter a name for the group to rename!")
                Exit Sub
            End If
        Catch exp As Exception
            errSM.ErrorCaller = "CollectAsst:Renaming Group" & exp.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Fills UDSGroups with the user group names and shows the picker panel. The rename and delete
    ''' buttons on that panel act on the text in UCEGroups.
    ''' </summary>
    Private Sub RenameCollectionGroupingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameCollectionGroupingToolStripMenuItem.Click
        Dim iCount As Integer
        Dim dirName As String
        UDSGroups.Rows.Clear()
        For iCount = 2 To UBar.Groups.Count - 2
            dirName = UBar.Groups.Item(iCount).Text
            UDSGroups.Rows.Add()
            UDSGroups.Rows(UDSGroups.Rows.Count - 1).SetCellValue(0, dirName)
        Next
        UGBGroups.Visible = True
    End Sub

    ''' <summary>
    ''' Same list fill as the rename menu item; which action follows depends only on the button
    ''' pressed on the panel.
    ''' </summary>
    Private Sub DeleteCollectionGroupingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCollectionGroupingToolStripMenuItem.Click
        Dim iCount As Integer
        Dim dirName As String
        UDSGroups.Rows.Clear()
        For iCount = 2 To UBar.Groups.Count - 2
            dirName = UBar.Groups.Item(iCount).Text
            UDSGroups.Rows.Add()
            UDSGroups.Rows(UDSGroups.Rows.Count - 1).SetCellValue(0, dirName)
        Next
        UGBGroups.Visible = True
    End Sub
    ''' <summary>
    ''' Creates the group folder and inserts a matching UBar group just before the last two groups.
    ''' The text "enter group name" is the placeholder and is rejected like an empty name.
    ''' </summary>
    Private Sub AddGroupMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddGroupMenuItem.Click
        Try
            Dim groupName As String = Trim(NewGroupName.Text)
            If groupName <> "" And groupName <> "enter group name" Then
                If Directory.Exists(MyGblDataDirectory & "\" & groupName) Then : MsgBox("That group name already exists!")
                    Exit Sub
                End If
                System.IO.Directory.CreateDirectory(MyGblDataDirectory & "\" & groupName)
                ' Inserting at Count-2 keeps the trailing two groups last. With 5 groups, the new
                ' one goes to index 3, and the old indices 3 and 4 move to 4 and 5.
                UBar.Groups.Insert(UBar.Groups.Count - 2).Text = groupName
                ' After the insert Count has grown by one, so Count-3 is the new group: 6 - 3 = 3
                ' in the example above.
                UBar.Groups.Item(UBar.Groups.Count - 3).ItemSettings.AppearancesSmall.Appearance.BorderColor = Color.Transparent
                ' Restoring the placeholder means pressing the menu item again without typing is
                ' refused by the check above.
                NewGroupName.Text = "enter group name"
            Else
                MsgBox("Please enter a name for the new group!")
                Exit Sub
            End If
        Catch exp As Exception
            errSM.ErrorCaller = "CollectAsst:Adding Group" & exp.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        AboutBox.Visible = False
    End Sub

    ''' <summary>
    ''' Closing the name/password panel also disables UBEnter, so Enter cannot act on a hidden
    ''' prompt.
    ''' </summary>
    Private Sub UBCancelName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBCancelName.Click
        UGBPassword.Visible = False
        UBEnter.Enabled = False
    End Sub

   
    ''' <summary>
    ''' Sends "Sort" to the first MDI child that reports holding MyRecentCollectionName; if no child
    ''' matches, nothing happens.
    ''' </summary>
    Private Sub btnSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSort.Click

        For Each ndwin As DisplayWin.DisplayWin In Me.MdiChildren
            Try
                Dim retrn As Boolean = ndwin.CheckContents(MyRecentCollectionName)
                If retrn = True Then
                    ' This assignment converts the window to DisplayCollect. A matching child of
                    ' another type throws here, is reported, and the loop moves on to the next
                    ' child.
                    Dim NewWindow As DisplayCollect.DisplayCollect = ndwin
                    NewWindow.DisplaySortFind("Sort")
                    Exit For
                End If
            Catch exp As Exception
                errSM.ErrorCaller = "Displaying Sort" & exp.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try
        Next
    End Sub
    Private Sub UBAsstHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UEGNewUser.Visible = False
    End Sub
    ''' <summary>
    ''' Opens the find view on the window holding the recent collection and loads its search
    ''' collectibles. A new search window opens only when no child matched.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim searchWinOpen As Boolean = False
        For Each ndwin As DisplayWin.DisplayWin In Me.MdiChildren
            Try
                Dim retrn As Boolean = ndwin.CheckContents(MyRecentCollectionName)
                If retrn = True Then
                    Dim NewWindow As DisplayCollect.DisplayCollect = ndwin ' Set window to current child
                    NewWindow.DisplaySortFind("Find")
                    ' The flag is set only after DisplaySortFind returns. If that call throws, the
                    ' loop keeps looking and may end by opening a new search window.
                    searchWinOpen = True
                    NewWindow.LoadSearchCollectibles(RecentCollectionType)
                    Exit For
                End If
            Catch exp As Exception
                errSM.ErrorCaller = "Displaying Find" & exp.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try
        Next
        If searchWinOpen = False Then
            OpenNewSearchWindow()
        End If
    End Sub
    ''' <summary>
    ''' Reuses the password panel as a name prompt: the password box is hidden and the new-name box
    ''' is shown and focused.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        UGBPassword.Visible = True
        UTEPass.Visible = False
        UTENewName.Visible = True
        UTENewName.Focus()
        UBEnter.Enabled = True
        UGBPassword.Text = "Enter a name for the new collection"
    End Sub

    ''' <summary>
    ''' Prints the collection in the matching window, or falls back to the detailed all-collections
    ''' print.
    ''' </summary>
    Private Sub UBGuideNewCollection_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBGuideNewCollection.Click
        Dim printCollect As Boolean
        For Each ndwin As DisplayWin.DisplayWin In Me.MdiChildren
            Try
                ' printCollect keeps the last CheckContents result, so with no MDI children it
                ' stays False and the fallback runs.
                printCollect = ndwin.CheckContents(MyRecentCollectionName)
                If printCollect = True Then
                    Dim NewWindow As DisplayCollect.DisplayCollect = ndwin ' Set window to current child
                    NewWindow.PrintCurrentCollection("Current Collection")
                    Exit For
                End If
            Catch exp As Exception
                errSM.ErrorCaller = "Printing current collection" & exp.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try
        Next
        If printCollect = False Then
            ' The fallback needs a collection type, so an empty type is replaced by
            ' myFirstCollectible.
            If Trim(MyRecentCollectionType) = "" Then
                MyRecentCollectionType = myFirstCollectible
            End If
            PrintMenuActivate("All Collections (Detailed)")
        End If
    End Sub

   
    ''' <summary>
    ''' Rebuilds the "Standard" and "Database" entries of Coin.rpt from CoinStd.rpt in the Video
    ''' folder. Matching records are removed from Coin.rpt, then each matching record of CoinStd.rpt
    ''' is appended to it.
    ''' </summary>
    Private Sub ResetStandardFormats()
        Dim recCnt As Integer
        Try
            ' ReDim sizes by upper bound, so RepHeader gets 5 slots and each RepPL array gets 33.
            ReDim V8ListingRecord.RepHeader(4)
            ReDim V8ListingRecord.RepFooter(2)
            ReDim V8ListingRecord.RepColors(8)
            ReDim V8ListingRecord.RepPLLength(32)
            ReDim V8ListingRecord.RepPLRec(32)
            ReDim V8ListingRecord.RepPLIndex(32)
            ReDim V8ListingRecord.RepPLFormat(32)
            ReDim V8ListingRecord.RepPLCap(32)
            ReDim V8ListingRecord.RepPLFType(32)
            ReDim V8ListingRecord.RepPLComboIndex(32)
            ReDim V8ListingRecord.RepPLColor(32)
            ReDim V8ListingRecord.RepPLAlignment(32)
            Dim addnew, addstdMedal As Boolean
            addnew = False
            addstdMedal = False

            With V8ListingFormat
                .MainDir = MyGblMainDirectory & "Video\"
                .FileName = "Coin"
                .FileExt = ".rpt"
            End With
            V8ListingFormat.DB_ListFmtDBInit()

            With V8ListingFormatStd
                .MainDir = MyGblMainDirectory & "Video\"
                .FileName = "CoinStd"
                .FileExt = ".rpt"
            End With
            V8ListingFormatStd.DB_ListFmtDBInit()
            ' Walking backward from the last record keeps the indices still to be visited valid if
            ' DeleteRec shifts later records down. Records 0 to 2 are never examined in either
            ' loop.
            For recCnt = V8ListingFormat.DBInfo.DBNumRecords - 1 To 3 Step -1
                V8ListingFormat.DBFileGet(recCnt)
                V8ListingRecord = V8ListingFormat.ListFmtDBRec
                If Trim(V8ListingRecord.RepName) = "Standard" Then
                    V8ListingFormat.DeleteRec(recCnt)
                End If
                If Trim(V8ListingRecord.RepName) = "Database" Then
                    V8ListingFormat.DeleteRec(recCnt)
                End If
            Next
            For recCnt = 3 To V8ListingFormatStd.DBInfo.DBNumRecords - 1
                V8ListingFormatStd.DBFileGet(recCnt)
                V8ListingRecord = V8ListingFormatStd.ListFmtDBRec
                If Trim(V8ListingRecord.RepName) = "Standard" Or Trim(V8ListingRecord.RepName) = "Database" Then
                    ' Records are appended to V8ListingFormat, so the standard file is only read.
                    V8ListingFormat.AddRec(V8ListingRecord)
                End If
            Next
        Catch exp As Exception
            'users may have no Sheets Formats 
        End Try
    End Sub
    ''' <summary>
    ''' Walks each file in the current group folder whose name ends in "cl8" and opens it as a
    ''' collection. It aligns the header type with the known collectible types in UDSCollectibles
    ''' and writes back its record count.
    ''' </summary>
    Private Sub ValidateAllCollections()
        Dim knownCollectibleType As Boolean
        Dim iCount As Integer
        Dim numRecs As Long
        Dim countA As Integer
        Dim collectibleName, collectibleType, collectType, fileExt As String
        Dim collectFile As DBSupportV8.CollScreenDB
        Dim collectHeader As DBSupportV8.V5DB0.CollectHeaderDBRecord
        Dim RepairDBFileInfo As FileInfo
        Dim RepairDBFileSize As Long
        Try
            Dim collectibleFiles As New ArrayList
            Dim collect As New DBSupportV8.V5DB0
            'currently, only cl8 files are being checked
            collectHeader = Nothing
            ' The header starts with arrays of 5, 5, 16, 32 and 32 slots before the header is read
            ' from each file.
            collectHeader.CollectSortNames = New String(4) {}
            collectHeader.CollectSortNums = New Integer(4) {}
            collectHeader.CollectPars = New Double(15) {}
            collectHeader.CollectParameters = New String(31) {}
            collectHeader.CollectTotals = New Double(31) {}
            collectFile = New DBSupportV8.CollScreenDB
            collectibleFiles = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(Trim(MyGblDataDirectory) & MyCurrentGroupFolder & "\"))
            Try
                For iCount = 0 To collectibleFiles.Count - 1
                    collectibleName = My.Computer.FileSystem.GetName(collectibleFiles.Item(iCount))
                    ' This takes the last three characters and compares them case-sensitively, so
                    ' "CL8" is skipped, and so is a shorter name.
                    fileExt = Microsoft.VisualBasic.Right(collectibleName, 3)
                    If fileExt <> "cl8" Then
                        Continue For
                    End If
                    'collection files need to be opened to check collection
                    collectibleName = Microsoft.VisualBasic.Mid(collectibleName, 1, Len(collectibleName) - 4)
                    'match collectible to actual collectible type
                    With collect
                        .MainDir = MyGblDataDirectory & MyCurrentGroupFolder & "\"
                        .FileName = collectibleName
                        .FileExt = ".cl8"
                    End With
                    collect.DB_V5CB0DBInit()
                    collect.DBFileGetHdr()
                    collectHeader = collect.CollectHeaderDBRec
                    knownCollectibleType = False
                    'see if the collectible has an actual type and match it to collection
                    collectibleType = Trim(collectHeader.CollectibleTypeName)
                    collectType = Trim(collectHeader.CollectType)
                    ' With exactly one known collectible type, every collection is forced to that
                    ' type without prompting. Both type fields are overwritten and the header is
                    ' written back.
                    If UDSCollectibles.Rows.Count = 1 Then
                        If Trim(UDSCollectibles.Rows(0).GetCellValue(0)) <> collectType Then
                            collectHeader.CollectibleTypeName = Trim(UDSCollectibles.Rows(0).GetCellValue(0))
                            collectHeader.CollectType = Trim(UDSCollectibles.Rows(0).GetCellValue(0))
                            collect.DBFilePutHdr(collectHeader)
                        End If
                    Else
                        knownCollectibleType = False
                        For countA = 0 To UDSCollectibles.Rows.Count - 1
                            If Trim(UDSCollectibles.Rows(countA).GetCellValue(0)) = collectType Then
                                knownCollectibleType = True
                                Exit For
                            End If
                        Next
                        ' An unknown type stops the whole run at this file. Its name is saved in
                        ' RepairFileName, the panel becomes a type prompt, and files after it are
                        ' not checked.
                        If knownCollectibleType = False Then
                            RepairFileName = collectibleName
                            UGBPassword.Visible = True
                            UBEnter.Enabled = True
                            UTEPass.Visible = False
                            UTENewName.Visible = False
                            UGBPassword.Text = "Select the Collectible Type for Collection " & collectibleName
                            Exit Sub
                        End If
                    End If
                    numRecs = collect.DBInfo.DBNumRecords
                    ' A stored count of zero is replaced by an estimate from the file length. For
                    ' example, a 76048-byte file gives (76048 - 32592) / 21728 = 2, times 2 plus 4
                    ' = 8.
                    If numRecs = 0 Then
                        RepairDBFileInfo = My.Computer.FileSystem.GetFileInfo(collectibleFiles.Item(iCount))
                        RepairDBFileSize = RepairDBFileInfo.Length
                        ' "/" is floating division, and the result is rounded when stored in the
                        ' Long. A 42592-byte file gives 4.92, stored as 5.
                        numRecs = ((RepairDBFileSize - 32592) / 21728) * 2 + 4

                    End If
                    ' Every file that reaches this point has its count written back, including
                    ' ones whose stored count was nonzero.
                    collect.SetNumRecords((numRecs))
                Next
            Catch exp As Exception
                errSM.ErrorCaller = "CollectAsst:Totals and Status Bar Update" & exp.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try
        Catch exp As Exception
            errSM.ErrorCaller = "CollectAsst: ValidateCollectibles"
            errSM.DisplaySilentMsg(ErrorMsg.ErrorMsg.msError, ErrorMsg.ErrorMsg.msShow)
        End Try
    End Sub
    ''' <summary>
    ''' Writes collectibleType into both type fields of the header of the .cl8 file named by
    ''' RepairFileName in the current group folder. ValidateAllCollections sets that name when it
    ''' meets an unknown type.
    ''' </summary>
    Private Sub FixHeader(ByVal collectibleType As String)
        Dim collectFile As String
        Dim collect As New DBSupportV8.V5DB0
        Dim collectHeader As DBSupportV8.V5DB0.CollectHeaderDBRecord
        collectHeader = Nothing
        collectHeader.CollectSortNames = New String(4) {}
        collectHeader.CollectSortNums = New Integer(4) {}
        collectHeader.CollectPars = New Double(15) {}
        collectHeader.CollectParameters = New String(31) {}
        collectHeader.CollectTotals = New Double(31) {}
        Try
            collectFile = RepairFileName
            'match collectible to actual collectible type
            With collect
                .MainDir = MyGblDataDirectory & MyCurrentGroupFolder & "\"
                .FileName = collectFile
                .FileExt = ".cl8"
            End With
            collect.DB_V5CB0DBInit()
            collect.DBFileGetHdr()
            collectHeader = collect.CollectHeaderDBRec
            collectHeader.CollectibleTypeName = collectibleType
            collectHeader.CollectType = collectibleType
            collect.DBFilePutHdr(collectHeader)
        Catch exp As Exception
            errSM.ErrorCaller = "CollectAsst:Fixing Collection Header" & exp.Message
            ' Unlike the validation errors, this failure is shown with DisplayMsg.
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub

 
    ''' <summary>
    ''' The clicked menu text is used as the file name, so an item labelled "Backup" loads
    ''' HowTo\Backup.rtf from the main directory.
    ''' </summary>
    Private Sub HowToToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles HowToToolStripMenuItem.DropDownItemClicked
        Dim helpItem As String = e.ClickedItem.Text
        UEGNewUser.Visible = True
        RTBHowTo.Visible = True
        RTBHowTo.LoadFile(MyGblMainDirectory & "\HowTo\" & helpItem & ".rtf")
    End Sub

    Private Sub MissingAllCollectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IntermittentErrorsDuringUseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CannotAddMoveItemsToASpecificCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' Keeps only the "Troubleshoot and Repair" window: every other MDI child is closed and a
    ''' matching one is refocused. When none exists, a V8Pref window is created, given the current
    ''' user and window settings, and wired to this form.
    ''' </summary>
    Private Sub AutoRepairToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoRepairToolStripMenuItem.Click
        Dim findFound As Boolean = False
        UEGNewUser.Visible = False
        Try
            ' MdiChildren returns an array, so closing children inside the loop does not disturb
            ' the enumeration.
            For Each ndwin As DisplayWin.DisplayWin In Me.MdiChildren
                Dim retrn As Boolean = ndwin.CheckContents("Troubleshoot and Repair")
                If retrn = True Then
                    findFound = True
                    ndwin.ReOpen = True
                    ndwin.Focus()
                Else
                    ndwin.Close()
                End If
            Next
            If findFound = False Then
                Dim fWin1 As New UserPreferences.V8Pref
                fWin1.MdiParent = Me
                fWin1.Text = "Troubleshoot and Repair"
                fWin1.Contents = "Troubleshoot and Repair"
                fWin1.Group = "User Preferences"
                fWin1.CurrentUser = MyCurrentUser
                fWin1.CurrentUserIndex = MyCurrentUserIndex
                fWin1.WindowHeight = BigHeight
                fWin1.WindowWidth = BigWidth
                fWin1.WindowSplit = CurrentDBPrefRec.WindowSplitter
                fWin1.ValueState = CurrentDBPrefRec.ValueTableState
                fWin1.ReOpen = False
                fWin1.GblDataDirectory = MyGblDataDirectory
                fWin1.MainDir = MyGblMainDirectory
                ' The window's events call back into this form: ValidateCollections runs
                ' ValidateAllCollections and AddStandardFormat runs ResetStandardFormats. Both
                ' UpdateGlobalPreferences and UpdateUI run UpdateCurrentPreferences.
                AddHandler fWin1.ValidateCollections, AddressOf ValidateAllCollections
                AddHandler fWin1.UpdateGlobalPreferences, AddressOf UpdateCurrentPreferences
                AddHandler fWin1.UpdateUI, AddressOf UpdateCurrentPreferences
                AddHandler fWin1.UpdateUbarColor, AddressOf ChangeSelectorColor
                AddHandler fWin1.AddStandardFormat, AddressOf ResetStandardFormats
                AddHandler fWin1.DisplayWeb, AddressOf ShowWebPage
                AddHandler fWin1.ReNumber, AddressOf AutoNumber
                AddHandler fWin1.UpdateUserMenu, AddressOf UpdateUserList
                fWin1.Show()
            End If
        Catch exp As Exception

        End Try
    End Sub
    Private Sub CheckForMobileDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Offers to merge only when the file from the mobile app exists in the main directory's
        ' transfer folder.
        If System.IO.File.Exists(MyGblMainDirectory & "\transfer\CAAllCollectionsFromMobile.txt") Then
            Dim mergeIn As Integer = MsgBox("Mobile Data Found, Do you wish us to merge with data in Collector's Assistant?", MsgBoxStyle.YesNo)
            If mergeIn = MsgBoxResult.Yes Then
                reconcileImportedData()
            End If
        Else
            MsgBox("No Data found from Collector's Assistant Mobile")
        End If

    End Sub

    ''' <summary>
    ''' Loads the comma-separated transfer file into UDSImport and shows the import panel, one row
    ''' per line read.
    ''' </summary>
    Private Sub reconcileImportedData()
        '' Open a file for reading
        Try
            UEGImport.Visible = True
            Using importReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(MyGblMainDirectory & "\transfer\CAAllCollectionsFromMobile.txt")
            importReader.TextFieldType = FileIO.FieldType.Delimited
            importReader.SetDelimiters(",")
            Dim currentRow As String()
            ' Loop through rows in the file until the end is hit.
            Dim colField As String
            Dim row As Integer = 0
            Dim fieldCount As Integer = 0
            UDSImport.Band.Reset()
            While Not importReader.EndOfData
                Try
                    currentRow = importReader.ReadFields()
                    ' The first line sets the column count and also becomes a data row. For
                    ' example, "a,b,c" yields columns "column 0" to "column 2" and a first row of
                    ' a, b and c.
                    If row = 0 Then
                        For Each colField In currentRow
                            UDSImport.Band.Columns.Add("column " & Format(fieldCount, "General Number"))
                            fieldCount = fieldCount + 1
                        Next
                    End If
                    row = row + 1
                    UDSImport.Rows.Add()
                    fieldCount = 0
                    ' Fields are placed by position, so each line is expected to have no more
                    ' fields than the first.
                    For Each colField In currentRow
                        UDSImport.Rows(UDSImport.Rows.Count - 1).SetCellValue(fieldCount, colField)
                        fieldCount = fieldCount + 1
                    Next
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                End Try
            End While
            End Using
        Catch ex As Exception
            ' Any other failure, including a missing file, ends the import with this message.
            MsgBox("Import requires a tab delimited text file named import.txt located in the folder c:\CollectorAssistant\")
        End Try
    End Sub
    ''' <summary>
    ''' Clears MyRecentCollectionName and closes every MDI child, then runs the shared collection
    ''' procedure in "Export To Mobile" mode with the type set to "Coin".
    ''' </summary>
    Private Sub ExportDataToMobileDevicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            For Each ndwin As DisplayWin.DisplayWin In Me.MdiChildren
                MyRecentCollectionName = ""
                ndwin.Close()
            Next
            MyRecentCollectionType = "Coin"
            CollectionProcCommon("Export To Mobile")
        Catch exp As Exception

        End Try
    End Sub
End Class
