' Drives the main window's explorer-bar sidebar. A click on an item is routed by its group to open
' or refocus an MDI child window for a standard database, a user-preferences screen or a
' collection, and each collection group maps to a folder of .cl8 files under the global data
' directory. UBar_ItemClick closes open DisplayWin children when preferences are opened or the
' group changes, records the current group folder, recomputes totals through
' PopulateCollectionData and then hands off to DisplaySelectedCollection or DisplayUserFeatures.
' Those two focus an open window whose contents match, and otherwise build a new window, copy
' shared form state into it and subscribe to its events. The current group, recent collection name
' and largest closed window size live in form fields that these methods read and write in a fixed
' order.
Option Strict Off
Option Explicit On
Imports DBSupportV8
Imports ErrorMsg
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports Infragistics.Win.UltraWinPrintPreviewDialog

Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Routes a sidebar click by the text of the clicked item's group. The group and item names are
    ''' stored in form fields before branching, so later steps and handlers see the click that is
    ''' being processed. Any exception anywhere in the routing is swallowed, so a failed click
    ''' leaves the windows as they were at the point of failure.
    ''' </summary>
    Private Sub UBar_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UBar.ItemClick
        Try

            GroupName = UBar.ActiveItem.Group.Text
            ItemName = UBar.ActiveItem.Text
            Select Case GroupName
                Case "Standard Databases"
                    Dim ItemType As String
                    ItemType = "Database"
                    ' The database window is built only when the clicked item's own text is
                    ' "Database", because DisplaySelectedCollection branches on the item name
                    ' rather than on this item type.
                    DisplaySelectedCollection(ItemName, ItemType)
                Case "User Preferences"
                    Try
                        ' BigHeight and BigWidth are reset and then raised to the largest child
                        ' size. This lets the preferences window open as large as the biggest
                        ' window it replaces. For example, children of 600x800 and 700x500 give
                        ' BigHeight 700 and BigWidth 800.
                        BigHeight = 0
                        BigWidth = 0
                        ' MdiChildren returns an array snapshot, so closing a window inside the
                        ' loop does not disturb the enumeration. A child that is not a DisplayWin
                        ' fails the cast, and the empty catch then ends the loop early.
                        For Each DisplayWindow As DisplayWin.DisplayWin In MdiChildren
                            MyRecentCollectionName = ""

                            If DisplayWindow.Height > BigHeight Then
                                BigHeight = DisplayWindow.Height
                            End If
                            If DisplayWindow.Width > BigWidth Then
                                BigWidth = DisplayWindow.Width
                            End If
                            DisplayWindow.Close()
                        Next
                    Catch ex As Exception

                    End Try

                    ' Runs after the windows are closed, so that DisplayUserFeatures reads the
                    ' BigHeight and BigWidth just measured.
                    DisplayUserFeatures(GroupName, ItemName)
                Case Else
                    ' Open windows are closed only when the user moves to a different group.
                    ' Clicking another collection in the same group leaves its open windows in
                    ' place, subject to DefWindowMgmt in DisplaySelectedCollection.
                    If Not Trim(GroupName) = Trim(MyCurrentGroupFolder) Then
                        Try
                            BigHeight = 0
                            BigWidth = 0
                            For Each DisplayWindow As DisplayWin.DisplayWin In MdiChildren
                                MyRecentCollectionName = ""


                                If DisplayWindow.Height > BigHeight Then
                                    BigHeight = DisplayWindow.Height
                                End If
                                If DisplayWindow.Width > BigWidth Then
                                    BigWidth = DisplayWindow.Width
                                End If
                                DisplayWindow.Close()
                            Next
                        Catch ex As Exception

                        End Try
                    End If
                    ' The group index and folder must be stored before PopulateCollectionData
                    ' runs. That method builds its folder path from MyCurrentGroupFolder and uses
                    ' MyCurrentGroupIndex to find the sidebar group.
                    MyCurrentGroupIndex = UBar.ActiveItem.Group.Index
                    Dim ItemType As String
                    ItemType = GroupName
                    MyCurrentGroupFolder = UBar.ActiveItem.Group.Text
                    ' Mode "p" recomputes totals and the status bar without rebuilding the sidebar
                    ' lists. It runs before DisplaySelectedCollection sets MyRecentCollectionName,
                    ' so the current-collection totals match the name held before this click: that
                    ' is "" after a group switch, or the previous collection within the same
                    ' group.
                    PopulateCollectionData("p")
                    ' The group name doubles as the item type, which becomes the new window's
                    ' ListingType.
                    DisplaySelectedCollection(ItemName, ItemType)
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Brings an already open window for the item to the front, or else creates one. ItemName
    ''' "Database" selects a DisplayDB window for the standard database; any other name selects a
    ''' DisplayCollect window for the active sidebar item. Errors in the outer block restore the
    ''' cursor and are reported through errSM.
    ''' </summary>
    Private Sub DisplaySelectedCollection(ByVal ItemName As String, ByVal ItemType As String)
        Dim found As Boolean = False
        Try
            ' The search does not stop at the first match. Every matching window is marked ReOpen
            ' and focused, so the last match ends up focused and supplies MyRecentCollectionName.
            For Each DisplayWindow As DisplayWin.DisplayWin In MdiChildren
                Try
                    Dim winResult As Boolean
                    Select Case ItemName
                        Case "Database"
                            winResult = DisplayWindow.CheckContents("Standard Database")
                        Case Else
                            winResult = DisplayWindow.CheckContents(UBar.ActiveItem.Text)
                    End Select
                    If winResult Then
                        With DisplayWindow
                            found = True
                            MyRecentCollectionName = .Text
                            ' ReOpen True marks a window that was brought forward rather than
                            ' newly built; new windows get False below.
                            .ReOpen = True
                            .Focus()
                        End With
                    End If
                Catch ex As Exception

                End Try
            Next
            If Not found Then
                ' With DefWindowMgmt set, every open window except the standard database one is
                ' closed before a new window opens. Only the standard database window can stay
                ' open beside the new one.
                If CurrentDBPrefRec.DefWindowMgmt Then
                    For Each DisplayWindow As DisplayWin.DisplayWin In MdiChildren
                        Dim winResult As Boolean
                        winResult = DisplayWindow.CheckContents("Standard Database")
                        If Not winResult Then
                            With DisplayWindow
                                MyRecentCollectionName = ""
                                .Close()
                            End With
                        End If
                    Next
                End If
                Select Case ItemName
                    Case "Database"

                        Dim windisplay As New DisplayDB.DisplayDB()
                        With windisplay
                            .MdiParent = Me
                            .Text = "Standard Database"
                            .ListingType = ItemType
                            .Contents = "Standard Database"
                            .Group = "Standard Database"
                            .AutoID = CurrentDBPrefRec.DefAutoID
                            .AutoPrefix = CurrentDBPrefRec.DefAutoPrefix
                            .AdminMode = AdminMode
                            .ReOpen = False
                            .GblMainDirectory = MyGblMainDirectory
                            .MainDir = MyGblMainDirectory
                            .GroupFolder = MyCurrentGroupFolder
                            .GblDataDirectory = MyGblDataDirectory
                            .DBExpanded = CurrentDBPrefRec.DatabaseExpanded
                            .PrinterName = MyPrinter
                            .Version = ActualVersion
                            ' Saved database-window bounds are used only when they lie strictly
                            ' between 0 and 4000. A stored left of 120 is kept, while 0 or 4500
                            ' fall back to 0. For width and height, an out-of-range value leaves
                            ' the form's default size.
                            If (CurrentDBPrefRec.DatabaseUL > 0) And (CurrentDBPrefRec.DatabaseUL < 4000) Then
                                .UpperLeftX = CurrentDBPrefRec.DatabaseUL
                            Else
                                .UpperLeftX = 0
                            End If
                            ' Left and Top are copied from UpperLeftX and UpperLeftY so that the
                            ' window opens at the validated position.
                            .Left = .UpperLeftX
                            If (CurrentDBPrefRec.DatabaseTop > 0) And (CurrentDBPrefRec.DatabaseTop < 4000) Then
                                .UpperLeftY = CurrentDBPrefRec.DatabaseTop
                            Else
                                .UpperLeftY = 0
                            End If
                            .Top = .UpperLeftY
                            If (CurrentDBPrefRec.DatabaseWidth > 0) And (CurrentDBPrefRec.DatabaseWidth < 4000) Then
                                .Width = CurrentDBPrefRec.DatabaseWidth
                            End If
                            If (CurrentDBPrefRec.DatabaseHeight > 0) And (CurrentDBPrefRec.DatabaseHeight < 4000) Then
                                .Height = CurrentDBPrefRec.DatabaseHeight
                            End If
                            ' UpdateUserPrefMax is subscribed for this window's
                            ' UpdateInventoryCode event and also for each collection window's, so
                            ' both kinds of window report inventory codes to the same handler.
                            AddHandler .UpdateInventoryCode, AddressOf UpdateUserPrefMax
                            AddHandler .SaveWindow, AddressOf UpdateDBWindow
                            AddHandler .RedisplayCurrentCollection, AddressOf RedisplayCurrentCollection
                            .DisplayMode = "Standard Database"
                            .Show()
                        End With
                    Case Else
                        ' The wait cursor covers the build and Show of the collection window. It
                        ' is restored after Show, or in the catch below if anything throws.
                        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                        ' The recent name is set before the window is built, so that later totals
                        ' updates match this collection by name.
                        MyRecentCollectionName = UBar.ActiveItem.Text

                        Dim windisplay As New DisplayCollect.DisplayCollect()

                        With windisplay
                            .MdiParent = Me
                            .Text = UBar.ActiveItem.Text
                            .ListingType = ItemType
                            .Contents = UBar.ActiveItem.Text
                            .Group = UBar.ActiveItem.Group.Text
                            .CurrentInventoryCodeNum = CurrentDBPrefRec.DefUniqueItemMax
                            ' The window receives the MyCollectionInfo that PopulateCollectionData
                            ' filled for the current group.
                            .MyCollectionInfo = MyCollectionInfo
                            .ReOpen = False
                            .TextSize = CurrentDBPrefRec.ColorTabsFont
                            .PrintOrientation = MyOrientation
                            .PrinterName = MyPrinter
                            .PrintPageStart = MyFromPage
                            .PrintPageStop = MyToPage
                            .GroupFolder = MyCurrentGroupFolder
                            .GblMainDirectory = MyGblMainDirectory
                            .GblDataDirectory = MyGblDataDirectory
                            .MainDir = MyGblMainDirectory
                            .MonitorDPI = MonitorDPI


                            .UpperLeftX = 0
                            .UpperLeftY = 0
                            .Version = ActualVersion
                            .DisableUndo = CurrentDBPrefRec.DisableUndo
                            ' A saved width is used only when it is over 300 and narrower than the
                            ' screen. Otherwise the window fills the main form minus the sidebar
                            ' and 50 pixels. For example, on a 1920-wide screen a saved 2000 falls
                            ' back to 1600 - 250 - 50 = 1300 for a 1600-wide form with a 250-wide
                            ' sidebar.
                            If CurrentDBPrefRec.WindowWidth > 300 And CurrentDBPrefRec.WindowWidth < My.Computer.Screen.Bounds.Width Then
                                .Width = CurrentDBPrefRec.WindowWidth
                            Else
                                .Width = Me.Width - UBar.Width - 50
                            End If
                            ' The same rule applies to height, with the fallback being the main
                            ' form height minus the menu strip and 100 pixels.
                            If CurrentDBPrefRec.WindowHeight > 300 And CurrentDBPrefRec.WindowHeight < My.Computer.Screen.Bounds.Height Then
                                .Height = CurrentDBPrefRec.WindowHeight
                            Else
                                .Height = Me.Height - Me.MenuStrip1.Height - 100
                            End If

                            .DisplayMode = "One Collection"
                            .UserIndex = MyCurrentUserIndex
                            .UserName = MyCurrentUser
                            ' These subscriptions connect the collection window's requests
                            ' (renames, totals, sidebar and search updates, printing, pictures,
                            ' charts) back to handlers on this form. UpdateGrandTotals, for
                            ' example, recomputes totals through PopulateCollectionData when the
                            ' window raises the event.
                            AddHandler .RenameCollection, AddressOf RenameCollectionHandler
                            AddHandler .DisplayBrowser, AddressOf ShowWebBrowser
                            AddHandler .UpdateSplitterLocation, AddressOf UpdateRememberSplit
                            AddHandler .UpdateInventoryCode, AddressOf UpdateUserPrefMax
                            AddHandler .UpdateDestination, AddressOf UpdateChild
                            AddHandler .IdentifyCollectible, AddressOf IDCollUpdate
                            AddHandler .IDCoinAndGrade, AddressOf UpdateGraderInfo
                            AddHandler .DisplayValueHistory, AddressOf DisplayValueCharts
                            AddHandler .UpdateStatus, AddressOf UpdateActiveCollection
                            AddHandler .UpdateUsers, AddressOf RefreshGroupCollections
                            AddHandler .PrintLabels, AddressOf PrintLabelsStart
                            AddHandler .BigPicture, AddressOf DisplayBigPicture
                            AddHandler .AddSubItem, AddressOf AddSubItemToCollection
                            AddHandler .UpdateGrandTotals, AddressOf UpdateGrandTotals
                            AddHandler .UpdateUBar, AddressOf UpdateUBarGroup
                            AddHandler .UpdateQuickSearches, AddressOf UpdateQuickSearches
                            .Show()
                            Me.Cursor = System.Windows.Forms.Cursors.Default
                        End With
                End Select

            End If
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            errSM.ErrorCaller = "CollectAsst: Display Selected Collection"
            errSM.DisplaySilentMsg(1, 0)
        End Try


    End Sub
    ''' <summary>
    ''' Opens or refocuses a user-preference screen for the clicked item. It matches open windows by
    ''' the active item's text, in the same way as DisplaySelectedCollection. Every exception is
    ''' swallowed without a report.
    ''' </summary>
    Private Sub DisplayUserFeatures(ByVal GroupName As String, ByVal ItemName As String)
        Dim found As Boolean = False
        Try
            For Each DisplayWindow As DisplayWin.DisplayWin In MdiChildren
                Try
                    Dim winResult As Boolean
                    winResult = DisplayWindow.CheckContents(UBar.ActiveItem.Text)
                    If winResult Then
                        With DisplayWindow
                            found = True
                            .ReOpen = True
                            .Focus()
                        End With
                    End If
                Catch ex As Exception

                End Try
            Next
            If Not found Then
                Select Case ItemName
                    ' This item opens the screen customizer, which always starts on the "Coin"
                    ' collectible type. Every other preference item opens V8Pref.
                    Case "Data Entry Screens - Customize"
                        Dim windisplay As New ScreenCustomize.ScreenCustomize()

                        With windisplay
                            .MdiParent = Me
                            .Text = UBar.ActiveItem.Text
                            .Contents = UBar.ActiveItem.Text
                            .Group = UBar.ActiveItem.Group.Text
                            .TextSize = CurrentDBPrefRec.ColorTabsFont
                            .ReOpen = False
                            .MainDir = MyGblMainDirectory
                            .CollectibleType = "Coin"
                            .Show()
                        End With
                    Case Else
                        Dim windisplay As New UserPreferences.V8Pref()
                        With windisplay
                            .MdiParent = Me
                            .Text = UBar.ActiveItem.Text
                            .Contents = UBar.ActiveItem.Text
                            .Group = UBar.ActiveItem.Group.Text
                            .CurrentUser = MyCurrentUser
                            .CurrentUserIndex = MyCurrentUserIndex
                            ' BigHeight and BigWidth come from the windows that UBar_ItemClick
                            ' closed just before this call. They stay 0 if no DisplayWin was open.
                            .WindowHeight = BigHeight
                            .WindowWidth = BigWidth
                            .WindowSplit = CurrentDBPrefRec.WindowSplitter
                            .ValueState = CurrentDBPrefRec.ValueTableState
                            .ReOpen = False
                            .GblDataDirectory = MyGblDataDirectory
                            .MainDir = MyGblMainDirectory
                            ' UpdateGlobalPreferences and UpdateUI both end in
                            ' UpdateCurrentPreferences, so either event reapplies the current
                            ' preferences.
                            AddHandler .UpdateGlobalPreferences, AddressOf UpdateCurrentPreferences
                            AddHandler .UpdateUI, AddressOf UpdateCurrentPreferences
                            AddHandler .UpdateUbarColor, AddressOf ChangeSelectorColor
                            AddHandler .DisplayWeb, AddressOf ShowWebPage
                            AddHandler .ReNumber, AddressOf AutoNumber
                            AddHandler .UpdateUserMenu, AddressOf UpdateUserList
                            .Show()
                        End With
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handler for a collection window's UpdateGrandTotals event. The collection name and type it
    ''' receives are not used; the whole current group is re-totalled, and the sidebar lists are
    ''' left as they are.
    ''' </summary>
    Private Sub UpdateGrandTotals(ByVal sender As Object, ByVal CollName As String, ByVal CollType As String)
        PopulateCollectionData("p")
    End Sub
    ''' <summary>
    ''' Scans the current group folder, reads each .cl8 header and fills MyCollectionInfo, the grand
    ''' totals, the current-collection totals and the status bar. Mode "p" does only that. Any other
    ''' mode also clears and rebuilds the current group's sidebar items. Mode "i" additionally
    ''' rebuilds the item lists of the other groups from their folders.
    ''' </summary>
    Private Sub PopulateCollectionData(ByVal Mode As String)
        Try
            Dim File As String
            Dim tabtype As String
            Dim i As Int32
            Dim j As Int32
            Dim GroupIndex As Int32
            Dim CollectionArray As New ArrayList()
            Dim MyCollectDB0 As New V5DB0()
            Dim rec As New V5DB0.CollectHeaderDBRecord
            Dim myCollectionScreen As New CollScreenDB()
            rec.CollectSortNames = New String(4) {}
            rec.CollectSortNums = New Int32(4) {}
            rec.CollectPars = New Double(15) {}
            rec.CollectParameters = New String(31) {}
            rec.CollectTotals = New Double(31) {}
            ' Every file in the folder is listed here, so CollCount and the array sizes count
            ' non-.cl8 files too. Each array gets Count + 1 slots because collections are stored
            ' from index 1 and index 0 is left unused.
            CollectionArray = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(Trim(MyGblDataDirectory) & MyCurrentGroupFolder & "\"))
            MyCollectionInfo.CollCount = CollectionArray.Count
            ReDim MyCollectionInfo.CollNames(CollectionArray.Count)
            ReDim MyCollectionInfo.CollSelected(CollectionArray.Count)
            ReDim MyCollectionInfo.CollTotalCost(CollectionArray.Count)
            ReDim MyCollectionInfo.CollTotalItems(CollectionArray.Count)
            ReDim MyCollectionInfo.CollTotalValues(CollectionArray.Count)
            ReDim MyCollectionInfo.CollTotalRealValues(CollectionArray.Count)
            Try
                ' Grand totals restart from zero on every call. The Current* totals are not reset,
                ' so they keep their old values when no file matches MyRecentCollectionName.
                GrandTotalValue = 0
                GrandTotalCost = 0
                GrandTotalItems = 0
                GrandTotalLots = 0
                GrandTotalRealValue = 0
                If Mode <> "p" Then
                    ' The current group is cleared only outside "p" mode. Items are then re-added
                    ' in file order, so item j lines up with the j-th .cl8 file.
                    UBar.Groups(MyCurrentGroupIndex).Items.Clear()
                End If
                j = 0
                myFirstCollectible = ""
                For i = 0 To CollectionArray.Count - 1
                    File = My.Computer.FileSystem.GetName(CollectionArray(i))
                    ' Takes the last three characters of the file name and compares them
                    ' case-sensitively, so a ".CL8" file is skipped, and so is a shorter name.
                    tabtype = Microsoft.VisualBasic.Right(File, 3)
                    If tabtype = "cl8" Then
                        ' Removes the four-character ".cl8" suffix, leaving the collection name
                        ' that is shown in the sidebar and matched against window titles.
                        File = Mid(File, 1, Len(File) - 4)
                        MyCollectDB0.MainDir = MyGblDataDirectory & MyCurrentGroupFolder & "\"
                        MyCollectDB0.FileName = File
                        MyCollectDB0.FileExt = ".cl8"

                        ' Init must run before DBFileGetHdr, and the header is read into
                        ' CollectHeaderDBRec before rec is taken from it.
                        MyCollectDB0.DB_V5CB0DBInit()


                        MyCollectDB0.DBFileGetHdr()
                        rec = MyCollectDB0.CollectHeaderDBRec
                        ' Set from the first collection file in the folder.
                        If j = 0 Then
                            ' myFirstCollectible is cleared above, so it stays empty when the
                            ' folder has no .cl8 files.
                            myFirstCollectible = Trim(rec.CollectType)
                        End If

                        Try
                            If Mode <> "p" Then
                                UBar.Groups(MyCurrentGroupIndex).Items.Add()
                                ' Add creates an empty item, and Item(j) then names it. This
                                ' relies on j equalling the item count because the group was
                                ' cleared.
                                UBar.Groups(MyCurrentGroupIndex).Items.Item(j).Text = File
                            End If
                            ' "Want List" still appears in the sidebar and still advances j, but
                            ' it gets no MyCollectionInfo entry and adds nothing to any total.
                            ' With A, Want List and B in that order, A goes to slot 1, B to slot
                            ' 3, and slot 2 is left at its default.
                            If File <> "Want List" Then
                                MyCollectionInfo.CollNames(j + 1) = File
                                MyCollectionInfo.CollSelected(j + 1) = True
                                MyCollectionInfo.CollTotalCost(j + 1) = rec.CollectCost
                                MyCollectionInfo.CollTotalItems(j + 1) = rec.CollectItems
                                MyCollectionInfo.CollTotalValues(j + 1) = rec.CollectValue
                                MyCollectionInfo.CollTotalRealValues(j + 1) = rec.CollectRealValue
                                ' A collection flagged ExcludeFromTotals is still listed and
                                ' selected in MyCollectionInfo. It is only left out of the grand
                                ' totals.
                                If Not rec.ExcludeFromTotals Then
                                    GrandTotalValue += rec.CollectValue
                                    GrandTotalCost += rec.CollectCost
                                    GrandTotalItems += rec.CollectItems
                                    ' Lots come from the first element of the header's
                                    ' CollectTotals array.
                                    GrandTotalLots += rec.CollectTotals(0)
                                    GrandTotalRealValue += rec.CollectRealValue
                                End If
                                ' Names are compared with surrounding spaces trimmed, so the
                                ' current totals follow the collection last opened or focused.
                                If Trim(File) = Trim(MyRecentCollectionName) Then
                                    CurrentTotalValue = rec.CollectValue
                                    CurrentTotalCost = rec.CollectCost
                                    CurrentTotalItems = rec.CollectItems
                                    CurrentTotalLots = rec.CollectTotals(0)
                                    CurrentTotalRealValue = rec.CollectRealValue
                                End If
                            End If
                        Catch ex As Exception
                            errSM.ErrorCaller = "CollectAsst:PopulateCollectionData-Loop over collections" & ex.Message
                            errSM.DisplaySilentMsg(1, 0)
                        End Try
                        ' j counts .cl8 files, including those whose loop body threw, so the later
                        ' slots keep their file order.
                        j = j + 1
                    End If
                Next
                If MyRecentCollectionName = "" Then
                    StatusBar.Panels(0).Text = "Show Current Collection Totals"
                    StatusBar.Panels(1).Text = "Group Totals->"
                End If
                ' totalStatus picks which set of totals is shown. Panel 0 names the other view,
                ' which is the one the user can switch to.
                If totalStatus = 0 Then
                    StatusBar.Panels(0).Text = "Show Group Totals"
                    StatusBar.Panels(1).Text = "Current Collection->"
                    StatusBar.Panels(2).Text = "Value: " & Format(CurrentTotalValue, "$#,##0")
                    StatusBar.Panels(3).Text = "Cost: " & Format(CurrentTotalCost, "$#,##0")
                    StatusBar.Panels(4).Text = "Items: " & Format(CurrentTotalItems, "#,##0")
                    StatusBar.Panels(5).Text = "Lots: " & Format(CurrentTotalLots, "#,##0")
                    ' Profit is value minus cost, rounded by the format. For example, a value of
                    ' 1500.4 and a cost of 1200 display as "Profit: $300".
                    StatusBar.Panels(6).Text = "Profit: " & Format(CurrentTotalValue - CurrentTotalCost, "$#,##0")

                Else
                    StatusBar.Panels(0).Text = "Show Current Collection Totals"
                    StatusBar.Panels(1).Text = "Group Totals->"
                    StatusBar.Panels(2).Text = "Value: " & Format(GrandTotalValue, "$#,##0")
                    StatusBar.Panels(3).Text = "Cost: " & Format(GrandTotalCost, "$#,##0")
                    StatusBar.Panels(4).Text = "Items: " & Format(GrandTotalItems, "#,##0")
                    StatusBar.Panels(5).Text = "Lots: " & Format(GrandTotalLots, "#,##0")
                    StatusBar.Panels(6).Text = "Profit: " & Format(GrandTotalValue - GrandTotalCost, "$#,##0")
                End If
            Catch ex As Exception
                errSM.ErrorCaller = "CollectAsst:Totals and Status Bar Update" & ex.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try
            If Mode = "i" Then
                Try
                    ' Starts at index 1, so group 0 is never rebuilt. The "User Preferences" and
                    ' "My Collections" groups are skipped as well. Each remaining group's folder
                    ' under the data directory is named by the group's text.
                    For GroupIndex = 1 To UBar.Groups.Count - 1
                        Dim MyGroup As String
                        MyGroup = UBar.Groups(GroupIndex).Text
                        If Not MyGroup = "User Preferences" And Not MyGroup = "My Collections" Then
                            UBar.Groups(GroupIndex).Items.Clear()
                            CollectionArray = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(Trim(MyGblDataDirectory) & MyGroup))
                            j = 0
                            For i = 0 To CollectionArray.Count - 1
                                File = My.Computer.FileSystem.GetName(CollectionArray(i))
                                ' Keeps the last three characters of the name; the compare below
                                ' is case-sensitive, as in the loop above.
                                tabtype = Mid(File, Len(File) - 2, 3)
                                If tabtype = "cl8" Then
                                    File = Mid(File, 1, Len(File) - 4)

                                    Try
                                        UBar.Groups(GroupIndex).Items.Add()
                                        UBar.Groups(GroupIndex).Items.Item(j).Text = File
                                        ' Each rebuilt group's small item appearance is given a
                                        ' transparent border.
                                        UBar.Groups(GroupIndex).ItemSettings.AppearancesSmall.Appearance.BorderColor = Color.Transparent

                                        ' j advances only after a successful add, so a failed item
                                        ' does not leave a gap in the indexes.
                                        j = j + 1
                                    Catch ex As Exception

                                    End Try
                                End If
                            Next
                        End If
                    Next
                Catch ex As Exception
                    errSM.ErrorCaller = "CollectAsst:populate user groups" & ex.Message
                    errSM.DisplaySilentMsg(1, 0)
                End Try
            End If

        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst: PopulateCollectionData"
            ' Errors that escape the inner blocks are reported with the msError and msShow
            ' settings, unlike the inner reports that pass 1 and 0.
            errSM.DisplaySilentMsg(ErrorMsg.ErrorMsg.msError, ErrorMsg.ErrorMsg.msShow)
        End Try

    End Sub
    ''' <summary>
    ''' When ActualVersion is 13 or higher, the form checks for an automatic backup before it
    ''' closes; lower versions close immediately.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        If ActualVersion >= 13 Then
            checkforAutoBackup()
        End If
        Me.Close()
    End Sub


End Class
