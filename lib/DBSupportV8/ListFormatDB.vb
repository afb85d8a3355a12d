'DBSupportV8.ListFormatDB, part of the program's own record-file library: the listing formats of a collectible type (Video\Coin.rpt,
'Video\CoinStd.rpt, opened with DB_ListFmtDBInit) and its quick label formats (Video\Coin.lbl, opened
'with DB_LabelFmtDBInit). One format per record from 3; RepName names it ("Standard" and "Database"
'are the program's own).
Public Class ListFormatDB
    Inherits DBFile

    Public Structure ListFmtDBRecord
        Public RepName As String
        <DBArray(4)> Public RepHeader() As String
        <DBArray(2)> Public RepFooter() As String
        <DBArray(8)> Public RepColors() As Integer
        'One entry per listed column
        <DBArray(32)> Public RepPLRec() As Integer
        <DBArray(32)> Public RepPLIndex() As Integer
        <DBArray(32)> Public RepPLCap() As String
        <DBArray(32)> Public RepPLLength() As Integer
        <DBArray(32)> Public RepPLFormat() As String
        <DBArray(32)> Public RepPLFType() As String
        <DBArray(32)> Public RepPLComboIndex() As Integer
        <DBArray(32)> Public RepPLColor() As Integer
        <DBArray(32)> Public RepPLAlignment() As Integer
    End Structure

    Public Structure LabelFormatRecord
        Public RepName As String
    End Structure

    Private MyListFmtDBRec As ListFmtDBRecord
    Private MyLabelFormatRec As LabelFormatRecord

    Public Property ListFmtDBRec() As ListFmtDBRecord
        Get
            ListFmtDBRec = MyListFmtDBRec
        End Get
        Set(ByVal Value As ListFmtDBRecord)
            MyListFmtDBRec = Value
        End Set
    End Property

    Public Property LabelFormatRec() As LabelFormatRecord
        Get
            LabelFormatRec = MyLabelFormatRec
        End Get
        Set(ByVal Value As LabelFormatRecord)
            MyLabelFormatRec = Value
        End Set
    End Property

    Public Sub DB_ListFmtDBInit()
        OpenFile()
    End Sub

    Public Sub DB_LabelFmtDBInit()
        OpenFile()
    End Sub

    Public Sub DBFileGet(ByVal RecNum As Long)
        MyListFmtDBRec = GetRecord(Of ListFmtDBRecord)(RecNum)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec As ListFmtDBRecord)
        PutRecord(RecNum, Rec)
    End Sub

    Public Sub AddRec(ByVal Rec As ListFmtDBRecord)
        AddRecord(Rec)
    End Sub

    Public Sub DBFileGetLabel(ByVal RecNum As Long)
        MyLabelFormatRec = GetRecord(Of LabelFormatRecord)(RecNum)
    End Sub

    Public Sub AddRecLabel(ByVal Rec As LabelFormatRecord)
        AddRecord(Rec)
    End Sub

    Public Sub DeleteRec(ByVal RecNum As Long)
        DeleteRecord(RecNum)
    End Sub
End Class
