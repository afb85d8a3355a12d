Imports DBSupportV8
Imports Rec = DBSupportV8.Defaults.DefaultDBRecord

Public Class MainProgramTests

    'A user record as a fresh install makes it (InitPrefs), with the getting-started panel done
    Private Function NewUser(ByVal Dir As String, ByVal Name As String, ByVal DataDir As String) As Rec
        Dim Prefs As New Defaults With {.MainDir = Dir}
        Prefs.InitPrefs()
        Dim User As Rec = Prefs.DefaultDBRec
        User.DefUserName = Name
        User.DefgblDataDir = Dir & DataDir
        User.HistoryTakenDay = Today.Day
        User.HistoryTakenMonth = Today.Month
        User.HistoryTakenYear = Today.Year
        Return User
    End Function

    'UserPrefs.ms9 with the template (record 3) and the users from record 4
    Private Sub WriteUsers(ByVal Dir As String, ByVal ParamArray Users() As Rec)
        Dim Prefs As Defaults = OpenPrefs(Dir)
        Prefs.AddRec(Users(0))
        For Each User As Rec In Users
            Prefs.AddRec(User)
        Next
    End Sub

    Private Function OpenPrefs(ByVal Dir As String) As Defaults
        Dim Prefs As New Defaults With {.MainDir = Dir, .FileName = "UserPrefs", .FileExt = ".ms9"}
        Prefs.DB_DefaultDBInit()
        Return Prefs
    End Function

    Private Function ReadUser(ByVal Dir As String, ByVal Index As Integer) As Rec
        Dim Prefs As Defaults = OpenPrefs(Dir)
        Prefs.DBFileGet(Index)
        Return Prefs.DefaultDBRec
    End Function

    Private Sub AddCollection(ByVal Folder As String, ByVal Name As String, Optional ByVal Value As Decimal = 0,
                              Optional ByVal Cost As Decimal = 0, Optional ByVal Items As Long = 0, Optional ByVal Lots As Double = 0)
        Directory.CreateDirectory(Folder)
        Dim Coll As New V5DB0 With {.MainDir = Folder & "/", .FileName = Name, .FileExt = ".cl8"}
        Coll.DB_V5CB0DBInit()
        Coll.DBFileGetHdr()
        Dim Header As V5DB0.CollectHeaderDBRecord = Coll.CollectHeaderDBRec
        Header.CollectType = "Coin"
        Header.CollectValue = Value
        Header.CollectCost = Cost
        Header.CollectItems = Items
        Header.CollectTotals(0) = Lots
        Coll.DBFilePutHdr(Header)
    End Sub

    'A value file of the standard database, in ValueDB's own record format
    Private Class ValueFile
        Inherits ValueDB
        Public Sub Write(ByVal Dir As String, ByVal Year As Integer, ByVal ItemID As Long, ByVal Quarter As Integer)
            MainDir = Dir
            FileName = "Cent-Flying Eagle"
            FileExt = ".vl8"
            CurrentCollectible = "Coin"
            ValueYear = Year
            Directory.CreateDirectory(Path.GetDirectoryName(FilePath.Replace("\", "/")))
            OpenFile()
            AddRecord(New ValueDBRecord With {.ValueID = ItemID, .ValueLatestQuarter = Quarter})
        End Sub
    End Class

    Private Function Windows(Of T As Form)(ByVal Main As Form) As List(Of T)
        Return Main.MdiChildren.OfType(Of T)().ToList()
    End Function

    Private Function Shown(ByVal Win As Form, ByVal Name As String) As String
        Return StubLines(Win, "ValuesList").First(Function(l) l.StartsWith(Name & " = "))
    End Function

    Private Function Status(ByVal Main As Global.CollectAsst8.CollectAsst8) As String
        Return String.Join(" | ", Enumerable.Range(0, 7).Select(Function(i) Main.StatusBar.Panels(i).Text))
    End Function

    Private Sub ClickStatusBar(ByVal Main As Global.CollectAsst8.CollectAsst8)
        CType(Main.StatusBar.Controls(0), Button).PerformClick()
        Pump()
    End Sub

    <Fact>
    Public Sub M1_FirstStartCreatesPreferencesAndShowsTheSidebar()
        Dim Dir As String = NewInstall()
        AddCollection(Dir & "MyData/My Collections", "Silver")
        Directory.CreateDirectory(Dir & "MyData/Coins")
        Directory.CreateDirectory(Dir & "STDDB/United States Coin")
        Dim Searches As New QuickSearchDB With {.MainDir = Dir & "Video/", .FileName = "AllCollectibles", .FileExt = ".qs8"}
        Searches.DB_QuickSearchDBInit()
        Searches.AddRec(New QuickSearchDB.QuickRSRecord0 With {.QType = "Search", .QRName = "Proof Sets"}, New QuickSearchDB.QuickRSRecord1)
        Dim Main = StartMain()
        Try
            Dim Prefs As Defaults = OpenPrefs(Dir)
            Assert.Equal(5, Prefs.DBInfo.DBNumRecords)
            Prefs.DBFileGet(4)
            Assert.Equal("Main", Trim(Prefs.DefaultDBRec.DefUserName))
            Assert.Equal(Directory.GetCurrentDirectory() & "\MyData\", Prefs.DefaultDBRec.DefgblDataDir)
            Assert.False(Prefs.DefaultDBRec.DefFirstTime)
            Assert.Empty(Messages)    'no history reminder on the first day
            Assert.True(Main.RTBHowTo.Text.Contains("Getting started"))
            Assert.True(Main.UEGNewUser.Visible)
            Assert.False(Main.UCECollectibleType.Visible)
            Assert.Equal("Coin", Main.UCECollectibleType.Text)
            Assert.Equal("Coins", Main.UBar.Groups(2).Text)
            Assert.Equal("Silver", Main.UBar.Groups("My Collections").Items(0).Text)
            Assert.Equal("Show Group Totals | Current Collection-> | Value: $0 | Cost: $0 | Items: 0 | Lots: 0 | Profit: $0", Status(Main))
            Assert.Equal("Proof Sets", Main.SavedQuicksearchesToolStripMenuItem.DropDownItems(0).Text)
            Assert.Contains("Get Started", Main.HowToToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            Assert.Contains("User: Main", Main.ViewMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M1_WindowPlaceAndSizeAreSavedAndUsedAtTheNextStart()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Main.Location = New Point(60, 40)
            Main.Size = New Size(1000, 700)
            Main.GetType().GetMethod("OnResizeEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, {EventArgs.Empty})
            Dim User As Rec = ReadUser(Dir, 4)
            Assert.Equal({60L, 40L, 1000L, 700L}, {User.DefULX, User.DefULY, User.DefWidth, User.DefHeight})
        Finally
            CloseAll(Main)
        End Try
        Main = StartMain()
        Try
            Assert.Equal(New Rectangle(60, 40, 1000, 700), Main.Bounds)
            Assert.False(Main.UEGNewUser.Visible)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M2_LaterStartInAnotherMonthRemindsOfHistoryAndNewerValues()
        Dim Dir As String = NewInstall()
        Dim User As Rec = NewUser(Dir, "Main", "MyData\")
        User.HistoryTakenMonth = Today.AddMonths(-1).Month
        User.HistoryTakenYear = Today.AddMonths(-1).Year
        User.MostRecentValueUpdateYear = 2030
        WriteUsers(Dir, User)
        Directory.CreateDirectory(Dir & "StdDB/United States Coin/values/2031")    'as a value update installs it
        Answers.Enqueue(DialogResult.Yes)
        Dim Main = StartMain()
        Try
            Assert.Equal(2, Messages.Count)
            Assert.StartsWith("You have not captured a collection history yet this month", Messages(0))
            Assert.StartsWith("You have not applied the most recent installed market value update", Messages(1))
            Assert.NotNull(Child(Of CollectionProcessing.CollectionProcessing)(Main, "Collection History and Summary - Create History Record"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M2_CancelStopsTheHistoryReminder_ALaterQuarterOfTheAppliedYearReminds()
        Dim Dir As String = NewInstall()
        Dim User As Rec = NewUser(Dir, "Main", "MyData\")
        User.HistoryTakenYear = Today.Year - 1
        User.MostRecentValueUpdateYear = 2031
        User.MostRecentValueUpdateQuarter = 2
        WriteUsers(Dir, User)
        Call New ValueFile().Write(Dir, 2031, 220005376, 3)
        Answers.Enqueue(DialogResult.Cancel)
        Dim Main = StartMain()
        Try
            Assert.Equal(99, ReadUser(Dir, 4).HistoryTakenDay)
            Assert.StartsWith("You have not applied the most recent installed market value update", LastMessage())
            Assert.Empty(Main.MdiChildren)
        Finally
            CloseAll(Main)
        End Try
        Messages.Clear()
        Main = StartMain()
        Try
            Assert.Single(Messages)     'only the value reminder: the history one stays off
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M3_PasswordLoadsTheCollections_WrongOneAsksRetryOrCancel()
        Dim Dir As String = NewInstall()
        Dim User As Rec = NewUser(Dir, "Main", "MyData\")
        User.DefPassAct = True
        User.DefPassword = "secret"
        WriteUsers(Dir, User)
        AddCollection(Dir & "MyData/My Collections", "Gold")
        Dim Main = StartMain()
        Try
            Assert.True(Main.UGBPassword.Visible And Main.UTEPass.Visible)
            Assert.Equal(0, Main.UBar.Groups("My Collections").Items.Count)
            Main.UTEPass.Text = "wrong"
            Answers.Enqueue(DialogResult.Retry)
            Main.UBEnter.PerformClick()
            Pump()
            Assert.Equal("Invalid Password, click on Retry or Cancel!", LastMessage())
            Assert.Equal("", Main.UTEPass.Text)
            Assert.True(Main.UGBPassword.Visible)
            Main.UTEPass.Text = "secret"
            Main.UBEnter.PerformClick()
            Pump()
            Assert.False(Main.UGBPassword.Visible)
            Assert.Equal("Gold", Main.UBar.Groups("My Collections").Items(0).Text)
        Finally
            CloseAll(Main)
        End Try
        Main = StartMain()
        Try
            Main.UTEPass.Text = "guess"
            Answers.Enqueue(DialogResult.Cancel)
            Main.UBEnter.PerformClick()
            Pump()
            Assert.False(Main.UGBPassword.Visible Or Main.UBEnter.Enabled)
            Assert.Equal(0, Main.UBar.Groups("My Collections").Items.Count)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M4_NewCollectionWritesItsFileWithHeaderAndListsIt()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Main.Button2.PerformClick()
            Assert.True(Main.UGBPassword.Visible And Main.UTENewName.Visible)
            Main.UTENewName.Text = "Silver Dollars"
            Main.UBEnter.PerformClick()
            Pump()
            Dim Coll As New V5DB0 With {.MainDir = Dir & "MyData/My Collections/", .FileName = "Silver Dollars", .FileExt = ".cl8"}
            Assert.True(File.Exists(Dir & "MyData/My Collections/Silver Dollars.cl8"))
            Coll.DBFileGetHdr()
            Assert.Equal({"Coin", "Coin", "Standard", "Date", "Mint"}, {Coll.CollectHeaderDBRec.CollectType, Coll.CollectHeaderDBRec.CollectibleTypeName,
                         Coll.CollectHeaderDBRec.CollectDisplayFormat, Coll.CollectHeaderDBRec.CollectSortNames(0), Coll.CollectHeaderDBRec.CollectSortNames(1)})
            Assert.Equal("Silver Dollars", Main.UBar.Groups("My Collections").Items(0).Text)
            Assert.Equal("", Main.UTENewName.Text)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M4_EmptyTypeOrNameGetsItsMessage_TheChosenTypeIsWritten()
        Dim Dir As String = NewInstall()
        File.Copy(Dir & "Video/Coin.vsd", Dir & "Video/Currency.vsd")
        Dim Main = StartMain()
        Try
            Main.Button2.PerformClick()
            Assert.True(Main.UCECollectibleType.Visible)
            Main.UTENewName.Text = "Notes"
            Main.UBEnter.PerformClick()
            Pump()
            Assert.Equal("Please select a collectible type for the new collection!", LastMessage())
            Main.UCECollectibleType.Text = "Currency"
            Main.UTENewName.Text = " "
            Main.UBEnter.PerformClick()
            Pump()
            Assert.Equal("Please enter a name for the new collection!", LastMessage())
            Assert.Equal(0, Main.UBar.Groups("My Collections").Items.Count)
            Main.UTENewName.Text = "Notes"
            Main.UBEnter.PerformClick()
            Pump()
            Dim Coll As New V5DB0 With {.MainDir = Dir & "MyData/My Collections/", .FileName = "Notes", .FileExt = ".cl8"}
            Coll.DBFileGetHdr()
            Assert.Equal("Currency", Coll.CollectHeaderDBRec.CollectType)
        Finally
            CloseAll(Main)
        End Try
    End Sub
    'Collections A (1500/900, 10 items, 4 lots) and B in My Collections, C in group Coins; all groups expanded
    Private Function StartWithCollections(ByVal Dir As String) As Global.CollectAsst8.CollectAsst8
        Dim User As Rec = NewUser(Dir, "Main", "MyData\")
        User.DefCollectionExpand = "All"
        WriteUsers(Dir, User)
        AddCollection(Dir & "MyData/My Collections", "A", 1500.4D, 900, 10, 4)
        AddCollection(Dir & "MyData/My Collections", "B", 500, 100, 2, 1)
        AddCollection(Dir & "MyData/Coins", "C")
        Return StartMain()
    End Function

    <Fact>
    Public Sub M5_SidebarOpensACollection_SecondClickFocusesIt_AnotherGroupClosesTheWindows()
        Dim Dir As String = NewInstall()
        Dim Main = StartWithCollections(Dir)
        Try
            ClickBar(Main, "A")
            ClickBar(Main, "A")
            ClickBar(Main, "B")
            Assert.Equal({"A", "B"}, Windows(Of DisplayCollect.DisplayCollect)(Main).Select(Function(w) w.Contents))
            Dim A = Child(Of DisplayCollect.DisplayCollect)(Main, "A")
            Assert.Equal("DisplayMode = One Collection", Shown(A, "DisplayMode"))
            Assert.Equal("GroupFolder = My Collections", Shown(A, "GroupFolder"))
            Assert.Equal("UserName = Main", Shown(A, "UserName"))
            ClickBar(Main, "C")
            Assert.Equal({"C"}, Windows(Of DisplayCollect.DisplayCollect)(Main).Select(Function(w) w.Contents))
            Assert.Equal("GroupFolder = Coins", Shown(Child(Of DisplayCollect.DisplayCollect)(Main, "C"), "GroupFolder"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M5_UserPreferencesItemsOpenV8PrefAndScreenCustomize()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            ClickBar(Main, "Colors")
            Dim Pref = Child(Of UserPreferences.V8Pref)(Main, "Colors")
            Assert.Equal({"Main", "4", "User Preferences"}, {Pref.CurrentUser, CStr(Pref.CurrentUserIndex), Pref.Group})
            ClickBar(Main, "Data Entry Screens - Customize")
            ClickBar(Main, "Data Entry Screens - Customize")
            Dim Screens = Windows(Of ScreenCustomize.ScreenCustomize)(Main)
            Assert.Single(Screens)
            Assert.Equal("CollectibleType = Coin", Shown(Screens(0), "CollectibleType"))
            Assert.Empty(Windows(Of UserPreferences.V8Pref)(Main))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M6_StatusBarClickTogglesCurrentAndGroupTotals()
        Dim Dir As String = NewInstall()
        Dim Main = StartWithCollections(Dir)
        Try
            ClickBar(Main, "A")
            RaiseStub(Child(Of DisplayCollect.DisplayCollect)(Main, "A"), "UpdateStatus", "A,Coin")
            Assert.Equal("Show Group Totals | Current Collection-> | Value: $1,500 | Cost: $900 | Items: 10 | Lots: 4 | Profit: $600", Status(Main))
            ClickStatusBar(Main)
            Assert.Equal("Show Current Collection Totals | Group Totals-> | Value: $2,000 | Cost: $1,000 | Items: 12 | Lots: 5 | Profit: $1,000", Status(Main))
            ClickStatusBar(Main)
            Assert.Equal("Show Group Totals | Current Collection-> | Value: $1,500 | Cost: $900 | Items: 10 | Lots: 4 | Profit: $600", Status(Main))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M7_AddRenameAndDeleteGroupsFromTheControlsMenu()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Main.NewGroupName.Text = "Coins"
            Main.AddGroupMenuItem.PerformClick()
            Assert.True(Directory.Exists(Dir & "MyData/Coins"))
            Assert.Equal("Coins", Main.UBar.Groups(2).Text)
            Assert.Equal("enter group name", Main.NewGroupName.Text)
            Main.NewGroupName.Text = "Coins"
            Main.AddGroupMenuItem.PerformClick()
            Assert.Equal("That group name already exists!", LastMessage())
            Main.NewGroupName.Text = ""
            Main.AddGroupMenuItem.PerformClick()
            Assert.Equal("Please enter a name for the new group!", LastMessage())
            Main.RenameCollectionGroupingToolStripMenuItem.PerformClick()
            Assert.True(Main.UGBGroups.Visible)
            Assert.Equal({"Coins", "My Home Inventory"}, Main.UCEGroups.Items.Cast(Of Object).Select(Function(o) Main.UCEGroups.GetItemText(o)))
            Main.UCEGroups.Text = "Coins"
            Main.UTENewGroupName.Text = "Old Coins"
            Main.UBRenameGroup.PerformClick()
            Assert.True(Directory.Exists(Dir & "MyData/Old Coins") And Not Directory.Exists(Dir & "MyData/Coins"))
            Assert.Equal("Old Coins", Main.UBar.Groups(2).Text)
            AddCollection(Dir & "MyData/Old Coins", "Dimes")
            Main.DeleteCollectionGroupingToolStripMenuItem.PerformClick()
            Main.UCEGroups.Text = "Old Coins"
            Main.UBDeleteGroup.PerformClick()
            Assert.Equal("This group contains collections, only empty groups may be deleted!", LastMessage())
            Assert.True(Directory.Exists(Dir & "MyData/Old Coins"))
            File.Delete(Dir & "MyData/Old Coins/Dimes.cl8")
            Main.DeleteCollectionGroupingToolStripMenuItem.PerformClick()
            Main.UCEGroups.Text = "Old Coins"
            Main.UBDeleteGroup.PerformClick()
            Assert.False(Directory.Exists(Dir & "MyData/Old Coins"))
            Assert.Equal(4, Main.UBar.Groups.Count)
            Main.DeleteCollectionGroupingToolStripMenuItem.PerformClick()
            Main.UCEGroups.Text = ""
            Main.UBDeleteGroup.PerformClick()
            Assert.Equal("Please enter a name for the group to delete!", LastMessage())
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M7_RenameAndRemoveInTheSidebarChangeTheFiles_AGroupWithCollectionsStays()
        Dim Dir As String = NewInstall()
        Directory.CreateDirectory(Dir & "MyData/Empty")
        AddCollection(Dir & "MyData/Coins", "D")
        Dim Main = StartWithCollections(Dir)
        Try
            ClickBar(Main, "C")
            PressKey(BarButton(Main, "C"), Keys.F2)
            Assert.Empty(Main.MdiChildren)
            Dim Box = Main.UBar.Controls.OfType(Of TextBox)().Single()
            Box.Text = "Cents"
            PressKey(Box, Keys.Enter)
            Assert.True(File.Exists(Dir & "MyData/Coins/Cents.cl8") And Not File.Exists(Dir & "MyData/Coins/C.cl8"))
            PressKey(BarButton(Main, "Cents"), Keys.Delete)
            Assert.False(File.Exists(Dir & "MyData/Coins/Cents.cl8"))
            PressKey(BarButton(Main, "Coins"), Keys.Delete)
            Assert.Equal("Cannot remove this group as it is not empty!", LastMessage())
            Assert.True(Directory.Exists(Dir & "MyData/Coins"))
            PressKey(BarButton(Main, "Empty"), Keys.F2)
            Box = Main.UBar.Controls.OfType(Of TextBox)().Single()
            Box.Text = "Spare"
            PressKey(Box, Keys.Enter)
            Assert.True(Directory.Exists(Dir & "MyData/Spare") And Not Directory.Exists(Dir & "MyData/Empty"))
            PressKey(BarButton(Main, "Spare"), Keys.Delete)
            Assert.False(Directory.Exists(Dir & "MyData/Spare"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M8_ViewUserSwitchesDataFolderAndPreferences_PasswordWhereSet()
        Dim Dir As String = NewInstall()
        Dim Second As Rec = NewUser(Dir, "Second", "Data2\")
        Second.DefWidth = 900
        Second.DefHeight = 600
        Dim Locked As Rec = NewUser(Dir, "Locked", "Data3\")
        Locked.DefPassAct = True
        WriteUsers(Dir, NewUser(Dir, "Main", "MyData\"), Second, Locked)
        AddCollection(Dir & "Data2/My Collections", "Other")
        Dim Main = StartMain()
        Try
            Assert.Equal({"Database", "User: Main", "User: Second", "User: Locked"}, Main.ViewMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            Main.ViewMenuItem.DropDownItems(2).PerformClick()
            Pump()
            Assert.Equal(Dir & "Data2\", Main.MyGblDataDirectory)
            Assert.Equal(5, Main.MyCurrentUserIndex)
            Assert.Equal(New Size(900, 600), Main.Size)
            Assert.Equal("Other", Main.UBar.Groups("My Collections").Items(0).Text)
            Assert.False(Main.UGBPassword.Visible)
            Main.ViewMenuItem.DropDownItems(3).PerformClick()
            Pump()
            Assert.True(Main.UGBPassword.Visible And Main.UTEPass.Visible)
            Assert.Equal(6, Main.MyCurrentUserIndex)
        Finally
            CloseAll(Main)
        End Try
    End Sub
    <Fact>
    Public Sub M9_SidebarHideShowExpand_MoreActionsToggles()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Main.HideToolStripMenuItem.PerformClick()
            Assert.Equal(0, Main.UBar.Width)
            Main.ShowToolStripMenuItem.PerformClick()
            Assert.Equal(205, Main.UBar.Width)
            Main.ExpandToolStripMenuItem.PerformClick()
            Assert.Equal(405, Main.UBar.Width)
            Assert.Equal("<<< Hide Actions", Main.btnMoreActions.Text)
            Main.btnMoreActions.PerformClick()
            Pump()
            Assert.Equal("More Actions >>>", Main.btnMoreActions.Text)
            Assert.Equal(Main.btnMoreActions.Bottom + 5, Main.UBarContControl.Height)
            Assert.Equal(Main.UBarContControl.Bottom, BarButton(Main, "My Collections").Top - 13)
            Main.btnMoreActions.PerformClick()
            Pump()
            Assert.Equal("<<< Hide Actions", Main.btnMoreActions.Text)
            Assert.Equal(Main.Button2.Bottom + 5, Main.UBarContControl.Height)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M10_FindMenuOpensTheSearchWindowWithSearchValueAndMode()
        Dim Dir As String = NewInstall()
        Dim Searches As New QuickSearchDB With {.MainDir = Dir & "Video/", .FileName = "AllCollectibles", .FileExt = ".qs8"}
        Searches.DB_QuickSearchDBInit()
        Searches.AddRec(New QuickSearchDB.QuickRSRecord0 With {.QType = "Search", .QRName = "Proof Sets"}, New QuickSearchDB.QuickRSRecord1)
        Dim Main = StartMain()
        Try
            Main.NewSearchMenuItem.PerformClick()
            Main.NewSearchMenuItem.PerformClick()
            Dim Search = Windows(Of DisplayCollect.DisplayCollect)(Main).Single()
            Assert.Equal({"Search", "DisplayMode = Search", "SelectedSearch = Search"}, {Search.Contents, Shown(Search, "DisplayMode"), Shown(Search, "SelectedSearch")})
            Search.Close()
            Main.SavedQuicksearchesToolStripMenuItem.DropDownItems(0).PerformClick()
            Search = Child(Of DisplayCollect.DisplayCollect)(Main, "Search")
            Assert.Equal({"SelectedSearch = Proof Sets", "SelectedSearchMode = "}, {Shown(Search, "SelectedSearch"), Shown(Search, "SelectedSearchMode")})
            Search.Close()
            Main.UTEStdFindID.Text = "1234"
            Main.UTEStdFindDate.Text = "1909-S"
            Main.UTEStdFindInvCode.Text = "INV-7"
            Main.UTEStdTextBox.Text = "VDB"
            For Each Find In {Tuple.Create(Main.STdFindIDMenu, "ID # =", "1234"), Tuple.Create(Main.StdFindDateMenu, "Date =", "1909-S"),
                              Tuple.Create(Main.StdFindInvCodeMenu, "Inventory Code =", "INV-7"), Tuple.Create(Main.StdFindTextMenu, "Find Text =", "VDB"),
                              Tuple.Create(Main.StdFindDuplicateMenu, "Duplicate of Selected Coin", "0")}
                Find.Item1.PerformClick()
                Search = Windows(Of DisplayCollect.DisplayCollect)(Main).Single()
                Assert.Equal({"SelectedSearch = " & Find.Item2, "SelectedSearchPar = " & Find.Item3, "SelectedSearchMode = StandardMenu"},
                             {Shown(Search, "SelectedSearch"), Shown(Search, "SelectedSearchPar"), Shown(Search, "SelectedSearchMode")})
                Search.Close()
            Next
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M10_FindButtonSearchesTheOpenCollection_OrOpensANewSearch()
        Dim Dir As String = NewInstall()
        Dim Main = StartWithCollections(Dir)
        Try
            Main.Button1.PerformClick()
            Dim Search = Child(Of DisplayCollect.DisplayCollect)(Main, "Search")
            Assert.Equal("SelectedSearch = Search", Shown(Search, "SelectedSearch"))
            Search.Close()
            ClickBar(Main, "A")
            Dim A = Child(Of DisplayCollect.DisplayCollect)(Main, "A")
            RaiseStub(A, "UpdateStatus", "A,Coin")
            Main.Button1.PerformClick()
            Assert.Equal({"DisplaySortFind(""Find"")", "LoadSearchCollectibles(""Coin"")"}, StubLines(A, "CallsList").Where(Function(l) Not l.StartsWith("raised")))
            Assert.Single(Main.MdiChildren)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M11_PrintMenuCaptionsOpenCollectionReports_PrintButtonPrintsTheOpenCollectionOrAll()
        Dim Dir As String = NewInstall()
        Dim Main = StartWithCollections(Dir)
        Try
            For Each Caption In {"Selected Collections (Summary)", "Selected Collections (Detailed)", "All Collections (Summary)", "All Collections (Detailed)"}
                Main.PrintMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).First(Function(i) i.Text = Caption).PerformClick()
                Dim Report = Windows(Of DisplayCollect.DisplayCollect)(Main).Single()
                Assert.Equal({"Collection Reports", Caption, "GroupFolder = My Collections"}, {Report.Contents, Report.Text, Shown(Report, "GroupFolder")})
                Report.Close()
            Next
            Main.UBGuideNewCollection.PerformClick()
            Assert.Equal("All Collections (Detailed)", Child(Of DisplayCollect.DisplayCollect)(Main, "Collection Reports").Text)
            Main.UBGuideNewCollection.PerformClick()
            Assert.Single(Main.MdiChildren)
            ClickBar(Main, "A")
            Main.UBGuideNewCollection.PerformClick()
            Assert.Contains("PrintCurrentCollection(""Current Collection"")", StubLines(Child(Of DisplayCollect.DisplayCollect)(Main, "A"), "CallsList"))
        Finally
            CloseAll(Main)
        End Try
    End Sub
    'No printer is installed here: one is made known to Mono's printing service (as CUPS would list it)
    Private Sub InstallPrinter(ByVal Name As String)
        Dim Service As Type = GetType(Printing.PrinterSettings).Assembly.GetType("System.Drawing.Printing.PrintingServicesUnix")
        Dim Printers = CType(Service.GetField("installed_printers", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), Hashtable)
        Dim PrinterType As Type = GetType(Printing.PrinterSettings).Assembly.GetType("System.Drawing.Printing.SysPrn+Printer")
        Printers(Name) = Activator.CreateInstance(PrinterType, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, New Object() {"", "", "Ready", ""}, Nothing)
    End Sub

    <Fact>
    Public Sub M11_SetupPrinterChoicesGoToWindowsOpenedLater()
        Dim Dir As String = NewInstall()
        Dim Main = StartWithCollections(Dir)
        Try
            Dim Asked As String = ""
            DialogAction = Sub(Dialog As Form)
                               Asked = Dialog.Text
                               InstallPrinter("Office Laser")
                               With Main.PrintDialog1.PrinterSettings
                                   .PrinterName = "Office Laser"
                                   .FromPage = 2
                                   .ToPage = 5
                                   .DefaultPageSettings.Landscape = True
                               End With
                               Dialog.DialogResult = DialogResult.OK
                           End Sub
            Main.SetupPrinterToolStripMenuItem.PerformClick()
            Assert.Equal("Print", Asked)
            ClickBar(Main, "A")
            Dim A = Child(Of DisplayCollect.DisplayCollect)(Main, "A")
            Assert.Equal({"PrinterName = Office Laser", "PrintPageStart = 2", "PrintPageStop = 5", "PrintOrientation = True"},
                         {Shown(A, "PrinterName"), Shown(A, "PrintPageStart"), Shown(A, "PrintPageStop"), Shown(A, "PrintOrientation")})
        Finally
            CloseAll(Main)
        End Try
    End Sub
End Class
