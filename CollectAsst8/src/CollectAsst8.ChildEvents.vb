' Event handlers on the main MDI form that child windows and menus call back into. They rebuild
' the collection lists in the explorer bar from the files on disk, save window and numbering
' settings into the current user's preference record, and open or refocus child windows. They also
' show progress during data conversion and send commands through CollectionProcCommon.
' CurrentDBPrefRec, CurrentDBPrefs and MyCurrentUserIndex are shared by most handlers, so a record
' must be loaded, as UpdateCurrentPreferences or ULConvert_Click do, before any handler writes it
' back with DBFilePut. MyCollectionInfo keeps its parallel arrays indexed from slot 1, and every
' method that fills them keeps that layout.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports Database
Imports System.Math
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports InsureEstate

Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the item list of the active explorer bar group from the files in the current group
    ''' folder, listing only files that end in "cl8".
    ''' </summary>
    Private Sub RefreshGroupCollections(ByVal sender As Object)
        Try
            Dim index As Integer
            index = UBar.ActiveItem.Group.Index
            ' The last two groups are never refreshed here; only earlier groups hold collection
            ' files.
            If index >= 0 And index < UBar.Groups.Count - 2 Then
                Dim CollList As New ArrayList
                CollList = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(Trim(MyGblDataDirectory) & MyCurrentGroupFolder))
                MyCollectionInfo.CollCount = CollList.Count
                ' The arrays are sized by the count of all files, not just collection files, so
                ' they can have spare slots. Example: three files with two ".cl8" ones gives
                ' CollCount 3 and slots 0 to 3, with names in slots 1 and 2 only.
                ReDim MyCollectionInfo.CollNames(CollList.Count)
                ReDim MyCollectionInfo.CollSelected(CollList.Count)
                ReDim MyCollectionInfo.CollTotalCost(CollList.Count)
                ReDim MyCollectionInfo.CollTotalItems(CollList.Count)
                ReDim MyCollectionInfo.CollTotalValues(CollList.Count)
                UBar.Groups(index).Items.Clear()
                Dim ItemIndex As Integer = 0
                Dim i As Integer
                For i = 0 To CollList.Count - 1
                    Dim ItemName As String
                    ItemName = My.Computer.FileSystem.GetName(CType(CollList.Item(i), String))
                    Dim filetype As String
                    ' Takes the last three characters as the extension. A name shorter than three
                    ' characters makes Mid throw, and the outer Catch then ends the whole refresh.
                    filetype = Mid(ItemName, Len(ItemName) - 2, 3)
                    If filetype <> "cl8" Then Continue For
                    ' Drops the four-character extension and its dot, so "Coins.cl8" becomes
                    ' "Coins".
                    ItemName = Mid(ItemName, 1, Len(ItemName) - 4)
                    UBar.Groups(index).Items.Add()
                    UBar.Groups(index).Items.Item(ItemIndex).Text = ItemName
                    UBar.Groups(index).ItemSettings.AppearancesSmall.Appearance.BorderColor = Color.Transparent
                    ' ItemIndex only advances when all five slots are set, so bar items and array
                    ' slots stay matched as position n to slot n+1.
                    Try
                        MyCollectionInfo.CollNames(ItemIndex + 1) = ItemName
                        MyCollectionInfo.CollSelected(ItemIndex + 1) = True
                        MyCollectionInfo.CollTotalCost(ItemIndex + 1) = 0
                        MyCollectionInfo.CollTotalItems(ItemIndex + 1) = 0
                        MyCollectionInfo.CollTotalValues(ItemIndex + 1) = 0
                        ItemIndex = ItemIndex + 1
                    Catch ex As Exception

                    End Try
                Next i
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the window size, splitter position and value-table state into the loaded preference
    ''' record, then writes the record back at the current user's index.
    ''' </summary>
    Private Sub UpdateRememberSplit(ByVal Sender As Object, ByVal SplitPosition As Integer, ByVal ValueTableState As Boolean, ByVal WindowHeight As Long, ByVal WindowWidth As Long)
        CurrentDBPrefRec.WindowHeight = WindowHeight
        CurrentDBPrefRec.WindowWidth = WindowWidth
        CurrentDBPrefRec.WindowSplitter = SplitPosition
        CurrentDBPrefRec.ValueTableState = ValueTableState
        CurrentDBPrefs.DBFilePut(MyCurrentUserIndex, CurrentDBPrefRec)
    End Sub
    ''' <summary>
    ''' Opens the report generator child window, or refocuses it if one is already open. The lookup
    ''' key is the fixed Contents string.
    ''' </summary>
    Private Sub PrintLabelsStart(ByVal sender As Object, ByVal CollName As String, ByVal CollType As String)
        Dim FormExists As Boolean = False
        Try
            ' Each MDI child is cast to DisplayWin as the loop advances. A child of another type
            ' raises an exception outside the inner Try, and the outer Catch then ends the method
            ' without opening anything.
            For Each ChildForm As DisplayWin.DisplayWin In MdiChildren
                Try
                    Dim ContentEqual As Boolean = ChildForm.CheckContents("2D Report Generator")
                    If ContentEqual = True Then
                        With ChildForm
                            FormExists = True
                            .ReOpen = True
                            .Focus()
                        End With
                    End If
                Catch ex As Exception

                End Try
            Next
            If FormExists = False Then
                Dim SList As New PrintLabels.PrintLabels
                SList.MdiParent = Me
                SList.Text = "2D Report Generator"
                ' Contents must equal the string passed to CheckContents above, or a second call
                ' would open a duplicate window.
                SList.Contents = "2D Report Generator"
                SList.Group = "Menu"
                ' Margins come from the loaded preference record, so that record must already hold
                ' the current user's values.
                SList.TopMargin = CurrentDBPrefRec.DefFontMarginY
                SList.LeftMargin = CurrentDBPrefRec.DefFontMarginX
                SList.ReOpen = False
                SList.GblDataDirectory = MyGblDataDirectory
                SList.MainDir = MyGblMainDirectory
                SList.CurrentCollectible = Trim(CollType)
                SList.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows a picture in its own child window, keyed by file name, so each picture opens at most
    ''' one window and asking again only refocuses it.
    ''' </summary>
    Private Sub DisplayBigPicture(ByVal Sender As Object, ByVal FileName As String, ByVal Magnify As Double, ByVal Slot As Integer, ByVal CollectibleT As String)
        Dim FormExists As Boolean = False
        Try
            For Each ChildForm As DisplayWin.DisplayWin In MdiChildren
                Try
                    Dim ContentEqual As Boolean = ChildForm.CheckContents(FileName)
                    If ContentEqual = True Then
                        With ChildForm
                            FormExists = True
                            .ReOpen = True
                            .Focus()
                        End With
                    End If
                Catch ex As Exception

                End Try
            Next
            If FormExists = False Then
                Dim BigPictureForm As New ClassLibrary2.BigPicture
                BigPictureForm.MdiParent = Me
                BigPictureForm.Text = FileName
                BigPictureForm.Contents = Trim(FileName)
                BigPictureForm.Group = "Menu"
                BigPictureForm.ReOpen = False
                BigPictureForm.MagNum = Magnify
                BigPictureForm.SlotNum = Slot
                BigPictureForm.CollectibleType = CollectibleT
                BigPictureForm.MainDir = MyGblMainDirectory
                BigPictureForm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Values outside 0 to 100 leave the bar as it is while the message still updates. Example: -1
    ''' changes only the text.
    ''' </summary>
    Private Sub UpdateConversionStatus(ByVal Sender As Object, ByVal StatusMsg As String, ByVal PercentComplete As Integer)
        If PercentComplete >= 0 And PercentComplete <= 100 Then
            ProgBar1.Value = PercentComplete
            ProgBar1.Refresh()
        End If
        ULConvert.Text = StatusMsg & " - Please Wait"
        ULConvert.Refresh()
    End Sub
    ''' <summary>
    ''' Sets the starting number in memory only; nothing is saved here. The command string carries
    ''' the prefix, so "AB" becomes "Assign Inventory Code-AB".
    ''' </summary>
    Private Sub AutoNumber(ByVal StartNumber As Long, ByVal Prefix As String)
        CurrentDBPrefRec.DefUniqueItemMax = StartNumber
        CollectionProcCommon("Assign Inventory Code-" & Prefix)
    End Sub
    ''' <summary>
    ''' currentCoinNum must be set before the command runs, because CollectionProcCommon works from
    ''' that shared field.
    ''' </summary>
    Private Sub DisplayValueCharts(ByVal sender As Object, ByVal CoinNum As Long, ByVal Type As String)
        currentCoinNum = CoinNum
        CollectionProcCommon("Historical Values")
    End Sub
    Private Sub PassSelectedCoinID(ByVal sender As Object, ByVal CoinNum As Long)
        currentCoinNum = CoinNum
    End Sub
    Private Sub DisplayEstateSummary()
        CollectionProcCommon("Estate Summary")
    End Sub
    ''' <summary>
    ''' Unlike AutoNumber, this saves the new maximum to the preference file at once.
    ''' </summary>
    Private Sub UpdateUserPrefMax(ByVal LastMax As Long)
        Try
            CurrentDBPrefRec.DefUniqueItemMax = LastMax
            CurrentDBPrefs.DBFilePut(MyCurrentUserIndex, CurrentDBPrefRec)
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:Update User Max" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
    Private Sub UpdateUserList(ByVal NewName As String)
        ViewMenuItem.DropDownItems.Add("User: " & NewName)
    End Sub
    ''' <summary>
    ''' Rebuilds all collection data rather than only the named collection.
    ''' </summary>
    Private Sub GroupListUpdate(ByVal NewCollName As String)
        Try
            PopulateCollectionData("f")
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:Group List Update" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
    Private Sub PostProcessUpdate()
        Try
            PopulateCollectionData("f")
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:Post Process Update" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Under Option Strict Off, the Long values are narrowed to Integer for FromArgb, which packs
    ''' alpha, red, green and blue. A value outside the Integer range raises an overflow, and there
    ''' is no Catch here.
    ''' </summary>
    Private Sub ChangeSelectorColor(ByVal NewColor As Long, ByVal NewColor2 As Long)
        UBar.Appearance.BackColor = System.Drawing.Color.FromArgb(NewColor)
        StatusBar.Appearance.BackColor = System.Drawing.Color.FromArgb(NewColor2)
    End Sub
    ''' <summary>
    ''' The button captions take at most the first nine characters, so "United States Coin" gives
    ''' "Add United St".
    ''' </summary>
    Private Sub IDCollUpdate(ByVal sender As Object, ByVal CollectibleName As String)
        If UCECollectibleType.Visible = True Then
            UCECollectibleType.Text = CollectibleName
        End If
        btnAddCoin.Text = "Add " & Mid(CollectibleName, 1, 9)
        btnSort.Text = "Sort " & Mid(CollectibleName, 1, 9)
    End Sub
    ''' <summary>
    ''' Reloads the current user's preference record from the file "UserPrefs.ms9" in the main
    ''' directory.
    ''' </summary>
    Private Sub UpdateCurrentPreferences()
        ' DefAltVal is resized first, so it has slots 0 to 3 even when no record is read below.
        ReDim CurrentDBPrefRec.DefAltVal(3)
        Try
            CurrentDBPrefs.MainDir = MyGblMainDirectory
            CurrentDBPrefs.FileName = "UserPrefs"
            CurrentDBPrefs.FileExt = ".ms9"
            CurrentDBPrefs.DB_DefaultDBInit()
            ' Only indexes from 4 up to the last record are read. Any other index keeps the record
            ' already in memory.
            If MyCurrentUserIndex >= 4 And MyCurrentUserIndex < CurrentDBPrefs.DBInfo.DBNumRecords Then
                CurrentDBPrefs.DBFileGet(MyCurrentUserIndex)
                CurrentDBPrefRec = CurrentDBPrefs.DefaultDBRec
            End If
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:Preferences Update" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Moves a named collection item from one explorer bar group to another, matching both groups
    ''' by their caption.
    ''' </summary>
    Private Sub UpdateUBarGroup(ByVal SourceGroup As String, ByVal DestGroup As String, ByVal MoveCollectionName As String)
        Dim DestGroupPosition As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim ItemIndex As Integer
        Dim ListPosition As Integer
        Try
            ' If several groups share the destination caption, the last one wins.
            For ListPosition = 0 To UBar.Groups.Count - 1
                If UBar.Groups(ListPosition).Text = DestGroup Then
                    DestGroupPosition = UBar.Groups.Item(ListPosition)
                End If
            Next
            For ListPosition = 0 To UBar.Groups.Count - 1
                If UBar.Groups(ListPosition).Text = SourceGroup Then
                    For ItemIndex = 0 To UBar.Groups(ListPosition).Items.Count - 1
                        If UBar.Groups(ListPosition).Items(ItemIndex).Text = MoveCollectionName Then
                            ' Exit For follows the move at once, so removing the item never shifts
                            ' indexes mid-loop, and only the first match in each source group
                            ' moves.
                            UBar.Groups(ListPosition).Items(ItemIndex).Reposition(DestGroupPosition)
                            Exit For
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:UBar Update" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the saved quick-search menu from the quick-search file kept under the Video folder.
    ''' </summary>
    Private Sub UpdateQuickSearches()
        Try
            ' The record's arrays are resized before DB_QuickSearchDBInit and the reads, which
            ' fill them.
            ReDim QRSRecord0.QSSelValue(16)
            ReDim QRSRecord0.QSFieldName(16)
            ReDim QRSRecord0.QSOperName(16)
            ReDim QRSRecord0.QLSPic(7, 3)
            ReDim QRSRecord0.QLSPSel(7)
            QRSDB.MainDir = MyGblMainDirectory & "Video\"
            QRSDB.FileExt = ".qs8"
            QRSDB.FileName = "AllCollectibles"
            QRSDB.DB_QuickSearchDBInit()
            ' The menu is cleared first, so repeated calls do not add duplicate entries.
            SavedQuicksearchesToolStripMenuItem.DropDownItems.Clear()
            ' Saved searches sit at odd record numbers from 3 upward. With 9 records, records 3, 5
            ' and 7 are read. Only records of type "Search" become menu entries.
            For Record As Integer = 3 To QRSDB.DBInfo.DBNumRecords - 2 Step 2
                Call QRSDB.DBFileGet(Record)
                QRSRecord0 = QRSDB.QuickRSRec0
                If Trim(QRSRecord0.QType) = "Search" Then
                    SavedQuicksearchesToolStripMenuItem.DropDownItems.Add(Trim(QRSRecord0.QRName))
                End If
            Next Record
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:QuickSearch Update" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Converts older data, then rebuilds the startup state: user preferences, quick searches,
    ''' collectible types, the first group's collection list and the standard database flags.
    ''' </summary>
    Private Sub ULConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ULConvert.Click
        Try
            MyCurrentGroupFolder = "My Collections"
            ProgBar1.Visible = True
            ProgBar1.Value = 2
            ProgBar1.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ConversionAll.ConvertMode = "AutoUser"
            ConversionAll.ConvertAll()
            ULConvert.Visible = False
            ProgBar1.Visible = False
            Me.Cursor = Cursors.Default
            Call UpdateUserMenu()
            CurrentDBPrefs.MainDir = MyGblMainDirectory
            CurrentDBPrefs.FileName = "UserPrefs"
            CurrentDBPrefs.FileExt = ".ms9"
            CurrentDBPrefs.DB_DefaultDBInit()
            ' Loads record 4, the first user record, and makes it current together with its data
            ' directory.
            CurrentDBPrefs.DBFileGet(4)
            CurrentDBPrefRec = CurrentDBPrefs.DefaultDBRec
            MyGblDataDirectory = Trim(CurrentDBPrefRec.DefgblDataDir)
            ' Skips the six-character "User: " prefix that UpdateUserList puts on each menu entry,
            ' so the rest is the user name.
            MyCurrentUser = Mid(ViewMenuItem.DropDownItems.Item(1).Text, 7, 99)
            MyCurrentUserIndex = 4
            HelperMode = 0
            ' The new-user panel shows only while the record's first-time flag is still False.
            If CurrentDBPrefRec.DefFirstTime = False Then
                UEGNewUser.Visible = True
            Else
                UEGNewUser.Visible = False
            End If
            'get any saved user Quicksearches
            ReDim QRSRecord0.QSSelValue(16)
            ReDim QRSRecord0.QSFieldName(16)
            ReDim QRSRecord0.QSOperName(16)
            ReDim QRSRecord0.QLSPic(7, 3)
            ReDim QRSRecord0.QLSPSel(7)
            QRSDB.MainDir = MyGblMainDirectory & "Video\"
            QRSDB.FileExt = ".qs8"
            QRSDB.FileName = "AllCollectibles"
            QRSDB.DB_QuickSearchDBInit()
            ' Same walk as UpdateQuickSearches, except the menu is not cleared first.
            For Record As Integer = 3 To QRSDB.DBInfo.DBNumRecords - 2 Step 2
                Call QRSDB.DBFileGet(Record)
                QRSRecord0 = QRSDB.QuickRSRec0
                If Trim(QRSRecord0.QType) = "Search" Then
                    SavedQuicksearchesToolStripMenuItem.DropDownItems.Add(Trim(QRSRecord0.QRName))
                End If
            Next Record
            'Populate Collectible list
            Dim CollTypeList As New ArrayList
            UDSCollectibles.Rows.Clear()
            ' Every ".vsd" file in the Video folder except "All" becomes a collectible type row,
            ' named without its extension.
            CollTypeList = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(Trim(MyGblMainDirectory) & "Video\"))
            Dim FileName As String = ""
            Dim i As Integer
            For i = 0 To CollTypeList.Count - 1
                FileName = My.Computer.FileSystem.GetName(CType(CollTypeList.Item(i), String))
                If Mid(FileName, Len(FileName) - 2, 3) = "vsd" Then
                    FileName = Mid(FileName, 1, Len(FileName) - 4)
                    If FileName <> "All" Then
                        UDSCollectibles.Rows.Add()
                        UDSCollectibles.Rows(UDSCollectibles.Rows.Count - 1).SetCellValue(0, FileName)
                    End If
                End If
            Next i
            ' With exactly one collectible type, the choice is fixed, the selector is hidden and
            ' the new-collection guide is disabled.
            If UDSCollectibles.Rows.Count = 1 Then
                UCECollectibleType.Text = FileName
                UCECollectibleType.SelectedIndex = 0
                UCECollectibleType.Visible = False
                UBGuideNewCollection.Enabled = False
            End If
            MyCollectionInfo.CollCount = 0
            ReDim MyCollectionInfo.CollNames(0)
            ReDim MyCollectionInfo.CollSelected(0)
            ReDim MyCollectionInfo.CollTotalCost(0)
            ReDim MyCollectionInfo.CollTotalItems(0)
            ReDim MyCollectionInfo.CollTotalValues(0)
            ' Slot 0 of each array stays unused and names start at slot 1, matching
            ' RefreshGroupCollections.
            CollTypeList = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(Trim(MyGblDataDirectory) & MyCurrentGroupFolder))
            MyCollectionInfo.CollCount = CollTypeList.Count
            ReDim MyCollectionInfo.CollNames(CollTypeList.Count)
            ReDim MyCollectionInfo.CollSelected(CollTypeList.Count)
            ReDim MyCollectionInfo.CollTotalCost(CollTypeList.Count)
            ReDim MyCollectionInfo.CollTotalItems(CollTypeList.Count)
            ReDim MyCollectionInfo.CollTotalValues(CollTypeList.Count)
            ' Every file in the folder is listed regardless of extension. i serves both as the bar
            ' item index in group 0 and, as i+1, as the array slot.
            For i = 0 To CollTypeList.Count - 1
                Dim ItemName As String = ""
                ItemName = My.Computer.FileSystem.GetName(CType(CollTypeList.Item(i), String))
                ItemName = Mid(ItemName, 1, Len(ItemName) - 4)
                Try
                    UBar.Groups(0).Items.Add()
                    UBar.Groups(0).Items.Item(i).Text = ItemName
                    MyCollectionInfo.CollNames(i + 1) = ItemName
                    MyCollectionInfo.CollSelected(i + 1) = True
                    MyCollectionInfo.CollTotalCost(i + 1) = 0
                    MyCollectionInfo.CollTotalItems(i + 1) = 0
                    MyCollectionInfo.CollTotalValues(i + 1) = 0
                Catch ex As Exception

                End Try
            Next i
            ' The flags are cleared first, then set from the folder names under STDDB. Either of
            ' the two names in each pair is enough to set that flag.
            HasCoinDatabase = False
            HasPaperMoneyDatabase = False
            HasCasinoChipDatabase = False
            HasAncientCoinDatabase = False
            Dim CTList As New ArrayList
            CTList = ArrayList.Adapter(My.Computer.FileSystem.GetDirectories(MyGblMainDirectory & "STDDB\"))
            For j As Integer = 0 To CTList.Count - 1
                Dim FolderName As String
                FolderName = My.Computer.FileSystem.GetName(CType(CTList.Item(j), String))
                Select Case FolderName
                    Case "United States Coin", "World Coin"
                        HasCoinDatabase = True
                    Case "United States Currency", "World Banknote"
                        HasPaperMoneyDatabase = True
                    Case "Casino Chip"
                        HasCasinoChipDatabase = True
                    Case "Ancient Coin"
                        HasAncientCoinDatabase = True
                End Select
            Next j
        Catch ex As Exception
            ' On failure, the progress bar and cursor are restored and a visible message is shown,
            ' not the silent one the other handlers use.
            ProgBar1.Visible = False
            Me.Cursor = Cursors.Default
            errSM.ErrorCaller = "CollectAsst:Converting Older Versions" & ex.Message
            errSM.DisplayMsg(1, 0)
        End Try
    End Sub
    Private Sub GradingAssisantIIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradingAssisantIIToolStripMenuItem.Click
        Try
            UEGNewUser.Visible = False
            ' The flag is set only when the folder is there. Otherwise nothing is opened.
            GraderIIOpen = False
            ' The second grading assistant is opened only when its folder is inside the main
            ' directory.
            If Directory.Exists(MyGblMainDirectory & "Grading Assistant II") Then
                GraderIIOpen = True
                UpdateGraderVarietyII()
            Else
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the grading assistant, either inside the application or by starting the separate
    ''' program from its fixed install folder.
    ''' </summary>
    Private Sub GradingAssistantToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradingAssistantToolStripMenuItem.Click
        Try
            UEGNewUser.Visible = False
            ' GraderOpen is set before the folder check, so it stays True even when no assistant
            ' is found.
            GraderOpen = True
            If Directory.Exists(MyGblMainDirectory & "Grading Assistant") Then
                GraderOpen = True
                UpdateGraderVariety()
            Else
                If Directory.Exists("C:\CollectAsst\Grading Assistant") Then
                    ' The start file passes the coin type and grade as one line, so type "X" with
                    ' grade "Y" writes "X,Y".
                    Dim GradeCoin As String = MyGCoinType & "," & MyGCoinGrade
                    Dim FS As FileStream = New FileStream("C:\CollectAsst\Grading Assistant\gradestart.txt", FileMode.Create, FileAccess.Write)
                    Dim Writer As StreamWriter = New StreamWriter(FS)
                    Writer.WriteLine(GradeCoin)
                    Writer.Close()
                    Dim psi As ProcessStartInfo = New ProcessStartInfo
                    ' The working directory is set to the program's folder before it starts.
                    psi.FileName = "C:\CollectAsst\Grading Assistant\Grading Assistant.exe"
                    psi.Arguments = ""
                    psi.WorkingDirectory = "C:\CollectAsst\Grading Assistant"
                    psi.WindowStyle = ProcessWindowStyle.Normal
                    Process.Start(psi)
                Else
                    MsgBox("Grading Assistant not installed on this computer!", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            ' The exception text is appended to the same message, so any failure here reads as not
            ' installed.
            MsgBox("Grading Assistant not installed on this computer!" & ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
