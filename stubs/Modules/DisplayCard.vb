'Stand-in for the maker's separately shipped Top 100 variety card (namespace DisplayCard, installed
'as Top100\displaycard.dll). It holds no catalogue: the card values the program reads back are typed
'into its boxes, CopyCoin is raised from a button and Top100IsClosing when it closes (see StubPanel).
Namespace DisplayCard
    Public Class DisplayCard
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me, "DateMintVariety", "VarietyMore", "MarketValue", "Grade", "Census",
                                      "Description", "Pic1", "Pic2", "Pic3", "Pic4")

        Public Property Caller As String
        Public Property GblMainDirectory As String
        Public Property DateMintVariety As String
        Public Property VarietyMore As String
        Public Property MarketValue As Decimal
        Public Property Grade As String
        Public Property Census As String
        Public Property Description As String
        Public Property Pic1 As String
        Public Property Pic2 As String
        Public Property Pic3 As String
        Public Property Pic4 As String

        Public Event CopyCoin()
        Public Event Top100IsClosing()

        Private Sub DisplayCard_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            RaiseEvent Top100IsClosing()
        End Sub
    End Class
End Namespace
