'Stand-in for the maker's separately shipped processing commands window (namespace
'CollectionProcessing): value updates, totals, history, analysis tools, historical values and the
'like. It runs no command; it only shows the values it was handed and the calls it receives, and
'raises its events from buttons (see StubPanel).
Namespace CollectionProcessing
    Public Class CollectionProcessing
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property UserIndex As Integer
        Public Property PrinterName As String
        Public Property GroupFolder As String
        Public Property GblMainDirectory As String
        Public Property GblDataDirectory As String
        Public Property CurrentCollectionInfo As DBSupportV8.CollectionInfo
        Public Property CollectibleType As String
        Public Property SpotGold As Double
        Public Property SpotSilver As Double
        Public Property SpotPlatinum As Double
        Public Property SpotPalladium As Double
        Public Property AltLowerValue As Boolean
        Public Property AltBullionValue As Boolean
        Public Property AltFaceValue As Boolean
        Public Property AltBullionFirst As Boolean
        Public Property ValueUpdateMode As Integer
        Public Property StartNum As Long
        Public Property PrefixMode As Integer
        Public Property Version As Integer

        Public Event ProcessingCompleted()
        Public Event UpdateUniqueMax(ByVal LastMax As Long)

        Public Sub ProcHistoricalValues(ByVal CoinNum As String, ByVal CollType As String)
            Stub.LogCall("ProcHistoricalValues", CoinNum, CollType)
        End Sub
    End Class
End Namespace
