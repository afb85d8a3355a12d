'Stand-in for the maker's separately shipped big picture window (namespace ClassLibrary2, class
'BigPicture). It shows no picture; it only shows the values it was handed (see StubPanel).
Namespace ClassLibrary2
    Public Class BigPicture
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property MagNum As Double
        Public Property SlotNum As Integer
        Public Property CollectibleType As String
    End Class
End Namespace
