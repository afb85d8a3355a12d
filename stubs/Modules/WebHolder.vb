'Stand-in for the maker's separately shipped browser window (namespace WebHolder), a plain top-level
'form. It fetches nothing: it shows its URL as its title and in its values (see StubPanel) and raises its link events from buttons
'with the link typed into the argument box.
Namespace WebHolder
    Public Class WebHolder
        Inherits Form

        Private Stub As New StubPanel(Me)

        Public Property WebURL As String
        Public Property DisplayWebPane As Boolean

        Public Event XferLink(ByVal PassedLink As String)
        Public Event DeleteLink(ByVal PassedLink As String)

        Private Sub WebHolder_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Me.Text = WebURL
        End Sub
    End Class
End Namespace
