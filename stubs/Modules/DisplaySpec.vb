'Stand-in for the maker's separately shipped Survival Manual calculators and Bullion Analyzer charts
'(namespace DisplaySpec, installed as Survival Manual\displaygallery.dll). It calculates and charts
'nothing; it only shows the values it was handed (see StubPanel).
Namespace DisplaySpec
    Public Class DisplaySpec
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property spotGold As Double
        Public Property spotSilver As Double
        Public Property spotPlatinum As Double
        Public Property spotPalladium As Double
    End Class
End Namespace
