'P3, P7, P8, P9: the User Preferences windows whose buttons issue 10 gave their handlers.
Public Class PreferencesHandlersTests

    'Answers the next dialog with OK after Choose has set what the user picked
    Private Sub AnswerOK(ByVal Choose As Action)
        ' Choose runs before DialogResult is set, because setting DialogResult to OK closes a
        ' modal dialog, and the value Choose puts into the dialog must already be there when the
        ' handler reads it back.
        DialogAction = Sub(f)
                           Choose()
                           f.DialogResult = DialogResult.OK
                       End Sub
    End Sub

    <Fact>
    Public Sub P3_ColorsSavedAndSidebarAndStatusBarRecolouredAtOnce()
        ' Each test starts from its own fresh install folder, so the record counts and defaults
        ' asserted below come from that starting state alone.
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            ClickBar(Main, "Colors")
            Dim Pref = Child(Of UserPreferences.V8Pref)(Main, "Colors")
            Assert.Equal(10, Pref.UNETextSize.Value)    'a fresh install's text size
            Dim Before As Integer = UserRecord(Dir).ColorUBar
            ' No DialogAction has been set yet in this test, so the colour dialog is expected to
            ' close without OK and the stored value stays as it was.
            Pref.UBColorUBar.PerformClick() 'cancelled: nothing changes
            Assert.Equal(Before, UserRecord(Dir).ColorUBar)

            ' Picks and Buttons are paired by index: button i should store colour i, so the
            ' expected array at the check below follows the same order.
            Dim Picks = {Color.Red, Color.Green, Color.Blue, Color.Olive, Color.Navy}
            Dim Buttons = {Pref.UBColorUBar, Pref.UBColorStatus, Pref.UBcolorTab, Pref.UBColorPreferences, Pref.UBBlendColor}
            For i As Integer = 0 To 4
                Dim Pick As Color = Picks(i)
                ' Pick is declared inside the loop, so each lambda captures that iteration's
                ' colour rather than the last one.
                AnswerOK(Sub() Pref.ColorDialog1.Color = Pick)
                Buttons(i).PerformClick()
            Next
            Pref.UNETextSize.Value = 12
            Pref.UBSaveColors.PerformClick()
            Main.Left += 1    'the main window writes its record on every move

            Dim Rec = UserRecord(Dir)
            ' The sixth field, ColorTabsFont, holds the text size: 12 was set on UNETextSize
            ' before saving.
            Assert.Equal({Color.Red.ToArgb(), Color.Green.ToArgb(), Color.Blue.ToArgb(), Color.Olive.ToArgb(), Color.Navy.ToArgb(), 12},
                         {Rec.ColorUBar, Rec.ColorStatus, Rec.ColorTabs, Rec.ColorPreferences, Rec.ColorPreferencesBlend, Rec.ColorTabsFont})
            ' These checks run on the open main window, not on the file, which shows the
            ' recolouring happens without a restart.
            Assert.Equal(Color.Red.ToArgb(), Main.UBar.BackColor.ToArgb())
            Assert.Equal(Color.Green.ToArgb(), Main.StatusBar.BackColor.ToArgb())
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P7_ContactsAddChooseModifyDeleteWebsiteAndTransact()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            ClickBar(Main, "Contacts")
            Dim Pref = Child(Of UserPreferences.V8Pref)(Main, "Contacts")
            ' Each pass fills the fields and adds one contact; the add clears the fields
            ' afterwards, as the check on UTECompany below expects.
            For Each Company As String In {"Coin Shop", "Bullion Co"}
                Pref.UTECompany.Text = Company
                Pref.UTEContactName.Text = "Ann of " & Company
                Pref.UTEWebsite.Text = "www." & Company.Replace(" ", "") & ".example"
                Pref.UBAddContact.PerformClick()
            Next
            Assert.Equal({"Coin Shop", "Bullion Co"}, Pref.UCEContact.Items.Cast(Of String).ToArray())
            Assert.Equal("", Pref.UTECompany.Text)

            ' Choosing an entry in the list reloads its fields, so the contact name of index 0
            ' appears again before the city is changed.
            Pref.UCEContact.SelectedIndex = 0
            Assert.Equal("Ann of Coin Shop", Pref.UTEContactName.Text)
            Pref.UTECity.Text = "Boston"
            Pref.UBModifyContact.PerformClick()
            Pref.UCEContact.SelectedIndex = 1
            Pref.UBDeleteContact.PerformClick()
            ' Two adds and one delete leave four records in Contacts.ms8, and the remaining
            ' contact, Coin Shop, is read back as record 3 with the modified city.
            Dim Party As New DBSupportV8.PartyDB With {.MainDir = Dir, .FileName = "Contacts", .FileExt = ".ms8"}
            Assert.Equal(4, Party.DBInfo.DBNumRecords)
            Party.DBFileGet(3)
            Assert.Equal("Boston", Party.PartyDBRec.PaCity)

            Pref.UCEContact.SelectedIndex = 0
            Pref.UBWeb.PerformClick()
            ' Single fails the test if the Web button opened no WebHolder window or more than one.
            Dim Web = Application.OpenForms.OfType(Of WebHolder.WebHolder)().Single()
            Assert.Equal("www.CoinShop.example", Web.WebURL)

            'Get / Save Transact are hidden in the designer
            Pref.UBSaveTransact.Visible = True
            Pref.UBGetTransact.Visible = True
            ' Save writes the current contact into Transact; clearing UTECompany and then calling
            ' Get shows that the value comes back from the file and not from the field.
            Pref.UBSaveTransact.PerformClick()
            Pref.UTECompany.Text = ""
            Pref.UBGetTransact.PerformClick()
            Assert.Equal("Coin Shop", Pref.UTECompany.Text)
            Dim Transact As New DBSupportV8.TransactDB With {.MainDir = Dir, .FileName = "Transact", .FileExt = ".ms8"}
            Transact.DBFileGet(3)
            Assert.Equal("Coin Shop", Transact.TransactDBRec.TrCompanyName)
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P8_InventoryCodeSettingsSavedShownAndRenumberReachesTheMainProgram()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            ClickBar(Main, "Inventory Code Assignment")
            Dim Pref = Child(Of UserPreferences.V8Pref)(Main, "Inventory Code Assignment")
            ' Renumber stays disabled until UCEActivate is checked; checking it also enables
            ' UBHSRec.
            Assert.False(Pref.UBRenumber.Enabled)
            Pref.UCEActivate.Checked = True
            Assert.True(Pref.UBRenumber.Enabled And Pref.UBHSRec.Enabled)
            Pref.UOptPrefix.CheckedIndex = 1
            Pref.UNENextNumber.Value = 250
            Pref.UBSave_Inv_Prefs.PerformClick()
            Dim Rec = UserRecord(Dir)
            ' Option index 1 is stored as DefAutoPrefix 1, the checked box as DefAutoID, and the
            ' next number as DefUniqueItemMax (a Long, hence 250L).
            Assert.Equal(1, Rec.DefAutoPrefix)
            Assert.True(Rec.DefAutoID)
            Assert.Equal(250L, Rec.DefUniqueItemMax)

            ' The window is closed and opened again, so the values below must come from the saved
            ' record and not from controls left over from before.
            Pref.Close()
            ClickBar(Main, "Inventory Code Assignment")
            Pref = Child(Of UserPreferences.V8Pref)(Main, "Inventory Code Assignment")
            Assert.True(Pref.UCEActivate.Checked And Pref.UBRenumber.Enabled)
            Assert.Equal(1, Pref.UOptPrefix.CheckedIndex)
            Assert.Equal(250, Pref.UNENextNumber.Value)

            Pref.UNEStartNumber.Value = 100
            Pref.UBRenumber.PerformClick()
            Pref.UBHSRec.PerformClick()
            Pump()
            ' The two clicks open two CollectionProcessing windows: the renumber window receives
            ' the start number 100, and the transfer window receives the saved next number 250.
            Dim Renumber = Child(Of CollectionProcessing.CollectionProcessing)(Main, "Assign Inventory Code-1")
            Assert.Contains("StartNum = 100", StubLines(Renumber, "ValuesList"))
            Assert.Contains("PrefixMode = 1", StubLines(Renumber, "ValuesList"))
            Dim Transfer = Child(Of CollectionProcessing.CollectionProcessing)(Main, "Assign Inventory Code-Transfer")
            Assert.Contains("StartNum = 250", StubLines(Transfer, "ValuesList"))
        Finally
            CloseAll(Main)
        End Try
    End Sub

    <Fact>
    Public Sub P9_ConversionsPickTheOldFolderAndRunTheConverter()
        Dim Dir As String = NewInstall()
        Dim Main = StartMain()
        Try
            ClickBar(Main, "Conversions (V5-V7)")
            Dim Pref = Child(Of UserPreferences.V8Pref)(Main, "Conversions (V5-V7)")
            Pref.UBIdentify.PerformClick() 'cancelled: nothing to convert yet
            Assert.False(Pref.UBConvertNow.Enabled)

            ' Dir ends with a slash, so this names a CollectAsst folder inside the install folder.
            Dim Old As String = Dir & "CollectAsst"
            Directory.CreateDirectory(Old)
            AnswerOK(Sub() Pref.FDB.SelectedPath = Old)
            Pref.UBIdentify.PerformClick()
            Assert.Equal(Old, Pref.ULOldFolder.Text)

            Dim Progress As New List(Of String)
            ' The handler is attached before conversion starts, so every text the progress label
            ' shows is recorded in order, down to the final 100%.
            AddHandler Pref.UltraLabel36.TextChanged, Sub() Progress.Add(Pref.UltraLabel36.Text)
            Pref.UCESD.Checked = True
            Pref.UBConvertNow.PerformClick()
            Assert.Equal({"Looking for data of an earlier version in " & Old & " (10%)", "Standard Databases: nothing to convert (30%)",
                          "No earlier data can be converted (50%)", "Conversion complete (100%)"}, Progress.ToArray())
            ' UserPrefs.ms9 still has the five records of a fresh install, because a conversion
            ' that finds nothing adds no users.
            Assert.Equal(5, New DBSupportV8.Defaults With {.MainDir = Dir, .FileName = "UserPrefs", .FileExt = ".ms9"}.DBInfo.DBNumRecords)
        Finally
            CloseAll(Main)
        End Try
    End Sub
End Class
