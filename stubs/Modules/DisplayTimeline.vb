'Stand-in for the maker's separately shipped Survival Manual timeline (namespace DisplayTimeline,
'History of Grading). It only shows the values it was handed (see StubPanel).
Namespace DisplayTimeline
    Public Class DisplayTimeline
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)
    End Class
End Namespace
