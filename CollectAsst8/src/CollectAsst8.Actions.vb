' Event handlers and child-window callbacks for the main MDI form. One group box does three jobs,
' chosen by the first seven characters of its caption in UBEnter_Click: password entry,
' collectible-type selection, or naming a new collection. Item actions (add, clear selection,
' disable edits, link changes) go to the first MDI child whose CheckContents accepts the recent
' collection name; that name and type are set by UpdateActiveCollection. ShowWebBrowser records
' CurrentItemLink and AddNewLink before it shows a WebHolder, and the WebHolder's XferLink and
' DeleteLink events later read them through UpdateLink and DeleteLink.
Imports DBSupportV8
Imports ErrorMsg
Imports DisplayWin
Imports DisplayDB
Imports DisplayCollect
Imports WebHolder


Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The caption prefix picks the mode. "Enter P..." checks the password, "Select ..." fixes the
    ''' header, and any other caption creates a collection. For example, "Enter a name for the new
    ''' collection" gives "Enter a", which matches neither test, so it reaches the new-collection
    ''' branch.
    ''' </summary>
    Private Sub UBEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBEnter.Click
        Dim CaptionPrefix As String = Mid(UGBPassword.Text, 1, 7)
        If CaptionPrefix = "Enter P" Then
            ' Both sides are trimmed, so leading or trailing spaces in the typed password or the
            ' stored default do not cause a mismatch.
            If Trim(UTEPass.Text) = Trim(CurrentDBPrefRec.DefPassword) Then
                UGBPassword.Visible = False
                UBEnter.Enabled = False
                ' The clear-on-add menu check mirrors the saved preference; btnAddCoin_Click later
                ' reads it to choose between -2 and -1.
                If CurrentDBPrefRec.DefClearOnAdd = True Then
                    CFToolStripMenuItem1.Checked = True
                Else
                    CFToolStripMenuItem1.Checked = False
                End If
                ' The stored width and height go through CInt, so fractional values are rounded to
                ' whole pixels.
                Me.Width = CInt(CurrentDBPrefRec.DefWidth)
                Me.Height = CInt(CurrentDBPrefRec.DefHeight)
                PopulateCollectionData("f")
                ' A fresh InsureEstate gets this form's data and main directories before
                ' UpdateAllEstateCombos runs.
                Dim CollectInsure As New InsureEstate.InsureEstate
                CollectInsure.GblDataDirectory = MyGblDataDirectory
                CollectInsure.GblMainDirectory = MyGblMainDirectory
                CollectInsure.UpdateAllEstateCombos()
            Else
                Dim MyResponse As Integer
                ' Cancel hides the panel and disables Enter, giving up on the password. Retry only
                ' empties the box, so the panel stays open for another try.
                MyResponse = MsgBox("Invalid Password, click on Retry or Cancel!", MsgBoxStyle.RetryCancel)
                If MyResponse = MsgBoxResult.Cancel Then
                    Me.UGBPassword.Visible = False
                    Me.UBEnter.Enabled = False
                Else
                    Me.UTEPass.Text = ""
                End If
            End If
            ' Leaving here keeps password mode from falling into the select or new-collection
            ' branches below.
            Exit Sub
        End If
        If CaptionPrefix = "Select " Then
            Dim selectedType As String = Trim(UCECollectibleType.Text)
            ' An empty type or one starting with "select" (the prompt text) is rejected before
            ' FixHeader is called.
            If selectedType = "" Or Mid(selectedType, 1, 6) = "select" Then
                MsgBox("Please select a collectible type for the collection!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            FixHeader(selectedType)
            Exit Sub
        Else
            'here we are adding a new collection
            Dim CDatabase As New V5DB0
            Dim CollectHeader As V5DB0.CollectHeaderDBRecord
            Dim CollectType As String
            Dim MainType As String
            ' The header's arrays must exist before the indexed assignments below. Upper bounds 4,
            ' 15 and 31 give 5, 16 and 32 elements.
            ReDim CollectHeader.CollectSortNames(4)
            ReDim CollectHeader.CollectSortNums(4)
            ReDim CollectHeader.CollectPars(15)
            ReDim CollectHeader.CollectParameters(31)
            ReDim CollectHeader.CollectTotals(31)
            CollectType = Trim(UCECollectibleType.Text)
            ' The new-collection branch applies the same type check as the select branch, and then
            ' checks the name.
            If CollectType = "" Or Mid(CollectType, 1, 6) = "select" Then
                MsgBox("Please select a collectible type for the new collection!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The name box's prompt text counts as no name, the same as an empty box.
            If Trim(UTENewName.Text) = "enter collection name" Or Trim(UTENewName.Text) = "" Then
                MsgBox("Please enter a name for the new collection!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If CollectType = "Home Inventory" Or CollectType = "Music and Videos" Then
                MainType = "Home Inventory"
            Else
                MainType = "Collection"
            End If
            Try
                ' An empty item is added to the current group, and the item at Count - 1 is the
                ' one just added, so it receives the new collection's name.
                UBar.Groups(MyCurrentGroupIndex).Items.Add()
                UBar.Groups(MyCurrentGroupIndex).Items(UBar.Groups(MyCurrentGroupIndex).Items.Count - 1).Text = Trim(UTENewName.Text)
                UBar.Groups(MyCurrentGroupIndex).Expanded = True
                ' The file is built from the data directory, the current group folder plus a
                ' backslash, the trimmed name and ".cl8". For example, group folder "Coins" and
                ' name "Set A" give a file named "Set A" with extension ".cl8" under the data
                ' directory's "Coins\" folder.
                CDatabase.MainDir = MyGblDataDirectory & MyCurrentGroupFolder & "\"
                CDatabase.FileExt = ".cl8"
                CDatabase.FileName = Trim(UTENewName.Text)
                ' The database is initialised before DBFilePutHdr writes the header into it.
                CDatabase.DB_V5CB0DBInit()
                CollectHeader.CollectibleTypeName = CollectType
                CollectHeader.CollectType = CollectType
                CollectHeader.CollectDisplayFormat = "Standard"
                ' All five sort numbers start at -1. Only the first two sort names are filled
                ' ("Date", "Mint"), and the other three are blank.
                CollectHeader.CollectSortNums(0) = -1
                CollectHeader.CollectSortNums(1) = -1
                CollectHeader.CollectSortNums(2) = -1
                CollectHeader.CollectSortNums(3) = -1
                CollectHeader.CollectSortNums(4) = -1
                CollectHeader.CollectSortNames(0) = "Date"
                CollectHeader.CollectSortNames(1) = "Mint"
                CollectHeader.CollectSortNames(2) = ""
                CollectHeader.CollectSortNames(3) = ""
                CollectHeader.CollectSortNames(4) = ""
                CDatabase.DBFilePutHdr(CollectHeader)
                ' The name box is emptied only after the header is written, and then the
                ' collection data is repopulated.
                UTENewName.Text = ""
                PopulateCollectionData("f")
            Catch ex As Exception
                errSM.ErrorCaller = "CollectAsst:Adding New Collection" & ex.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' This caption does not begin "Enter P" or "Select ", so the next Enter click creates a
    ''' collection. The password box is hidden so that only the name box shows.
    ''' </summary>
    Private Sub UBGuideNewCollection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UGBPassword.Text = "Enter a name for the new collection"
        UTENewName.Visible = True
        UTEPass.Visible = False
        UGBPassword.Visible = True
        UBEnter.Enabled = True
        UTENewName.Focus()
    End Sub
    ''' <summary>
    ''' Clicking into the name box wipes its contents, including the prompt text, and re-enables the
    ''' guide button.
    ''' </summary>
    Private Sub UTENewName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UTENewName.MouseDown
        Me.UTENewName.Text = ""
        Me.UBGuideNewCollection.Enabled = True
    End Sub
    Private Sub UTENewName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.UBGuideNewCollection.Enabled = True
    End Sub
    ''' <summary>
    ''' Items go to the database window only when the menu check is off and the recent collection
    ''' type has its matching database. Otherwise they go straight into the open collection. For
    ''' example, type "Coin" with HasCoinDatabase True and the check off opens the database, while
    ''' any type not listed goes to Case Else and is added to the open collection.
    ''' </summary>
    Private Sub btnAddCoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCoin.Click
        Try
            Dim GoodToGo As Boolean = True
            If Me.METoolStripMenuItem1.Checked = True Then
                GoodToGo = False
            End If
            Select Case Me.MyRecentCollectionType
                Case "Coin"
                    If Me.HasCoinDatabase = False Then
                        GoodToGo = False
                    End If
                    Exit Select
                Case "Currency", "Paper Money"
                    If Me.HasPaperMoneyDatabase = False Then
                        GoodToGo = False
                    End If
                    Exit Select
                Case "Casino Chip"
                    If Me.HasCasinoChipDatabase = False Then
                        GoodToGo = False
                    End If
                    Exit Select
                Case "Ancient Coin"
                    If Me.HasAncientCoinDatabase = False Then
                        GoodToGo = False
                    End If
                    Exit Select
                Case Else
                    GoodToGo = False
                    Exit Select
            End Select
            If GoodToGo = True Then
                ' The same sender and event arguments are passed on unchanged to the database menu
                ' handler.
                DatabaseMenuItem_Click(sender, e)
            Else
                'Add the items to the open collection.
                If Me.MyRecentCollectionName <> "" Then
                    Dim MyForm As DisplayWin.DisplayWin
                    ' Only the first child whose CheckContents accepts the recent collection name
                    ' is used. An exception from one child is swallowed, and the loop moves on to
                    ' the next child.
                    For Each MyForm In Me.MdiChildren
                        Try
                            Dim goodItem As Boolean = MyForm.CheckContents(Me.MyRecentCollectionName)
                            If goodItem = True Then
                                Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                                ' The argument is -2 when the clear-on-add check is set and -1
                                ' otherwise.
                                If Me.CFToolStripMenuItem1.Checked = True Then
                                    DForm.AddItemsFromTabs(-2)
                                Else
                                    DForm.AddItemsFromTabs(-1)
                                End If
                                Exit For
                            End If
                        Catch ex As Exception
                        End Try
                    Next MyForm
                End If
            End If
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst: AddItemsToCollection " & ex.Message
            errSM.DisplaySilentMsg(ErrorMsg.ErrorMsg.msError, ErrorMsg.ErrorMsg.msShow)
        End Try

    End Sub


    Private Sub UEGNewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UEGNewUser.Click

    End Sub

    ''' <summary>
    ''' A right click hides the new-user panel; a left click is left to the drag handlers.
    ''' </summary>
    Private Sub UEGNewUser_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UEGNewUser.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                UEGNewUser.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The press point is stored in the panel's own coordinates, and MouseMove measures against it.
    ''' </summary>
    Private Sub UEGNewUser_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UEGNewUser.MouseDown
        Try
            MouseStartX = e.X
            MouseStartY = e.Y
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UEGNewUser_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UEGNewUser.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Movement of 10 pixels or less on both axes is ignored. For example, a press at
                ' (20,15) and a move to (35,15) gives dx = 15, so Left grows by 15, while a move
                ' to (25,18) does nothing. The panel moves with the pointer, so the offset stays
                ' measured from the same grip point.
                If e.X - MouseStartX > 10 Or MouseStartX - e.X > 10 Or e.Y - MouseStartY > 10 Or MouseStartY - e.Y > 10 Then
                    UEGNewUser.Left = UEGNewUser.Left + e.X - MouseStartX
                    UEGNewUser.Top = UEGNewUser.Top + e.Y - MouseStartY
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This sets up the same new-collection mode as UBGuideNewCollection_Click. The panel is made
    ''' visible before the name box is given focus.
    ''' </summary>
    Private Sub CreateNewCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UGBPassword.Visible = True
        UTEPass.Visible = False
        UTENewName.Visible = True
        UTENewName.Focus()
        UBEnter.Enabled = True
        UGBPassword.Text = "Enter a name for the new collection"
    End Sub
    ''' <summary>
    ''' Selection is cleared first, and then UpdateTheData("C") refreshes the child. Only the first
    ''' child matching the recent name is affected.
    ''' </summary>
    Private Sub METoolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles METoolStripMenuItem1.Click
        'clear the selected items in the collection
        If Me.MyRecentCollectionName <> "" Then
            Dim MyForm As DisplayWin.DisplayWin
            For Each MyForm In Me.MdiChildren
                Try
                    Dim goodItem As Boolean = MyForm.CheckContents(Me.MyRecentCollectionName)
                    If goodItem = True Then
                        Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                        DForm.ClearSelectedItems()
                        DForm.UpdateTheData("C")
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next MyForm
        End If

    End Sub
    Private Sub DEToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DEToolStripMenuItem1.Click
        'disable edit of selected items
        If Me.MyRecentCollectionName <> "" Then
            Dim MyForm As DisplayWin.DisplayWin
            For Each MyForm In Me.MdiChildren
                Try
                    Dim goodItem As Boolean = MyForm.CheckContents(Me.MyRecentCollectionName)
                    If goodItem = True Then
                        Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                        'This should disable updates or changes to the items
                        DForm.DisableEdits = Me.DEToolStripMenuItem1.CheckState
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next MyForm
        End If

    End Sub
    ''' <summary>
    ''' Panel 0 labels the view that the next click will show. If it reads "Show Group Totals",
    ''' current totals are on screen, so totalStatus becomes 1 and group totals are shown. Any other
    ''' text, including the initial one, leads to current collection totals.
    ''' </summary>
    Private Sub StatusBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBar.Click
        'When the state bar is clicked, we want to alternate between showing the group totals and current collection totals.
        If Trim(Me.StatusBar.Panels(0).Text) = "Show Group Totals" Then
            totalStatus = 1
        Else
            totalStatus = 0
        End If
        If totalStatus = 0 Then
            Me.StatusBar.Panels(0).Text = "Show Group Totals"
            Me.StatusBar.Panels(1).Text = "Current Collection->"
            ' Currency amounts use "$#,##0", so 12345 shows as "$12,345". Counts use "#,##0", and
            ' profit is value minus cost.
            Me.StatusBar.Panels(2).Text = "Value: " & Format(Me.CurrentTotalValue, "$#,##0")
            Me.StatusBar.Panels(3).Text = "Cost: " & Format(Me.CurrentTotalCost, "$#,##0")
            Me.StatusBar.Panels(4).Text = "Items: " & Format(Me.CurrentTotalItems, "#,##0")
            Me.StatusBar.Panels(5).Text = "Lots: " & Format(Me.CurrentTotalLots, "#,##0")
            Me.StatusBar.Panels(6).Text = "Profit: " & Format(CurrentTotalValue - CurrentTotalCost, "$#,##0")
        Else
            Me.StatusBar.Panels(0).Text = "Show Current Collection Totals"
            Me.StatusBar.Panels(1).Text = "Group Totals->"
            Me.StatusBar.Panels(2).Text = "Value: " & Format(Me.GrandTotalValue, "$#,##0")
            Me.StatusBar.Panels(3).Text = "Cost: " & Format(Me.GrandTotalCost, "$#,##0")
            Me.StatusBar.Panels(4).Text = "Items: " & Format(Me.GrandTotalItems, "#,##0")
            Me.StatusBar.Panels(5).Text = "Lots: " & Format(Me.GrandTotalLots, "#,##0")
            Me.StatusBar.Panels(6).Text = "Profit: " & Format(Me.GrandTotalValue - Me.GrandTotalCost, "$#,##0")
        End If

    End Sub
    ''' <summary>
    ''' An empty name does nothing. Errors from a single child or from the whole loop are swallowed,
    ''' so a failed redisplay is silent.
    ''' </summary>
    Private Sub RedisplayCurrentCollection(ByVal collName As String)
        'This does a reload based on the current data.
        Try
            If collName <> "" Then
                Dim MyForm As DisplayWin.DisplayWin
                For Each MyForm In Me.MdiChildren
                    Try
                        Dim goodItem As Boolean = MyForm.CheckContents(collName)
                        If goodItem = True Then
                            Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                            DForm.RedisplayCurrentCollection()
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next MyForm
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The current DefUniqueItemMax is handed to the child before UpdateCollection, so the child
    ''' starts from the latest saved maximum. Errors are logged for each child, and the search
    ''' continues.
    ''' </summary>
    Private Sub UpdateChild(ByVal sender As Object, ByVal ValueToReturn As String)
        'here we come in with a sub collection name.
        'need to pass this on to the sub collection to update the header for that collection.

        If ValueToReturn = "" Then Exit Sub
        Dim MyForm As DisplayWin.DisplayWin
        For Each MyForm In Me.MdiChildren
            Try
                Dim goodItem As Boolean = MyForm.CheckContents(ValueToReturn)
                If goodItem = True Then
                    Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                    DForm.CurrentInventoryCodeNum = CurrentDBPrefRec.DefUniqueItemMax
                    DForm.UpdateCollection()
                    Exit For
                End If
            Catch ex As Exception
                errSM.ErrorCaller = "CollectAsst:UpdateChild" & ex.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try
        Next MyForm
    End Sub
    ''' <summary>
    ''' Callers with AddPlace below 4 are ignored. For example, 3 returns at once, while 5 is stored
    ''' in AddingSubItem and used as the insert position.
    ''' </summary>
    Private Sub AddSubItemToCollection(ByVal sender As Object, ByVal CollName As String, ByVal CollType As String, ByVal AddPlace As Long)
        'This adds the selected items to the open collection.
        Dim e As New System.EventArgs
        Try
            Dim GoodToGo As Boolean = True
            If AddPlace < 4 Then Exit Sub
            If Me.METoolStripMenuItem1.Checked = True Then
                GoodToGo = False
            End If
            ' The database-availability checks are the same as in btnAddCoin_Click, but they test
            ' the passed CollType instead of the recent collection type.
            Select Case CollType
                Case "Coin"
                    If Me.HasCoinDatabase = False Then
                        GoodToGo = False
                    End If
                    Exit Select
                Case "Currency", "Paper Money"
                    If Me.HasPaperMoneyDatabase = False Then
                        GoodToGo = False
                    End If
                    Exit Select
                Case "Casino Chip"
                    If Me.HasCasinoChipDatabase = False Then
                        GoodToGo = False
                    End If
                    Exit Select
                Case "Ancient Coin"
                    If Me.HasAncientCoinDatabase = False Then
                        GoodToGo = False
                    End If
                    Exit Select
                Case Else
                    GoodToGo = False
                    Exit Select
            End Select
            ' Stored before either branch, so it still holds AddPlace when
            ' DatabaseMenuItem_Click runs. Only the open-collection branch resets it,
            ' whether the add succeeds or a child throws.
            AddingSubItem = AddPlace
            If GoodToGo = True Then
                DatabaseMenuItem_Click(sender, e)
            Else
                'Add the items to the open collection.
                If Me.MyRecentCollectionName <> "" Then
                    Dim MyForm As DisplayWin.DisplayWin
                    For Each MyForm In Me.MdiChildren
                        Try
                            Dim goodItem As Boolean = MyForm.CheckContents(Me.MyRecentCollectionName)
                            If goodItem = True Then
                                Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                                DForm.AddItemsFromTabs(AddingSubItem)
                                AddingSubItem = -1
                                Exit For
                            End If
                        Catch ex As Exception
                            AddingSubItem = -1
                        End Try
                    Next MyForm
                End If
            End If
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:AddSubItem" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' The recent name and type are stored before the cast of sender. They therefore change even
    ''' when sender is not a DisplayCollect and the cast failure skips the rest of this method.
    ''' </summary>
    Private Sub UpdateActiveCollection(ByVal sender As Object, ByVal CollName As String, ByVal CollType As String)
        Try
            MyRecentCollectionName = CollName
            MyRecentCollectionType = CollType
            Dim MyCollect As DisplayCollect.DisplayCollect
            MyCollect = CType(sender, DisplayCollect.DisplayCollect)
            MyCollect.CurrentInventoryCodeNum = CurrentDBPrefRec.DefUniqueItemMax

            'This code looks for the database and sets the active collection.
            Dim MyForm As DisplayWin.DisplayWin
            For Each MyForm In Me.MdiChildren
                Try
                    ' The database window is found by the fixed "Standard Database" label. It
                    ' receives the group folder and the recent name and type, and is brought to
                    ' the front.
                    Dim goodItem As Boolean = MyForm.CheckContents("Standard Database")
                    If goodItem = True Then
                        Dim DForm As DisplayDB.DisplayDB = CType(MyForm, DisplayDB.DisplayDB)
                        DForm.GroupFolder = MyCurrentGroupFolder
                        DForm.RecentCollectionName = MyRecentCollectionName
                        DForm.RecentCollectionType = MyRecentCollectionType
                        DForm.BringToFront()
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next MyForm

            ' The data refresh has its own Try, so a failure here is logged with an "inner" tag
            ' and does not hide that the database window was already updated.
            Try
                PopulateCollectionData("p")
            Catch ex As Exception
                errSM.ErrorCaller = "CollectAsst:Update Active collection-inner" & ex.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try

        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst:Update Active collection" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Every call writes the whole preference record back at MyCurrentUserIndex, so the database
    ''' window's position, size and expanded state persist at once.
    ''' </summary>
    Private Sub UpdateDBWindow(ByVal UL As Long, ByVal UT As Long, ByVal UW As Long, ByVal UH As Long, ByVal DBExtended As Boolean)
        CurrentDBPrefRec.DatabaseUL = UL
        CurrentDBPrefRec.DatabaseTop = UT
        CurrentDBPrefRec.DatabaseWidth = UW
        CurrentDBPrefRec.DatabaseHeight = UH
        CurrentDBPrefRec.DatabaseExpanded = DBExtended
        CurrentDBPrefs.DBFilePut(MyCurrentUserIndex, CurrentDBPrefRec)
    End Sub
    ''' <summary>
    ''' This WebHolder has no XferLink or DeleteLink handlers attached, so link changes in it never
    ''' reach UpdateLink or DeleteLink.
    ''' </summary>
    Private Sub ShowWebPage(ByVal sender As Object, ByVal URLtoUSE As String)
        Dim wh As New WebHolder.WebHolder
        wh.WebURL = URLtoUSE
        wh.DisplayWebPane = True
        wh.Show()
    End Sub
    ''' <summary>
    ''' CurrentItemLink and AddNewLink are set before the window opens because UpdateLink and
    ''' DeleteLink read them later. A blank link opens a fixed start page in add mode, and any other
    ''' link opens itself in edit mode. Each call makes a new WebHolder with its own handlers.
    ''' </summary>
    Private Sub ShowWebBrowser(ByVal myLink As String)
        Dim wh As New WebHolder.WebHolder
        CurrentItemLink = myLink
        If Trim(myLink) = "" Then
            AddNewLink = True
            wh.WebURL = "www.google.com"
            AddHandler wh.XferLink, AddressOf UpdateLink
            AddHandler wh.DeleteLink, AddressOf DeleteLink
            wh.DisplayWebPane = True
            wh.Show()
        Else
            AddNewLink = False
            wh.WebURL = myLink
            AddHandler wh.XferLink, AddressOf UpdateLink
            AddHandler wh.DeleteLink, AddressOf DeleteLink

            wh.DisplayWebPane = True
            wh.Show()

        End If
    End Sub

    ''' <summary>
    ''' The pane is not displayed here. A failure is logged with the URL included in the message.
    ''' </summary>
    Private Sub GetSubscriptions(ByVal sender As Object, ByVal URLtoUSE As String)
        Try
            Dim wh As New WebHolder.WebHolder
            wh.WebURL = URLtoUSE
            wh.DisplayWebPane = False
            wh.Show()
        Catch ex As Exception
            errSM.ErrorCaller = "UpdateNow:" & URLtoUSE & ":" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The link removed is CurrentItemLink, saved by ShowWebBrowser, not the passed argument. The
    ''' method returns after the first matching child.
    ''' </summary>
    Private Sub DeleteLink(ByVal passedLink As String)
        Dim PassedFullText As String
        PassedFullText = CurrentItemLink
        Dim MyForm As DisplayWin.DisplayWin
        For Each MyForm In Me.MdiChildren
            Try
                Dim goodItem As Boolean = MyForm.CheckContents(Me.MyRecentCollectionName)
                If goodItem = True Then
                    Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                    DForm.DeleteLink(PassedFullText)
                    Exit Sub
                End If
            Catch ex As Exception
                errSM.ErrorCaller = "CollectAsst:AddLink" & ex.Message
                errSM.DisplaySilentMsg(1, 0)
            End Try
        Next MyForm
    End Sub
    Private Sub UpdateLink(ByVal passedLink As String)
        ' In add mode the link is attached as a new one to the open collection.
        If AddNewLink = True Then
            'Attach the new link to the open collection.
            Dim MyForm As DisplayWin.DisplayWin
            For Each MyForm In Me.MdiChildren
                Try
                    Dim goodItem As Boolean = MyForm.CheckContents(Me.MyRecentCollectionName)
                    If goodItem = True Then
                        Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                        DForm.AttachLink(passedLink)
                        Exit For
                    End If
                Catch ex As Exception
                    errSM.ErrorCaller = "CollectAsst:AddLink" & ex.Message
                    errSM.DisplaySilentMsg(1, 0)
                End Try
            Next MyForm
        Else
            ' In edit mode the child changes only when the trimmed links differ. For example, "abc
            ' " against "abc" counts as unchanged, and nothing is sent.
            If Trim(passedLink) <> Trim(CurrentItemLink) Then
                Dim MyForm As DisplayWin.DisplayWin
                For Each MyForm In Me.MdiChildren
                    Try
                        Dim goodItem As Boolean = MyForm.CheckContents(Me.MyRecentCollectionName)
                        If goodItem = True Then
                            Dim DForm As DisplayCollect.DisplayCollect = CType(MyForm, DisplayCollect.DisplayCollect)
                            DForm.ModifyLink(passedLink)
                            Exit For
                        End If
                    Catch ex As Exception
                        errSM.ErrorCaller = "CollectAsst:AddLink" & ex.Message
                        errSM.DisplaySilentMsg(1, 0)
                    End Try
                Next MyForm
            End If


        End If
    End Sub


End Class
