'DBSupportV8.CollScreenDB, part of the program's own record-file library: the file of a collection's data entry screens. The program
'only creates the object (the screens belong to the separately shipped modules), so it has the
'members every class has and a record with the screen's name.
Public Class CollScreenDB
    Inherits DBFile

    Public Structure CollScreenDBRecord
        Public ScreenName As String
    End Structure

    Private MyCollScreenDBRec As CollScreenDBRecord

    Public Property CollScreenDBRec() As CollScreenDBRecord
        Get
            CollScreenDBRec = MyCollScreenDBRec
        End Get
        Set(ByVal Value As CollScreenDBRecord)
            MyCollScreenDBRec = Value
        End Set
    End Property

    Public Sub DB_CollScreenDBInit()
        OpenFile()
    End Sub

    Public Sub DBFileGet(ByVal RecNum As Long)
        MyCollScreenDBRec = GetRecord(Of CollScreenDBRecord)(RecNum)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec As CollScreenDBRecord)
        PutRecord(RecNum, Rec)
    End Sub

    Public Sub AddRec(ByVal Rec As CollScreenDBRecord)
        AddRecord(Rec)
    End Sub

    Public Sub DeleteRec(ByVal RecNum As Long)
        DeleteRecord(RecNum)
    End Sub
End Class
