'Stand-in for the maker's separately shipped data entry screen customizer (namespace
'ScreenCustomize). It only shows the values it was handed (see StubPanel).
Namespace ScreenCustomize
    Public Class ScreenCustomize
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property TextSize As Integer
        Public Property CollectibleType As String
    End Class
End Namespace
