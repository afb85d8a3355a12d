' Menu click handlers for the main MDI form. Most window-opening handlers first scan the MDI
' children, asking each one through CheckContents whether it holds a given contents string. A
' match is reopened and focused. Otherwise a new child form is created, given the form's shared
' state (group folder, data and main directories, user index, collection info, version, saved
' preferences), wired to callback handlers on this form, and shown. Other items pass a command
' string to CollectionProcCommon. The Find items set the shared fields MySelectedSearch,
' MyEnteredSearchPar and CurrentSearchMode, which ActivateSearch reads when it builds a new search
' window.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports ClassLibrary2
Imports ScreenCustomize
Imports Updates
Imports UserPreferences
Imports CollectionProcessing
Imports PrintLabels

Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens or reactivates the "Standard Database" window. AddingSubItem is passed to the new
    ''' window as AddPlace and then reset to -1 on every path, including the error path. A pending
    ''' add position is therefore used by at most one window opening.
    ''' </summary>
    Private Sub DatabaseMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DatabaseMenuItem.Click
        Dim WindowFound As Boolean = False
        Try
            Dim frm, TmpForm As Form

            ' The inner Try guards only the contents check and the reactivation. An exception for
            ' one child skips that child, and the scan goes on with the rest.
            For Each frm In Me.MdiChildren
                Dim TestDisplay As DisplayWin.DisplayWin
                TestDisplay = CType(frm, DisplayWin.DisplayWin)
                Try
                    ' The loop does not exit on a match. If several children report the same
                    ' contents, each is reopened and focused in turn, and the last one keeps the
                    ' focus.
                    If TestDisplay.CheckContents("Standard Database") = True Then
                        TmpForm = frm
                        WindowFound = True
                        CType(TmpForm, DisplayWin.DisplayWin).ReOpen = True
                        ' Of these handlers, only this one restores a minimized or maximized match
                        ' to Normal; the others only focus it.
                        TmpForm.WindowState = FormWindowState.Normal
                        TmpForm.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next
            If WindowFound = False Then

                'Database
                Dim DBForm As New DisplayDB.DisplayDB

                With DBForm
                    .MdiParent = Me
                    .Text = "Standard Database"
                    .Contents = "Standard Database"
                    ' Values set before Show are in place when the new window loads; values set
                    ' afterwards would miss its load-time code.
                    .RecentCollectionName = MyRecentCollectionName
                    .RecentCollectionType = MyRecentCollectionType
                    .Group = "Menu"
                    .ReOpen = False
                    .AddPlace = AddingSubItem
                    .GroupFolder = MyCurrentGroupFolder
                    .AdminMode = AdminMode
                    .GblMainDirectory = MyGblMainDirectory
                    .GblDataDirectory = MyGblDataDirectory
                    .StartNum = CurrentDBPrefRec.DefUniqueItemMax
                    .AutoID = CurrentDBPrefRec.DefAutoID
                    .AutoPrefix = CurrentDBPrefRec.DefAutoPrefix
                    .DBExpanded = CurrentDBPrefRec.DatabaseExpanded
                    .Version = ActualVersion
                    ' A saved coordinate is used only when it is strictly between 0 and 4000;
                    ' otherwise the default of 70 applies. For example, a DatabaseUL of 250 is
                    ' kept, but 0 or 5000 becomes 70. VB's And evaluates both comparisons, which
                    ' does not change the outcome here.
                    If CurrentDBPrefRec.DatabaseUL > 0 And CurrentDBPrefRec.DatabaseUL < 4000 Then
                        .UpperLeftX = CurrentDBPrefRec.DatabaseUL
                    Else
                        .UpperLeftX = 70
                    End If
                    ' UpperLeftX is applied to Left directly here, while UpperLeftY is only handed
                    ' to the form's property.
                    .Left = CType(.UpperLeftX, Integer)
                    If CurrentDBPrefRec.DatabaseTop > 0 And CurrentDBPrefRec.DatabaseTop < 4000 Then
                        .UpperLeftY = CurrentDBPrefRec.DatabaseTop
                    Else
                        .UpperLeftY = 70
                    End If
                    ' Width and Height have no fallback. An out-of-range saved value leaves the
                    ' form at its designed size.
                    If CurrentDBPrefRec.DatabaseWidth > 0 And CurrentDBPrefRec.DatabaseWidth < 4000 Then
                        .Width = CurrentDBPrefRec.DatabaseWidth
                    End If
                    If CurrentDBPrefRec.DatabaseHeight > 0 And CurrentDBPrefRec.DatabaseHeight < 4000 Then
                        .Height = CurrentDBPrefRec.DatabaseHeight
                    End If
                    ' These handlers are attached only to a newly created window. A reused window
                    ' keeps the handlers from when it was created, so they are not attached twice.
                    ' Inventory-code, window-layout, collection and redisplay changes raised by
                    ' the child come back to this form through them.
                    AddHandler .UpdateInventoryCode, AddressOf UpdateUserPrefMax
                    AddHandler .SaveWindow, AddressOf UpdateDBWindow
                    AddHandler .UpdateCollection, AddressOf UpdateChild
                    AddHandler .RedisplayCurrentCollection, AddressOf RedisplayCurrentCollection
                    .Show()
                End With
                AddingSubItem = -1
            Else
                AddingSubItem = -1
            End If
        Catch ex As Exception
            ' Only this handler reports a failure through errSM. The other handlers in this file
            ' discard exceptions silently.
            errSM.DisplayMsg(1, 0)
            AddingSubItem = -1
        End Try
    End Sub
    ''' <summary>
    ''' Serves both the Create and the View history items. The title suffix is chosen by the clicked
    ''' item's text through a late-bound sender.Text. Text exactly "View History" gives the "- View
    ''' History" title, and any other text gives "- Create History Record". Both items search for
    ''' the same base contents string, so a window opened in one mode is reused by the other with
    ''' its original title.
    ''' </summary>
    Private Sub CreateOrViewHistoryMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CreateHistoryRecordToolStripMenuItem1.Click, ViewHistoryToolStripMenuItem.Click
        Dim WindowFound As Boolean = False
        Try
            Dim frm, TmpForm As Form

            For Each frm In Me.MdiChildren
                Dim TestDisplay As DisplayWin.DisplayWin
                TestDisplay = CType(frm, DisplayWin.DisplayWin)
                Try
                    If TestDisplay.CheckContents("Collection History and Summary") = True Then
                        TmpForm = frm
                        WindowFound = True
                        CType(TmpForm, DisplayWin.DisplayWin).ReOpen = True
                        TmpForm.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next
            If WindowFound = False Then
                Dim HistoryForm As New CollectionProcessing.CollectionProcessing

                With HistoryForm
                    .MdiParent = Me
                    If sender.Text = "View History" Then
                        .Text = "Collection History and Summary - View History"
                    Else
                        .Text = "Collection History and Summary - Create History Record"
                    End If
                    .Contents = "Collection History and Summary"
                    .Group = "Menu"
                    .ReOpen = False
                    .GroupFolder = MyCurrentGroupFolder
                    .UserIndex = MyCurrentUserIndex
                    ' The value update mode and the current collection info come from the form's
                    ' preference record and shared state at the moment of the click.
                    .ValueUpdateMode = CurrentDBPrefRec.DefUpdateValuesMode
                    .CurrentCollectionInfo = MyCollectionInfo
                    .GblMainDirectory = MyGblMainDirectory
                    .GblDataDirectory = MyGblDataDirectory
                    .Version = ActualVersion
                    .Show()
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The summary window's starting size is taken from the main form at click time. For a main
    ''' form 900 high and 1200 wide, StartHeight is 700 and StartWidth is 900.
    ''' </summary>
    Private Sub SummaryAndGraphsToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SummaryAndGraphsToolStripMenuItem4.Click
        Dim WindowFound As Boolean = False
        Try
            Dim frm, TmpForm As Form

            For Each frm In Me.MdiChildren
                Dim TestDisplay As DisplayWin.DisplayWin
                TestDisplay = CType(frm, DisplayWin.DisplayWin)
                Try
                    If TestDisplay.CheckContents("Collectors Assistant Summary Data") = True Then
                        TmpForm = frm
                        WindowFound = True
                        CType(TmpForm, DisplayWin.DisplayWin).ReOpen = True
                        TmpForm.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next
            If WindowFound = False Then
                Dim SumGraphForm As New DisplaySummaryGraph.DisplaySummaryGraph

                With SumGraphForm
                    .MdiParent = Me
                    .Text = "Collectors Assistant Summary Data"
                    .Contents = "Collectors Assistant Summary Data"
                    .Group = "Menu"
                    .ReOpen = False

                    .StartHeight = Me.Height - 200
                    .StartWidth = Me.Width - 300
                    ' The current printer and the recent collection name are passed so the summary
                    ' window starts from the collection the main form last recorded.
                    .PrinterName = MyPrinter
                    .CurrentCollection = MyRecentCollectionName
                    .GroupFolder = MyCurrentGroupFolder
                    .UserIndex = MyCurrentUserIndex
                    .CurrentCollectionInfo = MyCollectionInfo
                    .GblMainDirectory = MyGblMainDirectory
                    .GblDataDirectory = MyGblDataDirectory
                    .Version = ActualVersion
                    .Show()
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the backup and restore window. Its UpdateGroups event calls GroupListUpdate, so group
    ''' changes made there reach this form.
    ''' </summary>
    Private Sub BackupMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BackupMenuItem.Click
        Dim WindowFound As Boolean = False
        Try
            Dim frm, TmpForm As Form

            For Each frm In Me.MdiChildren
                Dim TestDisplay As DisplayWin.DisplayWin
                TestDisplay = CType(frm, DisplayWin.DisplayWin)
                Try
                    If TestDisplay.CheckContents("Backup and Restore") = True Then
                        TmpForm = frm
                        WindowFound = True
                        CType(TmpForm, DisplayWin.DisplayWin).ReOpen = True
                        TmpForm.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next
            If WindowFound = False Then
                Dim ProtectForm As New DataProtect.DataProtect

                With ProtectForm
                    .MdiParent = Me
                    .Text = "Backup and Restore"
                    .Contents = "Backup and Restore"
                    .Group = "Menu"
                    .ReOpen = False
                    .GroupFolder = MyCurrentGroupFolder
                    .GblMainDirectory = MyGblMainDirectory
                    .GblDataDirectory = MyGblDataDirectory
                    AddHandler .UpdateGroups, AddressOf GroupListUpdate
                    .Show()
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clicking the about box hides it.
    ''' </summary>
    Private Sub AboutBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutBox.Click
        AboutBox.Visible = False
    End Sub
    ''' <summary>
    ''' The explorer bar UBar has three widths set from the menu: 405 expanded, 205 shown and 0
    ''' hidden. Only the expand step is wrapped in a Try.
    ''' </summary>
    Private Sub ExpandToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpandToolStripMenuItem.Click
        Try
            UBar.Width = 405
        Catch ex As Exception
        End Try
    End Sub
    Private Sub HideToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HideToolStripMenuItem.Click
        UBar.Width = 0
    End Sub
    Private Sub ShowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowToolStripMenuItem.Click
        UBar.Width = 205
    End Sub
    Private Sub DatabaseUSCoinToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DatabaseUSCoinToolStripMenuItem.Click
        ' The same string is passed for both arguments of DisplaySelectedCollection.
        DisplaySelectedCollection("Database", "Database")
    End Sub
    Private Sub MergeImportedDataWithStandardDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' These one-line handlers differ only in the command string passed to
        ' CollectionProcCommon. The string must match the text that CollectionProcCommon checks
        ' for that action.
        CollectionProcCommon("Merge data with standard database information")
    End Sub
    Private Sub RecalculateAllTotalsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RecalculateAllTotalsToolStripMenuItem.Click
        CollectionProcCommon("Recalculate All Totals")
    End Sub
    Private Sub ChangePathToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangePathToolStripMenuItem1.Click
        CollectionProcCommon("Change Picture Path")
    End Sub
    Private Sub CheckForConsistencyOfCoinNumberingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        CollectionProcCommon("Check for consistency of coin numbering")
    End Sub
    Private Sub ImportDataFromOtherProgramsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    ''' <summary>
    ''' Sets MySelectedSearch to the generic "Search" before scanning, so the shared field changes
    ''' even when an existing window is reused. Unlike ActivateSearch, it passes no search parameter
    ''' or mode to a new window and sets no wait cursor.
    ''' </summary>
    Private Sub OpenNewSearchWindow()
        Dim WindowFound As Boolean = False
        MySelectedSearch = "Search"
        Try
            Dim frm, TmpForm As Form
            For Each frm In Me.MdiChildren
                Dim TestDisplay As DisplayWin.DisplayWin
                TestDisplay = CType(frm, DisplayWin.DisplayWin)
                Try
                    If TestDisplay.CheckContents("Search") Then
                        TmpForm = frm
                        WindowFound = True
                        CType(TmpForm, DisplayWin.DisplayWin).ReOpen = True
                        TmpForm.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next
            If Not WindowFound Then
                Dim SearchForm As New DisplayCollect.DisplayCollect

                With SearchForm
                    .MdiParent = Me
                    .Text = "Search"
                    .Contents = "Search"
                    .Group = "Search"
                    .ReOpen = False
                    .TextSize = CurrentDBPrefRec.ColorTabsFont
                    .UserIndex = MyCurrentUserIndex
                    .GroupFolder = MyCurrentGroupFolder
                    .GblMainDirectory = MyGblMainDirectory
                    .GblDataDirectory = MyGblDataDirectory
                    .MainDir = MyGblMainDirectory
                    .SelectedSearch = MySelectedSearch
                    .UpperLeftX = 0
                    .UpperLeftY = 0
                    .DisplayMode = "Search"
                    .Version = ActualVersion
                    ' Label printing requested from the search window goes to PrintLabelsStart on
                    ' this form.
                    AddHandler .PrintLabels, AddressOf PrintLabelsStart
                    ' Saved quick searches changed in the search window are reported back through
                    ' UpdateQuickSearches.
                    AddHandler .UpdateQuickSearches, AddressOf UpdateQuickSearches
                    .CurrentCollectionInfo = MyCollectionInfo
                    .Show()
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub NewSearchMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewSearchMenuItem.Click
        OpenNewSearchWindow()
    End Sub

    ''' <summary>
    ''' The clicked saved search's text becomes the search name. CurrentSearchMode is cleared so the
    ''' search is not flagged as a standard-menu search. MyEnteredSearchPar is left unchanged, so
    ''' any value from an earlier Find click is still passed on.
    ''' </summary>
    Private Sub SearchSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles SavedQuicksearchesToolStripMenuItem.DropDownItemClicked
        MySelectedSearch = e.ClickedItem.Text
        ' The Find drop-down is closed before the search window is opened or focused.
        FindMenuItem.HideDropDown()
        CurrentSearchMode = ""
        ActivateSearch()
    End Sub
    ''' <summary>
    ''' Opens the search window using the three shared search fields. The fields are read only when
    ''' a new window is created. If a "Search" window already exists, it is just reopened and
    ''' focused, and this method does not push the new name, parameter or mode to it.
    ''' </summary>
    Private Sub ActivateSearch()
        Dim WindowFound As Boolean = False
        Try
            Dim frm, TmpForm As Form
            For Each frm In Me.MdiChildren
                Dim TestDisplay As DisplayWin.DisplayWin
                TestDisplay = CType(frm, DisplayWin.DisplayWin)
                Try
                    If TestDisplay.CheckContents("Search") Then
                        TmpForm = frm
                        WindowFound = True
                        CType(TmpForm, DisplayWin.DisplayWin).ReOpen = True
                        TmpForm.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next
            If Not WindowFound Then

                Dim SearchForm As New DisplayCollect.DisplayCollect

                With SearchForm
                    .MdiParent = Me
                    .Text = "Search"
                    .Contents = "Search"
                    .Group = "Search"
                    .ReOpen = False
                    .GblMainDirectory = MyGblMainDirectory
                    .TextSize = CurrentDBPrefRec.ColorTabsFont
                    .GroupFolder = MyCurrentGroupFolder
                    .UserIndex = MyCurrentUserIndex
                    .GblDataDirectory = MyGblDataDirectory
                    .MainDir = MyGblMainDirectory
                    .SelectedSearch = MySelectedSearch
                    ' SelectedSearchPar and SelectedSearchMode are set here but not in
                    ' OpenNewSearchWindow, so only this path can start a search with a preset
                    ' value.
                    .SelectedSearchPar = MyEnteredSearchPar
                    .SelectedSearchMode = CurrentSearchMode
                    .UpperLeftX = 0
                    .UpperLeftY = 0
                    .DisplayMode = "Search"
                    .Version = ActualVersion
                    AddHandler .PrintLabels, AddressOf PrintLabelsStart
                    AddHandler .UpdateQuickSearches, AddressOf UpdateQuickSearches
                    .CurrentCollectionInfo = MyCollectionInfo
                    ' The wait cursor covers the window's Show. If Show throws, control goes to
                    ' the outer Catch before the cursor is set back to Default.
                    Me.Cursor = Cursors.WaitCursor
                    .Show()
                    Me.Cursor = Cursors.Default
                End With
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Each standard Find item follows the same order: set the search name, copy the parameter from
    ''' its text editor, mark the mode "StandardMenu", close the drop-down, then call
    ''' ActivateSearch. The fields must be set before ActivateSearch because it reads them when
    ''' building the window.
    ''' </summary>
    Private Sub STdFindIDMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles STdFindIDMenu.Click 'Click on Find Menu Item
        MySelectedSearch = "ID # ="
        MyEnteredSearchPar = UTEStdFindID.Text
        CurrentSearchMode = "StandardMenu"
        FindMenuItem.HideDropDown()
        ActivateSearch()
    End Sub
    Private Sub StdFindDateMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StdFindDateMenu.Click 'Click on Find Menu Item
        MySelectedSearch = "Date ="
        MyEnteredSearchPar = UTEStdFindDate.Text
        FindMenuItem.HideDropDown()
        CurrentSearchMode = "StandardMenu"
        ActivateSearch()
    End Sub
    Private Sub StdFindTextMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StdFindTextMenu.Click
        MySelectedSearch = "Find Text ="
        MyEnteredSearchPar = UTEStdTextBox.Text
        FindMenuItem.HideDropDown()
        CurrentSearchMode = "StandardMenu"
        ActivateSearch()
    End Sub
    Private Sub StdFindInvCodeMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StdFindInvCodeMenu.Click
        MySelectedSearch = "Inventory Code ="
        MyEnteredSearchPar = UTEStdFindInvCode.Text
        FindMenuItem.HideDropDown()
        CurrentSearchMode = "StandardMenu"
        ActivateSearch()
    End Sub
    Private Sub StdFindDuplicateMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StdFindDuplicateMenu.Click
        MySelectedSearch = "Duplicate of Selected Coin"
        ' The duplicate search uses the currently selected coin's ID instead of typed text. The
        ' "General Number" format writes it with no thousands separators, so an ID of 1234 becomes
        ' "1234".
        MyEnteredSearchPar = Format(MyGCoinID, "General Number")
        FindMenuItem.HideDropDown()
        CurrentSearchMode = "StandardMenu"
        ActivateSearch()
    End Sub
    Private Sub CheckForOnlineUpdatesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckForOnlineUpdatesToolStripMenuItem.Click
        ' Checking for online updates is handed to UpdateCommon.
        UpdateCommon()
    End Sub
    Private Sub EstateMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EstateMenuItem2.Click   'Estate Planner
        CollectionProcCommon("Estate Planning")
    End Sub
    Private Sub InsuranceMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsuranceMenuItem1.Click 'Insurance Planner
        CollectionProcCommon("Insurance Planning")
    End Sub
    ''' <summary>
    ''' Closes every MDI child before applying a Coin value update. Form.MdiChildren returns an
    ''' array, so closing children inside the loop does not disturb the iteration.
    ''' MyRecentCollectionName is cleared before each close and again afterwards, and the collection
    ''' type is set, before CollectionProcCommon runs.
    ''' </summary>
    Private Sub CoinToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CoinToolStripMenuItem.Click
        Try
            Dim frm As Form
            For Each frm In Me.MdiChildren
                Dim ChildWindow As DisplayWin.DisplayWin = CType(frm, DisplayWin.DisplayWin)
                MyRecentCollectionName = ""
                ChildWindow.Close()
            Next
            MyRecentCollectionName = ""
            MyRecentCollectionType = "Coin"
            CollectionProcCommon("Apply Value Update")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as the Coin handler, with the collection type set to "Currency" before the
    ''' value update is applied.
    ''' </summary>
    Private Sub CurrencyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CurrencyToolStripMenuItem.Click
        Try
            Dim frm As Form
            For Each frm In Me.MdiChildren
                Dim ChildWindow As DisplayWin.DisplayWin = CType(frm, DisplayWin.DisplayWin)
                MyRecentCollectionName = ""
                ChildWindow.Close()
            Next
            MyRecentCollectionName = ""
            MyRecentCollectionType = "Currency"
            CollectionProcCommon("Apply Value Update")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BuySellToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BuySellToolStripMenuItem.Click
        ' The three analysis tools share CollectionProcCommon and are told apart only by their
        ' command strings.
        CollectionProcCommon("Analysis Tools - Buy/Sell")
    End Sub
    Private Sub StorageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StorageToolStripMenuItem.Click
        CollectionProcCommon("Analysis Tools - Storage")
    End Sub
    Private Sub WantListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WantListToolStripMenuItem.Click
        CollectionProcCommon("Analysis Tools - Want List")
    End Sub
    ''' <summary>
    ''' Scans for the contents "2D Report Generator" but creates a PrintLabels form under that
    ''' title. It passes only the data directory, the main directory and a fixed collectible type of
    ''' "Coin", with no event handlers attached.
    ''' </summary>
    Private Sub DReportsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim WindowFound As Boolean = False
        Try
            Dim frm, TmpForm As Form
            For Each frm In Me.MdiChildren
                Dim TestDisplay As DisplayWin.DisplayWin
                TestDisplay = CType(frm, DisplayWin.DisplayWin)
                Try
                    If TestDisplay.CheckContents("2D Report Generator") = True Then
                        TmpForm = frm
                        WindowFound = True
                        CType(TmpForm, DisplayWin.DisplayWin).ReOpen = True
                        TmpForm.Focus()
                    End If
                Catch ex As Exception
                End Try
            Next
            ' A new window is created only when no child reported these contents. Any exception
            ' here or in the scan is discarded by the untyped Catch.
            If Not WindowFound Then
                'Print Labels
                Dim LabelForm As New PrintLabels.PrintLabels

                With LabelForm
                    .MdiParent = Me
                    .Text = "2D Report Generator"
                    .Contents = "2D Report Generator"
                    .Group = "Menu"
                    .ReOpen = False
                    .GblDataDirectory = MyGblDataDirectory
                    .MainDir = MyGblMainDirectory
                    .CurrentCollectible = "Coin"
                    .Show()
                End With
            End If
        Catch
        End Try
    End Sub

End Class
