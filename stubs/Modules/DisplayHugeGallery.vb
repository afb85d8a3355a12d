'Stand-in for the maker's separately shipped image galleries (namespace DisplayHugeGallery: coin
'type, variety and toned galleries). It shows no images; it only shows the values it was handed
'(see StubPanel).
Namespace DisplayHugeGallery
    Public Class DisplayHugeGallery
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property Version As Integer
    End Class
End Namespace
