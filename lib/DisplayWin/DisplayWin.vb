'The base window of every MDI child of the program: it carries what the window shows (Contents),
'the group it belongs to, whether it is being reopened and the folder it works in.
Public Class DisplayWin
    Inherits System.Windows.Forms.Form

    Private MyContents As String = ""
    Private MyGroup As String = ""
    Private MyReOpen As Boolean
    Private MyMainDir As String = ""

    Public Property Contents() As String
        Get
            Contents = MyContents
        End Get
        Set(ByVal Value As String)
            MyContents = Value
        End Set
    End Property

    Public Property Group() As String
        Get
            Group = MyGroup
        End Get
        Set(ByVal Value As String)
            MyGroup = Value
        End Set
    End Property

    'Set when the program finds this window open again; a window that hid itself is shown again,
    'and the window is brought forward and activated
    Public Property ReOpen() As Boolean
        Get
            ReOpen = MyReOpen
        End Get
        Set(ByVal Value As Boolean)
            MyReOpen = Value
            If Value And Not Visible Then Show()
            If Value Then BringToFront()
            If Value Then Activate()
        End Set
    End Property

    Public Property MainDir() As String
        Get
            MainDir = MyMainDir
        End Get
        Set(ByVal Value As String)
            MyMainDir = Value
        End Set
    End Property

    'True when this window shows the given contents (a collection name, a search, a tool)
    Public Function CheckContents(ByVal Text As String) As Boolean
        CheckContents = (Trim(MyContents) = Trim(Text) And Trim(Text) <> "")
    End Function
End Class
