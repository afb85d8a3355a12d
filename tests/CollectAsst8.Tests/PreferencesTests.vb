Imports Infragistics.Win.UltraWinEditors
Imports DBSupportV8

'User Preferences (V8Pref) as the main program opens it: the sidebar's User Preferences items and
'Help > Auto Repair (Troubleshoot and Repair).
Public Class PreferencesTests

    <Fact>
    Public Sub P1_UserInterfaceShowsAndSavesItsOptions()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            ' The record is changed and written back before the window is opened, so the checks
            ' below prove that the window loads what is stored.
            Dim R = UserRecord(Dir)
            R.DefClearOnAdd = True
            R.DefGridCapability = "S"
            R.AutoBackup = "NoReminder"
            R.DefCollectionExpand = "Coins"
            PutUser(Dir, R)
            Dim W = OpenItem(Main, "User Interface")
            Assert.True(Chk(W, "UCEClearOnAdd").Checked)
            Assert.True(Chk(W, "UCEAutoBackup").Checked)
            ' A stored DefGridCapability of "S" shows as option 1; saving with option 0 stores an
            ' empty string, as checked further down.
            Assert.Equal(1, Opt(W, "UOptGridCapability").CheckedIndex)
            Assert.Equal("Coins", Box(W, "txtExpandName").Text)

            Chk(W, "UCEClearOnAdd").Checked = False
            Chk(W, "UCENewItemSelector").Checked = True
            ' Option 1 of UOpt1 is saved as DefWindowMgmt True, and the UCENewItemSelector box is
            ' saved as DefV5NewItem.
            Opt(W, "UOpt1").CheckedIndex = 1
            Opt(W, "UOptGridCapability").CheckedIndex = 0
            Box(W, "txtExpandName").Text = "Gold"
            Click(W, "UBSaveUserInterface")
            Main.Left += 1    'the main window writes its record on every move

            Dim Saved = UserRecord(Dir)
            Assert.False(Saved.DefClearOnAdd)
            Assert.True(Saved.DefV5NewItem)
            Assert.True(Saved.DefWindowMgmt)
            Assert.Equal("", Saved.DefGridCapability)
            Assert.Equal("Gold", Saved.DefCollectionExpand)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P2_PrintingSavesMarginsAndTheChosenFont()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Dim R = UserRecord(Dir)
            R.DefFontMarginX = 0.5
            R.DefFontMarginY = 0.75
            PutUser(Dir, R)
            Dim W = OpenItem(Main, "Printing")
            ' The margins are shown as text, so 0.5 and 0.75 must appear formatted as "0.5" and
            ' "0.75".
            Assert.Equal("0.5", Box(W, "UTEMarginLeft").Text)
            Assert.Equal("0.75", Box(W, "UTEMarginTop").Text)
            Box(W, "UTEMarginLeft").Text = "1.25"
            Box(W, "UTEMarginTop").Text = "0.8"
            Click(W, "UBSavePrintPref")
            ' Moving the window makes the main program write its record, so the saved margins are
            ' on file before they are read back.
            Main.Left += 1
            Assert.Equal(1.25, UserRecord(Dir).DefFontMarginX)
            Assert.Equal(0.8, UserRecord(Dir).DefFontMarginY)

            'In the font dialog: style Bold, size 14, OK
            Dim FontName As String = Nothing
            ' The font dialog is found by its lists: the style list contains "Bold", the size list
            ' contains "14", and the remaining non-empty list holds the font name, whose selected
            ' text is kept for the check.
            DialogAction = Sub(F As Form)
                               Dim Lists = F.Controls.OfType(Of ListBox)().ToList()
                               Lists.First(Function(l) l.Items.Contains("Bold")).SelectedItem = "Bold"
                               Lists.First(Function(l) l.Items.Contains("14")).SelectedItem = "14"
                               FontName = Lists.First(Function(l) l.Items.Count > 0 AndAlso Not l.Items.Contains("Bold") AndAlso Not l.Items.Contains("14")).Text
                               F.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                           End Sub
            Click(W, "UBChangeFont")
            Main.Left += 1
            Dim Font = UserRecord(Dir)
            Assert.Equal(FontName, Font.DefQRHName)
            ' Only Bold was picked in the style list, so DefQRHItalic stays False while DefQRHBold
            ' is True.
            Assert.Equal(14.0F, Font.DefQRHSize)
            Assert.True(Font.DefQRHBold)
            Assert.False(Font.DefQRHItalic)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P4_ValuesAndAdvancedSettingsAreSavedAndReachTheMainProgram()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Dim R = UserRecord(Dir)
            R.DefSpotGold = 1800.5
            R.DefAltVal(1) = True
            R.DefRawMultiplier = 1.1
            R.ValueMultScarce = 1.5
            R.ValueLowActive = True
            PutUser(Dir, R)
            Dim W = OpenItem(Main, "Values")
            Assert.Equal("1800.5", Box(W, "UTEGold").Text)
            ' DefAltVal(1) shows as the ULCheckBullion box; ULCheckFace, checked below, is saved
            ' as DefAltVal(2).
            Assert.True(Chk(W, "ULCheckBullion").Checked)
            Assert.Equal("1.1", Box(W, "UTERaw").Text)

            Box(W, "UTEGold").Text = "1900"
            Chk(W, "ULCheckFace").Checked = True
            Box(W, "UTECert").Text = "1.2"
            Click(W, "UBSavePrefValues")
            Dim Saved = UserRecord(Dir)
            ' UTEGold held the text "1900", which is stored as the number 1900.0.
            Assert.Equal(1900.0, Saved.DefSpotGold)
            Assert.True(Saved.DefAltVal(2))
            Assert.Equal(1.2, Saved.DefCertMultiplier)

            Click(W, "UBAdvancedValues")
            Assert.True(Box(W, "UPAdvanced").Visible)
            ' The stored 1.5 is shown with two decimals, "1.50".
            Assert.Equal("1.50", Box(W, "UTEScarce").Text)
            Box(W, "UTE100").Text = "0.7"
            Box(W, "UTELowValue").Text = "5"
            Chk(W, "UCELowActive").Checked = False
            ' UltraButton1 saves the advanced values and hides the panel again; the record is read
            ' anew to see the result.
            Click(W, "UltraButton1")
            Assert.False(Box(W, "UPAdvanced").Visible)
            Saved = UserRecord(Dir)
            Assert.Equal(0.7, Saved.ValueMult100)
            Assert.Equal(5.0, Saved.ValueLow)
            Assert.False(Saved.ValueLowActive)

            'The main program re-read them: a Collection Analyzer window opened now gets the new spot prices
            Main.BuySellToolStripMenuItem.PerformClick()
            Pump()
            ' The Collection Analyzer window is started with the main program's current values, so
            ' its ValuesList shows the spot price of 1900 and the face value box saved in this
            ' test.
            Dim Proc = Child(Of CollectionProcessing.CollectionProcessing)(Main)
            Assert.Contains("SpotGold = 1900", StubLines(Proc, "ValuesList"))
            Assert.Contains("AltFaceValue = True", StubLines(Proc, "ValuesList"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    'DefUpdateValuesMode packs the value source (2 x option) with 1 for a cleared Lower Grade box
    <Fact>
    Public Sub P4_ValueModePacksTheSourceAndTheLowerGradeBox()
        Dim Dir As String = NewInstall()
        File.WriteAllText(Dir & "CDNGS.cpy", "")
        Dim Main = StartMain()
        Try
            Dim R = UserRecord(Dir)
            ' 5 = 2 x 2 + 1, that is source option 2 with the Lower Grade box cleared, which is
            ' what the two checks below expect.
            R.DefUpdateValuesMode = 5
            R.DefAltVal(0) = False
            PutUser(Dir, R)
            Dim W = OpenItem(Main, "Values")
            Assert.Equal(2, Opt(W, "UOSCDN").CheckedIndex)
            Assert.False(Chk(W, "ULCheckLowerGrade").Checked)
            Opt(W, "UOSCDN").CheckedIndex = 1
            Click(W, "UBSavePrefValues")
            ' Option 1 with the box still cleared packs to 2 x 1 + 1 = 3; checking the box then
            ' drops the 1 and gives 2.
            Assert.Equal(3, UserRecord(Dir).DefUpdateValuesMode)
            Chk(W, "ULCheckLowerGrade").Checked = True
            Click(W, "UBSavePrefValues")
            Assert.Equal(2, UserRecord(Dir).DefUpdateValuesMode)
            ' Opening the window again decodes the stored 2 back to option 1.
            W = OpenItem(Main, "Values")
            Assert.Equal(1, Opt(W, "UOSCDN").CheckedIndex)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P5_ChoiceListsEditChoicesAndAddLists()
        Dim Dir As String = NewInstall()
        MakeList(Dir & "Combos/", "Colors", {"Red", "Blue"})
        MakeList(Dir & "Combos/Coins/", "Grades", {"Fine", "VF"})
        MakeList(Dir & "Combos/Coins/", "LinkTypes", {"Cent"})
        Dim Main = StartMain()
        Try
            Dim W = OpenItem(Main, "Choice Lists")
            Dim Folders = Combo(W, "UComboCollectible")
            ' The folder list shows "Shared" for the Combos folder itself, followed by each
            ' subfolder, here Coins.
            Assert.Equal({"Shared", "Coins"}, Items(Folders))
            Folders.SelectedIndex = 0
            Assert.Contains("Colors.cb8", Items(Combo(W, "UComboFile")))
            Folders.SelectedIndex = 1
            Dim Lists = Combo(W, "UComboFile")
            Lists.SelectedIndex = Lists.Items.IndexOf("Grades.cb8")
            Dim Choices = Combo(W, "UComboChoices")
            Assert.Equal({"Fine", "VF"}, Items(Choices))

            'Modify VF, add XF, delete Fine
            Choices.SelectedIndex = 1
            Assert.Equal("VF", Box(W, "txtChoiceName").Text)
            Box(W, "txtChoiceName").Text = "Very Fine"
            Box(W, "txtChoiceValue").Text = "20"
            Click(W, "UBModifyChoice")
            Box(W, "txtChoiceName").Text = "XF"
            Box(W, "txtChoiceValue").Text = "40"
            Click(W, "UBAddChoice")
            Choices.SelectedIndex = Choices.Items.IndexOf("Fine")
            Click(W, "UBDeleteChoice")
            ' Deleting Fine from slot 0 leaves XF, the last choice, in slot 0 and Very Fine in
            ' slot 1, so ComboNumFilled is 1, the index of the last filled slot.
            Dim Rec = ListRec(Dir & "Combos/Coins/", "Grades", 3)
            Assert.Equal(1, Rec.ComboNumFilled)
            Assert.Equal("XF", Rec.ComboDesc(0))
            Assert.Equal(40.0, Rec.ComboValue(0))
            Assert.Equal("Very Fine", Rec.ComboDesc(1))
            Assert.Equal(20.0, Rec.ComboValue(1))
            Assert.Equal({"XF", "Very Fine"}, Items(Choices))

            'New list: an empty name and an existing one get their messages
            Box(W, "txtListName").Text = ""
            Click(W, "UBAddNewList")
            Box(W, "txtListName").Text = "Grades"
            Click(W, "UBAddNewList")
            Box(W, "txtListName").Text = "Mints"
            Click(W, "UBAddNewList")
            ' The empty name and the duplicate "Grades" each add one message and create no file;
            ' only "Mints" is created and listed.
            Assert.Equal({"Please enter a name for the new choice list", "Choice List already exists, please enter a different name"}, Messages)
            Assert.True(File.Exists(Dir & "Combos/Coins/Mints.cb8"))
            Assert.Contains("Mints.cb8", Items(Lists))

            Opt(W, "UOptQuickAdd").CheckedIndex = 2
            ' Changing the quick add option saves it at once, with no save button.
            Assert.Equal(2, UserRecord(Dir).DefQuickAdd)

            'A linked list keeps the values of a new parent's first choice and of the next one
            Lists.SelectedIndex = Lists.Items.IndexOf("LinkTypes.cb8")
            ' txtLinkName names the parent choice that the new linked choices belong to; the two
            ' choices are then added one after the other.
            Box(W, "txtLinkName").Text = "Cent"
            For Each Choice In {"Flying Eagle,5", "Indian,7"}
                Box(W, "txtChoiceName").Text = Choice.Split(","c)(0)
                Box(W, "txtChoiceValue").Text = Choice.Split(","c)(1)
                Click(W, "UBAddChoice")
            Next
            ' The linked choices are expected in record 4, after the record that MakeList wrote as
            ' record 3.
            Rec = ListRec(Dir & "Combos/Coins/", "LinkTypes", 4)
            Assert.Equal({"Flying Eagle", "Indian"}, Rec.ComboDesc.Take(2))
            Assert.Equal({5.0, 7.0}, Rec.ComboValue.Take(2))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    'A choice record holds choices 0 to 64: the 65th fills it, the next starts a new record
    <Fact>
    Public Sub P5_AddChoiceStartsANewRecordWhenTheLastIsFull()
        Dim Dir As String = NewInstall()
        ' C0 to C63 fill slots 0 to 63 of the one record, so ComboNumFilled starts at 63.
        MakeList(Dir & "Combos/", "Big", Enumerable.Range(0, 64).Select(Function(i) "C" & i).ToArray())
        Dim Main = StartMain()
        Try
            Dim W = OpenItem(Main, "Choice Lists")
            Combo(W, "UComboCollectible").SelectedIndex = 0
            Combo(W, "UComboFile").SelectedIndex = 0
            Box(W, "txtChoiceName").Text = "Last"
            Click(W, "UBAddChoice")
            Box(W, "txtChoiceName").Text = "Next"
            Click(W, "UBAddChoice")
            ' "Last" takes slot 64, raising ComboNumFilled to 64 and filling all 65 slots, so
            ' "Next" starts record 4 at slot 0 with ComboNumFilled 0.
            Assert.Equal(64, ListRec(Dir & "Combos/", "Big", 3).ComboNumFilled)
            Assert.Equal("Last", ListRec(Dir & "Combos/", "Big", 3).ComboDesc(64))
            Assert.Equal(0, ListRec(Dir & "Combos/", "Big", 4).ComboNumFilled)
            Assert.Equal("Next", ListRec(Dir & "Combos/", "Big", 4).ComboDesc(0))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P6_UsersAndFoldersAddModifyDeleteAndRefuseADuplicate()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Dim W = OpenItem(Main, "Users and Folders")
            Dim Users = Combo(W, "UCBUsers")
            ' A fresh install has the single user Main, who is selected when the window opens.
            Assert.Equal("Main", Users.Text)
            Assert.Equal("Main", Box(W, "UTEUserName").Text)

            Box(W, "UTEUserName").Text = "Anna"
            Click(W, "UBUserAdd")
            ' Record 5 follows the five records of a fresh install, and the add also creates the
            ' new user's folder tree and a "User: Anna" item in the View menu.
            Assert.Equal("Anna", Trim(UserRecord(Dir, 5).DefUserName))
            Assert.True(Directory.Exists(Dir & "Anna/My Collections/History"))
            Assert.Contains("User: Anna", Main.ViewMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            Assert.Equal({"Main", "Anna"}, Items(Users))
            ' The name field still holds "Anna", so a second add is refused with a message and the
            ' record count stays at 6.
            Click(W, "UBUserAdd")
            Assert.Equal("User already exists, please enter a different name!", LastMessage())
            Assert.Equal(6, UserPrefs(Dir).DBInfo.DBNumRecords)

            'Choose Anna, give her a password, then delete her
            Users.SelectedIndex = 1
            Chk(W, "UCEPassword").Checked = True
            Box(W, "UTEPassword").Text = "secret"
            Click(W, "UBUserModify")
            Assert.True(UserRecord(Dir, 5).DefPassAct)
            Assert.Equal("secret", Trim(UserRecord(Dir, 5).DefPassword))
            ' Anna is still the selected user, so the delete removes record 5 and leaves only Main
            ' in the list.
            Click(W, "UBDeleteUser")
            Assert.Equal(5, UserPrefs(Dir).DBInfo.DBNumRecords)
            Assert.Equal({"Main"}, Items(Users))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P6_TheCurrentUsersRowIsSelectedOnOpening()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            Dim W = OpenItem(Main, "Users and Folders")
            Box(W, "UTEUserName").Text = "Bob"
            Click(W, "UBUserAdd")
            ' The user is switched through the View menu item that the add created; the window is
            ' then opened again to see which row it selects.
            Main.ViewMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "User: Bob").PerformClick()
            Pump()
            W = OpenItem(Main, "Users and Folders")
            Assert.Equal("Bob", Combo(W, "UCBUsers").Text)
            Assert.Equal("Bob", Box(W, "UTEUserName").Text)
            ' The data folder is the install folder without its trailing slash, followed by
            ' "\Bob\", so "C:/x/" would give "C:/x\Bob\".
            Assert.Equal(Dir.TrimEnd("/"c) & "\Bob\", Box(W, "UTEDataDir").Text)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P10_FixNowRebuildsPreferencesSwitchesUndoAndRestoresFormats()
        Dim Dir As String = NewInstall()
        MakeFormats(Dir & "Video/", "Coin", {"Standard", "My Format"}, "mine")
        Dim Main = StartMain()
        Try
            'Each option shows its text; the error logging option is saved at once
            Dim W = OpenRepair(Main)
            ' UBFixNow stays disabled until a repair option is chosen, while the error logging
            ' option is saved as soon as it changes.
            Assert.False(Box(W, "UBFixNow").Enabled)
            Opt(W, "UOptErrorLogging").CheckedIndex = 2
            Assert.Equal(2, UserRecord(Dir).DefDiagMode)
            Opt(W, "UltraOptionSet1").CheckedIndex = 2
            Assert.True(Box(W, "UBFixNow").Enabled)
            Assert.StartsWith("If you are encountering intermittent error messages", Box(W, "ULAllCollections").Text)

            '2 disables Undo, Restore Undo enables it again
            Click(W, "UBFixNow")
            Assert.True(UserRecord(Dir).DisableUndo)
            ' The window is opened again after Fix Now; the error logging choice of 2 is still
            ' shown because it was saved.
            W = OpenRepair(Main)
            Assert.Equal(2, Opt(W, "UOptErrorLogging").CheckedIndex)
            Click(W, "UBRestoreUndo")
            Assert.False(UserRecord(Dir).DisableUndo)

            '4 puts Standard and Database of the shipped CoinStd.rpt back into Coin.rpt
            Opt(W, "UltraOptionSet1").CheckedIndex = 4
            Click(W, "UBFixNow")
            Dim Formats As New ListFormatDB With {.MainDir = Dir & "Video/", .FileName = "Coin", .FileExt = ".rpt"}
            Dim Names As New List(Of String)
            ' Records 0 to 2 are passed over, and each record from 3 onwards gives a "name:first
            ' header line" pair; My Format keeps its own header, while the restored Standard and
            ' Database have an empty one.
            For i As Integer = 3 To CInt(Formats.DBInfo.DBNumRecords) - 1
                Formats.DBFileGet(i)
                Names.Add(Formats.ListFmtDBRec.RepName & ":" & Formats.ListFmtDBRec.RepHeader(0))
            Next
            Assert.Equal({"My Format:mine", "Standard:", "Database:"}, Names)

            '0 rebuilds UserPrefs.ms9 with its template and first user
            Dim R = UserRecord(Dir)
            ' The Main record is spoiled by clearing its name, so the rebuild can be seen to
            ' restore it.
            R.DefUserName = ""
            PutUser(Dir, R)
            W = OpenRepair(Main)
            Opt(W, "UltraOptionSet1").CheckedIndex = 0
            Click(W, "UBFixNow")
            Assert.Equal("It is recommended that you exit and restart the Collector's Assistant to complete the repair process", LastMessage())
            Assert.Equal(5, UserPrefs(Dir).DBInfo.DBNumRecords)
            Assert.Equal("Main", UserRecord(Dir, 3).DefUserName)
            Assert.Equal("Main", UserRecord(Dir, 4).DefUserName)
            ' After the rebuild no User Preferences window is left open.
            Assert.Null(Child(Of UserPreferences.V8Pref)(Main))
            W = OpenRepair(Main)    'and so does a missing one
            Opt(W, "UltraOptionSet1").CheckedIndex = 0
            ' The file is deleted after the window is open, so Fix Now must create UserPrefs.ms9
            ' again with its five records.
            File.Delete(Dir & "UserPrefs.ms9")
            Click(W, "UBFixNow")
            Assert.Equal(5, UserPrefs(Dir).DBInfo.DBNumRecords)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    'Options 1 and 3 run the main program's check of the collection headers: a collection of an
    'unknown type brings the type prompt, and Enter writes the chosen type into its header
    <Fact>
    Public Sub P10_ValidateCollectionsPromptsForAnUnknownType()
        Dim Dir As String = NewInstall()
        ' The copy gives Stamp its own .vsd, so Stamp can be chosen as a known type in the prompt.
        File.Copy(Dir & "Video/Coin.vsd", Dir & "Video/Stamp.vsd")
        For Each Name As String In {"Alpha", "Beta"}
            ' Each collection is created and given the type "Bogus" in both header fields, a type
            ' the main program cannot match.
            Dim Coll As New V5DB0 With {.MainDir = Dir & "MyData/My Collections/", .FileName = Name, .FileExt = ".cl8"}
            Coll.DB_V5CB0DBInit()
            Coll.DBFileGetHdr()
            Dim Hdr = Coll.CollectHeaderDBRec
            Hdr.CollectType = "Bogus"
            Hdr.CollectibleTypeName = "Bogus"
            Coll.DBFilePutHdr(Hdr)
        Next
        Dim Main = StartMain()
        Try
            'The files are checked in folder order: each pass stops at the first collection it cannot match
            Dim Prompted As New List(Of String)
            For Each Repair In {New With {.Opt = 1, .Type = "Stamp"}, New With {.Opt = 3, .Type = "Coin"}}
                Dim W = OpenRepair(Main)
                Opt(W, "UltraOptionSet1").CheckedIndex = Repair.Opt
                Click(W, "UBFixNow")
                Assert.True(Main.UGBPassword.Visible)
                Assert.StartsWith("Select the Collectible Type for Collection ", Main.UGBPassword.Text)
                ' 43 is the length of "Select the Collectible Type for Collection ", so what
                ' follows it is the collection's name.
                Dim Name As String = Main.UGBPassword.Text.Substring(43)
                Prompted.Add(Name)
                Main.UCECollectibleType.Text = Repair.Type
                Main.UBEnter.PerformClick()
                Pump()
                Dim Coll As New V5DB0 With {.MainDir = Dir & "MyData/My Collections/", .FileName = Name, .FileExt = ".cl8"}
                Coll.DBFileGetHdr()
                Assert.Equal(Repair.Type, Coll.CollectHeaderDBRec.CollectType)
                Assert.Equal(Repair.Type, Coll.CollectHeaderDBRec.CollectibleTypeName)
            Next
            ' The names are sorted before the check, so the test requires each collection to be
            ' prompted exactly once, in either order.
            Assert.Equal({"Alpha", "Beta"}, Prompted.OrderBy(Function(n) n))
        Finally
            CloseAll(Main)
        End Try
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' Opens a sidebar item and returns the child window whose title is that item's name.
    ''' </summary>
    Private Shared Function OpenItem(ByVal Main As Global.CollectAsst8.CollectAsst8, ByVal Item As String) As UserPreferences.V8Pref
        ClickBar(Main, Item)
        Return Child(Of UserPreferences.V8Pref)(Main, Item)
    End Function

    Private Shared Function OpenRepair(ByVal Main As Global.CollectAsst8.CollectAsst8) As UserPreferences.V8Pref
        ' The window is found only after Pump has run, once the menu click has opened it.
        Main.AutoRepairToolStripMenuItem.PerformClick()
        Pump()
        Return Child(Of UserPreferences.V8Pref)(Main, "Troubleshoot and Repair")
    End Function

    'The window's control of that name
    Private Shared Function Box(ByVal Win As Form, ByVal Name As String) As Control
        ' With searchAllChildren True, Find also reaches controls inside panels and groups; if no
        ' control has the name, the index (0) throws and fails the test.
        Return Win.Controls.Find(Name, True)(0)
    End Function

    Private Shared Function Chk(ByVal Win As Form, ByVal Name As String) As CheckBox
        ' CType throws if the control is of another type, so a wrong name fails the test at this
        ' point instead of at an assertion.
        Return CType(Box(Win, Name), CheckBox)
    End Function

    Private Shared Function Opt(ByVal Win As Form, ByVal Name As String) As UltraOptionSet
        Return CType(Box(Win, Name), UltraOptionSet)
    End Function

    Private Shared Function Combo(ByVal Win As Form, ByVal Name As String) As ComboBox
        Return CType(Box(Win, Name), ComboBox)
    End Function

    Private Shared Function Items(ByVal List As ComboBox) As String()
        ' Every item must be a String, or Cast throws.
        Return List.Items.Cast(Of String)().ToArray()
    End Function

    Private Shared Sub Click(ByVal Win As Form, ByVal Name As String)
        CType(Box(Win, Name), Button).PerformClick()
        ' Pump runs after every click, so the windows, messages and records that the click changes
        ' are settled before the next step.
        Pump()
    End Sub

    'Stores the record of user Main (record 4), read before its window is opened
    Private Shared Sub PutUser(ByVal Dir As String, ByVal R As Defaults.DefaultDBRecord)
        ' Record 4 holds the user Main on a fresh install; the record must be stored before a
        ' window that reads it is opened.
        UserPrefs(Dir).DBFilePut(4, R)
    End Sub

    'A choice list of one record holding the given choices
    Private Shared Sub MakeList(ByVal Folder As String, ByVal Name As String, ByVal Choices() As String)
        Directory.CreateDirectory(Folder)
        Dim List As New ComboDB With {.MainDir = Folder, .FileName = Name, .FileExt = ".cb8"}
        List.DB_ComboDBInit()
        ' Both arrays have 65 slots, numbered 0 to 64, and ComboNumFilled holds the index of the
        ' last filled slot, so two choices give 1.
        Dim Rec As New ComboDB.ComboDBRecord With {.ComboType = "n", .ComboNumFilled = Choices.Length - 1, .ComboDesc = New String(64) {}, .ComboValue = New Double(64) {}}
        Array.Copy(Choices, Rec.ComboDesc, Choices.Length)
        ' Added right after DB_ComboDBInit, this record is read back as number 3 by ListRec.
        List.AddRec(Rec)
    End Sub

    Private Shared Function ListRec(ByVal Folder As String, ByVal Name As String, ByVal Num As Integer) As ComboDB.ComboDBRecord
        Dim List As New ComboDB With {.MainDir = Folder, .FileName = Name, .FileExt = ".cb8"}
        List.DBFileGet(Num)
        Return List.ComboDBRec
    End Function

    'A listing format file whose records carry the given names, each with Header as its first header line
    Private Shared Sub MakeFormats(ByVal Folder As String, ByVal Name As String, ByVal RepNames() As String, ByVal Header As String)
        Dim Formats As New ListFormatDB With {.MainDir = Folder, .FileName = Name, .FileExt = ".rpt"}
        Formats.DB_ListFmtDBInit()
        For Each RepName As String In RepNames
            ' RepHeader has five lines; only the first carries Header, which lets the format check
            ' tell a kept record from a restored one.
            Formats.AddRec(New ListFormatDB.ListFmtDBRecord With {.RepName = RepName, .RepHeader = {Header, "", "", "", ""}})
        Next
    End Sub
#End Region
End Class
