'Stand-in for the maker's separately shipped grading assistants (namespace DisplayGrade: the
'Grading Assistant DisplayGrade and the Grading Assistant II DisplayGradeII). They grade nothing;
'each only shows the values it was handed (see StubPanel) and raises GraderIsClosing when it closes.
Namespace DisplayGrade
    Public Class DisplayGrade
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property StartGrade As String
        Public Property StartType As String
        Public Property Caller As String

        Public Event GraderIsClosing()

        Private Sub DisplayGrade_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            RaiseEvent GraderIsClosing()
        End Sub
    End Class

    Public Class DisplayGradeII
        Inherits DisplayWin.DisplayWin

        Private Stub As New StubPanel(Me)

        Public Property StartGrade As String
        Public Property StartType As String
        Public Property Caller As String

        Public Event GraderIsClosing()

        Private Sub DisplayGradeII_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            RaiseEvent GraderIsClosing()
        End Sub
    End Class
End Namespace
