'Stand-in for the maker's separately shipped summary graphs window (namespace DisplaySummaryGraph).
'It draws no chart; it only shows the values it was handed (see StubPanel).
Namespace DisplaySummaryGraph
    Public Class DisplaySummaryGraph
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property StartHeight As Integer
        Public Property StartWidth As Integer
        Public Property PrinterName As String
        Public Property CurrentCollection As String
        Public Property GroupFolder As String
        Public Property UserIndex As Integer
        Public Property CurrentCollectionInfo As DBSupportV8.CollectionInfo
        Public Property GblMainDirectory As String
        Public Property GblDataDirectory As String
        Public Property Version As Integer
    End Class
End Namespace
