'Stand-in for the maker's separately shipped insurance and estate planner (namespace InsureEstate).
'It plans nothing; it only shows the values it was handed and the calls it receives, and raises
'its event from a button (see StubPanel).
Namespace InsureEstate
    Public Class InsureEstate
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property UserIndex As Integer
        Public Property GblMainDirectory As String
        Public Property GblDataDirectory As String

        Public Event InsureEstateSummary(ByVal Mode As String)

        Public Sub UpdateAllEstateCombos()
            Stub.LogCall("UpdateAllEstateCombos")
        End Sub
    End Class
End Namespace
