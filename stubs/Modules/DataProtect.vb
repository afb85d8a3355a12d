'Stand-in for the maker's separately shipped backup and restore window (namespace DataProtect). It
'copies nothing; it only shows the values it was handed, and raises its event from a button (see
'StubPanel).
Namespace DataProtect
    Public Class DataProtect
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property GroupFolder As String
        Public Property GblMainDirectory As String
        Public Property GblDataDirectory As String

        Public Event UpdateGroups(ByVal NewCollName As String)
    End Class
End Namespace
