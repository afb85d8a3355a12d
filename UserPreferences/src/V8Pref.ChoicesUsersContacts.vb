Imports DBSupportV8, DisplayWin, Database

Partial Public Class V8Pref
    Inherits DisplayWin.DisplayWin

    ''' <summary>
    ''' Adds the name and value from the edit boxes to the chosen .cb8 choice list, then mirrors the
    ''' addition as a new UDSChoices row. With a link name shown, the choice joins the first record
    ''' (from index 3) whose trimmed parent matches, or starts a new record for that parent.
    ''' Otherwise it goes into the last record, or into a new one when that record is full or the
    ''' file has fewer than four records. Any exception ends the handler through the empty Catch,
    ''' leaving whatever was already written.
    ''' </summary>
    Private Sub UBAddChoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBAddChoice.Click
        Try
            Dim i As Integer
            Dim RecordGathered As Long
            Dim RecordFound As Boolean

            ' Gives both arrays slots 0 to 64 with fresh contents, so the new-record paths below
            ' can write slot 0 and a record's highest slot never passes 64.
            ReDim V8ComboRecord.ComboDesc(64), V8ComboRecord.ComboValue(64)

            ' Lists for a collectible live in a subfolder named after it; "Shared" lists sit
            ' directly in Combos.
            If UComboCollectible.Text <> "Shared" Then
                V8Combo.MainDir = MainDir & "Combos\" & UComboCollectible.Text & "\"
            Else
                V8Combo.MainDir = MainDir & "Combos\"
            End If
            V8Combo.FileExt = ".cb8"
            ' Drops the last four characters, the extension: "Colors.cb8" has length 10, so Mid
            ' keeps 6 characters, "Colors". A name shorter than four characters gives a negative
            ' length, Mid throws, and nothing is added.
            V8Combo.FileName = Mid(UComboFile.Text, 1, Len(Trim(UComboFile.Text)) - 4)

            V8Combo.DB_ComboDBInit()
            If txtLinkName.Visible = True Then
                ' Only records from index 3 up are searched as choice records, and the first whose
                ' trimmed parent equals the link name is extended.
                For i = 3 To V8Combo.DBInfo.DBNumRecords - 1
                    V8Combo.DBFileGet(i)
                    V8ComboRecord = V8Combo.ComboDBRec
                    If Trim(V8ComboRecord.ComboParentDesc) = Trim(txtLinkName.Text) Then
                        ' ComboNumFilled is the highest used slot, not a count: a record holding
                        ' only slot 0 stores 0. With 5 it writes slot 6 and stores 6; at 64 it
                        ' stays 64 and slot 64 is overwritten.
                        RecordGathered = V8ComboRecord.ComboNumFilled
                        RecordGathered = RecordGathered + 1
                        If RecordGathered > 64 Then
                            RecordGathered = 64
                        End If
                        V8ComboRecord.ComboNumFilled = RecordGathered
                        V8ComboRecord.ComboDesc(RecordGathered) = txtChoiceName.Text
                        V8ComboRecord.ComboValue(RecordGathered) = Val(Format(txtChoiceValue.Text, "General Number"))
                        V8Combo.DBFilePut(i, V8ComboRecord)
                        RecordFound = True
                        ' The new grid row names the exact file record (Record) and slot (CIndex)
                        ' just written.
                        UDSChoices.Rows.Add()
                        With UDSChoices.Rows(UDSChoices.Rows.Count - 1)
                            .Item("Choices") = Trim(txtChoiceName.Text)
                            .Item("Record") = Format(i, "General Number")
                            .Item("CIndex") = Format(V8ComboRecord.ComboNumFilled, "General Number")
                            .Item("CValues") = Format(txtChoiceValue.Text, "General Number")
                            .Item("Parent") = Trim(txtLinkName.Text)
                        End With
                        ' Stops at the first matching parent, with RecordFound already True, so no
                        ' new record is made below.
                        Exit For
                    End If
                Next i
                ' No record carries this parent yet, so a new record is started with the choice in
                ' slot 0 and the link name as its parent.
                If RecordFound = False Then
                    RecordGathered = 0
                    V8ComboRecord.ComboType = "n"
                    V8ComboRecord.ComboNumFilled = 0
                    V8ComboRecord.ComboExtra = ""
                    V8ComboRecord.ComboDesc(0) = txtChoiceName.Text
                    V8ComboRecord.ComboValue(0) = Val(Format(txtChoiceValue.Text, "General Number"))
                    V8ComboRecord.ComboParentDesc = txtLinkName.Text
                    V8Combo.AddRec(V8ComboRecord)
                    UDSChoices.Rows.Add()
                    With UDSChoices.Rows(UDSChoices.Rows.Count - 1)
                        .Item("Choices") = Trim(txtChoiceName.Text)
                        ' Read after AddRec, DBNumRecords - 1 is taken as the index of the record
                        ' just appended.
                        .Item("Record") = Format(V8Combo.DBInfo.DBNumRecords - 1, "General Number")
                        .Item("CIndex") = Format(V8ComboRecord.ComboNumFilled, "General Number")
                        .Item("CValues") = Format(txtChoiceValue.Text, "General Number")
                        .Item("Parent") = Trim(txtLinkName.Text)
                    End With
                    Exit Sub
                End If
            Else
                ' Without a link name, choices go into the last record of the file whatever its
                ' parent; four or more records means index 3, the first record searched for
                ' choices, exists.
                If V8Combo.DBInfo.DBNumRecords >= 4 Then
                    V8Combo.DBFileGet(V8Combo.DBInfo.DBNumRecords - 1)
                    V8ComboRecord = V8Combo.ComboDBRec
                    ' Room check: a record at 63 takes slot 64 and stores 64; the next add finds
                    ' 64 and starts a new record instead.
                    If V8ComboRecord.ComboNumFilled < 64 Then
                        V8ComboRecord.ComboNumFilled = V8ComboRecord.ComboNumFilled + 1
                        V8ComboRecord.ComboDesc(V8ComboRecord.ComboNumFilled) = txtChoiceName.Text
                        V8ComboRecord.ComboValue(V8ComboRecord.ComboNumFilled) = _
                            Val(Format(txtChoiceValue.Text, "General Number"))
                        V8Combo.DBFilePut(V8Combo.DBInfo.DBNumRecords - 1, V8ComboRecord)
                        UDSChoices.Rows.Add()
                        With UDSChoices.Rows(UDSChoices.Rows.Count - 1)
                            .Item("Choices") = Trim(txtChoiceName.Text)
                            .Item("Record") = Format(V8Combo.DBInfo.DBNumRecords - 1, "General Number")
                            .Item("CIndex") = Format(V8ComboRecord.ComboNumFilled, "General Number")
                            .Item("CValues") = Format(txtChoiceValue.Text, "General Number")
                            .Item("Parent") = ""
                        End With
                    Else
                        V8ComboRecord.ComboType = "n"
                        V8ComboRecord.ComboNumFilled = 0
                        V8ComboRecord.ComboDesc(0) = txtChoiceName.Text
                        V8ComboRecord.ComboValue(0) = Val(Format(txtChoiceValue.Text, "General Number"))
                        V8ComboRecord.ComboExtra = ""
                        V8Combo.AddRec(V8ComboRecord)
                        UDSChoices.Rows.Add()
                        With UDSChoices.Rows(UDSChoices.Rows.Count - 1)
                            .Item("Choices") = Trim(V8ComboRecord.ComboDesc(0))
                            .Item("Record") = Format(V8Combo.DBInfo.DBNumRecords - 1, "General Number")
                            ' A fresh record's first choice sits in slot 0, so CIndex is 0.
                            .Item("CIndex") = Format(0, "General Number")
                            .Item("CValues") = Format(txtChoiceValue.Text, "General Number")
                            .Item("Parent") = ""
                        End With
                    End If
                Else
                    ' Fewer than four records means no choice record exists yet, so the first one
                    ' is created with this choice in slot 0.
                    V8ComboRecord.ComboType = "n"
                    V8ComboRecord.ComboNumFilled = 0
                    V8ComboRecord.ComboDesc(0) = txtChoiceName.Text
                    V8ComboRecord.ComboValue(0) = Val(Format(txtChoiceValue.Text, "General Number"))
                    V8ComboRecord.ComboExtra = ""
                    V8Combo.AddRec(V8ComboRecord)
                    UDSChoices.Rows.Add()
                    With UDSChoices.Rows(UDSChoices.Rows.Count - 1)
                        .Item("Choices") = Trim(V8ComboRecord.ComboDesc(0))
                        .Item("Record") = Format(V8Combo.DBInfo.DBNumRecords - 1, "General Number")
                        .Item("CIndex") = Format(0, "General Number")
                        .Item("CValues") = Format(txtChoiceValue.Text, "General Number")
                        .Item("Parent") = ""
                    End With
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes the first choice, in file order from record 3, whose trimmed description equals the
    ''' text of UComboChoices. The last filled slot moves into the freed slot and the count drops by
    ''' one, so order is not kept: slots A,B,C,D with B removed become A,D,C with ComboNumFilled 2.
    ''' When slot 0 was the only entry, the count reaches -1 and the whole record is deleted from
    ''' the file.
    ''' </summary>
    Private Sub UBDeleteChoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBDeleteChoice.Click
        Try
            Dim i As Integer
            Dim RecordCounter As Long
            Dim RecordFound As Integer
            Dim index As Integer
            Dim DeleteRec As Integer

            ReDim V8ComboRecord.ComboDesc(64), V8ComboRecord.ComboValue(64)

            If UComboCollectible.Text <> "Shared" Then
                V8Combo.MainDir = MainDir & "Combos\" & UComboCollectible.Text & "\"
            Else
                V8Combo.MainDir = MainDir & "Combos\"
            End If
            V8Combo.FileExt = ".cb8"
            ' The list is located by the same folder and extension-stripping rules as
            ' UBAddChoice_Click, so both handlers act on the same file.
            V8Combo.FileName = Mid(UComboFile.Text, 1, Len(Trim(UComboFile.Text)) - 4)

            V8Combo.DB_ComboDBInit()
            RecordFound = -1
            For RecordCounter = 3 To V8Combo.DBInfo.DBNumRecords - 1
                V8Combo.DBFileGet(RecordCounter)
                V8ComboRecord = V8Combo.ComboDBRec
                ' The upper bound is inclusive because ComboNumFilled is the highest used slot.
                For i = 0 To V8ComboRecord.ComboNumFilled
                    If Trim(V8ComboRecord.ComboDesc(i)) = Trim(UComboChoices.Text) Then
                        RecordFound = i
                        DeleteRec = CInt(RecordCounter)
                        V8ComboRecord.ComboDesc(i) = V8ComboRecord.ComboDesc(V8ComboRecord.ComboNumFilled)
                        V8ComboRecord.ComboValue(i) = V8ComboRecord.ComboValue(V8ComboRecord.ComboNumFilled)
                        V8ComboRecord.ComboNumFilled = V8ComboRecord.ComboNumFilled - 1
                        ' This happens only when slot 0 was the sole entry: an empty record is
                        ' removed rather than written back.
                        If V8ComboRecord.ComboNumFilled < 0 Then
                            V8Combo.DeleteRec(RecordCounter)
                        Else
                            V8Combo.DBFilePut(RecordCounter, V8ComboRecord)
                        End If
                        ' Setting the index to -1 and back makes UComboFile report two selection
                        ' changes, so its selection handling runs again for the same file after
                        ' the write.
                        index = UComboFile.SelectedIndex
                        UComboFile.SelectedIndex = -1
                        UComboFile.SelectedIndex = index
                        ' Only the first match is removed; the same description in a later slot or
                        ' record is left.
                        Exit Sub
                    End If
                Next i
            Next RecordCounter
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renames and revalues in place the first choice whose trimmed description matches
    ''' UComboChoices, keeping its record, slot and parent. The search order, file rules and refresh
    ''' are those of UBDeleteChoice_Click.
    ''' </summary>
    Private Sub UBModifyChoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBModifyChoice.Click
        Try
            Dim i As Integer
            Dim RecordCounter As Long
            Dim RecordFound As Integer
            Dim index As Integer
            Dim DeleteRec As Integer

            ReDim V8ComboRecord.ComboDesc(64), V8ComboRecord.ComboValue(64)

            If UComboCollectible.Text <> "Shared" Then
                V8Combo.MainDir = MainDir & "Combos\" & UComboCollectible.Text & "\"
            Else
                V8Combo.MainDir = MainDir & "Combos\"
            End If
            V8Combo.FileExt = ".cb8"
            V8Combo.FileName = Mid(UComboFile.Text, 1, Len(Trim(UComboFile.Text)) - 4)

            V8Combo.DB_ComboDBInit()
            RecordFound = -1
            For RecordCounter = 3 To V8Combo.DBInfo.DBNumRecords - 1
                V8Combo.DBFileGet(RecordCounter)
                V8ComboRecord = V8Combo.ComboDBRec
                For i = 0 To V8ComboRecord.ComboNumFilled
                    If Trim(V8ComboRecord.ComboDesc(i)) = Trim(UComboChoices.Text) Then
                        RecordFound = i
                        DeleteRec = CInt(RecordCounter)
                        ' Only this slot changes, so ComboNumFilled and the order of the other
                        ' slots stay as they were.
                        V8ComboRecord.ComboDesc(i) = txtChoiceName.Text
                        V8ComboRecord.ComboValue(i) = Val(Format(txtChoiceValue.Text, "General Number"))
                        V8Combo.DBFilePut(RecordCounter, V8ComboRecord)
                        index = UComboFile.SelectedIndex
                        UComboFile.SelectedIndex = -1
                        UComboFile.SelectedIndex = index
                        Exit Sub
                    End If
                Next i
            Next RecordCounter
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the edit boxes from the UDSChoices row at the combo's selected index, which assumes
    ''' the combo lists its items in the grid's row order. Cells 0, 3 and 4 are read as name, value
    ''' and parent. With nothing selected the index is -1, the row lookup throws, and the boxes keep
    ''' their old text.
    ''' </summary>
    Private Sub UComboChoices_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UComboChoices.ValueChanged
        Try
            txtChoiceName.Text = UDSChoices.Rows(UComboChoices.SelectedIndex).GetCellValue(0)
            txtChoiceValue.Text = Format(UDSChoices.Rows(UComboChoices.SelectedIndex).GetCellValue(3), "General Number")
            txtLinkName.Text = UDSChoices.Rows(UComboChoices.SelectedIndex).GetCellValue(4)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saved at once, with no Try, into the current user's record. This relies on DBPrefRec holding
    ''' that record, which the user handlers below reload after their scans.
    ''' </summary>
    Private Sub UOptQuickAdd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UOptQuickAdd.ValueChanged
        DBPrefRec.DefQuickAdd = UOptQuickAdd.CheckedIndex
        DBPrefs.DBFilePut(MyCurrentUserIndex, DBPrefRec)
    End Sub

    ''' <summary>
    ''' Registers a new choice list. An empty or blank name prompts for one, and a name whose .cb8
    ''' already exists in MyActiveDirectory is refused. Otherwise the combo database is initialised
    ''' under the new name in the collectible's folder, and the file name is added to
    ''' UDSEditCombosDetail.
    ''' </summary>
    Private Sub UBAddNewList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBAddNewList.Click
        Try
            If Trim(txtListName.Text) <> "" Then
                If My.Computer.FileSystem.FileExists(MyActiveDirectory & Trim(txtListName.Text) & ".cb8") = True Then
                    MsgBox("Choice List already exists, please enter a different name")
                Else

                    If UComboCollectible.Text <> "Shared" Then
                        V8Combo.MainDir = MainDir & "Combos\" & UComboCollectible.Text & "\"
                    Else
                        V8Combo.MainDir = MainDir & "Combos\"
                    End If
                    V8Combo.FileExt = ".cb8"
                    V8Combo.FileName = Trim(txtListName.Text)
                    V8Combo.DB_ComboDBInit()
                    UDSEditCombosDetail.Rows.Add()
                    With UDSEditCombosDetail.Rows(UDSEditCombosDetail.Rows.Count - 1)
                        .Item("ComboDirs") = txtListName.Text & ".cb8"
                    End With
                    UComboFile.Text = ""
                End If
            Else
                MsgBox("Please enter a name for the new choice list")
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' UCBUsers_TextChanged sets this check, so choosing a user also shows or hides the password
    ''' box.
    ''' </summary>
    Private Sub UCEPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UCEPassword.CheckedChanged
        If UCEPassword.Checked = True Then
            UTEPassword.Visible = True
        Else
            UTEPassword.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the boxes for the user named in UCBUsers, searching the preference records from index
    ''' 4, where this window's user scans start.
    ''' </summary>
    Private Sub UCBUsers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UCBUsers.TextChanged
        Dim RecordCounter As Integer

        For RecordCounter = 4 To DBPrefs.DBInfo.DBNumRecords - 1
            DBPrefs.DBFileGet(RecordCounter)
            DBPrefRec = DBPrefs.DefaultDBRec
            If Trim(DBPrefRec.DefUserName) = Trim(UCBUsers.Text) Then
                ' Setting UTEUserName fires UTEUserName_TextChanged, which rewrites UTEDataDir
                ' from the name.
                UTEUserName.Text = Trim(DBPrefRec.DefUserName)
                UTEPassword.Text = Trim(DBPrefRec.DefPassword)
                If DBPrefRec.DefPassAct = True Then
                    UCEPassword.Checked = True
                Else
                    UCEPassword.Checked = False
                End If
                ' This must come after the user name is set, so the stored data folder replaces
                ' the one UTEUserName_TextChanged just derived.
                UTEDataDir.Text = Trim(DBPrefRec.DefgblDataDir)
                Exit For
            End If
            DBPrefRec.DefUserName = UTEUserName.Text
            DBPrefRec.DefgblDataDir = UTEDataDir.Text
        Next RecordCounter
        ' The saves of this window write DBPrefRec as the current user's record.
        DBPrefs.DBFileGet(MyCurrentUserIndex)
        DBPrefRec = DBPrefs.DefaultDBRec
    End Sub

    ''' <summary>
    ''' Saves the password setting and data folder for the user named in UCBUsers; the name itself
    ''' is not changed. Unchecking the password option clears the stored password. In the grid, only
    ''' cells 1 to 3 of the matching UDSUsers row are updated; the grid is not rebuilt.
    ''' </summary>
    Private Sub UBUserModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBUserModify.Click
        Dim RecordCounter, ListBoxCounter As Integer

        For RecordCounter = 4 To DBPrefs.DBInfo.DBNumRecords - 1
            DBPrefs.DBFileGet(RecordCounter)
            DBPrefRec = DBPrefs.DefaultDBRec
            If Trim(DBPrefRec.DefUserName) = Trim(UCBUsers.Text) Then
                If UCEPassword.Checked = True Then
                    DBPrefRec.DefPassAct = True
                    DBPrefRec.DefPassword = UTEPassword.Text
                Else
                    DBPrefRec.DefPassAct = False
                    DBPrefRec.DefPassword = ""
                End If
                DBPrefRec.DefgblDataDir = UTEDataDir.Text
                DBPrefs.DBFilePut(RecordCounter, DBPrefRec)
                For ListBoxCounter = 0 To UDSUsers.Rows.Count - 1
                    If Trim(UCBUsers.Text) = Trim(UDSUsers.Rows(ListBoxCounter).GetCellValue(0)) Then
                        UDSUsers.Rows(ListBoxCounter).SetCellValue(1, DBPrefRec.DefgblDataDir)
                        UDSUsers.Rows(ListBoxCounter).SetCellValue(2, DBPrefRec.DefPassAct)
                        UDSUsers.Rows(ListBoxCounter).SetCellValue(3, Trim(DBPrefRec.DefPassword))
                        Exit For
                    End If
                Next ListBoxCounter
                Exit For
            End If

        Next RecordCounter
        ' Restores the current user's record, since the scan left DBPrefRec holding another
        ' user's.
        DBPrefs.DBFileGet(MyCurrentUserIndex)
        DBPrefRec = DBPrefs.DefaultDBRec
    End Sub


    ''' <summary>
    ''' Deletes the first preference record, from index 4, whose trimmed name matches UCBUsers.
    ''' UDSUsers is then rebuilt from the file so the grid follows the records' new order. The
    ''' user's folders on disk are left alone.
    ''' </summary>
    Private Sub UBDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBDeleteUser.Click
        Dim RecordCounter, ListBoxCounter As Integer
        For RecordCounter = 4 To DBPrefs.DBInfo.DBNumRecords - 1
            DBPrefs.DBFileGet(RecordCounter)
            DBPrefRec = DBPrefs.DefaultDBRec
            If Trim(DBPrefRec.DefUserName) = Trim(UCBUsers.Text) Then

                DBPrefs.Delete_Rec(RecordCounter)

                UDSUsers.Rows.Clear()

                For ListBoxCounter = 4 To DBPrefs.DBInfo.DBNumRecords - 1
                    DBPrefs.DBFileGet(ListBoxCounter)
                    DBPrefRec = DBPrefs.DefaultDBRec
                    UDSUsers.Rows.Add()
                    UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(0, Trim(DBPrefRec.DefUserName))
                    UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(1, Trim(DBPrefRec.DefgblDataDir))
                    UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(2, DBPrefRec.DefPassAct)
                    UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(3, Trim(DBPrefRec.DefPassword))
                Next ListBoxCounter
                Exit For
            End If
        Next RecordCounter
        DBPrefs.DBFileGet(MyCurrentUserIndex)
        DBPrefRec = DBPrefs.DefaultDBRec
    End Sub

    ''' <summary>
    ''' Derives the data folder from the name: with MainDir ending in a backslash, "Guest" gives
    ''' MainDir &amp; "Guest\". Typing a name therefore overwrites any folder typed earlier.
    ''' </summary>
    Private Sub UTEUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UTEUserName.TextChanged
        UTEDataDir.Text = MainDir & Trim(UTEUserName.Text) & "\"
    End Sub

    ''' <summary>
    ''' Adds a user unless a record from index 4 already has the same trimmed name. Record 3 serves
    ''' as a template, so the new user copies its other preference fields; only the name, data
    ''' folder and password are set. After the grid is rebuilt and the current user's record
    ''' restored, UpdateUserMenu is raised with the new name before any folders are made.
    ''' </summary>
    Private Sub UBUserAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBUserAdd.Click
        Dim ListBoxCounter, RecordCounter As Integer

        For RecordCounter = 4 To DBPrefs.DBInfo.DBNumRecords - 1
            DBPrefs.DBFileGet(RecordCounter)
            DBPrefRec = DBPrefs.DefaultDBRec
            If Trim(DBPrefRec.DefUserName) = Trim(UTEUserName.Text) Then
                MsgBox("User already exists, please enter a different name!")
                Exit Sub
            End If
        Next RecordCounter

        ' AddRec stores a copy of this template with the fields set below; record 3 itself is not
        ' written.
        DBPrefs.DBFileGet(3)
        DBPrefRec = DBPrefs.DefaultDBRec
        DBPrefRec.DefUserName = UTEUserName.Text
        DBPrefRec.DefgblDataDir = UTEDataDir.Text
        If UCEPassword.Checked = True Then
            DBPrefRec.DefPassAct = True
            DBPrefRec.DefPassword = UTEPassword.Text
        Else
            DBPrefRec.DefPassAct = False
            DBPrefRec.DefPassword = ""
        End If
        DBPrefs.AddRec(DBPrefRec)
        UDSUsers.Rows.Clear()
        For ListBoxCounter = 4 To DBPrefs.DBInfo.DBNumRecords - 1
            DBPrefs.DBFileGet(ListBoxCounter)
            DBPrefRec = DBPrefs.DefaultDBRec
            UDSUsers.Rows.Add()
            UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(0, Trim(DBPrefRec.DefUserName))
            UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(1, Trim(DBPrefRec.DefgblDataDir))
            UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(2, DBPrefRec.DefPassAct)
            UDSUsers.Rows(UDSUsers.Rows.Count - 1).SetCellValue(3, Trim(DBPrefRec.DefPassword))
        Next ListBoxCounter
        DBPrefs.DBFileGet(MyCurrentUserIndex)
        DBPrefRec = DBPrefs.DefaultDBRec

        RaiseEvent UpdateUserMenu(UTEUserName.Text)

        ' An existing folder for this name is reused. The user is added, but no subfolders are
        ' created, even if some are missing.
        If System.IO.Directory.Exists(MainDir & Trim(UTEUserName.Text)) = True Then
            MsgBox("This user previously existed, user will be added and connected to prior data!")
            Exit Sub
        End If
        ' With no Try, a failure here raises out of the handler after the user record is already
        ' saved.
        System.IO.Directory.CreateDirectory(MainDir & Trim(UTEUserName.Text))
        System.IO.Directory.CreateDirectory(MainDir & Trim(UTEUserName.Text) & "\My Collections")
        System.IO.Directory.CreateDirectory(MainDir & Trim(UTEUserName.Text) & "\My Collections\History")

        ' Home Inventory folders are made for the user only when the MyData Home Inventory folder
        ' exists under MainDir.
        If System.IO.Directory.Exists(MainDir & "MyData\Home Inventory") = True Then
            System.IO.Directory.CreateDirectory(MainDir & Trim(UTEUserName.Text) & "\My Home Inventory")
            System.IO.Directory.CreateDirectory(MainDir & Trim(UTEUserName.Text) & "\My Home Inventory\History")
        End If

    End Sub

    ''' <summary>
    ''' Add, Modify and Delete write Contacts.ms8; LoadCurrentPrefs then lists the contacts again
    ''' and clears the fields.
    ''' </summary>
    Private Sub UBAddContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBAddContact.Click
        ' Any exception, including one from ContactOnPanel, is swallowed, and LoadCurrentPrefs is
        ' then skipped.
        Try
            V8PartyDB.AddRec(ContactOnPanel())
            LoadCurrentPrefs()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UBModifyContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBModifyContact.Click
        Try
            ' The record to overwrite is the number held in cell 1 of the UDSContacts row at the
            ' selected contact index. With no selection the lookup throws and nothing is written.
            V8PartyDB.DBFilePut(UDSContacts.Rows(UCEContact.SelectedIndex).GetCellValue(1), ContactOnPanel())
            LoadCurrentPrefs()
        Catch ex As Exception

        End Try
    End Sub

    'The contact as the panel's boxes show it
    Private Function ContactOnPanel() As PartyDB.PartyDBRecord
        ' Assigning to the function name fills its return value field by field; the box texts are
        ' stored untrimmed.
        ContactOnPanel.PaCompanyName = UTECompany.Text
        ContactOnPanel.PaContactName = UTEContactName.Text
        ContactOnPanel.PaAddress1 = UTEAddress1.Text
        ContactOnPanel.PaAddress2 = UTEAddress2.Text
        ContactOnPanel.PaCity = UTECity.Text
        ContactOnPanel.PaState = UTEState.Text
        ContactOnPanel.PaCode = UTECode.Text
        ContactOnPanel.PaCountry = UTECountry.Text
        ContactOnPanel.PaPhoneHome = UTEPhoneHome.Text
        ContactOnPanel.PaPhoneWork = UTEPhoneWork.Text
        ContactOnPanel.PaPhoneCell = UTEPhoneCell.Text
        ContactOnPanel.PaEMail = UTEEMail.Text
        ContactOnPanel.PaWebsite = UTEWebsite.Text
    End Function

    Private Sub UBDeleteContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBDeleteContact.Click
        Try
            ' Deletes by the same cell 1 record number that UBModifyContact_Click writes to.
            V8PartyDB.DeleteRec(UDSContacts.Rows(UCEContact.SelectedIndex).GetCellValue(1))
            LoadCurrentPrefs()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Save Transact adds the party on the panel (its company and contact) to Transact.ms8; Get
    ''' Transact shows the last one.
    ''' </summary>
    Private Sub UBSaveTransact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBSaveTransact.Click
        Try
            ' Only company and contact are set; any other field of the shared V8TransactRecord
            ' keeps what it last held, such as a record read by UBGetTransact_Click.
            V8TransactRecord.TrCompanyName = UTECompany.Text
            V8TransactRecord.TrContactName = UTEContactName.Text
            V8TransactDB.AddRec(V8TransactRecord)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UBGetTransact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBGetTransact.Click
        Try
            ' More than three records means at least index 3 exists. The last index is read, so
            ' with 5 records record 4 is shown. Otherwise the boxes are left as they are.
            If V8TransactDB.DBInfo.DBNumRecords > 3 Then
                V8TransactDB.DBFileGet(V8TransactDB.DBInfo.DBNumRecords - 1)
                V8TransactRecord = V8TransactDB.TransactDBRec
                UTECompany.Text = Trim(V8TransactRecord.TrCompanyName)
                UTEContactName.Text = Trim(V8TransactRecord.TrContactName)
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
