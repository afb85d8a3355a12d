' Startup code for the main window. On Load it sets the directory globals and picks a background
' image. It then makes sure the user preferences file exists, either by migrating an older file or
' by handing off to a conversion screen, and reads the preference record at index 4 to apply
' window geometry, colors and menu state. After that it merges report and label formats left in
' the main directory into the Video copies, and builds menus, the collectible type list and
' explorer bar groups from what is on disk. Finally it either stops at the password prompt or goes
' on to load collections and run the history and market value reminders. Activated reloads the
' same preference record each time the window gains focus.
Imports System.IO
Imports ErrorMsg
Imports Database
Imports DisplayWin
Imports DisplayDB
Imports DBSupportV8
Imports DisplayCollect
Imports ScreenCustomize
Imports UserPreferences
Imports CollectionProcessing
Imports DisplaySummaryGraph
Imports InsureEstate
Imports DataProtect
Imports PrintLabels
Imports Preferences
Imports Updates
Imports ClassLibrary2
Imports DisplayGrade
Imports DisplayGradeII
Imports DisplayCard
Imports DisplayTimeline
Imports DisplaySpec
Imports Conversions
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes MyRecentCollectionType through unchanged in both directions, with no checks.
    ''' </summary>
    Public Property RecentCollectionType() As String
        Get
            RecentCollectionType = MyRecentCollectionType
        End Get
        Set(ByVal value As String)
            MyRecentCollectionType = value
        End Set
    End Property
    ''' <summary>
    ''' The button caption is the only record of which layout is showing. The tall layout ends 5
    ''' pixels below Button2 and the short one ends 5 pixels below this button. Load sets the same
    ''' caption and height pairs from ExpandMoreActions, so the caption strings here and there must
    ''' match exactly, or every click falls to the Else branch.
    ''' </summary>
    Private Sub btnMoreActions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoreActions.Click

        If btnMoreActions.Text = "More Actions >>>" Then
            Me.UBarContControl.Height = Me.Button2.Top + Button2.Height + 5
            Me.btnMoreActions.Text = "<<< Hide Actions"
        Else
            Me.UBarContControl.Height = Me.btnMoreActions.Top + Me.btnMoreActions.Height + 5
            Me.btnMoreActions.Text = "More Actions >>>"
        End If
    End Sub
    ''' <summary>
    ''' Runs each time the window gains focus and re-reads the record at MyCurrentUserIndex into
    ''' CurrentDBPrefRec, so unsaved in-memory changes to that record are replaced by the stored
    ''' copy. If the read throws, the empty Catch leaves the previous record in place.
    ''' </summary>
    Private Sub CollectAsst8_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            CurrentDBPrefs.DBFileGet(MyCurrentUserIndex)
            CurrentDBPrefRec = CurrentDBPrefs.DefaultDBRec
            ' While the password group is showing, each activation re-enables Enter and returns
            ' focus to the password box.
            If Me.UGBPassword.Visible = True Then
                Me.UBEnter.Enabled = True
                Me.Show()
                Me.UTEPass.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Load runs its steps in a fixed order. Paths must exist before preferences are read, and
    ''' preferences must be read before geometry, colors and groups are applied. The method has
    ''' three early exits: the conversion hand-off, the password prompt and the market value notice.
    ''' Any exception not caught by an inner Try ends the rest of Load.
    ''' </summary>
    Private Sub CollectAsst8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim VideoFiles As New ArrayList
        Dim FoldersArray As New ArrayList
        Try

            'Opens the main engine of the program and loads the main menu form

            Me.AcceptButton = Me.UBEnter
            ' Enter stays disabled until the password prompt turns it on; being the AcceptButton,
            ' it is also what the Return key clicks.
            Me.UBEnter.Enabled = False


            Dim p As New System.Drawing.Printing.PrinterSettings() ' creates the parent class

            ' A new PrinterSettings instance reports the default printer, so MyPrinter starts as
            ' the system default.
            MyPrinter = p.PrinterName ' sets the name of the current printer into MyPrinter

            'button used fields
            AddingSubItem = -1
            RenameActive = False 'turn on or off rename so can change rename caption
            Top100Open = False
            GraderOpen = False

            'Has to be set in order to process multiple grades if flag set
            ReDim CurrentDBPrefRec.DefAltVal(3)


            ' The working directory plus a trailing backslash is the base for every path below,
            ' which is why names such as "Video\coin.vsd" are appended with no separator.
            MyGblMainDirectory = System.IO.Directory.GetCurrentDirectory() + "\"
            AdminMode = True
            'admin mode gets rid of the back door on the right click on colectibles
            ActualVersion = 14

            ' The error logger uses the same base directory, so it must be set before anything
            ' below can fail and log.
            errSM.MainDir = MyGblMainDirectory

            ' If a coin or currency .vsd file is in Video, the coin background is used; in every
            ' other case the multi-collectible background is used.
            If File.Exists(MyGblMainDirectory + "Video\coin.vsd") Or _
                File.Exists(MyGblMainDirectory + "Video\currency.vsd") Then
                ' OpenRead throws if the image is missing, and the outer catch then abandons the
                ' rest of Load.
                Me.BackgroundImage = System.Drawing.Image.FromStream(File.OpenRead(MyGblMainDirectory & "backgroundcoin.jpg"))
            Else
                Me.BackgroundImage = System.Drawing.Image.FromStream(File.OpenRead(MyGblMainDirectory & "backgroundmulti.jpg"))
            End If

            'Check to see if user prefs do not exist or if they are already converted, then do nothing more
            If File.Exists(MyGblMainDirectory + "UserPrefs.ms9") Then
                'Does nothing
            ElseIf File.Exists(MyGblMainDirectory + "UserPrefs.ms8") Then
                'this means that previous version was installed and is being upgraded with files
                'still residing in this directory. So they will be upgraded not at install time
                'but on first load.
                CurrentDBPrefs.MainDir = MyGblMainDirectory
                ' Reached when an .ms8 preferences file exists but no .ms9 file does. A fresh .ms9
                ' file is initialised from defaults and then filled from the .ms8 data, so the
                ' upgrade happens on first load.
                CurrentDBPrefs.FileName = "UserPrefs"
                CurrentDBPrefs.FileExt = ".ms9"
                CurrentDBPrefs.DB_DefaultDBInit()
                CurrentDBPrefs.InitPrefs()
                CurrentDBPrefs.PopulateFromMS8()
            Else
                'see if we are upgrading from an earlier version
                If Directory.Exists("C:\CollectAsst") Or _
                    Directory.Exists("C:\Program Files\CollectAsst") Then
                    ' Reached only when neither preferences file exists and an earlier install
                    ' folder is at one of the two fixed locations. Status events from both
                    ' conversion classes are routed to UpdateConversionStatus, and Load exits. The
                    ' preference read, menus, groups and password check below do not run in this
                    ' pass.
                    ConversionAll.NewDirectory = MyGblMainDirectory

                    'This indicates there may be a database to transfer from an earlier install
                    AddHandler ConversionAll.StatusMessage, AddressOf UpdateConversionStatus
                    AddHandler ConversionClassData.StatusMessageSub, AddressOf UpdateConversionStatus
                    'Start conversion process
                    Me.UEGNewUser.Visible = False
                    Me.ULConvert.Visible = True
                    ' Refresh paints the label now rather than waiting for the next paint cycle.
                    Me.ULConvert.Refresh()
                    Exit Sub
                Else
                    'new version of prefs so initialize
                    CurrentDBPrefs.MainDir = MyGblMainDirectory
                    ' Brand-new install: two records are added, then DefFirstTime is set and the
                    ' record is written to index 4, the index every later read in this file uses.
                    CurrentDBPrefs.FileName = "UserPrefs"
                    CurrentDBPrefs.FileExt = ".ms9"

                    CurrentDBPrefs.DB_DefaultDBInit()
                    CurrentDBPrefs.InitPrefs()
                    CurrentDBPrefRec = CurrentDBPrefs.DefaultDBRec
                    CurrentDBPrefs.AddRec(CurrentDBPrefRec)
                    CurrentDBPrefs.AddRec(CurrentDBPrefRec)
                    CurrentDBPrefRec.DefFirstTime = True
                    CurrentDBPrefs.DBFilePut(4, CurrentDBPrefRec)
                End If
            End If
            'Disable survival manual option if file not present
            If File.Exists(MyGblMainDirectory & "Survival Manual\displaygallery.dll") = False Then
                ' Each of the three optional features is hidden on its own when its file is
                ' absent; the checks do not depend on each other.
                SurvManualMenuItem1.Visible = False
            End If

            'Disable Top 100 option if file not present
            If File.Exists(MyGblMainDirectory & "Top100\displaycard.dll") = False Then
                Top100MenuItem.Visible = False
            End If

            'Disable Bullion Analyzer menu option if file not present
            If File.Exists(MyGblMainDirectory & "Bullion Analyzer\Bullion Analyzer.exe") = False Then
                BullionAnalyzerToolStripMenuItem.Visible = False
            End If

            UpdateUserMenu()

            'Load user preferences
            CurrentDBPrefs.MainDir = MyGblMainDirectory ' Needs to be set manually becaus eit's not in the user prefs
            ' These settings are repeated for every branch above, so each start ends with the .ms9
            ' file opened and record 4 read into CurrentDBPrefRec.
            CurrentDBPrefs.FileName = "UserPrefs"   'Needs to be set manually because it's not in the user prefs
            CurrentDBPrefs.FileExt = ".ms9"
            CurrentDBPrefs.DB_DefaultDBInit()
            CurrentDBPrefs.DBFileGet(4)
            CurrentDBPrefRec = CurrentDBPrefs.DefaultDBRec
            MyGblDataDirectory = Trim(CurrentDBPrefRec.DefgblDataDir)

            ' The user name is the second View menu item's text from character 7 on, up to 99
            ' characters; for example, "User: Default" gives "Default". UpdateUserMenu must
            ' therefore run first.
            MyCurrentUser = Mid(ViewMenuItem.DropDownItems(1).Text, 7, 99)
            ' The index is fixed at 4 to match the read above; Activated and the history reminder
            ' write back through it.
            MyCurrentUserIndex = 4

            ' A ColorStatus of zero is treated as never set. All three colors are then given
            ' defaults and saved at once, even though only ColorStatus is tested.
            If CurrentDBPrefRec.ColorStatus = 0 Then
                CurrentDBPrefRec.ColorStatus = Color.Beige.ToArgb()
                CurrentDBPrefRec.ColorPreferences = Color.Teal.ToArgb()
                CurrentDBPrefRec.ColorPreferencesBlend = Color.Cyan.ToArgb()
                CurrentDBPrefs.DBFilePut(4, CurrentDBPrefRec)
            End If

            ' The first-time flag is cleared and saved before the Get Started panel opens, so the
            ' panel appears on one start only.
            If CurrentDBPrefRec.DefFirstTime Then
                CurrentDBPrefRec.DefFirstTime = False

                ' FirstDay holds today's day of the month so the history reminder below is skipped
                ' on the first day of use. The -1 set in the other branch never equals a day, so
                ' the reminder can fire.
                FirstDay = Today.Day 'Used to figure if we keep "get Started" the extra data
                CurrentDBPrefs.DBFilePut(4, CurrentDBPrefRec)

                Me.UEGNewUser.Visible = True   'turn on the control for getting started
                Me.RTBHowTo.Visible = True
                Me.RTBHowTo.LoadFile((MyGblMainDirectory & "\HowTo\Get Started.rtf"))
            Else

                FirstDay = -1
                Me.UEGNewUser.Visible = False
                Me.RTBHowTo.Visible = True
            End If
            ' DiagMode values 0 and 2 clear the error file on each start; any other value keeps
            ' earlier entries.
            If CurrentDBPrefRec.DefDiagMode = 0 Or CurrentDBPrefRec.DefDiagMode = 2 Then   'Version sign on, so clear error file
                errSM.ClearErrorFile()
            End If
            ' Negative stored positions are clamped to 0, so a stored X of -8 gives Left 0. Width
            ' and height are applied as stored, with no clamping.
            Me.Width = CurrentDBPrefRec.DefWidth
            If (CurrentDBPrefRec.DefULX) >= 0 Then
                Me.Left = CurrentDBPrefRec.DefULX
            Else
                Me.Left = 0
            End If

            If (CurrentDBPrefRec.DefULY) >= 0 Then
                Me.Top = CurrentDBPrefRec.DefULY
            Else
                Me.Top = 0
            End If
            Me.Height = CurrentDBPrefRec.DefHeight
            ' This flag is set only after the preferences have been read and applied.
            PassedPrefLoad = True
            HelperMode = 0

            ' A zero tab color gets a default and is saved, in the same way ColorStatus is handled
            ' above.
            If CurrentDBPrefRec.ColorTabs = 0 Then
                CurrentDBPrefRec.ColorTabs = Color.RoyalBlue.ToArgb()
                CurrentDBPrefs.DBFilePut(4, CurrentDBPrefRec)
            End If
            If CurrentDBPrefRec.DefClearOnAdd Then
                ' The menu check mark mirrors DefClearOnAdd in both directions.
                CFToolStripMenuItem1.Checked = True
            Else
                CFToolStripMenuItem1.Checked = False
            End If
            Me.StatusBar.Visible = True

            Try
                'Get dpi appropriate for monitor
                MonitorDPI = 96
                If CurrentDBPrefRec.UseDPI96 = False Then
                    Dim gfxWeb As Graphics
                    gfxWeb = Me.CreateGraphics
                    MonitorDPI = gfxWeb.DpiX
                    gfxWeb.Dispose()
                End If
            Catch ex As Exception

            End Try

            Try
                ' The merge runs only when both the main-directory coin.rpt and the Video copy
                ' exist. Records from index 3 to the last are appended to the Video file, except
                ' those named "Standard" or "Database". The old file is deleted only after the
                ' loop ends, so a failure partway leaves it in place and the next start repeats
                ' the merge.
                If File.Exists(MyGblMainDirectory & "coin.rpt") And _
                    File.Exists(MyGblMainDirectory & "Video\coin.rpt") Then
                    'Report still installed in main directory and new one is in Video
                    'Merge the user reports of the old file into the new one

                    Dim LFDBVid As New DBSupportV8.ListFormatDB
                    Dim LFDBMain As New DBSupportV8.ListFormatDB
                    Dim LFRecord As ListFormatDB.ListFmtDBRecord
                    LFRecord = New ListFormatDB.ListFmtDBRecord
                    LFDBVid.MainDir = MyGblMainDirectory & "Video\"
                    LFDBMain.MainDir = MyGblMainDirectory

                    LFDBVid.FileExt = ".rpt"
                    LFDBMain.FileExt = ".rpt"

                    LFDBVid.FileName = "Coin"
                    LFDBMain.FileName = "Coin"

                    LFDBVid.DB_ListFmtDBInit()
                    LFDBMain.DB_ListFmtDBInit()
                    Dim i As Integer
                    'Copy all records, except duplicates (the original standard)
                    For i = 3 To LFDBMain.DBInfo.DBNumRecords - 1
                        LFDBMain.DBFileGet(i)
                        LFRecord = LFDBMain.ListFmtDBRec
                        If Trim(LFRecord.RepName) = "Standard" Or Trim(LFRecord.RepName) = "Database" Then
                            'Do nothing = these are the manufactured unmodifiable fields
                        Else
                            LFDBVid.AddRec(LFRecord) 'Add records that were on main directory
                        End If
                    Next
                    'Since files were loaded from main directory
                    'Delete files from main directory after being merged
                    File.Delete(MyGblMainDirectory & "coin.rpt")
                End If
                'Quick Labels

                If File.Exists(MyGblMainDirectory & "coin.lbl") And _
                    File.Exists(MyGblMainDirectory & "Video\coin.lbl") Then
                    ' Quick label formats get the same merge as the reports, using the
                    ' label-specific init, get and add methods; deleting coin.lbl afterwards keeps
                    ' this a one-time step.
                    Dim LFDBVid0 As New DBSupportV8.ListFormatDB
                    Dim LFDBMain0 As New DBSupportV8.ListFormatDB
                    Dim LFRecord0 As ListFormatDB.LabelFormatRecord
                    LFRecord0 = New ListFormatDB.LabelFormatRecord
                    LFDBVid0.MainDir = MyGblMainDirectory & "Video\"
                    LFDBMain0.MainDir = MyGblMainDirectory

                    LFDBVid0.FileExt = ".lbl"
                    LFDBMain0.FileExt = ".lbl"

                    LFDBVid0.FileName = "Coin"
                    LFDBMain0.FileName = "Coin"

                    LFDBVid0.DB_LabelFmtDBInit()
                    LFDBMain0.DB_LabelFmtDBInit()
                    Dim i As Integer

                    'Copy all records, except duplicates (the original standard)
                    For i = 3 To LFDBMain0.DBInfo.DBNumRecords - 1
                        LFDBMain0.DBFileGetLabel(i)
                        LFRecord0 = LFDBMain0.LabelFormatRec
                        If Trim(LFRecord0.RepName) = "Standard" Or Trim(LFRecord0.RepName) = "Database" Then
                            'Do nothing = these are the manufactured unmodifiable fields
                        Else
                            LFDBVid0.AddRecLabel(LFRecord0) 'Add records that were on main directory
                        End If
                    Next
                    'Since files were loaded from main directory
                    'Delete files from main directory after being merged
                    File.Delete(MyGblMainDirectory & "coin.lbl")
                End If
            Catch ex As Exception
                ' Errors from either merge are shown, then logged. Because this Catch is inner,
                ' Load carries on with the quick search setup.
                errSM.ErrorCaller = "CollectAsst: Updating lbl and rpt"
                MsgBox("Exception - updating video files" & ex.ToString)
                errSM.DisplaySilentMsg(ErrorMsg.ErrorMsg.msError, ErrorMsg.ErrorMsg.msShow)
            End Try
            'Now Quick Search
            ReDim QRSRecord0.QSSelValue(16)
            ' The arrays are sized before any record is read into the structure: (16) gives
            ' indexes 0 to 16, and QLSPic is 8 by 4.
            ReDim QRSRecord0.QSFieldName(16)
            ReDim QRSRecord0.QSOperName(16)
            ReDim QRSRecord0.QLSPic(0 To 7, 0 To 3)
            ReDim QRSRecord0.QLSPSel(0 To 7)
            QRSDB.MainDir = MyGblMainDirectory & "Video\"
            QRSDB.FileExt = ".qs8"
            QRSDB.FileName = "AllCollectibles"
            QRSDB.DB_QuickSearchDBInit()
            Dim SearchIndex As Integer
            ' Reads every second record from 3 up to two below the count; with 10 records, it
            ' reads indexes 3, 5 and 7. Only records of type "Search" add a name, and they are
            ' added to the existing items without clearing them first.
            For SearchIndex = 3 To QRSDB.DBInfo.DBNumRecords - 2 Step 2
                QRSDB.DBFileGet(SearchIndex)
                QRSRecord0 = QRSDB.QuickRSRec0
                If Trim(QRSRecord0.QType) = "Search" Then
                    SavedQuicksearchesToolStripMenuItem.DropDownItems.Add(Trim(QRSRecord0.QRName))
                End If
            Next

            'Setup shades of colors
            Me.UBar.Appearance.BackColor = Color.FromArgb(CurrentDBPrefRec.ColorUBar)
            ' Stored ARGB integers are applied directly. ColorUBar has no zero default in this
            ' method, and ColorTabs is defaulted above but not applied here.
            Me.StatusBar.Appearance.BackColor = Color.FromArgb(CurrentDBPrefRec.ColorStatus)
            Me.AboutBox.Appearance.BackColor = Color.FromArgb(CurrentDBPrefRec.ColorPreferences)
            Me.AboutBox.Appearance.BackColor2 = Color.FromArgb(CurrentDBPrefRec.ColorPreferencesBlend)

            ' The collectible list is rebuilt from the Video folder. Any name longer than 4
            ' characters whose last three are "vsd" loses its last four characters, so "coin.vsd"
            ' becomes "coin". "All" and "Generic" are left out.
            Me.UDSCollectibles.Rows.Clear()
            VideoFiles = ArrayList.Adapter(My.Computer.FileSystem.GetFiles( _
                Trim(MyGblMainDirectory) & "Video\"))
            Dim FileIndex As Integer
            Dim CollectibleName As String
            CollectibleName = ""
            For FileIndex = 0 To VideoFiles.Count - 1
                CollectibleName = My.Computer.FileSystem.GetName(VideoFiles(FileIndex))
                If Len(CollectibleName) > 4 Then 'At least one in name
                    If (Mid(CollectibleName, Len(CollectibleName) - 2, 3)) = "vsd" Then
                        CollectibleName = Mid(CollectibleName, 1, Len(CollectibleName) - 4)
                        If CollectibleName <> "All" And CollectibleName <> "Generic" Then
                            Me.UDSCollectibles.Rows.Add()
                            'New code to use UDS data source for combo
                            Me.UDSCollectibles.Rows(UDSCollectibles.Rows.Count - 1).SetCellValue(0, CollectibleName)
                        End If
                    End If
                End If
            Next
            ' When exactly one collectible is installed, the combo is preset to its only row and
            ' hidden, so the user never picks a type.
            If UDSCollectibles.Rows.Count = 1 Then   'This is a planned collction
                Me.UCECollectibleType.Text = CollectibleName
                Me.UCECollectibleType.SelectedIndex = 0
                Me.UCECollectibleType.Visible = False
            End If

            'Find out which standard databases are installed
            HasCoinDatabase = False
            HasPaperMoneyDatabase = False
            HasCasinoChipDatabase = False
            HasAncientCoinDatabase = False
            FoldersArray = ArrayList.Adapter(My.Computer.FileSystem.GetDirectories(MyGblMainDirectory & "STDDB\"))
            Dim FolderIndex As Integer
            Dim FolderName As String
            For FolderIndex = 0 To FoldersArray.Count - 1
                FolderName = My.Computer.FileSystem.GetName(FoldersArray(FolderIndex))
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
            Next

            'Add a group for every user folder in the data directory
            FoldersArray = ArrayList.Adapter(My.Computer.FileSystem.GetDirectories(MyGblDataDirectory))
            For FolderIndex = 0 To FoldersArray.Count - 1
                FolderName = My.Computer.FileSystem.GetName(FoldersArray(FolderIndex))
                Select Case FolderName
                    Case "My Home Inventory"
                        UBar.Groups("My Home Inventory").Visible = True
                    Case "My Collections", "History", "My Images", "My Pictures"
                        'Standard folders have their own groups
                    Case Else
                        UBar.Groups.Insert(UBar.Groups.Count - 2).Text = FolderName
                End Select
            Next
            ' Group 0 is always expanded, and groups 1 to Count - 2 follow DefCollectionExpand:
            ' "All", "None", or the name of the one group to open. The last group is left to the
            ' next step.
            UBar.Groups(0).Expanded = True
            For FolderIndex = 1 To UBar.Groups.Count - 2
                Select Case Trim(CurrentDBPrefRec.DefCollectionExpand)
                    Case "All"
                        UBar.Groups(FolderIndex).Expanded = True
                    Case "None"
                        UBar.Groups(FolderIndex).Expanded = False
                    Case Else
                        If Trim(UBar.Groups(FolderIndex).Text) = Trim(CurrentDBPrefRec.DefCollectionExpand) And FolderIndex <> 0 Then
                            UBar.Groups(FolderIndex).Expanded = True
                        ElseIf FolderIndex <> 0 Then
                            UBar.Groups(FolderIndex).Expanded = False
                        End If
                End Select
            Next
            ' The sense is inverted: ExpandUserPref True collapses the last group.
            If CurrentDBPrefRec.ExpandUserPref Then
                UBar.Groups(UBar.Groups.Count - 1).Expanded = False
            Else
                UBar.Groups(UBar.Groups.Count - 1).Expanded = True
            End If
            ' This is inverted too. ExpandMoreActions False gives the tall layout with the "<<<
            ' Hide Actions" caption that the button handler expects.
            If CurrentDBPrefRec.ExpandMoreActions = False Then
                Me.UBarContControl.Height = Me.Button2.Top + Button2.Height + 5
                Me.btnMoreActions.Text = "<<< Hide Actions"
            Else
                Me.UBarContControl.Height = Me.btnMoreActions.Top + Me.btnMoreActions.Height + 5
                Me.btnMoreActions.Text = "More Actions >>>"
            End If
            ' My Collections at index 1 is the starting group.
            MyCurrentGroupFolder = "My Collections"
            MyCurrentGroupIndex = 1

            'Ask for the password before going on
            If CurrentDBPrefRec.DefPassAct Then
                Me.UGBPassword.Text = "Enter Password"
                Me.UTEPass.Visible = True
                Me.UTENewName.Visible = False
                Me.UGBPassword.Visible = True
                Me.UBEnter.Enabled = True
                Me.UTEPass.Focus()
                Exit Sub
            End If
            ' Size is applied again just before the collections are loaded.
            Me.Width = CurrentDBPrefRec.DefWidth
            Me.Height = CurrentDBPrefRec.DefHeight
            ' Collections are loaded first, and then the estate component refreshes its combos
            ' from both directories.
            PopulateCollectionData("i")
            Dim MyEstate As New InsureEstate.InsureEstate
            MyEstate.GblDataDirectory = MyGblDataDirectory
            MyEstate.GblMainDirectory = MyGblMainDirectory
            MyEstate.UpdateAllEstateCombos()

            'Fill the How To menu with the help files
            Dim HowToFiles As New ArrayList
            ' The How To menu is cleared and rebuilt from .rtf file names with the extension
            ' removed, so "Get Started.rtf" becomes "Get Started".
            HowToToolStripMenuItem.DropDownItems.Clear()
            FolderName = MyGblMainDirectory & "\HowTo\"
            HowToFiles = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(MyGblMainDirectory & "\HowTo\"))
            Dim HowToIndex As Integer
            Dim HowToName As String
            For HowToIndex = 0 To HowToFiles.Count - 1
                HowToName = My.Computer.FileSystem.GetName(HowToFiles(HowToIndex))
                If Len(HowToName) > 4 AndAlso Mid(HowToName, Len(HowToName) - 3, 4) = ".rtf" Then
                    HowToToolStripMenuItem.DropDownItems.Add(Mid(HowToName, 1, Len(HowToName) - 4))
                End If
            Next

            'Remind the user to take a monthly history record
            If (CurrentDBPrefRec.HistoryTakenMonth <> Today.Month Or CurrentDBPrefRec.HistoryTakenYear <> Today.Year) And _
                CurrentDBPrefRec.HistoryTakenDay <> 99 And Today.Day <> FirstDay Then
                ' Asks when the stored month or year of the last history record differs from
                ' today, HistoryTakenDay is not 99, and today is not FirstDay. Yes creates a
                ' history record. Cancel stores 99, which switches the reminder off for good. No
                ' stores nothing, so the question returns on the next start.
                Select Case MsgBox("You have not captured a collection history yet this month, would you like to do so now? Select Yes to create a history record, no if you do not want to do it now or cancel if you do not want to be reminded in the future. Keeping monthly history records allows you to track value and item counts vs time.", MsgBoxStyle.YesNoCancel, "Collectors Assistant - Collection History")
                    Case MsgBoxResult.Yes
                        Me.UEGNewUser.Visible = False
                        CollectionProcCommon("Collection History and Summary - Create History Record")
                    Case MsgBoxResult.Cancel
                        CurrentDBPrefRec.HistoryTakenDay = 99
                        CurrentDBPrefs.DBFilePut(MyCurrentUserIndex, CurrentDBPrefRec)
                End Select
            End If

            'Check if a newer market value update is installed than the one applied
            MostRecentValueYear = CurrentDBPrefRec.MostRecentValueUpdateYear
            ' Finds the highest four-character numeric folder name under the coin values folder
            ' that is above 1900 and below 3000. Names such as "abcd" (not numeric) or "12345"
            ' (five characters) are skipped, and a folder named 1900 never counts because the
            ' comparison is strict.
            MostRecentValueQuarter = CurrentDBPrefRec.MostRecentValueUpdateQuarter
            AvailableValueYear = 0
            cValFolderYear = 1900
            cValFolder = Dir(MyGblMainDirectory & "StdDB\United States Coin\values\*.", FileAttribute.Directory)
            Do While cValFolder <> ""
                If Len(Trim(cValFolder)) = 4 AndAlso (Val(Format(cValFolder, "General Number")) > cValFolderYear And Val(Format(cValFolder, "General Number")) < 3000) Then
                    cValFolderYear = CLng(Val(Format(cValFolder, "General Number")))
                End If
                cValFolder = Dir()
            Loop
            ' A stored year of 0 skips both checks. A stored year older than the newest folder
            ' shows the notice, and Load exits.
            If MostRecentValueYear > 0 And MostRecentValueYear < cValFolderYear Then
                MsgBox("You have not applied the most recent installed market value update. To do so, click on Updates->Apply Market Value Updates to All Collections of Type->Coin on the main menu. Some users wish to take a printed report of your collections prior to updating all of the values.", MsgBoxStyle.OkOnly, "Collector Assistant - New Market Value Installed")
                Exit Sub
            End If
            ' When the years match, one value record is looked up with fixed arguments, and its
            ' latest quarter is compared with the stored quarter; a higher quarter means a newer
            ' update is installed but not yet applied.
            If MostRecentValueYear > 0 And MostRecentValueYear = cValFolderYear Then
                Dim ValDB As New DBSupportV8.ValueDB
                Dim ValRecord As DBSupportV8.ValueDB.ValueDBRecord
                ValRecord = New DBSupportV8.ValueDB.ValueDBRecord
                ValDB.MainDir = MyGblMainDirectory
                ValDB.FileName = "Cent-Flying Eagle"
                ValDB.FileExt = ".vl8"
                ValDB.DB_ValueDBInit()
                ValDB.CurrentCollectible = "Coin"
                ValDB.ValueYear = cValFolderYear
                ValDB.DBGetValue(220005376, "", "all", "0.1 Dollar", "", "", "CW", False)
                ValRecord = ValDB.ValueDBRec
                If ValRecord.ValueLatestQuarter > MostRecentValueQuarter Then
                    MsgBox("You have not applied the most recent installed market value update. To do so, click on Updates->Apply Market Value Updates to All Collections of Type->Coin on the main menu. Some users wish to take a printed report of your collections prior to updating all of the values.", MsgBoxStyle.OkOnly, "Collector Assistant - New Market Value Installed")
                End If
            End If

        Catch ex As Exception
            ' Shown, then logged. Steps after the point of failure do not run on this start.
            errSM.ErrorCaller = "CollectAsst: Load"
            MsgBox("Exception - collect Asst load" & ex.ToString)
            errSM.DisplaySilentMsg(ErrorMsg.ErrorMsg.msError, ErrorMsg.ErrorMsg.msShow)
        End Try
    End Sub


    ''' <summary>
    ''' Every menu item goes through the same hiding, so right-clicking a collection shows no usable
    ''' entries. Errors are swallowed.
    ''' </summary>
    Private Sub UBar_ContextMenuInitializing(ByVal sender As Object, ByVal e As UltraWinExplorerBar.CancelableContextMenuInitializingEventArgs) Handles UBar.ContextMenuInitializing
        'Clicking a right mouse button on a collection invokes this
        'Hides the items of the explorer bar's context menu

        Dim kmenu As Integer
        Try


            For kmenu = 0 To e.ContextMenu.MenuItems.Count - 1
                If e.ContextMenu.MenuItems(kmenu).Text = "Rename item..." Or e.ContextMenu.MenuItems(kmenu).Text = "Remove group..." Then
                    e.ContextMenu.MenuItems(kmenu).Visible = False
                    e.ContextMenu.MenuItems(kmenu).Enabled = True
                Else
                    e.ContextMenu.MenuItems(kmenu).Visible = False
                    e.ContextMenu.MenuItems(kmenu).Enabled = True
                End If
            Next kmenu
        Catch ex As Exception
        End Try
    End Sub
End Class
