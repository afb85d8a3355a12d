' Loads the current user's preference record into whichever settings page the window caption
' names, and lets each page save its part back. The save buttons and the colour picker edit the
' shared DBPrefRec in memory, then write the whole record to slot MyCurrentUserIndex with
' DBPrefs.DBFilePut, so a save on one page also stores whatever the other pages left in the
' record. After a write they raise UpdateGlobalPreferences, UpdateUI or UpdateUbarColor so the
' main form can take up the change. The choice-list controls work as a chain: a folder chosen in
' UComboCollectible fills the file list from the Combos directory, and a file chosen in UComboFile
' opens that .cb8 database and lists every choice with its record and slot number.
Imports System.Math
Imports System.Object
Imports Microsoft.VisualBasic.DateAndTime
Imports VB = Microsoft.VisualBasic
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Shared
Imports Infragistics.Win
Imports System.Collections.ObjectModel
Imports Infragistics.Win.UltraWinDataSource


Partial Public Class V8Pref
    Inherits DisplayWin.DisplayWin

    ''' <summary>
    ''' Reads from DBPrefRec, which must already hold the current user's record, and from databases
    ''' it opens itself. It writes nothing back; each page's save button does that. Any exception
    ''' stops the fill for the rest of the page and is swallowed by the outer Catch, so controls
    ''' already set keep their new values.
    ''' </summary>
    Private Sub LoadCurrentPrefs()
        ' FUNCTION:     LoadCurrentPrefs()
        '
        ' DESCRIPTION:  This sub will display the current preference values based upon which tab
        '               is selected.
        ' 
        ' PARAMETERS:
        '
        ' RETURNS:      NONE
        '
        ' MODIFICATIONS:

        ' Local variables
        Dim i As Integer
        Dim k As Integer
        Dim kk As Long
        Dim j As Long
        Dim RowC As UltraDataRow
        Dim list As ArrayList
        Dim MemberName As String

        Try
            ' The troubleshoot group is hidden on every load, whatever page is shown.
            UGBTroubleshoot.Visible = False
            ' The window caption picks the page. A caption that matches no case leaves every
            ' control as it was, and so does "Data Entry Screens", whose case is empty.
            Select Case Me.Text
                Case "Troubleshoot and Repair"
                    UltraOptionSet1.CheckedIndex = 5
                    UBFixNow.Enabled = False

                    ' Only 0 to 3 are taken as option indexes; any other stored value, such as 7
                    ' or -1, shows option 0.
                    If (DBPrefRec.DefDiagMode >= 0) And (DBPrefRec.DefDiagMode <= 3) Then
                        UOptErrorLogging.CheckedIndex = DBPrefRec.DefDiagMode
                    Else
                        UOptErrorLogging.CheckedIndex = 0
                    End If

                Case "Inventory Code Assignment"
                    ' *****************************************************
                    '  UNIQUE ITEM NUMBERS
                    ' *****************************************************
                    If DBPrefRec.DefAutoPrefix = 2 Then
                        UOptPrefix.CheckedIndex = 2
                    ElseIf DBPrefRec.DefAutoPrefix = 1 Then
                        UOptPrefix.CheckedIndex = 1
                    Else
                        UOptPrefix.CheckedIndex = 0
                    End If

                    UCEActivate.Checked = DBPrefRec.DefAutoID
                    ' The renumber and HSRec buttons can only be used while automatic item
                    ' numbering is on.
                    If DBPrefRec.DefAutoID = True Then
                        UBRenumber.Enabled = True
                        UBHSRec.Enabled = True
                    Else
                        UBRenumber.Enabled = False
                        UBHSRec.Enabled = False
                    End If

                    UNENextNumber.Value = DBPrefRec.DefUniqueItemMax

                Case "Users and Folders"
                    ' *****************************************************
                    '  USERS AND FOLDERS
                    ' *****************************************************
                    UDSUsers.Rows.Clear()
                    ' Users occupy records 4 and up. Each pass reads a record into DBPrefRec
                    ' before copying its fields into a new grid row, and the current user's
                    ' record is read back afterwards for the saves.
                    For k = 4 To DBPrefs.DBInfo.DBNumRecords - 1
                        DBPrefs.DBFileGet(k)
                        DBPrefRec = DBPrefs.DefaultDBRec
                        UDSUsers.Rows.Add()
                        UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(0, Trim(DBPrefRec.DefUserName))
                        UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(1, Trim(DBPrefRec.DefgblDataDir))
                        UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(2, DBPrefRec.DefPassAct)
                        UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(3, Trim(DBPrefRec.DefPassword))
                    Next k
                    DBPrefs.DBFileGet(MyCurrentUserIndex)
                    DBPrefRec = DBPrefs.DefaultDBRec

                    ' Grid rows start at record 4, matching the loop above, so a current user at
                    ' record 6 is row 2.
                    UCBUsers.SelectedRow = UCBUsers.Rows(MyCurrentUserIndex - 4)

                Case "Data Entry Screens"
                    '******************************************
                    ' COLLECTION AND CARDEX SCREENS
                    '******************************************

                Case "Colors"
                    ' *****************************************************
                    ' COLORS
                    ' *****************************************************
                    UNETextSize.Value = DBPrefRec.ColorTabsFont

                Case "Choice Lists"
                    ' *****************************************************
                    ' CHOICE LISTS
                    ' *****************************************************
                    Try
                        ' QuickAdd values 0 to 2 are used directly as the option index; anything
                        ' else shows option 0.
                        If DBPrefRec.DefQuickAdd >= 0 And DBPrefRec.DefQuickAdd < 3 Then
                            UOptQuickAdd.CheckedIndex = DBPrefRec.DefQuickAdd
                        Else
                            UOptQuickAdd.CheckedIndex = 0
                        End If

                        ' Put available choicelist into the UCEComboFile Control
                        Dim FolderName As String

                        ' GetDirectories returns the full path of each subfolder, so each one is
                        ' cut to its last part below. A failure in this block, such as a missing
                        ' Combos folder, is caught by the inner Catch and leaves the folder list
                        ' as far as it got.
                        list = ArrayList.Adapter(My.Computer.FileSystem.GetDirectories(MainDir & "Combos\"))

                        UDSEditCombos.Band.Reset()
                        UDSEditCombos.Band.Columns.Add("ComboDirs")

                        ' Row 0 is always "Shared", which stands for the Combos folder itself, so
                        ' the folder at list index kk lands in row kk + 1.
                        UDSEditCombos.Rows.SetCount(0)
                        UDSEditCombos.Rows.Add()
                        RowC = UDSEditCombos.Rows(0)
                        RowC.Item("ComboDirs") = "Shared"

                        For kk = 0 To list.Count - 1
                            MemberName = list(kk).ToString()
                            FolderName = ""
                            ' Builds the name one character at a time and starts over after each
                            ' separator, so only the text after the last one is kept:
                            ' "C:\Data\Combos\Coins" gives "Coins".
                            For j = 1 To Len(MemberName)
                                FolderName = FolderName & Mid(MemberName, j, 1)
                                If Mid(MemberName, j, 1) = IO.Path.DirectorySeparatorChar Then
                                    FolderName = ""
                                End If
                            Next j

                            ' Set the data into the UDS
                            UDSEditCombos.Rows.Add()
                            RowC = UDSEditCombos.Rows(kk + 1)
                            RowC.Item("ComboDirs") = FolderName
                        Next kk

                    Catch ex As Exception

                    End Try

                Case "Values"
                    ' *****************************************************
                    ' VALUES
                    ' *****************************************************
                    ' Spot Prices for TAXES
                    UTESilver.Text = VB.Format(DBPrefRec.DefSpotSilver, "General Number")
                    UTEGold.Text = VB.Format(DBPrefRec.DefSpotGold, "General Number")
                    UTEPlatinum.Text = VB.Format(DBPrefRec.DefSpotPlatinum, "General Number")
                    UTEPalladium.Text = VB.Format(DBPrefRec.DefSpotPalladium, "General Number")
                    UTEPrefix.Text = Trim(DBPrefRec.DefPrefix)
                    UTESuffix.Text = Trim(DBPrefRec.DefSuffix)

                    ' Alternate Values and Update Values List Preferences
                    If DBPrefRec.DefAltVal(0) = True Then
                        ULCheckLowerGrade.Checked = True
                    Else
                        ULCheckLowerGrade.Checked = False
                    End If

                    If DBPrefRec.DefAltVal(1) = True Then
                        ULCheckBullion.Checked = True
                    Else
                        ULCheckBullion.Checked = False
                    End If

                    If DBPrefRec.DefAltVal(2) = True Then
                        ULCheckFace.Checked = True
                    Else
                        ULCheckFace.Checked = False
                    End If

                    If DBPrefRec.DefAltVal(3) = True Then
                        UCEBullionFirst.Checked = True
                    Else
                        UCEBullionFirst.Checked = False
                    End If

                    ' Values 2 and 3 show option 1, and 4 and 5 show option 2, so the two values
                    ' in each pair differ only in the lower-grade bit. 0, 1 and any other value
                    ' show option 0.
                    Select Case DBPrefRec.DefUpdateValuesMode
                        Case 2
                            UOSCDN.CheckedIndex = 1
                        Case 3
                            UOSCDN.CheckedIndex = 1
                        Case 4
                            UOSCDN.CheckedIndex = 2
                        Case 5
                            UOSCDN.CheckedIndex = 2
                        Case Else
                            UOSCDN.CheckedIndex = 0
                    End Select

                    ' *****************************************************
                    ' Value Multipliers
                    ' *****************************************************
                    UTERaw.Text = VB.Format(DBPrefRec.DefRawMultiplier, "General Number")
                    UTECert.Text = VB.Format(DBPrefRec.DefCertMultiplier, "General Number")
                    UTECAC.Text = VB.Format(DBPrefRec.DefCACMultiplier, "General Number")
                    ' "#0.00" always shows two decimals and at least one digit before the point:
                    ' 1.5 gives "1.50" and 0.25 gives "0.25".
                    UTEScarce.Text = VB.Format(DBPrefRec.ValueMultScarce, "#0.00")
                    UTE100.Text = VB.Format(DBPrefRec.ValueMult100, "#0.00")
                    UTE100To500.Text = VB.Format(DBPrefRec.ValueMult100To500, "#0.00")
                    UTE500to5000.Text = VB.Format(DBPrefRec.ValueMult500To5000, "#0.00")
                    UTE5000.Text = VB.Format(DBPrefRec.ValueMult5000, "#0.00")

                    ' *****************************************************
                    ' Low Value
                    ' *****************************************************
                    UTELowValue.Text = VB.Format(DBPrefRec.ValueLow, "#0.00")

                    If DBPrefRec.ValueLowActive = True Then
                        UCELowActive.Checked = True
                    Else
                        UCELowActive.Checked = False
                    End If

                Case "Printing"
                    ' *****************************************************
                    ' PRINTING
                    ' *****************************************************
                    UTEMarginLeft.Text = VB.Format(DBPrefRec.DefFontMarginX, "General Number")
                    UTEMarginTop.Text = VB.Format(DBPrefRec.DefFontMarginY, "General Number")
                    UTEDefFontName.Text = Trim(DBPrefRec.DefQRHName)


                Case "User Interface"
                    ' Each box maps straight to its field with no inversion.
                    ' UCECollapsePreferences goes to ExpandUserPref and UCEHideMoreActions to
                    ' ExpandMoreActions, and the save handler uses the same pairs.
                    UCENewItemSelector.Checked = DBPrefRec.DefV5NewItem
                    UCE96.Checked = DBPrefRec.UseDPI96
                    UCEClearOnAdd.Checked = DBPrefRec.DefClearOnAdd
                    UCECollapsePreferences.Checked = DBPrefRec.ExpandUserPref
                    UCEHideMoreActions.Checked = DBPrefRec.ExpandMoreActions
                    ' The box is checked only for the exact trimmed text "NoReminder". Apart from
                    ' an empty string, that is the one value the save writes.
                    If Trim(DBPrefRec.AutoBackup) = "NoReminder" Then
                        UCEAutoBackup.Checked = True
                    Else
                        UCEAutoBackup.Checked = False
                    End If

                    If DBPrefRec.DefWindowMgmt = False Then UOpt1.CheckedIndex = 0 Else UOpt1.CheckedIndex = 1
                    ' Only a trimmed "S" selects option 1; the save writes back "S" or an empty
                    ' string.
                    If Trim(DBPrefRec.DefGridCapability) = "S" Then UOptGridCapability.CheckedIndex = 1 Else UOptGridCapability.CheckedIndex = 0
                    If DBPrefRec.DefTabMgmt = False Then UOpt2.CheckedIndex = 0 Else UOpt2.CheckedIndex = 1

                    ' An empty name or the text "Arial" shows "My Collections" instead. The save
                    ' stores whatever text the box holds, so that default then becomes the stored
                    ' name.
                    If Trim(DBPrefRec.DefCollectionExpand) = "" Or Trim(DBPrefRec.DefCollectionExpand) = "Arial" Then
                        Me.txtExpandName.Text = "My Collections"
                    Else
                        Me.txtExpandName.Text = Trim(DBPrefRec.DefCollectionExpand)
                    End If

                Case "Contacts"
                    ' ******************************************************
                    '   SHIPPING AND CONTACT TAB
                    ' ******************************************************
                    ' Open the Contact Database
                    V8TransactDB.MainDir = MainDir
                    V8TransactDB.FileExt = ".ms8"
                    V8TransactDB.FileName = "Transact"
                    V8TransactDB.DB_TransactDBInit()

                    V8PartyDB.MainDir = MainDir
                    V8PartyDB.FileExt = ".ms8"
                    V8PartyDB.FileName = "Contacts"
                    V8PartyDB.DB_PartyDBInit()

                    UDSContacts.Rows.Clear()
                    ' Contacts start at record 3. Column 1 keeps each row's record number beside
                    ' the company name. V8PartyRecord is overwritten on every pass and ends up
                    ' holding the last record read.
                    For i = 3 To V8PartyDB.DBInfo.DBNumRecords - 1
                        V8PartyDB.DBFileGet(i)
                        V8PartyRecord = V8PartyDB.PartyDBRec

                        UDSContacts.Rows.Add()
                        UDSContacts.Rows(UDSContacts.Rows.Count - 1).SetCellValue(0, Trim(V8PartyRecord.PaCompanyName))
                        UDSContacts.Rows(UDSContacts.Rows.Count - 1).SetCellValue(1, i)
                    Next i

                    ' The detail fields are cleared so no earlier contact shows until one is
                    ' picked from the list.
                    UCEContact.Text = "select contact"
                    UTEWebsite.Text = ""
                    UTEEMail.Text = ""
                    UTEPhoneHome.Text = ""
                    UTEPhoneWork.Text = ""
                    UTEPhoneCell.Text = ""
                    UTEPhoneHome.Text = ""
                    UTECode.Text = ""
                    UTECountry.Text = ""
                    UTECity.Text = ""
                    UTEState.Text = ""
                    UTEAddress2.Text = ""
                    UTEAddress1.Text = ""
                    UTEContactName.Text = ""
                    UTECompany.Text = ""

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the spot prices, prefix and suffix, the four alternate-value boxes, the update mode and
    ''' the raw, cert and CAC multipliers are taken from the form, yet the whole DBPrefRec is
    ''' written.
    ''' </summary>
    Private Sub UBSavePrefValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBSavePrefValues.Click
        ' -------------------------------------------------------------------------------------------
        ' ROUTINE:      UBSavePrefValues_Click
        ' 
        ' DESCRIPTION:  Save preference values to the database
        ' 
        ' PARAMETERS:   NONE
        ' 
        ' RETURNS:      NONE
        ' 
        ' MODIFICATIONS:
        ' -------------------------------------------------------------------------------------------

        ' define local variables
        Dim UpdateValuesMode As Integer

        ' *****************************************************
        ' Alternate Spots and Update Values List Preferences
        ' *****************************************************
        ' Spot Prices are used in the valuing procedures
        DBPrefRec.DefSpotSilver = Val(VB.Format(UTESilver.Text, "General Number"))
        ' Each amount ends in Val, which reads only the leading number: text such as "12abc"
        ' stores 12, and text with no number stores 0.
        DBPrefRec.DefSpotGold = Val(VB.Format(UTEGold.Text, "General Number"))
        DBPrefRec.DefSpotPlatinum = Val(VB.Format(UTEPlatinum.Text, "General Number"))
        DBPrefRec.DefSpotPalladium = Val(VB.Format(UTEPalladium.Text, "General Number"))

        ' Prefix and suffix are stored trimmed, and LoadCurrentPrefs trims them again when it
        ' shows them.
        DBPrefRec.DefPrefix = Trim(UTEPrefix.Text)
        DBPrefRec.DefSuffix = Trim(UTESuffix.Text)

        ' Alternate Values, are used to fill in blank fields during valuing procedures

        UpdateValuesMode = 2 * UOSCDN.CheckedIndex
        ' DefUpdateValuesMode packs two settings: it starts at twice the UOSCDN option, and 1 is
        ' added when the lower grade box is cleared. For example, option 1 with the box cleared
        ' saves 3. LoadCurrentPrefs reads only the option back from this value, and the box itself
        ' is stored separately in DefAltVal(0).
        If ULCheckLowerGrade.Checked = True Then
            DBPrefRec.DefAltVal(0) = True
            UpdateValuesMode = UpdateValuesMode + 0
        Else
            DBPrefRec.DefAltVal(0) = False
            UpdateValuesMode = UpdateValuesMode + 1
        End If

        If ULCheckBullion.Checked = True Then
            DBPrefRec.DefAltVal(1) = True
        Else
            DBPrefRec.DefAltVal(1) = False
        End If

        If ULCheckFace.Checked = True Then
            DBPrefRec.DefAltVal(2) = True
        Else
            DBPrefRec.DefAltVal(2) = False
        End If

        If UCEBullionFirst.Checked = True Then
            DBPrefRec.DefAltVal(3) = True
        Else
            DBPrefRec.DefAltVal(3) = False
        End If

        DBPrefRec.DefUpdateValuesMode = UpdateValuesMode

        ' *****************************************************
        ' VALUE MULTIPLIERS
        ' *****************************************************
        ' Value multipliers are used to increase the mintage value
        ' of items based on condition.  Mainly used to simplify the
        ' set up of spreadsheet inventories.

        DBPrefRec.DefRawMultiplier = Val(VB.Format(UTERaw.Text, "General Number"))
        DBPrefRec.DefCertMultiplier = Val(VB.Format(UTECert.Text, "General Number"))
        DBPrefRec.DefCACMultiplier = Val(VB.Format(UTECAC.Text, "General Number"))

        ' Write the record back out
        DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)

        ' Raised only after the record has been written to the user's slot.
        RaiseEvent UpdateGlobalPreferences()
    End Sub

    ''' <summary>
    ''' Only the two margins are taken from the form, but the whole record is written; the main
    ''' form then reads it again.
    ''' </summary>
    Private Sub UBSavePrintPref_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBSavePrintPref.Click
        DBPrefRec.DefFontMarginX = Val(VB.Format(UTEMarginLeft.Text, "General Number"))
        DBPrefRec.DefFontMarginY = Val(VB.Format(UTEMarginTop.Text, "General Number"))
        DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
        RaiseEvent UpdateGlobalPreferences()
    End Sub

    Private Sub UBSaveUserInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBSaveUserInterface.Click
        ' -------------------------------------------------------------------------------------------
        ' ROUTINE:      UBSaveUserInterface_Click
        ' 
        ' DESCRIPTION:  Save user interface values to the preferences database
        ' 
        ' PARAMETERS:   Nothing
        ' 
        ' RETURNS:      Nothing
        ' 
        ' MODIFICATIONS:
        ' -------------------------------------------------------------------------------------------

        If UCENewItemSelector.Checked = True Then
            DBPrefRec.DefV5NewItem = True
        Else
            DBPrefRec.DefV5NewItem = False
        End If

        If UCE96.Checked = True Then
            DBPrefRec.UseDPI96 = True
        Else
            DBPrefRec.UseDPI96 = False
        End If


        ' Clear on add feature
        If UCEClearOnAdd.Checked = True Then
            DBPrefRec.DefClearOnAdd = True
        Else
            DBPrefRec.DefClearOnAdd = False
        End If


        ' Window's vs tabs 
        If UOpt1.CheckedIndex = 0 Then DBPrefRec.DefWindowMgmt = False Else DBPrefRec.DefWindowMgmt = True
        ' Autotabbing
        If UOpt2.CheckedIndex = 0 Then DBPrefRec.DefTabMgmt = False Else DBPrefRec.DefTabMgmt = True
        ' Query Capability for grids
        If UOptGridCapability.CheckedIndex = 0 Then DBPrefRec.DefGridCapability = "" Else DBPrefRec.DefGridCapability = "S"

        If UCECollapsePreferences.Checked = True Then
            DBPrefRec.ExpandUserPref = True
        Else
            DBPrefRec.ExpandUserPref = False
        End If
        If UCEHideMoreActions.Checked = True Then
            DBPrefRec.ExpandMoreActions = True
        Else
            DBPrefRec.ExpandMoreActions = False
        End If

        If UCEAutoBackup.Checked = True Then
            DBPrefRec.AutoBackup = "NoReminder"
        Else
            DBPrefRec.AutoBackup = ""
        End If

        ' An empty box stores an empty name, which LoadCurrentPrefs shows as "My Collections"
        ' again.
        DBPrefRec.DefCollectionExpand = Trim(txtExpandName.Text)

        ' Put the record
        DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)

        ' Raises UpdateUI instead of UpdateGlobalPreferences. It passes GuideToMenu and
        ' TotalsInGuide, which this page does not edit, as they stand in DBPrefRec.
        RaiseEvent UpdateUI(DBPrefRec.GuideToMenu, DBPrefRec.TotalsInGuide)
    End Sub


    Private Sub UBSaveColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBSaveColors.Click
        ' Value is the editor's boxed value and converts implicitly into the record field.
        DBPrefRec.ColorTabsFont = Me.UNETextSize.Value
        DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
        RaiseEvent UpdateGlobalPreferences()
    End Sub

    ''' <summary>
    ''' Each Select Color button starts the dialog on the stored colour and saves the chosen one
    ''' only on OK. The side bar and status bar colours go to the main form at once.
    ''' </summary>
    Private Sub UBColorUBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBColorUBar.Click, UBColorU.Click
        ' Handles both UBColorUBar and UBColorU. On OK both bar colours are passed, so one event
        ' carries the side bar and status bar together.
        If PickColor(DBPrefRec.ColorUBar) Then RaiseEvent UpdateUbarColor(DBPrefRec.ColorUBar, DBPrefRec.ColorStatus)
    End Sub

    Private Sub UBColorStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBColorStatus.Click
        If PickColor(DBPrefRec.ColorStatus) Then RaiseEvent UpdateUbarColor(DBPrefRec.ColorUBar, DBPrefRec.ColorStatus)
    End Sub

    ''' <summary>
    ''' The tab, preferences and blend colours are saved by PickColor and reach the main form only
    ''' through its UpdateGlobalPreferences event, not through UpdateUbarColor.
    ''' </summary>
    Private Sub UBcolorTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBcolorTab.Click
        PickColor(DBPrefRec.ColorTabs)
    End Sub

    Private Sub UBColorPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBColorPreferences.Click
        PickColor(DBPrefRec.ColorPreferences)
    End Sub

    Private Sub UBBlendColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBBlendColor.Click
        PickColor(DBPrefRec.ColorPreferencesBlend)
    End Sub

    'Opens ColorDialog1 on the stored colour; on OK the chosen one is stored, the user's record saved
    'and the main form reads it again
    Private Function PickColor(ByRef StoredColor As Integer) As Boolean
        ' Any exception from the dialog or the write is swallowed, and the function then returns
        ' False.
        Try
            ' The stored Integer is a full ARGB value, alpha included, and ToArgb below gives the
            ' same form back.
            ColorDialog1.Color = Color.FromArgb(StoredColor)
            ' On Cancel nothing is stored or written, and the function keeps its default of False.
            If ColorDialog1.ShowDialog() = DialogResult.OK Then
                StoredColor = ColorDialog1.Color.ToArgb()
                ' The record written here holds the new colour because every caller passes a field
                ' of DBPrefRec as StoredColor.
                DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
                RaiseEvent UpdateGlobalPreferences()
                PickColor = True
            End If
        Catch ex As Exception

        End Try
    End Function


    Private Sub UComboFile_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UComboFile.ValueChanged
        Dim RowC As UltraDataRow
        Dim j As Integer
        Dim i As Long

        Try
            ' Preload the combo descriptions and values to the dd
            ReDim V8ComboRecord.ComboDesc(64)
            ReDim V8ComboRecord.ComboValue(64)
            ' Names longer than four characters that start with "Link" show the link name box and
            ' cannot be modified here. Shorter names can always be modified.
            If Len(UComboFile.Text) > 4 Then
                If Mid(UComboFile.Text, 1, 4) = "Link" Then
                    txtLinkName.Visible = True
                    UBModifyChoice.Enabled = False
                Else
                    UBModifyChoice.Enabled = True
                    txtLinkName.Visible = False
                End If
            Else
                txtLinkName.Visible = False
                UBModifyChoice.Enabled = True
            End If


            ' "Shared" maps to the Combos folder itself and any other name to its subfolder,
            ' matching the folder list built in LoadCurrentPrefs.
            If UComboCollectible.Text <> "Shared" Then
                V8Combo.MainDir = MainDir & "Combos\" & UComboCollectible.Text & "\"
            Else
                V8Combo.MainDir = MainDir & "Combos\"
            End If

            V8Combo.FileExt = ".cb8"
            ' Drops the last four characters of the trimmed name: "Metals.cb8" is 10 long, so Mid
            ' keeps 6 and gives "Metals". A name shorter than four characters, the empty one
            ' included, gives Mid a negative length, which it rejects. The Catch then ends the
            ' handler with the old choices still in the grid.
            V8Combo.FileName = Mid(UComboFile.Text, 1, Len(Trim(UComboFile.Text)) - 4)
            V8Combo.DB_ComboDBInit()

            ' The band is rebuilt on each change, so the grid always has exactly these five
            ' columns in this order.
            UDSChoices.Band.Reset()
            UDSChoices.Band.Columns.Add("Choices")
            UDSChoices.Band.Columns.Add("Record")
            UDSChoices.Band.Columns.Add("CIndex")
            UDSChoices.Band.Columns.Add("CValues")
            UDSChoices.Band.Columns.Add("Parent")

            ' Assign the value of the first record and update the record index
            UDSChoices.Rows.SetCount(0)
            ' Choice records start at record 3; each one can hold several choices.
            For i = 3 To V8Combo.DBInfo.DBNumRecords - 1
                V8Combo.DBFileGet(i)
                V8ComboRecord = V8Combo.ComboDBRec

                ' Add rows for the number of combo choices in this record
                For j = 0 To V8ComboRecord.ComboNumFilled
                    UDSChoices.Rows.Add()
                    RowC = UDSChoices.Rows(UDSChoices.Rows.Count - 1)
                    RowC.Item("Choices") = Trim(V8ComboRecord.ComboDesc(j))
                    RowC.Item("Record") = Format(i, "General Number")
                    RowC.Item("CIndex") = Format(j, "General Number")
                    RowC.Item("CValues") = Format(V8ComboRecord.ComboValue(j), "General Number")
                    RowC.Item("Parent") = Trim(V8ComboRecord.ComboParentDesc)

                Next j
            Next i

            ' Clears the choice box so no choice from the previous list stays shown.
            UComboChoices.Text = ""

        Catch ex As Exception

        End Try
    End Sub

    Private Sub UComboCollectible_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UComboCollectible.ValueChanged
        Dim i As Long
        Dim j As Long
        Dim RowC As UltraDataRow
        Dim list As ArrayList
        Dim MemberName As String
        Dim ListFileName As String

        Try

            ' Put available choicelist into the UCEComboFile Control

            If UComboCollectible.Text <> "Shared" Then
                ' GetFiles returns every file in the folder as a full path, whatever its
                ' extension. MyActiveDirectory is set to the same folder the list came from.
                list = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(MainDir & "Combos\" & UComboCollectible.Text & "\"))
                MyActiveDirectory = MainDir & "Combos\" & UComboCollectible.Text & "\"
            Else
                list = ArrayList.Adapter(My.Computer.FileSystem.GetFiles(MainDir & "Combos\"))
                MyActiveDirectory = MainDir & "Combos\"
            End If

            Me.UBAddNewList.Enabled = True

            ' The detail band is rebuilt with the single column each file name goes into.
            UDSEditCombosDetail.Band.Reset()
            UDSEditCombosDetail.Band.Columns.Add("ComboDirs")

            UDSEditCombosDetail.Rows.SetCount(0)
            UDSEditCombosDetail.Rows.Add()


            For i = 0 To list.Count - 1
                MemberName = list(i).ToString()
                ListFileName = ""
                ' Uses the same last-separator cut as the folder list, but keeps the extension:
                ' "C:\Data\Combos\Metals.cb8" gives "Metals.cb8".
                For j = 1 To Len(MemberName)
                    ListFileName = ListFileName & Mid(MemberName, j, 1)
                    If Mid(MemberName, j, 1) = IO.Path.DirectorySeparatorChar Then
                        ListFileName = ""
                    End If
                Next j

                ' Set the data into the UDS
                UDSEditCombosDetail.Rows.Add()
                RowC = UDSEditCombosDetail.Rows(i)
                RowC.Item("ComboDirs") = ListFileName
            Next i

            ' Clears the file choice so no file from the previously chosen folder stays selected.
            UComboFile.Text = ""

        Catch ex As Exception

        End Try
    End Sub

End Class
