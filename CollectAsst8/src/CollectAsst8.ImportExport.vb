' Menu and panel handlers for the main collection form. They size or hide the UEGNewUser editing
' panel relative to the form and the UBar explorer bar, and rename a collection file inside the
' current group folder. They also import spreadsheet rows from UDSImport into per-collection .cl8
' databases, close all child windows before exporting, and make a monthly copy of the data folder.
' UBar_GroupClick records the active group's folder name, and RenameCollectionHandler later builds
' its file paths from that name, so a group must be clicked before a rename finds the right
' folder.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.Win32
Imports DBSupportV8
Imports System.Drawing.Printing

Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

#Region "UBAR Editing Selections"
    ''' <summary>
    ''' The panel's width is the form width minus the UBar width minus 400, and its height is the
    ''' form height minus 300; its right edge sits 10 px inside the form. For example, a 1400 px
    ''' form with a 200 px bar gives width 800 and left 1400 - 800 - 10 = 590. If any assignment
    ''' throws, the panel falls back to a fixed 600 x 500 at left 480.
    ''' </summary>
    Private Sub SmallToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmallToolStripMenuItem.Click
        Try
            UEGNewUser.Width = Me.Width - UBar.Width - 400
            UEGNewUser.Height = Me.Height - 300
            UEGNewUser.Left = Me.Width - UEGNewUser.Width - 10
        Catch ex As Exception
            UEGNewUser.Width = 600
            UEGNewUser.Height = 500
            UEGNewUser.Left = 480
        End Try
    End Sub

    ''' <summary>
    ''' This is the same layout rule as the small size, but it subtracts only 100 from the width and
    ''' 200 from the height, so the panel grows toward the bar.
    ''' </summary>
    Private Sub LargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeToolStripMenuItem.Click
        Try
            UEGNewUser.Width = Me.Width - UBar.Width - 100
            UEGNewUser.Height = Me.Height - 200
            UEGNewUser.Left = Me.Width - UEGNewUser.Width - 10
        Catch ex As Exception
            UEGNewUser.Width = 600
            UEGNewUser.Height = 500
            UEGNewUser.Left = 480
        End Try
    End Sub

    ''' <summary>
    ''' Only the panel's visibility changes; its size is kept for the next time it is shown, and any
    ''' error is ignored.
    ''' </summary>
    Private Sub HideToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideToolStripMenuItem1.Click
        Try
            UEGNewUser.Visible = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This is the narrowest variant: 600 is taken off the width beside the bar width, with the
    ''' same fallback size when an assignment fails.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            UEGNewUser.Width = Me.Width - UBar.Width - 600
            UEGNewUser.Height = Me.Height - 300
            UEGNewUser.Left = Me.Width - UEGNewUser.Width - 10
        Catch ex As Exception
            UEGNewUser.Width = 600
            UEGNewUser.Height = 500
            UEGNewUser.Left = 480
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Both paths are built from the current group folder. The rename happens only when no file
    ''' with the new name exists; otherwise the call does nothing and reports nothing. As a side
    ''' effect, MyRecentCollectionName and CurrentFileName are left pointing at the old name.
    ''' </summary>
    Private Sub RenameCollectionHandler(ByVal sender As System.Object, ByVal CollName As String, ByVal newName As String)
        Dim NewFilename As String
        Dim ex As Exception
        Try
            MyRecentCollectionName = CollName
            Try
                CurrentFileName = MyGblDataDirectory & MyCurrentGroupFolder & "\" & CollName & ".cl8"

                NewFilename = MyGblDataDirectory & MyCurrentGroupFolder & "\" & newName & ".cl8"
                If My.Computer.FileSystem.FileExists(NewFilename) = False Then
                    ' RenameFile takes a bare file name, so the renamed file stays in the same
                    ' folder. The bar item is given the trimmed name, while the file uses newName
                    ' as passed.
                    My.Computer.FileSystem.RenameFile(CurrentFileName, newName & ".cl8")
                    UBar.ActiveItem.Text = Trim$(newName)
                Else
                End If
            Catch innerEx As Exception
                ' Failures here are shown to the user, whereas anything caught by the outer
                ' handler goes through the silent message.
                errSM.ErrorCaller = "CollectAsst:Renaming Collection" & innerEx.Message
                errSM.DisplayMsg(1, 0)
            End Try
        Catch ex
            errSM.ErrorCaller = "CollectAsst:Renaming Collection" & ex.Message
            errSM.DisplaySilentMsg(1, 0)
        End Try
    End Sub
