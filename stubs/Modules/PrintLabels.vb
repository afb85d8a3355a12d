'Stand-in for the maker's separately shipped 2D report generator (namespace PrintLabels). It prints
'nothing; it only shows the values it was handed (see StubPanel).
Namespace PrintLabels
    Public Class PrintLabels
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property TopMargin As Double
        Public Property LeftMargin As Double
        Public Property GblDataDirectory As String
        Public Property CurrentCollectible As String
    End Class
End Namespace
