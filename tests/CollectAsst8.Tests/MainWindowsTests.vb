Imports DBSupportV8
Imports CA = CollectAsst8.CollectAsst8
Imports DC = DisplayCollect.DisplayCollect
Imports CP = CollectionProcessing.CollectionProcessing
Imports DBWin = DisplayDB.DisplayDB
Imports V8 = UserPreferences.V8Pref
Imports Rec = DBSupportV8.Defaults.DefaultDBRecord
Imports Web = WebHolder.WebHolder
Imports Grader2 = DisplayGrade.DisplayGradeII

'M12 to M22: the windows the main program opens from its menus and buttons, and its handlers of their events
Public Class MainWindowsTests

#Region "Helpers"
    'Preferences as a first start writes them, user 4's fields set (name, value, ...)
    Private Sub WritePrefs(ByVal Dir As String, ByVal Ext As String, ByVal ParamArray Fields() As Object)
        ' Opens the preferences file with the given extension. It writes the default record once,
        ' then applies the name/value pairs to a copy of that record and appends the copy. Tests
        ' pass ".ms9" for the current format and ".ms8" to leave an earlier-version file for the
        ' upgrade test.
        Dim P As Defaults = UserPrefs(Dir, Ext)
        P.InitPrefs()
        P.AddRec(P.DefaultDBRec)
        ' Holding the record as ValueType boxes it once, so each FieldInfo.SetValue changes that
        ' single box and the changes reach AddRec. With a Rec-typed variable, every SetValue would
        ' change a temporary boxed copy, and the record would be added unchanged.
        Dim R As ValueType = P.DefaultDBRec
        ' Fields are read in pairs: the name is at i and the value at i + 1. An odd count throws
        ' on the last name. Values are passed in the field's own type, such as 77L for
        ' DefUniqueItemMax.
        For i As Integer = 0 To Fields.Length - 1 Step 2
            GetType(Rec).GetField(Fields(i)).SetValue(R, Fields(i + 1))
        Next
        P.AddRec(R)
    End Sub

    ''' <summary>
    ''' The collection file is Name.cl8 in MyData/My Collections. Reading the header here lets
    ''' callers check CollectHeaderDBRec straight after a repair or rename.
    ''' </summary>
    Private Function Coll(ByVal Dir As String, ByVal Name As String) As V5DB0
        Dim C As New V5DB0 With {.MainDir = Dir & "MyData/My Collections/", .FileName = Name, .FileExt = ".cl8"}
        C.DB_V5CB0DBInit()
        C.DBFileGetHdr()
        Return C
    End Function

    Private Sub WriteColl(ByVal Dir As String, ByVal Name As String, ByVal CollType As String, Optional ByVal Value As Decimal = 0)
        ' Writes only a header, with the same text as both CollectType and CollectibleTypeName.
        ' Writing again over an existing collection replaces its value, which is how M21 moves the
        ' total from 1500 to 1800.
        Coll(Dir, Name).DBFilePutHdr(New V5DB0.CollectHeaderDBRecord With {.CollectType = CollType, .CollectibleTypeName = CollType, .CollectValue = Value})
    End Sub

    'Opens a collection from the sidebar; its window reports itself current (UpdateStatus)
    Private Function Open(ByVal Main As CA, ByVal Name As String, ByVal CollType As String) As DC
        ' The My Collections group is clicked only when the collection's button is not on the bar
        ' yet, so opening a second collection does not click the group again.
        If Not Main.UBar.Controls.OfType(Of Button)().Any(Function(b) b.Text = Name) Then ClickBar(Main, "My Collections")
        ClickBar(Main, Name)
        ' The name and type go out as one comma-joined argument, for example "Silver,Coin". The
        ' tests that follow depend on the main program treating this window as current.
        RaiseStub(Child(Of DC)(Main, Name), "UpdateStatus", Name & "," & CollType)
        Return Child(Of DC)(Main, Name)
    End Function

    ''' <summary>
    ''' Items are late-bound, so menu items and buttons can be mixed. Pumping after each click lets
    ''' the window it opens settle before the next click. That is why clicking an item twice in one
    ''' call tests reuse of the same window.
    ''' </summary>
    Private Sub Click(ByVal ParamArray Items() As Object)
        For Each Item In Items
            Item.PerformClick()
            Pump()
        Next
    End Sub

    Private Sub Has(ByVal Win As Form, ByVal Line As String)
        ' The match is on the whole line in the form "Property = value". For example, "SpotGold =
        ' 1900.5" passes, but "1900.5" alone would not.
        Assert.Contains(Line, StubLines(Win, "ValuesList"))
    End Sub

    Private Function Calls(ByVal Win As Form) As String()
        ' Lines starting with "raised" are dropped, leaving the methods the main program called on
        ' the window, in the order it called them.
        Return StubLines(Win, "CallsList").Where(Function(c) Not c.StartsWith("raised")).ToArray()
    End Function

    Private Function Wins(Of T As Form)(ByVal Main As Form) As List(Of T)
        ' Windows come back in MdiChildren order, which the assertions on window titles depend on.
        Return Main.MdiChildren.OfType(Of T)().ToList()
    End Function

    'Help > Auto Repair, Fix Now with one of its options
    Private Sub AutoRepair(ByVal Main As CA, ByVal FixOption As Integer)
        Click(Main.AutoRepairToolStripMenuItem)
        Dim Repair = Child(Of V8)(Main, "Troubleshoot and Repair")
        Assert.True(Repair.UGBTroubleshoot.Visible)
        ' The option index picks the repair: the tests use 3 for assigning types, 1 for asking
        ' about unknown types and 4 for report formats.
        Repair.UltraOptionSet1.CheckedIndex = FixOption
        Click(Repair.UBFixNow)
        ' Fix Now leaves no MDI child open, so any prompt or window that follows starts from an
        ' empty workspace.
        Assert.Empty(Main.MdiChildren)
    End Sub
#End Region

    <Fact>
    Public Sub M12_DatabaseWindowAndAddButton()
        Dim Dir As String = NewInstall()
        ' The folder gives Coin a standard database, which is what lets Add open the database
        ' window.
        Directory.CreateDirectory(Dir & "STDDB/United States Coin")
        WriteColl(Dir, "Silver", "Coin")
        Dim Main = StartMain()
        Try
            ' Two clicks, but Single below proves the second click reuses the open window.
            Click(Main.DatabaseMenuItem, Main.DatabaseMenuItem)
            Dim DB = Wins(Of DBWin)(Main).Single()
            Assert.Equal("Standard Database", DB.Contents)
            Has(DB, "UpperLeftX = 70")
            ' The arguments map to the saved placement: 15 to DatabaseUL, 25 to DatabaseTop, 640
            ' to DatabaseWidth and 480 to DatabaseHeight.
            RaiseStub(DB, "SaveWindow", "15,25,640,480,True")
            Dim R = UserRecord(Dir)
            Assert.Equal({15L, 25L, 640L, 480L}, {R.DatabaseUL, R.DatabaseTop, R.DatabaseWidth, R.DatabaseHeight})
            DB.Close()
            'Add on an open coin collection opens the database window, at its saved place
            Dim Win = Open(Main, "Silver", "Coin")
            Click(Main.btnAddCoin)
            DB = Child(Of DBWin)(Main)
            ' The window opened by Add is placed from the values SaveWindow stored: top 25 and
            ' size 640 by 480.
            Has(DB, "RecentCollectionName = Silver")
            Has(DB, "UpperLeftY = 25")
            Assert.Equal({640, 480}, {DB.Width, DB.Height})
            ' Reporting the same collection as Stamp changes the current type, and the open
            ' database window follows it.
            RaiseStub(Win, "UpdateStatus", "Silver,Stamp")
            Assert.Equal("Stamp", DB.RecentCollectionType)
            DB.Close()
            'A type without a standard database adds to the open collection
            Click(Main.btnAddCoin)
            Assert.Empty(Wins(Of DBWin)(Main))
            ' Single entry: the Add made no other call on the collection window.
            Assert.Equal({"AddItemsFromTabs(-1)"}, Calls(Win))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M13_CollectionAnalyzerAndHistoryOpenProcessingWindows()
        Dim Dir As String = NewInstall()
        ' DefSpotGold should show up as SpotGold in Buy/Sell, and DefUniqueItemMax as StartNum in
        ' Storage.
        WritePrefs(Dir, ".ms9", "HistoryTakenDay", 99, "DefSpotGold", 1900.5, "DefUniqueItemMax", 77L)
        Dim Main = StartMain()
        Try
            Click(Main.BuySellToolStripMenuItem, Main.StorageToolStripMenuItem, Main.WantListToolStripMenuItem, Main.BuySellToolStripMenuItem,
                  Main.ViewHistoryToolStripMenuItem, Main.CreateHistoryRecordToolStripMenuItem1, Main.CreateHistoryRecordToolStripMenuItem, Main.ViewHistoryFilesToolStripMenuItem)
            ' Eight clicks give six windows. The repeated Buy/Sell opens nothing new, the two
            ' Create History Record items give one window between them, and View History Files
            ' opens a second window under the View History title.
            Assert.Equal({"Analysis Tools - Buy/Sell", "Analysis Tools - Storage", "Analysis Tools - Want List", "Collection History and Summary - View History",
                          "Collection History and Summary - Create History Record", "Collection History and Summary - View History"}, Wins(Of CP)(Main).Select(Function(w) w.Text))
            Has(Child(Of CP)(Main, "Analysis Tools - Buy/Sell"), "SpotGold = 1900.5")
            Has(Child(Of CP)(Main, "Analysis Tools - Storage"), "StartNum = 77")
            Click(Main.ResetAutoReminderToolStripMenuItem)
            ' Reset Auto Reminder brings HistoryTakenDay from the 99 written above back to 0.
            Assert.Equal(0, UserRecord(Dir).HistoryTakenDay)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M14_UpdatesMenuOpensProcessingWindowsAndTheUpdateManager()
        Dim Dir As String = NewInstall()
        WriteColl(Dir, "Silver", "Coin")
        Dim Main = StartMain()
        Try
            Open(Main, "Silver", "Coin")
            Click(Main.CoinToolStripMenuItem)
            ' Single shows the Coin update window also took the place of the open collection
            ' window.
            Has(Main.MdiChildren.Single(), "CollectibleType = Coin")
            Click(Main.CurrencyToolStripMenuItem)
            ' Still a single window: the Currency window replaced the Coin one.
            Has(Main.MdiChildren.Single(), "CollectibleType = Currency")
            Click(Main.RecalculateAllTotalsToolStripMenuItem, Main.ChangePathToolStripMenuItem1, Main.CheckForOnlineUpdatesToolStripMenuItem, Main.CheckForOnlineUpdatesToolStripMenuItem)
            ' Four windows from five clicks; the second update check reuses the Update Manager.
            ' The Currency window opened before stays first, titled Apply Value Update.
            Assert.Equal({"Apply Value Update", "Recalculate All Totals", "Change Picture Path", "Update Manager"}, Main.MdiChildren.Select(Function(w) CType(w, DisplayWin.DisplayWin).Contents))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M15_InsuranceAndEstatePlanningOpenThePlanner()
        NewInstall()
        Dim Main = StartMain()
        Try
            Click(Main.InsuranceMenuItem1, Main.EstateMenuItem2, Main.InsuranceMenuItem1)
            Dim Planners = Wins(Of InsureEstate.InsureEstate)(Main)
            Assert.Equal({"Insurance Planning", "Estate Planning"}, Planners.Select(Function(w) w.Contents))
            ' The Estate planner is second in order and gets user index 4, the user record
            ' WritePrefs fills.
            Has(Planners(1), "UserIndex = 4")
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M16_AddOnMenusShowOnlyWhereInstalledAndOpenTheirWindows()
        NewInstall()
        Dim Main = StartMain()
        Try
            ' A fresh install has none of the three add-on files, so all three menus are
            ' unavailable.
            Assert.False(Main.SurvManualMenuItem1.Available Or Main.Top100MenuItem.Available Or Main.BullionAnalyzerToolStripMenuItem.Available)
        Finally
            CloseAll(Main)
        End Try
        Dim Dir As String = NewInstall()
        ' Empty files are enough: existence alone makes the menus available in the second start.
        For Each AddOn As String In {"Survival Manual/displaygallery.dll", "Top100/displaycard.dll", "Bullion Analyzer/Bullion Analyzer.exe"}
            Directory.CreateDirectory(Path.GetDirectoryName(Dir & AddOn))
            File.WriteAllText(Dir & AddOn, "")
        Next
        WriteColl(Dir, "Morgans", "Coin")
        ' DefSpotSilver is expected to reach Projected ROI as spotSilver.
        WritePrefs(Dir, ".ms9", "HistoryTakenDay", 99, "DefSpotSilver", 31.25)
        Main = StartMain()
        Try
            Assert.True(Main.SurvManualMenuItem1.Available And Main.Top100MenuItem.Available And Main.BullionAnalyzerToolStripMenuItem.Available)
            'Top 100: the card's coin goes into the open collection (CopyCoin)
            Dim Win = Open(Main, "Morgans", "Coin")
            Click(Main.VarietiesToolStripMenuItem)
            Dim Card = Child(Of DisplayCard.DisplayCard)(Main, "Top100")
            Card.Controls.Find("EditDateMintVariety", True)(0).Text = "1878-S VAM 9"
            Card.Controls.Find("EditMarketValue", True)(0).Text = "125"
            RaiseStub(Card, "CopyCoin", "")
            ' The date field "1878-S VAM 9" is split into "1878" and "S". The whole text, followed
            ' by "Variety Identification: ", becomes the description, with 125 as the value.
            ' StartsWith leaves the remaining arguments unchecked.
            Assert.StartsWith("AddTop100(""1878"", ""S"", ""1878-S VAM 9 Variety Identification: "", 125,", Calls(Win).Single())
            Click(Main.CrackoutCalculatorToolStripMenuItem, Main.HistoryOfGradingToolStripMenuItem, Main.ProjectedROIToolStripMenuItem, Main.CoinVarietyIdentificationToolStripMenuItem)
            ' Skip(2) passes over the collection window and the Top 100 card. Crackout Calculator
            ' and Projected ROI both open DisplaySpec windows.
            Assert.Equal({"DisplaySpec", "DisplayTimeline", "DisplaySpec", "DisplayHugeGallery"}, Main.MdiChildren.Skip(2).Select(Function(w) w.GetType().Name))
            Has(Child(Of DisplaySpec.DisplaySpec)(Main, "Projected ROI"), "spotSilver = 31.25")
            Click(Main.CalculateCollectionBullionContentToolStripMenuItem)
            ' Cast throws if any other window type remains, so this proves the bullion item closed
            ' the other six windows.
            Assert.Equal("Calculate Bullion Content", Main.MdiChildren.Cast(Of CP).Single().Contents)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M16_GradingAssistantIIOpensWhereInstalledAndFollowsTheCollection()
        Dim Dir As String = NewInstall()
        WriteColl(Dir, "Quarters", "Coin")
        Dim Main = StartMain()
        Try
            Click(Main.GradingAssisantIIToolStripMenuItem)
            ' Without the Grading Assistant II folder the menu opens nothing.
            Assert.Empty(Main.MdiChildren)
            Directory.CreateDirectory(Dir & "Grading Assistant II")
            Click(Main.GradingAssisantIIToolStripMenuItem)
            ' MainDir is the install path plus the folder and a trailing backslash.
            Assert.EndsWith("Grading Assistant II\", Child(Of Grader2)(Main, "GRADINGASSISTANTII").MainDir)
            Dim Win = Open(Main, "Quarters", "Coin")
            ' The coin type and grade in the event reach the grader as its StartType and
            ' StartGrade values. Single shows the grader opened from the menu is reused, not
            ' opened again.
            RaiseStub(Win, "IDCoinAndGrade", "Quarter-Draped Bust,1796,VF-20,0")
            Dim Grader = Wins(Of Grader2)(Main).Single()
            Has(Grader, "StartType = qep96")
            Has(Grader, "StartGrade = vf")
            'Once closed (GraderIsClosing) the grader is not reopened
            Grader.Close()
            RaiseStub(Win, "IDCoinAndGrade", "Quarter-Capped Bust,1830,EF-40,0")
            Assert.Empty(Wins(Of Grader2)(Main))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M17_BackupWindowAndMonthlyCopyOnExit()
        Dim Dir As String = NewInstall()
        ' The backup folder is named by the current year and month, so the path is built from
        ' Today as the program sees it.
        Dim Backup As String = Dir & "AutomaticBackups/Backup-" & Format(Today, "yyyy-MM") & "/MyData/My Collections/"
        Dim Main = StartMain()
        Try
            ' Two clicks, one Backup and Restore window.
            Click(Main.BackupMenuItem, Main.BackupMenuItem)
            Dim Protect = Wins(Of DataProtect.DataProtect)(Main).Single()
            Assert.Equal("Backup and Restore", Protect.Text)
            WriteColl(Dir, "First", "Coin")
            ' A collection written after start shows on the bar once UpdateGroups is raised and
            ' its group is opened.
            RaiseStub(Protect, "UpdateGroups", "First")
            ClickBar(Main, "My Collections")
            Assert.NotNull(BarButton(Main, "First"))
            Click(Main.ExitToolStripMenuItem1)
            Assert.True(Main.IsDisposed)
            ' Exit disposes the main window and copies the collection into this month's backup.
            Assert.True(File.Exists(Backup & "First.cl8"))
        Finally
            CloseAll(Main)
        End Try
        WriteColl(Dir, "Second", "Coin")
        Main = StartMain()
        Try
            Click(Main.ExitToolStripMenuItem1)
            ' A second exit in the same month leaves the monthly copy as it was: Second, written
            ' after the first backup, is not added.
            Assert.False(File.Exists(Backup & "Second.cl8"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M18_HelpAboutHowToGuidePanelAndRepairOfTheOnlyType()
        Dim Dir As String = NewInstall()
        ' Each .rtf in HowTo becomes a How To menu item named after the file, and clicking it
        ' loads the file into RTBHowTo.
        File.WriteAllText(Dir & "HowTo/Find Duplicates.rtf", "{\rtf1\ansi Duplicates are found with Find.\par}")
        WriteColl(Dir, "Notes", "Banknote")
        Dim Main = StartMain()
        Try
            Click(Main.AboutToolStripMenuItem)
            Assert.True(Main.AboutBox.Visible)
            Click(Main.UltraButton1)
            Assert.False(Main.AboutBox.Visible)
            Click(Main.HowToToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Find Duplicates"))
            Assert.Contains("Duplicates are found with Find.", Main.RTBHowTo.Text)
            Click(Main.LargeToolStripMenuItem)
            ' Large sizes the new-user panel to the main width less the bar width and 100.
            Assert.Equal(Main.Width - Main.UBar.Width - 100, Main.UEGNewUser.Width)
            Click(Main.HideToolStripMenuItem1)
            Assert.False(Main.UEGNewUser.Visible)
            'With one collectible type, Auto Repair gives it to every collection without asking
            AutoRepair(Main, 3)
            ' No type prompt appears, because Coin is the one type to choose from.
            Assert.False(Main.UGBPassword.Visible)
            ' Notes was written as Banknote and now carries Coin.
            Assert.Equal("Coin", Coll(Dir, "Notes").CollectHeaderDBRec.CollectibleTypeName)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M18_AutoRepairAsksForUnknownTypesAndRestoresStandardFormats()
        Dim Dir As String = NewInstall()
        ' Copying Coin.vsd as Currency.vsd gives the install a second collectible type. Auto
        ' Repair then asks about Notes instead of assigning a type itself.
        File.Copy(Dir & "Video/Coin.vsd", Dir & "Video/Currency.vsd")
        WriteColl(Dir, "Good", "Coin")
        WriteColl(Dir, "Notes", "Banknote")
        Dim Formats As New ListFormatDB With {.MainDir = Dir & "Video/", .FileName = "Coin", .FileExt = ".rpt"}
        Formats.DB_ListFmtDBInit()
        For Each Name As String In {"Standard", "Mine", "Database"}
            ' Adds three report formats with a changed header, after the records already in
            ' Coin.rpt.
            Formats.AddRec(New ListFormatDB.ListFmtDBRecord With {.RepName = Name, .RepHeader = {"changed"}})
        Next
        Dim Main = StartMain()
        Try
            Open(Main, "Good", "Coin")
            AutoRepair(Main, 1)
            Assert.Equal("Select the Collectible Type for Collection Notes", Main.UGBPassword.Text)
            Main.UCECollectibleType.Text = ""
            Click(Main.UBEnter)
            ' An empty choice gives this message and leaves the prompt to be answered again.
            Assert.Equal("Please select a collectible type for the collection!", LastMessage())
            Main.UCECollectibleType.Text = "Currency"
            Click(Main.UBEnter)
            ' Good keeps Coin, and Notes takes the Currency entered.
            Assert.Equal({"Coin", "Currency"}, {Coll(Dir, "Good").CollectHeaderDBRec.CollectType, Coll(Dir, "Notes").CollectHeaderDBRec.CollectType})
            AutoRepair(Main, 4)
            Dim Names As New List(Of String)
            ' Records from index 3 on are read; the first three are not checked.
            For i As Integer = 3 To Formats.DBInfo.DBNumRecords - 1
                Formats.DBFileGet(i)
                Names.Add(Formats.ListFmtDBRec.RepName & ":" & Formats.ListFmtDBRec.RepHeader(0))
            Next
            ' Mine keeps its changed header. Standard and Database come back with an empty header
            ' and now follow Mine.
            Assert.Equal({"Mine:changed", "Standard:", "Database:"}, Names)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M19_ManualEntryMenuSortAndFindActOnTheOpenCollection()
        Dim Dir As String = NewInstall()
        Directory.CreateDirectory(Dir & "STDDB/United States Coin")
        WriteColl(Dir, "Silver", "Coin")
        Dim Main = StartMain()
        Try
            Dim Win = Open(Main, "Silver", "Coin")
            ' Seven clicks in order, with the collection window open and Coin's standard database
            ' folder present.
            Click(Main.METoolStripMenuItem1, Main.btnAddCoin, Main.CFToolStripMenuItem1, Main.btnAddCoin, Main.DEToolStripMenuItem1, Main.btnSort, Main.Button1)
            ' No database window opens, even though the STDDB folder exists.
            Assert.Empty(Wins(Of DBWin)(Main))
            ' Every click reaches the collection window. The list gives the calls in order,
            ' including the two Add clicks as AddItemsFromTabs(-1) and (-2).
            Assert.Equal({"ClearSelectedItems()", "UpdateTheData(""C"")", "AddItemsFromTabs(-1)", "AddItemsFromTabs(-2)",
                          "DisplaySortFind(""Sort"")", "DisplaySortFind(""Find"")", "LoadSearchCollectibles(""Coin"")"}, Calls(Win))
            Has(Win, "DisableEdits = True")
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M20_ExportToMacClosesTheWindowsAndOpensProcessing()
        Dim Dir As String = NewInstall()
        WriteColl(Dir, "Silver", "Coin")
        Dim Main = StartMain()
        Try
            Open(Main, "Silver", "Coin")
            Click(Main.ExportToMACToolStripMenuItem)
            ' Single with Cast proves Export closed the collection window, leaving just the
            ' processing window.
            Dim Export = Main.MdiChildren.Cast(Of CP).Single()
            Assert.Equal("Export To MAC", Export.Contents)
            Has(Export, "CollectibleType = Coin")
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M21_CollectionWindowEventsRenameSaveAndRefresh()
        Dim Dir As String = NewInstall()
        WriteColl(Dir, "Silver", "Coin", 1500)
        Dim Main = StartMain()
        Try
            Dim Win = Open(Main, "Silver", "Coin")
            ' The header value 1500 shows in panel 2 as whole dollars with a thousands separator.
            Assert.Equal("Value: $1,500", Main.StatusBar.Panels(2).Text)
            WriteColl(Dir, "Silver", "Coin", 1800)
            ' UpdateGrandTotals rereads the header rewritten just above, so the panel moves to
            ' 1800.
            RaiseStub(Win, "UpdateGrandTotals", "Silver,Coin")
            Assert.Equal("Value: $1,800", Main.StatusBar.Panels(2).Text)
            RaiseStub(Win, "UpdateSplitterLocation", "250,True,700,900")
            RaiseStub(Win, "UpdateInventoryCode", "120")
            Dim R = UserRecord(Dir)
            ' 250, 700 and 900 map to the splitter, height and width, and 120 maps to
            ' DefUniqueItemMax. True is stored as -1 in ValueTableState, so negating it gives 1.
            Assert.Equal({250L, 700L, 900L, 120L, 1L}, {R.WindowSplitter, R.WindowHeight, R.WindowWidth, R.DefUniqueItemMax, -R.ValueTableState})
            RaiseStub(Win, "IdentifyCollectible", "Casino Chip")
            ' Both buttons take "Add " or "Sort " plus the type's first nine characters, "Casino
            ' Ch".
            Assert.Equal({"Add Casino Ch", "Sort Casino Ch"}, {Main.btnAddCoin.Text, Main.btnSort.Text})
            ' Renaming moves the file to Bullion.cl8 and puts Bullion on the bar.
            RaiseStub(Win, "RenameCollection", "Silver,Bullion")
            Assert.True(File.Exists(Dir & "MyData/My Collections/Bullion.cl8"))
            Assert.NotNull(BarButton(Main, "Bullion"))
            WriteColl(Dir, "Copper", "Coin")
            ' UpdateUsers reloads the bar, so Copper, written after start, appears.
            RaiseStub(Win, "UpdateUsers", "")
            Assert.NotNull(BarButton(Main, "Copper"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M21_CollectionWindowEventsOpenWindowsAndReachTheCollection()
        Dim Dir As String = NewInstall()
        Directory.CreateDirectory(Dir & "STDDB/United States Coin")
        WriteColl(Dir, "Silver", "Coin")
        Dim Main = StartMain()
        Try
            Dim Win = Open(Main, "Silver", "Coin")
            ' An empty link opens a browser at its default page.
            RaiseStub(Win, "DisplayBrowser", "")
            Dim Browser = Application.OpenForms.OfType(Of Web)().Last()
            Assert.Equal("www.google.com", Browser.WebURL)
            ' Sent from a browser opened without a link, XferLink becomes AttachLink on the
            ' collection window.
            RaiseStub(Browser, "XferLink", "http://a.example")
            ' Opening with an existing link makes the browser's XferLink a ModifyLink and its
            ' DeleteLink a delete of that existing link.
            RaiseStub(Win, "DisplayBrowser", "http://old.example")
            Browser = Application.OpenForms.OfType(Of Web)().Last()
            RaiseStub(Browser, "XferLink", "http://new.example")
            RaiseStub(Browser, "DeleteLink", "")
            RaiseStub(Win, "DisplayValueHistory", "42,Coin")
            ' The second request reuses the Historical Values window, calling ProcHistoricalValues
            ' instead of opening another window. The first window keeps StartNum 42.
            RaiseStub(Win, "DisplayValueHistory", "43,Coin")
            Dim History = Child(Of CP)(Main, "Historical Values")
            Has(History, "StartNum = 42")
            Assert.Equal({"ProcHistoricalValues(""43"", ""Coin"")"}, Calls(History))
            RaiseStub(Win, "PrintLabels", "Silver,Coin")
            Has(Child(Of PrintLabels.PrintLabels)(Main, "2D Report Generator"), "CurrentCollectible = Coin")
            RaiseStub(Win, "BigPicture", "coin1.jpg,2.5,3,Coin")
            ' The picture window is titled by the file name and gets magnification 2.5 from the
            ' second argument.
            Has(Child(Of ClassLibrary2.BigPicture)(Main, "coin1.jpg"), "MagNum = 2.5")
            For Each Place As String In {"Coin,2", "Stamp,9", "Coin,7"}
                ' Coin at place 2 opens the database window. Stamp has no standard database, so
                ' place 9 goes to the collection window. Coin at place 7 updates the open database
                ' window.
                RaiseStub(Win, "AddSubItem", "Silver," & Place)
            Next
            Dim DB = Child(Of DBWin)(Main)
            Has(DB, "AddPlace = 7")
            RaiseStub(Win, "UpdateDestination", "Silver")
            RaiseStub(DB, "UpdateCollection", "Silver")
            RaiseStub(DB, "RedisplayCurrentCollection", "Silver")
            ' The two UpdateCollection entries and RedisplayCurrentCollection come from the last
            ' three events, after the link calls and the Stamp add.
            Assert.Equal({"AttachLink(""http://a.example"")", "ModifyLink(""http://new.example"")", "DeleteLink(""http://old.example"")",
                          "AddItemsFromTabs(9)", "UpdateCollection()", "UpdateCollection()", "RedisplayCurrentCollection()"}, Calls(Win))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M21_ProcessingAndSidebarEventsMoveCollectionsAndRefreshLists()
        Dim Dir As String = NewInstall()
        Directory.CreateDirectory(Dir & "MyData/Coins")
        WriteColl(Dir, "Silver", "Coin")
        Dim Main = StartMain()
        Try
            Dim Win = Open(Main, "Silver", "Coin")
            File.Move(Dir & "MyData/My Collections/Silver.cl8", Dir & "MyData/Coins/Silver.cl8")
            ' The arguments give the old group, the new group and the collection. After the move,
            ' Silver is listed under the Coins group.
            RaiseStub(Win, "UpdateUBar", "My Collections,Coins,Silver")
            Assert.Equal("Silver", Main.UBar.Groups("Coins").Items(0).Text)
            ' A quick search file with one search named Proofs in its fifth section becomes the
            ' first Saved Quicksearches item.
            File.WriteAllLines(Dir & "Video/AllCollectibles.qs8", {"[0]", "[1]", "[2]", "[3]", "QType=Search", "QRName=Proofs", "[4]"})
            RaiseStub(Win, "UpdateQuickSearches", "")
            Assert.Equal("Proofs", Main.SavedQuicksearchesToolStripMenuItem.DropDownItems(0).Text)
            Click(Main.RecalculateAllTotalsToolStripMenuItem)
            Dim Recalc = Child(Of CP)(Main, "Recalculate All Totals")
            RaiseStub(Recalc, "UpdateUniqueMax", "250")
            ' UpdateUniqueMax stores its argument as DefUniqueItemMax.
            Assert.Equal(250, UserRecord(Dir).DefUniqueItemMax)
            WriteColl(Dir, "Copper", "Coin")
            RaiseStub(Recalc, "ProcessingCompleted", "")
            ' ProcessingCompleted reloads the bar. Silver has moved to Coins, so Copper is first
            ' in My Collections.
            Assert.Equal("Copper", Main.UBar.Groups("My Collections").Items(0).Text)
            Click(Main.EstateMenuItem2)
            WriteColl(Dir, "Nickel", "Coin")
            RaiseStub(Child(Of InsureEstate.InsureEstate)(Main), "InsureEstateSummary", "f")
            ' The estate summary event also reloads the bar, which now holds Copper and Nickel.
            Assert.Equal(2, Main.UBar.Groups("My Collections").Items.Count)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M21_PreferenceAndUpdateManagerEventsReachTheMainProgram()
        NewInstall()
        Dim Main = StartMain()
        Try
            ClickBar(Main, "Values")
            Child(Of V8)(Main, "Values").UTEGold.Text = "2100"
            Click(Child(Of V8)(Main, "Values").UBSavePrefValues)
            Click(Main.BuySellToolStripMenuItem)
            ' The gold price saved in Values reaches the next Buy/Sell window.
            Has(Child(Of CP)(Main), "SpotGold = 2100")
            ClickBar(Main, "Users and Folders")
            Child(Of V8)(Main, "Users and Folders").UTEUserName.Text = "Second"
            Click(Child(Of V8)(Main, "Users and Folders").UBUserAdd)
            ' Adding a user appends a "User: " item to the end of the View menu.
            Assert.Equal("User: Second", Main.ViewMenuItem.DropDownItems.Cast(Of ToolStripItem).Last().Text)
            Click(Main.CheckForOnlineUpdatesToolStripMenuItem)
            'Update Now raises DisplayWebSub only for a subscription, which no test writes: the event is
            'raised here as the window would, behind the activation check.
            Dim Sub0 = CType(GetType(Updates.Updates).GetField("DisplayWebSubEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Child(Of Updates.Updates)(Main)), [Delegate])
            Sub0.DynamicInvoke(Child(Of Updates.Updates)(Main), "http://updates.example/p1d8x6.exe")
            Pump()
            Dim Browser = Application.OpenForms.OfType(Of Web)().Single()
            Assert.StartsWith("http://updates.example/", Browser.WebURL)
            ' The update link opens in a browser with its web pane hidden.
            Assert.False(Browser.DisplayWebPane)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M22_PreferencesOfAnEarlierVersionAreUpgradedAtFirstStart()
        Dim Dir As String = NewInstall()
        ' Only an earlier-version .ms8 file exists before the first start.
        WritePrefs(Dir, ".ms8", "HistoryTakenDay", 99, "DefUserName", "Collector")
        Dim Main = StartMain()
        Try
            ' The first start creates the current preferences file with five records, and the
            ' earlier user name carries over.
            Assert.Equal(5, UserPrefs(Dir).DBInfo.DBNumRecords)
            Assert.Equal("Collector", UserRecord(Dir).DefUserName)
            ' The carried-over name shows as the second View menu item.
            Assert.Equal("User: Collector", Main.ViewMenuItem.DropDownItems(1).Text)
        Finally
            CloseAll(Main)
        End Try
    End Sub
End Class