#Region "UBAR Import Data Methods"
    Private Sub UBGetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Each UDSImport row is read by fixed column position: column 0 holds the action and column 1
    ''' the collection name. Rows whose collection file does not exist under "My Collections" are
    ''' skipped. The first exception abandons every remaining row and leaves the import panel
    ''' visible.
    ''' </summary>
    Private Sub UBAssignColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBAssignColumns.Click
        Dim Row As Long
        Dim Denomination, CollectionName, collCleanName, DesignBase, DesignFull, DesignNum, MintName As String
        Dim Coin_Set, VF20_Population, EF40_Population, AU50_Population, MS63_Population, Proof65_Deep_Population, MS65_Population, FS_Population As String
        Dim Good_Population, Proof70_Population As String
        Dim RN_HighNumber, RN_LowNumber As String
        Dim DesignVar As Long
        Dim newColId As Long
        Dim CondName, Interim_Price As String
        Dim DatePurchased As String
        Dim NumberSoldText, Seller As String
        Dim NumberSold As Integer
        Dim DateSold As Date
        Dim Available_For_Sale, North As String
        Dim Markings, DesignDescription As String
        Dim RowValue, NumberinGroupText, SoldPriceText As String
        Dim NumberinGroup, PurchasePrice, SoldPrice As Decimal

        Try
            For Row = 0 To (UDSImport.Rows.Count - 1)
                MintName = Trim$(UDSImport.Rows(Row).GetCellValue(9))
                RN_HighNumber = Trim$(UDSImport.Rows(Row).GetCellValue(14))
                Good_Population = Trim$(UDSImport.Rows(Row).GetCellValue(16))
                Proof70_Population = Trim$(UDSImport.Rows(Row).GetCellValue(17))
                Proof65_Deep_Population = Trim$(UDSImport.Rows(Row).GetCellValue(30))
                MS65_Population = Trim$(UDSImport.Rows(Row).GetCellValue(47))
                collCleanName = Trim$(UDSImport.Rows(Row).GetCellValue(0))
                CollectionName = Trim$(UDSImport.Rows(Row).GetCellValue(1))
                ' Val returns 0 for text with no leading number, so a blank ID cell becomes 0.
                newColId = Val(Trim$(UDSImport.Rows(Row).GetCellValue(7)))
                Denomination = Trim$(UDSImport.Rows(Row).GetCellValue(10))

                DesignFull = Trim$(UDSImport.Rows(Row).GetCellValue(27))

                RN_LowNumber = Trim$(UDSImport.Rows(Row).GetCellValue(15))
                CondName = Trim$(UDSImport.Rows(Row).GetCellValue(33))
                DesignBase = Trim$(UDSImport.Rows(Row).GetCellValue(25))
                MS63_Population = Trim$(UDSImport.Rows(Row).GetCellValue(21))


                NumberSoldText = Trim$(UDSImport.Rows(Row).GetCellValue(34))
                ' IsNumeric and CInt read the text the same way, so "1,234" gives 1234.
                If IsNumeric(NumberSoldText) Then
                    NumberSold = CInt(NumberSoldText)
                Else
                    NumberSold = 0
                End If


                DesignNum = Trim$(UDSImport.Rows(Row).GetCellValue(28))
                If IsNumeric(DesignNum) Then
                    DesignVar = Val(DesignNum)
                Else
                    DesignVar = 0
                End If
                SoldPriceText = Trim$(UDSImport.Rows(Row).GetCellValue(36))
                If IsNumeric(SoldPriceText) Then
                    ' CDec is reached only after IsNumeric succeeds, so a blank sold-price cell
                    ' becomes 0 rather than an exception.
                    SoldPrice = CDec(SoldPriceText)
                Else
                    SoldPrice = 0
                End If


                VF20_Population = Trim$(UDSImport.Rows(Row).GetCellValue(6))
                EF40_Population = Trim$(UDSImport.Rows(Row).GetCellValue(23))
                AU50_Population = Trim$(UDSImport.Rows(Row).GetCellValue(26))
                Coin_Set = Trim$(UDSImport.Rows(Row).GetCellValue(11))
                FS_Population = Trim$(UDSImport.Rows(Row).GetCellValue(18))
                Seller = Trim$(UDSImport.Rows(Row).GetCellValue(45))
                Interim_Price = Trim$(UDSImport.Rows(Row).GetCellValue(13))
                Markings = Trim$(UDSImport.Rows(Row).GetCellValue(39))
                DesignDescription = Trim$(UDSImport.Rows(Row).GetCellValue(40))
                Available_For_Sale = Trim$(UDSImport.Rows(Row).GetCellValue(20))
                North = Trim$(UDSImport.Rows(Row).GetCellValue(29))
                If IsNumeric(Interim_Price) Then
                    PurchasePrice = CDec(Interim_Price)
                Else
                    PurchasePrice = 0
                End If


                DatePurchased = Trim$(UDSImport.Rows(Row).GetCellValue(32))

                RowValue = Trim$(UDSImport.Rows(Row).GetCellValue(31))
                ' When the cell is not a date, DateSold gets a fixed placeholder date, so every
                ' row still carries a value.
                If IsDate(RowValue) Then
                    DateSold = CDate(RowValue)
                Else
                    DateSold = #12/31/1899#
                End If

                NumberinGroupText = Trim$(UDSImport.Rows(Row).GetCellValue(24))
                If IsNumeric(NumberinGroupText) Then
                    NumberinGroup = Val(NumberinGroupText)
                Else
                    NumberinGroup = 0
                End If


                ' This overwrites the checked value with Val of the raw text. For example, "5 pcs"
                ' fails IsNumeric above yet gives 5 here, and "abc" still gives 0.
                NumberinGroup = Val(NumberinGroupText)

                'Import values in spreadsheet to DB if collection exists

                Dim ColName As String
                Dim myV5DB0 As V5DB0
                Dim myCSDB As CollScreenDB
                ' Fresh database objects are created for every row, so no open state carries over
                ' from one collection to the next.
                myV5DB0 = New V5DB0
                myCSDB = New CollScreenDB

                ' The path always uses the "My Collections" folder, whichever group is currently
                ' selected in the bar.
                ColName = Trim$(MyGblDataDirectory) & "My Collections\" & Trim$(CollectionName) & ".cl8"

                Dim RecordSaved As Boolean
                If File.Exists(ColName) Then
                    ' MainDir, FileName and FileExt must all be set before DB_V5CB0DBInit, which
                    ' opens the file they describe.
                    myV5DB0.MainDir = MyGblDataDirectory + "My Collections\"
                    myV5DB0.FileName = CollectionName
                    myV5DB0.FileExt = ".cl8"
                    myV5DB0.DB_V5CB0DBInit()


                    ' "Add" inserts a record. "Delete" removes the matching coin. Any other text,
                    ' including an empty cell, updates the coin that matches the key fields. When
                    ' no match returns a positive ID, nothing is deleted or updated.
                    Select Case collCleanName
                        Case "Add"
                            RecordSaved = myV5DB0.AddUniqueRecord(newColId, Denomination, RN_LowNumber, DesignFull, CondName, PurchasePrice,
                                                  DateSold, DatePurchased, MS63_Population,
                                                  VF20_Population, EF40_Population,
                                                  AU50_Population, Coin_Set, NumberinGroup, FS_Population, Seller, NumberSold, MintName, RN_HighNumber, Good_Population, Proof65_Deep_Population, MS65_Population, Proof70_Population)
                        Case "Delete"
                            Dim CoinID As Long
                            ' The coin is matched on collection ID, denomination, low number, full
                            ' and base design, condition and the MS63 column value.
                            CoinID = myV5DB0.IsUniqueCoinInCollection(newColId, Denomination, RN_LowNumber, DesignFull, CondName, DesignBase, MS63_Population)
                            If CoinID > 0 Then
                                myV5DB0.DeleteRec(CoinID)
                            End If
                        Case Else
                            Dim CoinID As Long
                            CoinID = myV5DB0.IsUniqueCoinInCollection(newColId, Denomination, RN_LowNumber, DesignFull, CondName, DesignBase, MS63_Population)
                            If CoinID > 0 Then
                                ' An update writes the markings, description, sale, North,
                                ' design-number and sold-price fields, none of which the add call
                                ' receives.
                                RecordSaved = myV5DB0.UpdateUniqueRecord(CoinID, PurchasePrice,
                                                 DateSold, DatePurchased, MS63_Population,
                                                 VF20_Population, EF40_Population, AU50_Population,
                                                 Coin_Set, NumberinGroup, FS_Population, Seller, NumberSold,
                                                 Markings, DesignDescription, Available_For_Sale, North, DesignVar, SoldPrice)
                            End If
                    End Select
                End If
            Next Row
            ' The panel is hidden only after all rows have been processed without an exception.
            UEGImport.Visible = False
        Catch ex As Exception
            errSM.ErrorCaller = "CollectAsst: Merge Mobile Data"
            errSM.DisplaySilentMsg(ErrorMsg.ErrorMsg.msError, ErrorMsg.ErrorMsg.msShow)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Every MDI child is closed before the export starts. A child window of any type other than
    ''' DisplayWin would raise a cast error here, and the empty catch would then skip the export
    ''' call.
    ''' </summary>
    Private Sub ExportToMACToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToMACToolStripMenuItem.Click
        Try
            Dim MyDisplayWin As DisplayWin.DisplayWin
            For Each MyDisplayWin In Me.MdiChildren
                With MyDisplayWin
                    MyRecentCollectionName = ""
                    .Close()
                End With
            Next
            MyRecentCollectionName = ""
            MyRecentCollectionType = "Coin"
            ' The recent name is cleared and the type is set to "Coin" so that
            ' CollectionProcCommon runs the export without a preselected collection.
            Call CollectionProcCommon("Export To MAC")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ResetAutoReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetAutoReminderToolStripMenuItem.Click
        ' Setting HistoryTakenDay to 0 and writing the record back for the current user restarts
        ' the automatic reminder countdown.
        CurrentDBPrefRec.HistoryTakenDay = 0
        CurrentDBPrefs.DBFilePut(MyCurrentUserIndex, CurrentDBPrefRec)
    End Sub


    Private Sub UBAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AdminMode = True
    End Sub
    ''' <summary>
    ''' The folder name is "Backup-", the four-digit year, a dash and the two-digit month. An
    ''' existing folder of that name means the backup has already been made, which limits copying to
    ''' once per month. Any copy failure is silently ignored.
    ''' </summary>
    Sub checkforAutoBackup()
        Dim BackupFolderName As String
        Try
            BackupFolderName = "Backup-" & Format$(Year(Today), "0000") & "-" & Format$(Month(Today), "00")
            If Directory.Exists(MyGblMainDirectory & "AutomaticBackups\" & BackupFolderName) Then
                Exit Sub
            End If
            FileIO.FileSystem.CopyDirectory(MyGblMainDirectory & "MyData", MyGblMainDirectory & "AutomaticBackups\" & BackupFolderName & "\MyData")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.Visible = True
    End Sub
    ''' <summary>
    ''' The group's display text becomes the folder name that RenameCollectionHandler uses to build
    ''' its paths.
    ''' </summary>
    Private Sub UBar_GroupClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Handles UBar.GroupClick
        MyCurrentGroupFolder = UBar.ActiveGroup.Text
        MyCurrentGroupIndex = UBar.ActiveGroup.Index
    End Sub
End Class
