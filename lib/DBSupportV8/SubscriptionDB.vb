'DBSupportV8.SubscriptionDB, part of the program's own record-file library: the update subscriptions (MyData\AutoUpdates.ms8), one record
'per subscription year from record 3.
Public Class SubscriptionDB
    Inherits DBFile

    Public Structure SubscriptionDBRecord
        Public SubRecActive As Boolean
        Public SubCustomerID As Long
        Public SubThisYear As Long
        Public SubStartQuarter As Integer
        Public SubEndQuarter As Integer
        Public SubURL As String
        Public SubURLThisYear As String
        'One entry per update component (coins, paper money, the market values of each quarter ...)
        <DBArray(24)> Public SubComponent() As Boolean
        <DBArray(24)> Public SubComponentNeverUpdated() As Boolean
        <DBArray(24)> Public SubComponentLastUpdate() As Date
        <DBArray(64)> Public SubComponentURL() As String
    End Structure

    Private MySubscriptionDBRec As SubscriptionDBRecord

    Public Property SubscriptionDBRec() As SubscriptionDBRecord
        Get
            SubscriptionDBRec = MySubscriptionDBRec
        End Get
        Set(ByVal Value As SubscriptionDBRecord)
            MySubscriptionDBRec = Value
        End Set
    End Property

    Public Sub DB_SubscriptionDBInit()
        OpenFile()
    End Sub

    Public Sub DBFileGet(ByVal RecNum As Long)
        MySubscriptionDBRec = GetRecord(Of SubscriptionDBRecord)(RecNum)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec As SubscriptionDBRecord)
        PutRecord(RecNum, Rec)
    End Sub

    Public Sub AddRec(ByVal Rec As SubscriptionDBRecord)
        AddRecord(Rec)
    End Sub

    Public Sub DeleteRec(ByVal RecNum As Long)
        DeleteRecord(RecNum)
    End Sub
End Class
