'Stand-in for the maker's separately shipped collection and search window (namespace DisplayCollect):
'one collection, the search window and the collection reports. It only shows the values it was
'handed and the calls it receives, and raises its events from buttons (see StubPanel).
Namespace DisplayCollect
    Public Class DisplayCollect
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property DisplayMode As String
        Public Property ListingType As String
        Public Property CollectibleType As String
        Public Property UserIndex As Integer
        Public Property UserName As String
        Public Property GroupFolder As String
        Public Property GblMainDirectory As String
        Public Property GblDataDirectory As String
        Public Property MyCollectionInfo As DBSupportV8.CollectionInfo
        Public Property CurrentCollectionInfo As DBSupportV8.CollectionInfo
        Public Property CurrentInventoryCodeNum As Long
        Public Property TextSize As Integer
        Public Property PrintOrientation As Boolean
        Public Property PrinterName As String
        Public Property PrintPageStart As Integer
        Public Property PrintPageStop As Integer
        Public Property MonitorDPI As Integer
        Public Property UpperLeftX As Long
        Public Property UpperLeftY As Long
        Public Property Version As Integer
        Public Property DisableUndo As Boolean
        Public Property DisableEdits As Boolean
        Public Property SelectedSearch As String
        Public Property SelectedSearchPar As String
        Public Property SelectedSearchMode As String

        Public Event RenameCollection(ByVal sender As Object, ByVal CollName As String, ByVal NewName As String)
        Public Event DisplayBrowser(ByVal MyLink As String)
        Public Event UpdateSplitterLocation(ByVal sender As Object, ByVal SplitPosition As Integer, ByVal ValueTableState As Boolean, ByVal WindowHeight As Long, ByVal WindowWidth As Long)
        Public Event UpdateInventoryCode(ByVal LastMax As Long)
        Public Event UpdateDestination(ByVal sender As Object, ByVal ValueToReturn As String)
        Public Event IdentifyCollectible(ByVal sender As Object, ByVal CollectibleName As String)
        Public Event IDCoinAndGrade(ByVal sender As Object, ByVal GCoinType As String, ByVal GCoinDate As String, ByVal GCoinGrade As String, ByVal GCoinID As Long)
        Public Event DisplayValueHistory(ByVal sender As Object, ByVal CoinNum As Long, ByVal CollType As String)
        Public Event UpdateStatus(ByVal sender As Object, ByVal CollName As String, ByVal CollType As String)
        Public Event UpdateUsers(ByVal sender As Object)
        Public Event PrintLabels(ByVal sender As Object, ByVal CollName As String, ByVal CollType As String)
        Public Event BigPicture(ByVal sender As Object, ByVal FileName As String, ByVal Magnify As Double, ByVal Slot As Integer, ByVal CollectibleT As String)
        Public Event AddSubItem(ByVal sender As Object, ByVal CollName As String, ByVal CollType As String, ByVal AddPlace As Long)
        Public Event UpdateGrandTotals(ByVal sender As Object, ByVal CollName As String, ByVal CollType As String)
        Public Event UpdateUBar(ByVal SourceGroup As String, ByVal DestGroup As String, ByVal MoveCollectionName As String)
        Public Event UpdateQuickSearches()

        Public Sub AddItemsFromTabs(ByVal AddPlace As Long)
            Stub.LogCall("AddItemsFromTabs", AddPlace)
        End Sub

        Public Sub AddTop100(ByVal ItemName As String, ByVal ItemGradeCode As String, ByVal InputComments As String, ByVal ItemValue As Decimal,
                             ByVal ItemGradeName As String, ByVal Comments As String,
                             ByVal Pic1 As String, ByVal Pic2 As String, ByVal Pic3 As String, ByVal Pic4 As String)
            Stub.LogCall("AddTop100", ItemName, ItemGradeCode, InputComments, ItemValue, ItemGradeName, Comments, Pic1, Pic2, Pic3, Pic4)
        End Sub

        Public Sub AttachLink(ByVal Link As String)
            Stub.LogCall("AttachLink", Link)
        End Sub

        Public Sub ModifyLink(ByVal Link As String)
            Stub.LogCall("ModifyLink", Link)
        End Sub

        Public Sub DeleteLink(ByVal Link As String)
            Stub.LogCall("DeleteLink", Link)
        End Sub

        Public Sub ClearSelectedItems()
            Stub.LogCall("ClearSelectedItems")
        End Sub

        Public Sub UpdateTheData(ByVal Mode As String)
            Stub.LogCall("UpdateTheData", Mode)
        End Sub

        Public Sub UpdateCollection()
            Stub.LogCall("UpdateCollection")
        End Sub

        Public Sub RedisplayCurrentCollection()
            Stub.LogCall("RedisplayCurrentCollection")
        End Sub

        Public Sub DisplaySortFind(ByVal Mode As String)
            Stub.LogCall("DisplaySortFind", Mode)
        End Sub

        Public Sub LoadSearchCollectibles(ByVal CollType As String)
            Stub.LogCall("LoadSearchCollectibles", CollType)
        End Sub

        Public Sub PrintCurrentCollection(ByVal Caller As String)
            Stub.LogCall("PrintCurrentCollection", Caller)
        End Sub
    End Class
End Namespace
