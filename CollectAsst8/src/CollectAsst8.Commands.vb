Imports System.Math
Imports DBSupportV8.HistoryDB
Imports DBSupportV8.Defaults
Imports Infragistics.Win.UltraWinExplorerBar
Imports System.Windows.Forms.VisualStyles
Imports System.Web
Imports Infragistics.Win
Imports System.IO


Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

    '*** Data Directories ***
    '****

    'Location Identifiers (Displays current Image and Record Number on the DisplayCollect Form)

    ''' <summary>
    ''' Opens the window for Caller, or reuses one already showing it. The loop has no Exit For, so
    ''' every matching child is refocused. Each MDI child must be a DisplayWin. Any other type makes
    ''' the For Each conversion throw, and the outer Catch reports it.
    ''' </summary>
    Private Sub CollectionProcCommon(ByVal Caller As String)
        Dim Proced As Boolean = False

        Try
            'Test to see if we are already displaying it.
            For Each MyDispWin As DisplayWin.DisplayWin In Me.MdiChildren
                Dim CheckVal As Boolean
                Try
                    CheckVal = MyDispWin.CheckContents(Caller)
                    If CheckVal = True Then
                        ' A reused Historical Values window is rerun with the current record
                        ' number and collection type, so it reflects the present selection instead
                        ' of the one it opened with.
                        If Caller = "Historical Values" Then
                            Dim colProc As CollectionProcessing.CollectionProcessing
                            colProc = CType(MyDispWin, CollectionProcessing.CollectionProcessing)
                            colProc.PrinterName = MyPrinter
                            colProc.ProcHistoricalValues(CStr(currentCoinNum), MyRecentCollectionType)
                            colProc.GroupFolder = MyCurrentGroupFolder
                            Proced = True
                            colProc.ReOpen = True
                            colProc.Focus()
                        Else
                            MyDispWin.ReOpen = True
                            Proced = True
                            MyDispWin.Focus()
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next

            'If it is not open then again macro selecting.

            If Proced = False Then
                'Instantiate CollectionProcessing Window
                Select Case Caller
                    ' Both planning captions share one InsureEstate window type, told apart by
                    ' Contents. When its summary event fires, the sidebar data is repopulated.
                    Case "Insurance Planning", "Estate Planning"
                        Dim MyInsureEstate As New InsureEstate.InsureEstate
                        MyInsureEstate.MdiParent = Me
                        MyInsureEstate.Text = Caller
                        MyInsureEstate.Contents = Caller
                        MyInsureEstate.MainDir = MyGblMainDirectory
                        MyInsureEstate.Group = "Menu"
                        MyInsureEstate.ReOpen = False
                        MyInsureEstate.UserIndex = MyCurrentUserIndex
                        MyInsureEstate.GblMainDirectory = MyGblMainDirectory
                        MyInsureEstate.GblDataDirectory = MyGblDataDirectory
                        AddHandler MyInsureEstate.InsureEstateSummary, AddressOf PopulateCollectionData
                        MyInsureEstate.Show()
                        Exit Sub
                    Case Else
                        Dim MyCollectionProcessing As New CollectionProcessing.CollectionProcessing
                        MyCollectionProcessing.MdiParent = Me
                        MyCollectionProcessing.Text = Caller
                        MyCollectionProcessing.Contents = Caller
                        MyCollectionProcessing.MainDir = MyGblMainDirectory
                        MyCollectionProcessing.Group = "Menu"
                        MyCollectionProcessing.ReOpen = False
                        MyCollectionProcessing.UserIndex = MyCurrentUserIndex                 ' Input Current User Number into CollectionProcessing Window
                        MyCollectionProcessing.PrinterName = MyPrinter                         'Set CollectionProcessing Window to the current printer name
                        MyCollectionProcessing.GroupFolder = MyCurrentGroupFolder
                        MyCollectionProcessing.SpotGold = CurrentDBPrefRec.DefSpotGold                       ' Input the Spot Price of Gold into CollectionProcessing Window
                        MyCollectionProcessing.SpotSilver = CurrentDBPrefRec.DefSpotSilver         ' Input the Spot Price of Silver into CollectionProcessing Window
                        MyCollectionProcessing.SpotPlatinum = CurrentDBPrefRec.DefSpotPlatinum      'Input the Spot Price of Platinum into CollectionProcessing Window
                        MyCollectionProcessing.SpotPalladium = CurrentDBPrefRec.DefSpotPalladium       'Input the Spot Price of Palladium into CollectionProcessing Window
                        MyCollectionProcessing.AltLowerValue = CurrentDBPrefRec.DefAltVal(0)                    'Input the Alternative Lower Value for Coin Values into CollectionProcessing Window
                        MyCollectionProcessing.AltBullionValue = CurrentDBPrefRec.DefAltVal(1)              'Input the Alternative Bullion Value for Coin Values into CollectionProcessing Window
                        MyCollectionProcessing.AltFaceValue = CurrentDBPrefRec.DefAltVal(2)                     'Input the Alternative Face Value for Coin Values into CollectionProcessing Window
                        MyCollectionProcessing.AltBullionFirst = CurrentDBPrefRec.DefAltVal(3)   'Input the Alternative Bullion value before Collectible for Collectible Values into CollectionProcessing Window
                        MyCollectionProcessing.ValueUpdateMode = CurrentDBPrefRec.DefUpdateValuesMode
                        MyCollectionProcessing.CollectibleType = MyRecentCollectionType
                        ' An empty recent collection type falls back to "Coin".
                        If MyCollectionProcessing.CollectibleType = "" Then
                            MyCollectionProcessing.CollectibleType = "Coin"
                        End If
                        ' Historical Values starts from the current record. Every other caller
                        ' starts from the stored highest unique ID, and the UpdateUniqueMax
                        ' handler writes the new maximum back.
                        If Caller = "Historical Values" Then
                            MyCollectionProcessing.StartNum = currentCoinNum
                        Else
                            MyCollectionProcessing.StartNum = CurrentDBPrefRec.DefUniqueItemMax       ' Launch CollectionProcessing Window to get the highest assigned Unique ID Number
                        End If
                        MyCollectionProcessing.PrefixMode = CurrentDBPrefRec.DefAutoPrefix
                        MyCollectionProcessing.GblMainDirectory = MyGblMainDirectory
                        MyCollectionProcessing.GblDataDirectory = MyGblDataDirectory
                        MyCollectionProcessing.Version = ActualVersion
                        AddHandler MyCollectionProcessing.ProcessingCompleted, AddressOf PostProcessUpdate
                        AddHandler MyCollectionProcessing.UpdateUniqueMax, AddressOf UpdateUserPrefMax
                        MyCollectionProcessing.Show()
                        Exit Sub
                End Select
            End If
        Catch ex As Exception
            ' The message is appended directly after the caller name, with no separator.
            errSM.ErrorCaller = "CollectAsst:CollectionProcCommon" & ex.Message
            errSM.DisplaySilentMsg(ErrorMsg.ErrorMsg.msError, ErrorMsg.ErrorMsg.msShow)
        End Try
    End Sub

    Private Sub UpdateCommon()
        Dim Proced As Boolean = False

        Try
            'Test to see if we are already displaying it.
            For Each MyDispWin As DisplayWin.DisplayWin In Me.MdiChildren
                Dim CheckVal As Boolean
                Try
                    CheckVal = MyDispWin.CheckContents("Update Manager")
                    If CheckVal = True Then
                        MyDispWin.ReOpen = True
                        Proced = True
                        MyDispWin.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next

            'If it is not open then again macro selecting.

            If Proced = False Then
                Dim MyUpdate As New Updates.Updates
                MyUpdate.MdiParent = Me
                MyUpdate.Text = "Update Manager"
                MyUpdate.Contents = "Update Manager"
                MyUpdate.Group = "Menu"
                MyUpdate.ReOpen = False
                MyUpdate.MainDir = MyGblMainDirectory
                AddHandler MyUpdate.DisplayWebSub, AddressOf GetSubscriptions
                MyUpdate.Show()
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub CollectAsst8_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        Try
            ' Position is saved only after a user's preferences have loaded, so moves before then
            ' cannot overwrite a stored record. Move fires repeatedly while dragging, and each
            ' event writes the record.
            If PassedPrefLoad = True Then
                CurrentDBPrefRec.DefULX = Me.Left
                CurrentDBPrefRec.DefULY = Me.Top
                CurrentDBPrefs.DBFilePut(MyCurrentUserIndex, CurrentDBPrefRec)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Move, this has no PassedPrefLoad check, so it writes to whatever MyCurrentUserIndex
    ''' holds at the time.
    ''' </summary>
    Private Sub CollectAsst8_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Try
            CurrentDBPrefRec.DefWidth = Me.Width
            CurrentDBPrefRec.DefHeight = Me.Height
            CurrentDBPrefs.DBFilePut(MyCurrentUserIndex, CurrentDBPrefRec)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' CurrentFileName holds the group name captured in GroupRemoving. MyGblDataDirectory must end
    ''' with a separator because the path is joined without one. The blank-directory check keeps a
    ''' bare group name from resolving as a relative path. A non-empty folder throws, the error is
    ''' swallowed and the folder stays.
    ''' </summary>
    Private Sub UBar_RemovedGroup(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Handles UBar.GroupRemoved

        Try
            If My.Computer.FileSystem.DirectoryExists(MyGblDataDirectory & Trim(Me.CurrentFileName)) = True And Trim(MyGblDataDirectory) <> "" Then
                My.Computer.FileSystem.DeleteDirectory(MyGblDataDirectory & CurrentFileName, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
            End If
        Catch ex As Exception
        End Try

    End Sub


    Private Sub UBar_RemovingGroup(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.CancelableGroupEventArgs) Handles UBar.GroupRemoving
        ' CurrentFileName identifies the Group that is being removed

        Try
            ' Set before the count check so GroupRemoved knows which folder to delete.
            CurrentFileName = e.Group.Text
            ' How many items are in this group?
            If e.Group.Items.Count <> 0 Then
                ' If there are items do not remove them
                MsgBox("Cannot remove this group as it is not empty!")
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UBar_GroupEnteringEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.CancelableGroupEventArgs) Handles UBar.GroupEnteringEditMode
        ' Task Performed: A group is about to be renamed
        Dim GroupText As String
        Try
            GroupText = e.Group.Text
            Select Case GroupText
                ' The message cancels editing, so a built-in group keeps its name and folder.
                Case "My Collections", "My Home Inventory", "User Preferences"
                    MsgBox("You cannot change the group name of the My Collections, My Home Inventory, or User Preferences groups!")
                    CurrentFileName = GroupText
                    e.Cancel = True
                Case Else
                    CurrentFileName = e.Group.Text
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UBar_GroupExitedEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Handles UBar.GroupExitedEditMode
        ' Task Performed: Renames the Directory on the disk drive
        ' CurrentFileName is the original Directory name before the Exit Edit Mode
        Try
            If Trim(e.Group.Text) <> "" And Trim(e.Group.Text) <> CurrentFileName Then


                ' Check to make sure the directory does not exist if it exists error out
                If My.Computer.FileSystem.DirectoryExists(MyGblDataDirectory & Trim(e.Group.Text)) = True Then
                    MsgBox("Group already exists, please select another!", MsgBoxStyle.OkCancel)
                    e.Group.Text = CurrentFileName
                Else
                    ' Rename the group.
                    Select Case Trim(e.Group.Text)
                        Case "My Collections", "My Home Inventory", "User Preferences"
                            e.Group.Text = CurrentFileName
                        Case Else
                            ' RenameDirectory takes only the new name, not a full path.
                            ' CurrentFileName is the old folder name saved on entering edit mode.
                            My.Computer.FileSystem.RenameDirectory(MyGblDataDirectory & CurrentFileName, Trim(e.Group.Text))
                    End Select
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub UBar_ItemEnteringEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.CancelableItemEventArgs) Handles UBar.ItemEnteringEditMode
        ' Task Performed: A new file name is being defined
        ' CurrentFileName - will hold the complete file path of the collection being renamed
        Dim GroupText As String
        Dim ChildWindow As DisplayWin.DisplayWin

        Try
            GroupText = e.Item.Group.Text
            'This is the old item name, if there is a need to change the name of the Collection we need to be able to find the old one to find the old name.
            OldName = e.Item.Text

            Try
                ' Close every open child window
                For Each ChildWindow In Me.MdiChildren
                    MyRecentCollectionName = ""
                    ChildWindow.Close()
                Next
                'We are renaming so set true.
                Me.RenameActive = True

                ' Get the complete path name of the item (collection)
                ' being renamed and assign this name to CurrentFileName
                Select Case GroupText
                    Case "My Collections"
                        ' Both branches build the same path. For group folder "Coins" and item
                        ' "Silver" the file is the data directory followed by "Coins\Silver.cl8".
                        Me.CurrentFileName = MyGblDataDirectory & MyCurrentGroupFolder & "\" & e.Item.Text & ".cl8"
                    Case Else
                        Me.CurrentFileName = MyGblDataDirectory & MyCurrentGroupFolder & "\" & e.Item.Text & ".cl8"
                End Select
            Catch ex As Exception
            End Try
        Catch ex2 As Exception

        End Try
    End Sub

    Private Sub UBar_ItemExitedEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UBar.ItemExitedEditMode
        ' Task Performed: A file has been renamed using Windows stardard editing
        ' CurrentFileName is the original path of the file
        Try

            ' A rename is applied only after ItemEnteringEditMode has set RenameActive. Otherwise,
            ' or when the new name is blank, the old name is restored.
            If Me.RenameActive Then
                If Trim(e.Item.Text) <> "" Then
                    e.Item.Text = Trim(e.Item.Text)
                    ' RenameFile takes a bare file name, so the ".cl8" extension is added back
                    ' here.
                    My.Computer.FileSystem.RenameFile(CurrentFileName, Trim(e.Item.Text) & ".cl8")
                Else
                    e.Item.Text = Me.OldName
                End If
            Else
                e.Item.Text = Me.OldName
            End If


        Catch ex As Exception
            ' The file keeps its old name (for example the new name is taken), and so does the item.
            e.Item.Text = Me.OldName
        End Try

    End Sub
    Private Sub UBar_ItemRemoving(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.CancelableItemEventArgs) Handles UBar.ItemRemoving
        ' Task Performed: Deletes the File on the Disk Drive
        Dim GroupText As String

        Try

            GroupText = e.Item.Group.Text
            Select Case GroupText
                Case "Collection"
                    ' If the delete throws, the removal is cancelled and the item stays with its
                    ' file.
                    CurrentFileName = MyGblDataDirectory & MyCurrentGroupFolder & "\" & e.Item.Text & ".cl8"
                Case Else
                    CurrentFileName = MyGblDataDirectory & MyCurrentGroupFolder & "\" & e.Item.Text & ".cl8"
            End Select

            ' Delete the file, User said Delete so we Delete!
            My.Computer.FileSystem.DeleteFile(CurrentFileName)

        Catch ex As Exception
            e.Cancel = True
            errSM.ErrorCaller = "CollectAsst:Removing Collection" & ex.Message
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub


    Private Sub DisplayCollectorTools(ByVal ToolName As String)
        Dim Proced As Boolean = False

        Try
            'Test to see if we are already displaying it.
            For Each MyDispWin As DisplayWin.DisplayWin In Me.MdiChildren
                Dim CheckVal As Boolean
                Try
                    CheckVal = MyDispWin.CheckContents(ToolName)
                    If CheckVal = True Then
                        MyDispWin.ReOpen = True
                        Proced = True
                        MyDispWin.Focus()
                        ' Unlike the other openers, this stops at the first matching window.
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next

            If Proced = False Then
                Dim MyDispHugeGallery As New DisplayHugeGallery.DisplayHugeGallery
                MyDispHugeGallery.MdiParent = Me
                ' The title carries a prefix, but Contents holds only ToolName, since that is what
                ' CheckContents matches on.
                MyDispHugeGallery.Text = "Collector Image Libraries - " & ToolName
                MyDispHugeGallery.Contents = ToolName
                MyDispHugeGallery.Group = "Menu"
                MyDispHugeGallery.ReOpen = False
                MyDispHugeGallery.MainDir = MyGblMainDirectory
                MyDispHugeGallery.Version = ActualVersion
                MyDispHugeGallery.Show()
                Exit Sub
            End If

        Catch ex As Exception
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub

    Private Sub CoinTypeIdentificationMintMarkLocatorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoinTypeIdentificationMintMarkLocatorToolStripMenuItem.Click
        DisplayCollectorTools("Coin Type Identification")
    End Sub

    Private Sub CoinVarietyIdentificationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoinVarietyIdentificationToolStripMenuItem.Click
        DisplayCollectorTools("Coin Variety Identification")
    End Sub

    Private Sub TonedCoinImageGallertToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TonedCoinImageGallertToolStripMenuItem.Click
        DisplayCollectorTools("Toned Image Gallery")
    End Sub

    Public Sub PrintMenuActivate(ByVal eCaller As String)
        ' These captions and "Setup Printer" return without opening anything from here.
        If eCaller = "Saved QuickReports" Or eCaller = "Current Collection" Or eCaller = "Current Collection - Selected Items" Or eCaller = "2D Reports - Labels and Pictures" Or eCaller = "Summary and Graphics" Then
            Exit Sub
        End If

        If eCaller = "Setup Printer" Then
            Exit Sub
        End If
        Dim Proced As Boolean = False

        Try
            'Test to see if we are already displaying it.
            For Each MyDispWin As DisplayWin.DisplayWin In Me.MdiChildren
                Dim CheckVal As Boolean
                Try
                    ' All other captions share one "Collection Reports" window. An open one is
                    ' refocused with its title unchanged, even when a different caption was
                    ' clicked.
                    CheckVal = MyDispWin.CheckContents("Collection Reports")
                    If CheckVal = True Then
                        MyDispWin.ReOpen = True
                        Proced = True
                        MyDispWin.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next

            'If it is not open then again macro selecting.

            If Proced = False Then
                Dim MyCoinView As New DisplayCollect.DisplayCollect
                MyCoinView.MdiParent = Me
                MyCoinView.Text = eCaller
                MyCoinView.Contents = "Collection Reports"
                MyCoinView.Group = "Menu"
                MyCoinView.ReOpen = False
                MyCoinView.UserIndex = MyCurrentUserIndex
                MyCoinView.CollectibleType = Me.RecentCollectionType
                MyCoinView.GblMainDirectory = MyGblMainDirectory
                MyCoinView.MainDir = MyGblMainDirectory
                MyCoinView.GroupFolder = MyCurrentGroupFolder
                MyCoinView.GblDataDirectory = MyGblDataDirectory
                ' The window is given the current CollectionInfo object itself, not a copy made
                ' here.
                MyCoinView.CurrentCollectionInfo = Me.MyCollectionInfo
                MyCoinView.Version = ActualVersion
                MyCoinView.Show()
                Exit Sub
            End If
        Catch ex As Exception
            errSM.DisplayMsg(18, 2)
        End Try
    End Sub

    Public Sub PrintSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles PrintMenuItem.DropDownItemClicked

        ' Launch Print Menu option
        PrintMenuActivate(e.ClickedItem.Text)
    End Sub


    Private Sub SetupPrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupPrinterToolStripMenuItem.Click
        'PrintDialog control

        ' Set AllowSomePages = True to allow a page range in the PrintDialog box
        PrintDialog1.AllowSomePages = True

        ' Create the PrintDialog and allow the user to select a printer
        ' on the user's machine and the specific pages to print.
        PrintDialog1.ShowDialog()

        ' Set MyFromPage to the value selected by the user.
        MyFromPage = PrintDialog1.PrinterSettings.FromPage


        ' Set MyOrientation to the Landscape/Portrait setting selected by the
        ' user. 
        MyOrientation = PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape

        ' Set MyToPage to the value selected by the user.
        MyToPage = PrintDialog1.PrinterSettings.ToPage

        ' MyPrinter goes to CollectionProcessing windows created afterwards and to a reused
        ' Historical Values window. Windows already open keep their old printer.
        MyPrinter = PrintDialog1.PrinterSettings.PrinterName



    End Sub

    ''' <summary>
    ''' Appends one "User: " entry per user record without clearing existing items. CurrentDBPrefRec
    ''' is left holding the last record read.
    ''' </summary>
    Private Sub UpdateUserMenu()
        Dim I As Integer
        ' **** start of VIEW MENU ITEM ****
        '  **** Populate the View Menu with User Selection 
        Try
            CurrentDBPrefs.MainDir = MyGblMainDirectory
            CurrentDBPrefs.FileName = "UserPrefs"
            CurrentDBPrefs.FileExt = ".ms9"
            CurrentDBPrefs.DB_DefaultDBInit()

            ' Get the current number of user preference records in UserPrefs
            ' Loop thru UserPrefs records

            For I = 4 To (CurrentDBPrefs.DBInfo.DBNumRecords - 1)
                CurrentDBPrefs.DBFileGet(I)
                CurrentDBPrefRec = CurrentDBPrefs.DefaultDBRec

                ViewMenuItem.DropDownItems.Add("User: " & Trim(CurrentDBPrefRec.DefUserName))

            Next
            ' **** End of Populating View Menu Item ****
        Catch ex As Exception
        End Try
    End Sub

    Public Sub UserSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ViewMenuItem.DropDownItemClicked

        Dim usersList As New ArrayList()
        If Mid(e.ClickedItem.Text, 1, 6) <> "User: " Then Exit Sub
        ' Gives the record a four-element array (indices 0 to 3) to match the DefAltVal(0) to
        ' DefAltVal(3) reads in CollectionProcCommon. A record loaded below replaces the whole
        ' record.
        CurrentDBPrefRec.DefAltVal = New Boolean(3) {}
        ' **** start of VIEW MENU ITEM ****
        '  **** Capture the User Selection 
        Try
            ' Have we converted to DB yet?
            If File.Exists(MyGblMainDirectory & "UserPrefs.ms9") Then
                GoTo DBConverted
            Else
                ConversionAll.NewDirectory = MyGblMainDirectory
                ConversionAll.ConvertAll()
            End If
DBConverted:
            CurrentDBPrefs.MainDir = MyGblMainDirectory
            CurrentDBPrefs.FileName = "UserPrefs"
            CurrentDBPrefs.FileExt = ".ms9"
            CurrentDBPrefs.DB_DefaultDBInit()

            ' Get the current number of records in UserPrefs
            ' Loop thru UserPrefs records
            Dim I As Integer
            ' Records 0 to 3 are skipped, and user records start at index 4. The index of the
            ' matching record becomes MyCurrentUserIndex, which every later DBFilePut writes to.
            For I = 4 To (CurrentDBPrefs.DBInfo.DBNumRecords - 1)
                CurrentDBPrefs.DBFileGet(I)
                CurrentDBPrefRec = CurrentDBPrefs.DefaultDBRec

                ' Mid from position 7 drops the six-character "User: " prefix that UpdateUserMenu
                ' adds, so "User: Main" compares as "Main". Names longer than 99 characters are
                ' cut off here and will not match.
                If Mid(e.ClickedItem.Text, 7, 99) = Trim(CurrentDBPrefRec.DefUserName) Then
                    ' We need the Data directory here
                    MyGblDataDirectory = Trim(CurrentDBPrefRec.DefgblDataDir)
                    MyCurrentUser = Mid(e.ClickedItem.Text, 7, 99)
                    MyCurrentUserIndex = I
                    Exit For
                End If
            Next
            ' If no record matched, the loop leaves CurrentDBPrefRec holding the last record read
            ' and MyCurrentUserIndex unchanged, so the settings below come from that last record.
            If CurrentDBPrefRec.DefPassAct = True Then
                ' With a password set, only the password box is shown, and the size, position and
                ' collection loading below are skipped.
                Me.UTEPass.Visible = True
                Me.UTENewName.Visible = False
                Me.UGBPassword.Text = "Enter Password"
                Me.UGBPassword.Visible = True
                Me.UBEnter.Enabled = True
                Me.UTEPass.Focus()
            Else
                If CurrentDBPrefRec.DefClearOnAdd = True Then
                    Me.CFToolStripMenuItem1.Checked = True
                Else
                    Me.CFToolStripMenuItem1.Checked = False
                End If

                Me.Width = CInt(CurrentDBPrefRec.DefWidth)
                Me.Height = CInt(CurrentDBPrefRec.DefHeight)
                ' Negative saved coordinates are clamped to 0 so the window cannot open past the
                ' left or top edge. Width and height are applied unchecked. Setting Left writes the
                ' record (Move), so the stored top is read first.
                Dim SavedULY As Long = CurrentDBPrefRec.DefULY
                If CurrentDBPrefRec.DefULX >= 0 Then
                    Me.Left = CInt(CurrentDBPrefRec.DefULX)
                Else
                    Me.Left = 0
                End If
                If SavedULY >= 0 Then
                    Me.Top = CInt(SavedULY)
                Else
                    Me.Top = 0
                End If

                BigHeight = CurrentDBPrefRec.WindowHeight
                BigWidth = CurrentDBPrefRec.WindowWidth
                PopulateCollectionData("f")
                ' This InsureEstate instance is never shown. It exists only to run
                ' UpdateAllEstateCombos against the selected user's directories.
                Dim MyInsureEstate As New InsureEstate.InsureEstate
                MyInsureEstate.GblDataDirectory = MyGblDataDirectory
                MyInsureEstate.GblMainDirectory = MyGblMainDirectory
                MyInsureEstate.UpdateAllEstateCombos()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
