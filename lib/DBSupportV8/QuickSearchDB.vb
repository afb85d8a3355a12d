'DBSupportV8.QuickSearchDB, part of the program's own record-file library: the saved quick searches (Video\AllCollectibles.qs8). Each
'search is a pair of records from 3 on: QuickRSRecord0 (3, 5, 7 ...) and QuickRSRecord1 after it.
Public Class QuickSearchDB
    Inherits DBFile

    Public Structure QuickRSRecord0
        'QType "Search" marks a saved search; QRName is its name in the Find menu
        Public QType As String
        Public QRName As String
        <DBArray(16)> Public QSFieldName() As String
        <DBArray(16)> Public QSOperName() As String
        <DBArray(16)> Public QSSelValue() As String
        <DBArray(7, 3)> Public QLSPic(,) As String
        <DBArray(7)> Public QLSPSel() As Boolean
    End Structure

    Public Structure QuickRSRecord1
        Public QRName As String
    End Structure

    Private MyQuickRSRec0 As QuickRSRecord0
    Private MyQuickRSRec1 As QuickRSRecord1

    Public Property QuickRSRec0() As QuickRSRecord0
        Get
            QuickRSRec0 = MyQuickRSRec0
        End Get
        Set(ByVal Value As QuickRSRecord0)
            MyQuickRSRec0 = Value
        End Set
    End Property

    Public Property QuickRSRec1() As QuickRSRecord1
        Get
            QuickRSRec1 = MyQuickRSRec1
        End Get
        Set(ByVal Value As QuickRSRecord1)
            MyQuickRSRec1 = Value
        End Set
    End Property

    Public Sub DB_QuickSearchDBInit()
        OpenFile()
    End Sub

    'Reads the search whose pair starts at record RecNum.
    Public Sub DBFileGet(ByVal RecNum As Long)
        MyQuickRSRec0 = GetRecord(Of QuickRSRecord0)(RecNum)
        MyQuickRSRec1 = GetRecord(Of QuickRSRecord1)(RecNum + 1)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec0 As QuickRSRecord0, ByVal Rec1 As QuickRSRecord1)
        PutRecord(RecNum, Rec0)
        PutRecord(RecNum + 1, Rec1)
    End Sub

    Public Sub AddRec(ByVal Rec0 As QuickRSRecord0, ByVal Rec1 As QuickRSRecord1)
        AddRecord(Rec0)
        AddRecord(Rec1)
    End Sub

    'Removes the search whose pair starts at record RecNum.
    Public Sub DeleteRec(ByVal RecNum As Long)
        DeleteRecord(RecNum + 1)
        DeleteRecord(RecNum)
    End Sub
End Class
