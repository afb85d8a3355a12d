'DBSupportV8.PartyDB, part of the program's own record-file library: the contacts (Contacts.ms8), one contact per record from 3, with a field
'for each box of the Contacts panel of the preferences window.
Public Class PartyDB
    Inherits DBFile

    Public Structure PartyDBRecord
        Public PaCompanyName As String
        Public PaContactName As String
        Public PaAddress1 As String
        Public PaAddress2 As String
        Public PaCity As String
        Public PaState As String
        Public PaCode As String
        Public PaCountry As String
        Public PaPhoneHome As String
        Public PaPhoneWork As String
        Public PaPhoneCell As String
        Public PaEMail As String
        Public PaWebsite As String
    End Structure

    Private MyPartyDBRec As PartyDBRecord

    Public Property PartyDBRec() As PartyDBRecord
        Get
            PartyDBRec = MyPartyDBRec
        End Get
        Set(ByVal Value As PartyDBRecord)
            MyPartyDBRec = Value
        End Set
    End Property

    Public Sub DB_PartyDBInit()
        OpenFile()
    End Sub

    Public Sub DBFileGet(ByVal RecNum As Long)
        MyPartyDBRec = GetRecord(Of PartyDBRecord)(RecNum)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec As PartyDBRecord)
        PutRecord(RecNum, Rec)
    End Sub

    Public Sub AddRec(ByVal Rec As PartyDBRecord)
        AddRecord(Rec)
    End Sub

    Public Sub DeleteRec(ByVal RecNum As Long)
        DeleteRecord(RecNum)
    End Sub
End Class
