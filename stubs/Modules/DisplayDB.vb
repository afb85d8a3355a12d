'Stand-in for the maker's separately shipped standard database window (namespace DisplayDB). It only
'shows the values it was handed, and raises its events from buttons (see StubPanel).
Namespace DisplayDB
    Public Class DisplayDB
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property DisplayMode As String
        Public Property ListingType As String
        Public Property RecentCollectionName As String
        Public Property RecentCollectionType As String
        Public Property AddPlace As Long
        Public Property GroupFolder As String
        Public Property AdminMode As Boolean
        Public Property GblMainDirectory As String
        Public Property GblDataDirectory As String
        Public Property StartNum As Long
        Public Property AutoID As Boolean
        Public Property AutoPrefix As Integer
        Public Property DBExpanded As Boolean
        Public Property PrinterName As String
        Public Property Version As Integer
        Public Property UpperLeftX As Long
        Public Property UpperLeftY As Long

        Public Event UpdateInventoryCode(ByVal LastMax As Long)
        Public Event SaveWindow(ByVal UL As Long, ByVal UT As Long, ByVal UW As Long, ByVal UH As Long, ByVal DBExtended As Boolean)
        Public Event UpdateCollection(ByVal sender As Object, ByVal ValueToReturn As String)
        Public Event RedisplayCurrentCollection(ByVal CollName As String)
    End Class
End Namespace
