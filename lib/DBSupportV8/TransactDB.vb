'DBSupportV8.TransactDB, part of the program's own record-file library: the transactions file (Transact.ms8) that the hidden Get / Save
'Transact buttons of the Contacts panel read and write, one record per transaction from 3, holding
'the party of the transaction (company and contact) as the Contacts panel shows it.
Public Class TransactDB
    Inherits DBFile

    Public Structure TransactDBRecord
        Public TrCompanyName As String
        Public TrContactName As String
    End Structure

    Private MyTransactDBRec As TransactDBRecord

    Public Property TransactDBRec() As TransactDBRecord
        Get
            TransactDBRec = MyTransactDBRec
        End Get
        Set(ByVal Value As TransactDBRecord)
            MyTransactDBRec = Value
        End Set
    End Property

    Public Sub DB_TransactDBInit()
        OpenFile()
    End Sub

    Public Sub DBFileGet(ByVal RecNum As Long)
        MyTransactDBRec = GetRecord(Of TransactDBRecord)(RecNum)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec As TransactDBRecord)
        PutRecord(RecNum, Rec)
    End Sub

    Public Sub AddRec(ByVal Rec As TransactDBRecord)
        AddRecord(Rec)
    End Sub

    Public Sub DeleteRec(ByVal RecNum As Long)
        DeleteRecord(RecNum)
    End Sub
End Class
