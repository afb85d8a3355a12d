Imports System.Reflection
Imports DBSupportV8
Imports Rec = DBSupportV8.Defaults.DefaultDBRecord
Imports Collect = DisplayCollect.DisplayCollect
Imports MainWin = CollectAsst8.CollectAsst8

''' <summary>
''' Each test makes a fresh install with NewInstall and writes the user and collection files
''' directly. It then starts the main window, works it through its controls, and checks child
''' windows, StubPanel lists and files on disk. Every test closes the main window in a Finally, so a
''' failed assertion does not leave a window behind for the next start.
''' </summary>
Public Class MainProgramTests

    'A user as InitPrefs makes one, getting-started panel and this month's history done
    Private Function NewUser(Dir As String, Name As String, DataDir As String) As Rec
        ' InitPrefs runs on a Defaults whose MainDir is already set, and its DefaultDBRec becomes
        ' the starting record, so a test user begins with the same fields a first start would
        ' create.
        Dim Prefs As New Defaults With {.MainDir = Dir}
        Prefs.InitPrefs()
        Dim User As Rec = Prefs.DefaultDBRec
        User.DefUserName = Name
        ' DataDir is appended as given, so "MyData\" yields Dir & "MyData\" with the trailing
        ' backslash that M8 compares against MyGblDataDirectory.
        User.DefgblDataDir = Dir & DataDir
        ' Stamping today's date as the last history keeps the start from showing the monthly
        ' history reminder. M2 moves the month back one to bring that reminder out.
        User.HistoryTakenDay = Today.Day
        User.HistoryTakenMonth = Today.Month
        User.HistoryTakenYear = Today.Year
        Return User
    End Function

    'UserPrefs.ms9: the template (record 3) and the users from record 4
    Private Sub WriteUsers(Dir As String, ParamArray Users() As Rec)
        Dim Prefs As Defaults = UserPrefs(Dir)
        ' The first user is written twice, once as the template record and again in the loop, so
        ' users passed in order land at records 4, 5 and 6. Those are the indices M8 expects as
        ' MyCurrentUserIndex. Users must hold at least one record, or Users(0) throws.
        Prefs.AddRec(Users(0))
        For Each User As Rec In Users
            Prefs.AddRec(User)
        Next
    End Sub

    Private Function Header(Folder As String, Name As String) As V5DB0
        ' MainDir gets a "/" appended here, so Folder is passed without a trailing separator. The
        ' collection file is Folder/Name.cl8.
        Dim Coll As New V5DB0 With {.MainDir = Folder & "/", .FileName = Name, .FileExt = ".cl8"}
        Directory.CreateDirectory(Folder)
        ' Init comes before the header is read, and the folder is made first. The same helper
        ' creates collections for AddCollection and reads a written header back in M4.
        Coll.DB_V5CB0DBInit()
        Coll.DBFileGetHdr()
        Return Coll
    End Function

    Private Sub AddCollection(Folder As String, Name As String, Optional Value As Decimal = 0,
                              Optional Cost As Decimal = 0, Optional Items As Long = 0, Optional Lots As Double = 0)
        Dim Coll As V5DB0 = Header(Folder, Name)
        Dim Hdr As V5DB0.CollectHeaderDBRecord = Coll.CollectHeaderDBRec
        Hdr.CollectType = "Coin"
        Hdr.CollectValue = Value
        Hdr.CollectCost = Cost
        Hdr.CollectItems = Items
        ' Slot 0 of CollectTotals is the lot count that the status bar shows as Lots.
        Hdr.CollectTotals(0) = Lots
        Coll.DBFilePutHdr(Hdr)
    End Sub

    Private Sub AddSearch(Dir As String, Name As String)
        ' Saved quick searches go to Video/AllCollectibles.qs8. M1 and M10 expect each record of
        ' type "Search" to show under the saved quicksearches menu by its QRName.
        Dim Searches As New QuickSearchDB With {.MainDir = Dir & "Video/", .FileName = "AllCollectibles", .FileExt = ".qs8"}
        Searches.DB_QuickSearchDBInit()
        Searches.AddRec(New QuickSearchDB.QuickRSRecord0 With {.QType = "Search", .QRName = Name}, New QuickSearchDB.QuickRSRecord1)
    End Sub

    'The value file of the sample coin the start looks at, in ValueDB's own format
    Private Class ValueFile
        Inherits ValueDB
        Public Sub Write(Dir As String, Year As Integer, Quarter As Integer)
            MainDir = Dir
            FileName = "Cent-Flying Eagle"
            FileExt = ".vl8"
            CurrentCollectible = "Coin"
            ValueYear = Year
            ' Backslashes in FilePath are turned into slashes before its folder is taken and
            ' created, and that happens ahead of OpenFile.
            Directory.CreateDirectory(Path.GetDirectoryName(FilePath.Replace("\", "/")))
            OpenFile()
            ' In M2 the installed value year is 2031 at quarter 3, while the user record says
            ' quarter 2 of 2031 was applied. The installed quarter is therefore later than the
            ' applied one.
            AddRecord(New ValueDBRecord With {.ValueID = 220005376, .ValueLatestQuarter = Quarter})
        End Sub
    End Class

    'Collections A (1500.40/900, 10 items, 4 lots) and B (500/100, 2, 1) in My Collections, C in Coins
    Private Function StartWithCollections(Dir As String) As MainWin
        Dim User As Rec = NewUser(Dir, "Main", "MyData\")
        ' DefCollectionExpand is "All" for every test that starts from these collections.
        User.DefCollectionExpand = "All"
        WriteUsers(Dir, User)
        ' Worked totals for A: value 1500.40 less cost 900 gives a profit the status bar shows as
        ' $600. With B added, the group totals are value 2000.40, shown as $2,000, cost 1000,
        ' items 12, lots 5, and profit $1,000.
        AddCollection(Dir & "MyData/My Collections", "A", 1500.4D, 900, 10, 4)
        AddCollection(Dir & "MyData/My Collections", "B", 500, 100, 2, 1)
        AddCollection(Dir & "MyData/Coins", "C")
        Return StartMain()
    End Function

    Private Function Windows(Of T As Form)(Main As Form) As List(Of T)
        ' Only MDI children of type T are returned, so a test can count collection windows while
        ' preference or customize windows are open too.
        Return Main.MdiChildren.OfType(Of T)().ToList()
    End Function

    Private Function Texts(Items As ToolStripItemCollection) As IEnumerable(Of String)
        Return Items.Cast(Of ToolStripItem).Select(Function(i) i.Text)
    End Function

    Private Function Shown(Win As Form, ParamArray Names() As String) As String()
        ' For each name, this takes the first ValuesList line that begins "Name = ". First throws
        ' when the window lists no such property.
        Return Names.Select(Function(n) StubLines(Win, "ValuesList").First(Function(l) l.StartsWith(n & " = "))).ToArray()
    End Function

    Private Function Status(Main As MainWin) As String
        ' The seven status bar panels are joined with " | ", the layout the status assertions in
        ' M1 and M6 spell out in full.
        Return String.Join(" | ", Enumerable.Range(0, 7).Select(Function(i) Main.StatusBar.Panels(i).Text))
    End Function

    Private Sub Click(Target As Object)
        ' Target is typed Object, so PerformClick is bound late. That lets one helper take
        ' buttons, menu items and status bar controls. Pump follows every click.
        Target.PerformClick()
        Pump()
    End Sub

    Private Function Listed(Main As MainWin) As IEnumerable(Of String)
        Dim Items = Main.UBar.Groups("My Collections").Items
        ' Items are read by index in sidebar order, so assertions on Listed compare order as well
        ' as names.
        Return Enumerable.Range(0, Items.Count).Select(Function(i) Items(i).Text)
    End Function

    'A double-click on a sidebar button (two left presses, as its window gets them), the new name typed into the edit box, Enter
    Private Sub Rename(Main As MainWin, Name As String, NewName As String)
        Dim Target = BarButton(Main, Name)
        ' The lParam &H50005 packs y = 5 in its high word and x = 5 in its low word. A wParam of 1
        ' marks the left button as down. The messages go straight to the button's WindowTarget, so
        ' no real mouse is needed.
        For Each Msg In {&H201, &H202, &H201, &H202}    'WM_LBUTTONDOWN, WM_LBUTTONUP at (5, 5)
            Target.WindowTarget.OnMessage(Message.Create(Target.Handle, Msg, New IntPtr(1), New IntPtr(&H50005)))
        Next
        ' Single throws unless the double-click left exactly one edit box in the sidebar. The
        ' tests rely on this to tell a started rename from a refused one.
        Dim Box = Main.UBar.Controls.OfType(Of TextBox)().Single()
        Box.Text = NewName
        PressKey(Box, Keys.Enter)
    End Sub

    <Fact>
    Public Sub M1_FirstStartCreatesPreferencesAndFillsSidebarAndMenus()
        ' The Coins folder is created empty and only Silver is written, so Coins should appear as
        ' a group with no items.
        Dim Dir = NewInstall()
        AddCollection(Dir & "MyData/My Collections", "Silver")
        Directory.CreateDirectory(Dir & "MyData/Coins")
        AddSearch(Dir, "Proof Sets")
        Dim Main = StartMain()
        Try
            ' Five preference records exist after a first start, and the new user sits at record
            ' 4.
            Assert.Equal(5, UserPrefs(Dir).DBInfo.DBNumRecords)
            Dim User As Rec = UserRecord(Dir, 4)
            ' The expected data folder is built from the working directory, not from Dir.
            Assert.Equal({"Main", Directory.GetCurrentDirectory() & "\MyData\"}, {User.DefUserName, User.DefgblDataDir})
            Assert.Empty(Messages)    'no history reminder on the first day
            Assert.True(Main.UEGNewUser.Visible And Main.RTBHowTo.Text.Contains("Getting started"))
            ' With only the Coin type installed, the type picker stays hidden but already holds
            ' "Coin". M4 adds a second type to make it show.
            Assert.False(Main.UCECollectibleType.Visible)
            Assert.Equal("Coin", Main.UCECollectibleType.Text)
            Assert.Equal("Coins", Main.UBar.Groups(2).Text)
            Assert.Equal({"Silver"}, Listed(Main))
            ' No collection is current yet, so every total in the status bar is zero.
            Assert.Equal("Show Group Totals | Current Collection-> | Value: $0 | Cost: $0 | Items: 0 | Lots: 0 | Profit: $0", Status(Main))
            Assert.Equal({"Proof Sets"}, Texts(Main.SavedQuicksearchesToolStripMenuItem.DropDownItems))
            Assert.Equal({"Get Started"}, Texts(Main.HowToToolStripMenuItem.DropDownItems))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M1_WindowPlaceAndSizeAreKeptForTheNextStart()
        Dim Dir = NewInstall()
        Dim Main = StartMain()
        Try
            Main.Location = New Point(60, 40)
            Main.Size = New Size(1000, 700)
            'the end of a resize by the user
            Main.GetType().GetMethod("OnResizeEnd", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {EventArgs.Empty})
            Dim User As Rec = UserRecord(Dir, 4)
            Assert.Equal({60L, 40L, 1000L, 700L}, {User.DefULX, User.DefULY, User.DefWidth, User.DefHeight})
        Finally
            CloseAll(Main)
        End Try
        Main = StartMain()
        Try
            ' The second start takes its bounds from the saved record and no longer shows the
            ' new-user panel.
            Assert.Equal(New Rectangle(60, 40, 1000, 700), Main.Bounds)
            Assert.False(Main.UEGNewUser.Visible)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M2_LaterStartsRemindOfHistoryAndValues_CancelStopsHistoryReminder()
        Dim Dir = NewInstall()
        Dim User As Rec = NewUser(Dir, "Main", "MyData\")
        ' Month and year both come from AddMonths(-1), so in January the stored history date is
        ' December of the previous year.
        User.HistoryTakenMonth = Today.AddMonths(-1).Month
        User.HistoryTakenYear = Today.AddMonths(-1).Year
        User.MostRecentValueUpdateYear = 2030
        WriteUsers(Dir, User)
        ' A values folder for a year later than the applied 2030 gives the second reminder.
        Directory.CreateDirectory(Dir & "StdDB/United States Coin/values/2031")    'as the program names it
        ' Yes is queued as the single answer before the start. With that answer the test expects
        ' the history window to open.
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
        User.MostRecentValueUpdateYear = 2031    'same year applied, a later quarter installed
        User.MostRecentValueUpdateQuarter = 2
        ' The same record is written back with its month still one behind, so the history reminder
        ' shows again on the next start.
        UserPrefs(Dir).DBFilePut(4, User)
        Call New ValueFile().Write(Dir, 2031, 3)
        Messages.Clear()
        Answers.Enqueue(DialogResult.Cancel)
        Main = StartMain()
        Try
            ' Answering Cancel is expected to store 99 as the history day, and no child window
            ' opens.
            Assert.Equal(99, UserRecord(Dir, 4).HistoryTakenDay)
            Assert.Equal(2, Messages.Count)
            ' The value reminder still shows because quarter 3 is installed against quarter 2
            ' applied in the same year.
            Assert.StartsWith("You have not applied", Messages(1))
            Assert.Empty(Main.MdiChildren)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M3_PasswordLoadsCollections_WrongOneAsksRetryOrCancel()
        Dim Dir = NewInstall()
        Dim User As Rec = NewUser(Dir, "Main", "MyData\")
        User.DefPassAct = True
        User.DefPassword = "secret"
        WriteUsers(Dir, User)
        AddCollection(Dir & "MyData/My Collections", "Gold")
        Dim Main = StartMain()
        Try
            Assert.True(Main.UGBPassword.Visible And Main.UTEPass.Visible)
            ' Collections stay unlisted until the password is accepted.
            Assert.Empty(Listed(Main))
            Main.UTEPass.Text = "wrong"
            ' Retry is queued before the wrong password. After it the panel stays up with the box
            ' cleared for another try.
            Answers.Enqueue(DialogResult.Retry)
            Click(Main.UBEnter)
            Assert.Equal("Invalid Password, click on Retry or Cancel!", LastMessage())
            Assert.True(Main.UGBPassword.Visible And Main.UTEPass.Text = "")
            Main.UTEPass.Text = "secret"
            Click(Main.UBEnter)
            Assert.False(Main.UGBPassword.Visible)
            Assert.Equal({"Gold"}, Listed(Main))
        Finally
            CloseAll(Main)
        End Try
        Main = StartMain()
        Try
            Main.UTEPass.Text = "guess"
            Answers.Enqueue(DialogResult.Cancel)
            Click(Main.UBEnter)
            ' Cancel hides the panel and disables Enter, and the collections still stay unlisted.
            Assert.False(Main.UGBPassword.Visible Or Main.UBEnter.Enabled)
            Assert.Empty(Listed(Main))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M4_NewCollectionIsWrittenAndListed_EmptyTypeOrNameRefused()
        Dim Dir = NewInstall()
        ' A copied second type file gives two collectible types, so the picker shows.
        File.Copy(Dir & "Video/Coin.vsd", Dir & "Video/Currency.vsd")    'two types: the picker shows
        Dim Main = StartMain()
        Try
            Click(Main.Button2)
            Assert.True(Main.UTENewName.Visible And Main.UCECollectibleType.Visible)
            Main.UTENewName.Text = "Notes"
            Click(Main.UBEnter)
            Assert.Equal("Please select a collectible type for the new collection!", LastMessage())
            Main.UCECollectibleType.Text = "Currency"
            ' A name of one space is refused like an empty one, and the type check comes first:
            ' the type message appears while the name is still set.
            Main.UTENewName.Text = " "
            Click(Main.UBEnter)
            Assert.Equal("Please enter a name for the new collection!", LastMessage())
            Assert.Empty(Listed(Main))
            Main.UTENewName.Text = "Notes"
            Click(Main.UBEnter)
            Dim Hdr = Header(Dir & "MyData/My Collections", "Notes").CollectHeaderDBRec
            ' A new collection's header carries its type twice, the display format "Standard", and
            ' "Date" then "Mint" as its first two sort names.
            Assert.Equal({"Currency", "Currency", "Standard", "Date", "Mint"}, {Hdr.CollectType, Hdr.CollectibleTypeName, Hdr.CollectDisplayFormat, Hdr.CollectSortNames(0), Hdr.CollectSortNames(1)})
            Assert.Equal({"Notes"}, Listed(Main))
            ' A successful add clears the name box.
            Assert.Equal("", Main.UTENewName.Text)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M5_SidebarOpensCollectionsAndPreferenceWindows_SecondClickFocuses()
        Dim Dir = NewInstall()
        Dim Main = StartWithCollections(Dir)
        Try
            ClickBar(Main, "A")
            ClickBar(Main, "B")
            ' A second click on A brings its open window to the front rather than opening another,
            ' so two windows remain and A is active.
            ClickBar(Main, "A")
            Assert.Equal({"A", "B"}, Windows(Of Collect)(Main).Select(Function(w) w.Contents).OrderBy(Function(c) c))
            Assert.Same(Child(Of Collect)(Main, "A"), Main.ActiveMdiChild)
            Assert.Equal({"DisplayMode = One Collection", "GroupFolder = My Collections", "UserName = Main"},
                         Shown(Child(Of Collect)(Main, "A"), "DisplayMode", "GroupFolder", "UserName"))
            ClickBar(Main, "C")
            ' Opening C from another group leaves only C open.
            Assert.Equal({"C"}, Windows(Of Collect)(Main).Select(Function(w) w.Contents))
            ClickBar(Main, "Colors")
            ' Opening a preference window leaves no collection window open.
            Assert.Empty(Main.MdiChildren.OfType(Of Collect))
            Dim Pref = Child(Of UserPreferences.V8Pref)(Main, "Colors")
            Assert.Equal({"Main", "4", "User Preferences"}, {Pref.CurrentUser, CStr(Pref.CurrentUserIndex), Pref.Group})
            ClickBar(Main, "Data Entry Screens - Customize")
            ClickBar(Main, "Data Entry Screens - Customize")
            Dim Screens = Windows(Of ScreenCustomize.ScreenCustomize)(Main)
            ' Clicking Customize twice still gives one window, and it is the only child.
            Assert.Equal(Screens.Count, Main.MdiChildren.Length)
            Assert.Equal({"CollectibleType = Coin"}, Shown(Screens.Single(), "CollectibleType"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M6_StatusBarTogglesCurrentAndGroupTotals()
        Dim Dir = NewInstall()
        Dim Main = StartWithCollections(Dir)
        Dim Current As String = "Show Group Totals | Current Collection-> | Value: $1,500 | Cost: $900 | Items: 10 | Lots: 4 | Profit: $600"
        Try
            ClickBar(Main, "A")
            ' The argument box gets "A,Coin": the sender parameter is filled with A's window
            ' itself, so the collection name is A and the type is Coin.
            RaiseStub(Child(Of Collect)(Main, "A"), "UpdateStatus", "A,Coin")
            Assert.Equal(Current, Status(Main))
            ' The first status bar control flips between current-collection and group totals. Its
            ' own caption names the view a click would switch to.
            Click(Main.StatusBar.Controls(0))
            Assert.Equal("Show Current Collection Totals | Group Totals-> | Value: $2,000 | Cost: $1,000 | Items: 12 | Lots: 5 | Profit: $1,000", Status(Main))
            Click(Main.StatusBar.Controls(0))
            Assert.Equal(Current, Status(Main))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M7_GroupsAddedRenamedDeletedFromControlsMenu_OnlyEmptyDeleted()
        Dim Dir = NewInstall()
        Dim Main = StartMain()
        Try
            ' The loop adds Coins, then Coins again, then an empty name. Only the first adds a
            ' folder, and the other two give the two messages asserted next.
            For Each Name In {"Coins", "Coins", ""}
                Main.NewGroupName.Text = Name
                Click(Main.AddGroupMenuItem)
            Next
            Assert.True(Directory.Exists(Dir & "MyData/Coins"))
            Assert.Equal("Coins", Main.UBar.Groups(2).Text)
            Assert.Equal({"That group name already exists!", "Please enter a name for the new group!"}, Messages)
            Click(Main.RenameCollectionGroupingToolStripMenuItem)
            Assert.True(Main.UGBGroups.Visible)    'groups 2 to Count - 2
            ' With Coins present, the groups from index 2 to Count - 2 are Coins and My Home
            ' Inventory, so Count is 5 at this point.
            Assert.Equal({"Coins", "My Home Inventory"}, Main.UCEGroups.Items.Cast(Of Object).Select(Function(o) Main.UCEGroups.GetItemText(o)))
            Main.UCEGroups.Text = "Coins"
            Main.UTENewGroupName.Text = "Old Coins"
            Click(Main.UBRenameGroup)
            Assert.True(Directory.Exists(Dir & "MyData/Old Coins") And Not Directory.Exists(Dir & "MyData/Coins"))
            Assert.Equal("Old Coins", Main.UBar.Groups(2).Text)
            AddCollection(Dir & "MyData/Old Coins", "Dimes")
            ' The first delete is refused because Dimes is in the group, and the empty name is
            ' refused next. Dimes.cl8 is removed after the second pass, so the third delete
            ' succeeds.
            For Each Name In {"Old Coins", "", "Old Coins"}
                Click(Main.DeleteCollectionGroupingToolStripMenuItem)
                Main.UCEGroups.Text = Name
                Click(Main.UBDeleteGroup)
                If Name = "" Then File.Delete(Dir & "MyData/Old Coins/Dimes.cl8")
            Next
            ' Skip(2) passes over the two messages from adding groups.
            Assert.Equal({"This group contains collections, only empty groups may be deleted!", "Please enter a name for the group to delete!"}, Messages.Skip(2))
            Assert.False(Directory.Exists(Dir & "MyData/Old Coins"))
            ' Removing Old Coins takes the count from 5 back to 4.
            Assert.Equal(4, Main.UBar.Groups.Count)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M7_SidebarRenameAndRemoveChangeFiles_GroupWithCollectionsStays()
        Dim Dir = NewInstall()
        Directory.CreateDirectory(Dir & "MyData/Empty")
        ' D joins C in Coins, so that group has two collections to rename and delete among.
        AddCollection(Dir & "MyData/Coins", "D")
        Dim Main = StartWithCollections(Dir)
        Try
            Rename(Main, "C", "Cents")    'the first click opens its window, renaming closes it
            Assert.Empty(Main.MdiChildren)
            Assert.True(File.Exists(Dir & "MyData/Coins/Cents.cl8") And Not File.Exists(Dir & "MyData/Coins/C.cl8"))
            ' Cents is already taken by then, so the second rename is expected to change nothing.
            Rename(Main, "D", "Cents")    'a name that is taken leaves file and item as they were
            Assert.True(File.Exists(Dir & "MyData/Coins/D.cl8"))
            Assert.NotNull(BarButton(Main, "D"))
            ' F2 on a built-in group header gives the message and opens no edit box.
            PressKey(BarButton(Main, "User Preferences"), Keys.F2)    'a built-in group is not renamed
            Assert.Equal("You cannot change the group name of the My Collections, My Home Inventory, or User Preferences groups!", LastMessage())
            Assert.Empty(Main.UBar.Controls.OfType(Of TextBox)())
            ' The name of the first item is taken before any key is pressed, because that item's
            ' file is the one Delete should remove.
            Dim First = Main.UBar.Groups("Coins").Items(0).Text
            BarButton(Main, "Coins").Focus()
            For Each Key In {Keys.Down, Keys.Tab, Keys.Up, Keys.Delete}    'to the first item, the second, the first
                ' Each key is sent to whichever sidebar button holds focus at that moment. Down
                ' moves from the group header to its first item, Tab to the second, and Up back to
                ' the first, where Delete removes it.
                PressKey(Main.UBar.Controls.OfType(Of Button)().Single(Function(b) b.Focused), Key)
            Next
            Assert.False(File.Exists(Dir & "MyData/Coins/" & First & ".cl8"))
            Assert.Single(Directory.GetFiles(Dir & "MyData/Coins"))
            ' Delete on a group header is refused while the group still holds a collection.
            PressKey(BarButton(Main, "Coins"), Keys.Delete)
            Assert.Equal("Cannot remove this group as it is not empty!", LastMessage())
            Assert.True(Directory.Exists(Dir & "MyData/Coins"))
            Rename(Main, "Empty", "Spare")
            Assert.True(Directory.Exists(Dir & "MyData/Spare") And Not Directory.Exists(Dir & "MyData/Empty"))
            PressKey(BarButton(Main, "Spare"), Keys.Delete)
            Assert.False(Directory.Exists(Dir & "MyData/Spare"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M8_ViewUserSwitchesUser()
        Dim Dir = NewInstall()
        Dim Second As Rec = NewUser(Dir, "Second", "Data2\")
        Second.DefWidth = 900
        Second.DefHeight = 600
        Second.DefULX = 50
        Second.DefULY = 40
        Dim Locked As Rec = NewUser(Dir, "Locked", "Data3\")
        Locked.DefPassAct = True
        ' Main, Second and Locked are written in that order, so they take records 4, 5 and 6.
        WriteUsers(Dir, NewUser(Dir, "Main", "MyData\"), Second, Locked)
        AddCollection(Dir & "Data2/My Collections", "Other")
        Dim Main = StartMain()
        Try
            Assert.Equal({"Database", "User: Main", "User: Second", "User: Locked"}, Texts(Main.ViewMenuItem.DropDownItems))
            ' The first View item is Database, and after it the current user is still index 4.
            Click(Main.ViewMenuItem.DropDownItems(0))    'View > Database leaves the user as it was
            ' The window is moved a pixel after View > Database. The record read back must still
            ' name Main.
            Main.Left += 1
            Assert.Equal({"4", "False", "Main"}, {CStr(Main.MyCurrentUserIndex), CStr(Main.UGBPassword.Visible), UserRecord(Dir).DefUserName})
            Click(Main.ViewMenuItem.DropDownItems(2))
            Assert.Equal({Dir & "Data2\", "5"}, {Main.MyGblDataDirectory, CStr(Main.MyCurrentUserIndex)})
            ' Switching to Second applies Second's stored bounds, and its record at index 5 still
            ' holds the stored y of 40.
            Assert.Equal(New Rectangle(50, 40, 900, 600), Main.Bounds)
            Assert.Equal(40, UserRecord(Dir, 5).DefULY)
            ' Only collections under Second's Data2 folder are listed.
            Assert.Equal({"Other"}, Listed(Main))
            Assert.False(Main.UGBPassword.Visible)
            Click(Main.ViewMenuItem.DropDownItems(3))
            ' Locked has DefPassAct set, so switching to it shows the password panel and makes
            ' record 6 current.
            Assert.True(Main.UGBPassword.Visible And Main.UTEPass.Visible)
            Assert.Equal(6, Main.MyCurrentUserIndex)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M9_SidebarHideShowExpand_MoreActionsToggles()
        Dim Dir = NewInstall()
        Dim Main = StartMain()
        Try
            Dim Widths As New List(Of Integer)
            For Each Item In {Main.HideToolStripMenuItem, Main.ShowToolStripMenuItem, Main.ExpandToolStripMenuItem}
                Click(Item)
                Widths.Add(Main.UBar.Width)
            Next
            ' Hide, Show and Expand set the sidebar width to 0, 205 and 405.
            Assert.Equal({0, 205, 405}, Widths)
            Assert.Equal("<<< Hide Actions", Main.btnMoreActions.Text)
            Click(Main.btnMoreActions)
            Assert.Equal("More Actions >>>", Main.btnMoreActions.Text)
            ' While the extra actions are hidden, the button container ends 5 below More Actions.
            ' The My Collections header follows one GroupSpacing under it.
            Assert.Equal(Main.btnMoreActions.Bottom + 5, Main.UBarContControl.Height)
            Assert.Equal(Main.UBarContControl.Bottom + Main.UBar.GroupSpacing, BarButton(Main, "My Collections").Top)
            Click(Main.btnMoreActions)
            Assert.Equal("<<< Hide Actions", Main.btnMoreActions.Text)
            ' When the actions show, the container ends 5 below Button2 instead.
            Assert.Equal(Main.Button2.Bottom + 5, Main.UBarContControl.Height)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M10_FindMenuOpensSearchWindow_FindButtonSearchesOpenCollection()
        Dim Dir = NewInstall()
        AddSearch(Dir, "Proof Sets")
        Dim Main = StartWithCollections(Dir)
        Try
            Click(Main.NewSearchMenuItem)
            ' Two clicks on New Search still give one search window.
            Click(Main.NewSearchMenuItem)
            Dim Search = Windows(Of Collect)(Main).Single()
            Assert.Equal({"Contents = Search", "DisplayMode = Search", "SelectedSearch = Search"}, Shown(Search, "Contents", "DisplayMode", "SelectedSearch"))
            Search.Close()
            Click(Main.SavedQuicksearchesToolStripMenuItem.DropDownItems(0))
            ' A saved quicksearch opens the search window with its name as SelectedSearch and an
            ' empty mode.
            Assert.Equal({"SelectedSearch = Proof Sets", "SelectedSearchMode = "}, Shown(Child(Of Collect)(Main, "Search"), "SelectedSearch", "SelectedSearchMode"))
            Child(Of Collect)(Main, "Search").Close()
            ' Each entry holds a menu item, the search name it should set, the text typed, and the
            ' box the text goes into. Duplicate has no box, so a detached ToolStripTextBox takes
            ' the text. The "0" expected as its parameter therefore comes from the program, not
            ' from that box.
            For Each Find In {({Main.STdFindIDMenu, "ID # =", "1234", Main.UTEStdFindID}), ({Main.StdFindDateMenu, "Date =", "1909-S", Main.UTEStdFindDate}),
                              ({Main.StdFindInvCodeMenu, "Inventory Code =", "INV-7", Main.UTEStdFindInvCode}), ({Main.StdFindTextMenu, "Find Text =", "VDB", Main.UTEStdTextBox}),
                              ({Main.StdFindDuplicateMenu, "Duplicate of Selected Coin", "0", New ToolStripTextBox})}
                Find(3).Text = Find(2)
                Click(Find(0))
                Search = Windows(Of Collect)(Main).Single()
                Assert.Equal({"SelectedSearch = " & Find(1), "SelectedSearchPar = " & Find(2), "SelectedSearchMode = StandardMenu"},
                             Shown(Search, "SelectedSearch", "SelectedSearchPar", "SelectedSearchMode"))
                Search.Close()
            Next
            ClickBar(Main, "A")
            RaiseStub(Child(Of Collect)(Main, "A"), "UpdateStatus", "A,Coin")
            Click(Main.Button1)
            ' Skip(1) passes over the first logged call on A. Find on an open collection asks A to
            ' sort-find and load its type's collectibles instead of opening a search window.
            Assert.Equal({"DisplaySortFind(""Find"")", "LoadSearchCollectibles(""Coin"")"}, StubLines(Child(Of Collect)(Main, "A"), "CallsList").Skip(1))
            Assert.Single(Main.MdiChildren)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub M11_PrintMenuAndButton_SetupPrinterReachesLaterWindows()
        Dim Dir = NewInstall()
        Dim Main = StartWithCollections(Dir)
        Try
            Dim Asked As String = ""
            ' DialogAction stands in for the user at the print dialog: it records the dialog
            ' title, sets the printer settings as a user would, and closes with OK.
            DialogAction = Sub(Dialog As Form)
                               Asked = Dialog.Text
                               With Main.PrintDialog1.PrinterSettings    'what the user picks in the dialog
                                   .PrinterName = "PDF"
                                   .FromPage = 2
                                   .ToPage = 5
                                   .DefaultPageSettings.Landscape = True
                               End With
                               Dialog.DialogResult = DialogResult.OK
                           End Sub
            ' The first four Print items each open one Collection Reports window, titled with the
            ' item's text.
            For Each Item In Main.PrintMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).Take(4)    'the four reports
                Click(Item)
                Dim Report = Windows(Of Collect)(Main).Single()
                Assert.Equal({"Collection Reports", Item.Text}, {Report.Contents, Report.Text})
                Report.Close()
            Next
            Click(Main.UBGuideNewCollection)
            Click(Main.UBGuideNewCollection)
            ' With no collection open, two clicks on UBGuideNewCollection open one detailed
            ' report.
            Assert.Equal("All Collections (Detailed)", Windows(Of Collect)(Main).Single().Text)
            Click(Main.SetupPrinterToolStripMenuItem)
            Assert.Equal("Print", Asked)
            ClickBar(Main, "A")
            ' With A open, the same button asks A to print the current collection instead of
            ' opening a report.
            Click(Main.UBGuideNewCollection)
            Dim A = Child(Of Collect)(Main, "A")
            Assert.Equal({"PrintCurrentCollection(""Current Collection"")"}, StubLines(A, "CallsList"))
            ' A is opened after the printer setup and still receives the picked printer, pages 2
            ' to 5, and True for the landscape choice.
            Assert.Equal({"PrinterName = PDF", "PrintPageStart = 2", "PrintPageStop = 5", "PrintOrientation = True"},
                         Shown(A, "PrinterName", "PrintPageStart", "PrintPageStop", "PrintOrientation"))
        Finally
            CloseAll(Main)
        End Try
    End Sub
End Class
