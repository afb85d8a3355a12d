'DBSupportV8.V5DB0, part of the program's own record-file library: a collection file (.cl8). Record 1 holds the collection header (type,
'display format, sorts and totals), the items are records 3 and up, one record each.
Imports System.Collections.Generic

''' <summary>
''' Each record is read into a held copy (MyCollectHeaderDBRec or MyCollectDBRec) and written from a
''' structure the caller passes in, so a caller changes a record by getting it, editing a copy and
''' passing that copy to DBFilePut or DBFilePutHdr.
''' </summary>
Public Class V5DB0
    Inherits DBFile

    ''' <summary>
    ''' The header always sits in record 1, and item records start at 3, so neither 0 nor 1 is ever
    ''' an item number.
    ''' </summary>
    Private Const HeaderRecord As Integer = 1

    Public Structure CollectHeaderDBRecord
        Public CollectibleTypeName As String
        Public CollectType As String
        Public CollectDisplayFormat As String
        <DBArray(4)> Public CollectSortNames() As String
        <DBArray(4)> Public CollectSortNums() As Integer
        <DBArray(15)> Public CollectPars() As Double
        <DBArray(31)> Public CollectParameters() As String
        'CollectTotals(0) is the number of lots
        <DBArray(31)> Public CollectTotals() As Double
        Public CollectItems As Long
        Public CollectCost As Decimal
        Public CollectValue As Decimal
        Public CollectRealValue As Decimal
        Public ExcludeFromTotals As Boolean
    End Structure

    'One item, with the fields the import of mobile data gives it.
    Public Structure CollectDBRecord
        Public CoinID As Long
        Public Denomination As String
        Public MintName As String
        Public DesignFull As String
        Public CondName As String
        Public RN_LowNumber As String
        Public RN_HighNumber As String
        Public PurchasePrice As Decimal
        Public DatePurchased As String
        Public DateSold As Date
        Public SoldPrice As Decimal
        Public NumberSold As Integer
        Public NumberinGroup As Decimal
        Public Seller As String
        Public Coin_Set As String
        Public Good_Population As String
        Public VF20_Population As String
        Public EF40_Population As String
        Public AU50_Population As String
        Public MS63_Population As String
        Public MS65_Population As String
        Public Proof65_Deep_Population As String
        Public Proof70_Population As String
        Public FS_Population As String
        Public Markings As String
        Public DesignDescription As String
        Public Available_For_Sale As String
        Public North As String
        Public DesignVar As Long
    End Structure

    ''' <summary>
    ''' Filled only by DBFileGetHdr; AddUniqueRecord and UpdateUniqueRecord never refresh it.
    ''' </summary>
    Private MyCollectHeaderDBRec As CollectHeaderDBRecord
    ''' <summary>
    ''' Filled only by DBFileGet, so after UpdateUniqueRecord rewrites that record, this copy keeps
    ''' the old fields until DBFileGet runs again.
    ''' </summary>
    Private MyCollectDBRec As CollectDBRecord

    Public Property CollectHeaderDBRec() As CollectHeaderDBRecord
        Get
            CollectHeaderDBRec = MyCollectHeaderDBRec
        End Get
        Set(ByVal Value As CollectHeaderDBRecord)
            MyCollectHeaderDBRec = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands out a copy of the structure, so a field cannot be changed through the
    ''' property; set the whole structure instead.
    ''' </summary>
    Public Property CollectDBRec() As CollectDBRecord
        Get
            CollectDBRec = MyCollectDBRec
        End Get
        Set(ByVal Value As CollectDBRecord)
            MyCollectDBRec = Value
        End Set
    End Property

    ''' <summary>
    ''' This must run before any other call, since every Get, Put, Add and Delete here works on the
    ''' file it opens.
    ''' </summary>
    Public Sub DB_V5CB0DBInit()
        OpenFile()
    End Sub

    ''' <summary>
    ''' Reads record 1 into CollectHeaderDBRec, whatever record number the caller last used.
    ''' </summary>
    Public Sub DBFileGetHdr()
        MyCollectHeaderDBRec = GetRecord(Of CollectHeaderDBRecord)(HeaderRecord)
    End Sub

    Public Sub DBFilePutHdr(ByVal Rec As CollectHeaderDBRecord)
        PutRecord(HeaderRecord, Rec)
    End Sub

    ''' <summary>
    ''' RecNum is a file record number (3 for the first item), not a list index.
    ''' </summary>
    Public Sub DBFileGet(ByVal RecNum As Long)
        MyCollectDBRec = GetRecord(Of CollectDBRecord)(RecNum)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec As CollectDBRecord)
        PutRecord(RecNum, Rec)
    End Sub

    Public Sub AddRec(ByVal Rec As CollectDBRecord)
        AddRecord(Rec)
    End Sub

    Public Sub DeleteRec(ByVal RecNum As Long)
        DeleteRecord(RecNum)
    End Sub

    'Sets the file's record count (repair of the header's count): cuts off or adds empty records.
    Public Sub SetNumRecords(ByVal NumRecords As Long)
        SetRecordCount(NumRecords)
    End Sub

    'The record number of the item with this id, denomination, low number, grade and MS63 value whose
    'design is the full or the base design; 0 when the collection has no such item.
    Public Function IsUniqueCoinInCollection(ByVal CoinID As Long, ByVal Denomination As String, ByVal RN_LowNumber As String, _
            ByVal DesignFull As String, ByVal CondName As String, ByVal DesignBase As String, ByVal MS63_Population As String) As Long
        ' Every call reads all item records, so each AddUniqueRecord does one full pass over the
        ' collection before it adds anything.
        Dim Items As List(Of CollectDBRecord) = GetDataRecords(Of CollectDBRecord)()
        For i As Integer = 0 To Items.Count - 1
            With Items(i)
                ' Trim on both sides ignores leading and trailing spaces, so a stored " 1C "
                ' matches an argument "1C"; CoinID must be exactly equal.
                If .CoinID = CoinID And Trim(.Denomination) = Trim(Denomination) And Trim(.RN_LowNumber) = Trim(RN_LowNumber) And _
                    Trim(.CondName) = Trim(CondName) And Trim(.MS63_Population) = Trim(MS63_Population) And _
                    (Trim(.DesignFull) = Trim(DesignFull) Or Trim(.DesignFull) = Trim(DesignBase)) Then
                    ' The list index is turned into a record number by adding 3 (index 0 is record
                    ' 3), which holds only while GetDataRecords lists the items in file order; the
                    ' first match wins, so later duplicates are not found.
                    Return i + 3
                End If
            End With
        Next
        ' 0 means not found, because no item can be in record 0.
        Return 0
    End Function

    'Adds the item unless the collection already has it; True when it was added.
    Public Function AddUniqueRecord(ByVal CoinID As Long, ByVal Denomination As String, ByVal RN_LowNumber As String, _
            ByVal DesignFull As String, ByVal CondName As String, ByVal PurchasePrice As Decimal, ByVal DateSold As Date, _
            ByVal DatePurchased As String, ByVal MS63_Population As String, ByVal VF20_Population As String, _
            ByVal EF40_Population As String, ByVal AU50_Population As String, ByVal Coin_Set As String, _
            ByVal NumberinGroup As Decimal, ByVal FS_Population As String, ByVal Seller As String, ByVal NumberSold As Integer, _
            ByVal MintName As String, ByVal RN_HighNumber As String, ByVal Good_Population As String, _
            ByVal Proof65_Deep_Population As String, ByVal MS65_Population As String, ByVal Proof70_Population As String) As Boolean
        ' DesignFull is passed as both the full and the base design, so here only the same design
        ' (after trimming), together with the same id, denomination, low number, grade and MS63
        ' value, counts as an existing item.
        If IsUniqueCoinInCollection(CoinID, Denomination, RN_LowNumber, DesignFull, CondName, DesignFull, MS63_Population) > 0 Then
            Return False
        End If
        ' Fields this method does not set (Markings, DesignDescription, Available_For_Sale, North,
        ' DesignVar, SoldPrice) keep NewRecord's values; UpdateUniqueRecord is the call that fills
        ' them.
        Dim Rec As CollectDBRecord = NewRecord(Of CollectDBRecord)()
        Rec.CoinID = CoinID
        Rec.Denomination = Denomination
        Rec.RN_LowNumber = RN_LowNumber
        Rec.DesignFull = DesignFull
        Rec.CondName = CondName
        Rec.PurchasePrice = PurchasePrice
        Rec.DateSold = DateSold
        Rec.DatePurchased = DatePurchased
        Rec.MS63_Population = MS63_Population
        Rec.VF20_Population = VF20_Population
        Rec.EF40_Population = EF40_Population
        Rec.AU50_Population = AU50_Population
        Rec.Coin_Set = Coin_Set
        Rec.NumberinGroup = NumberinGroup
        Rec.FS_Population = FS_Population
        Rec.Seller = Seller
        Rec.NumberSold = NumberSold
        Rec.MintName = MintName
        Rec.RN_HighNumber = RN_HighNumber
        Rec.Good_Population = Good_Population
        Rec.Proof65_Deep_Population = Proof65_Deep_Population
        Rec.MS65_Population = MS65_Population
        Rec.Proof70_Population = Proof70_Population
        ' The new record number is not returned; IsUniqueCoinInCollection with the same key finds
        ' it.
        AddRecord(Rec)
        Return True
    End Function

    'Writes the purchase, sale and description fields into item record RecNum.
    Public Function UpdateUniqueRecord(ByVal RecNum As Long, ByVal PurchasePrice As Decimal, ByVal DateSold As Date, _
            ByVal DatePurchased As String, ByVal MS63_Population As String, ByVal VF20_Population As String, _
            ByVal EF40_Population As String, ByVal AU50_Population As String, ByVal Coin_Set As String, _
            ByVal NumberinGroup As Decimal, ByVal FS_Population As String, ByVal Seller As String, ByVal NumberSold As Integer, _
            ByVal Markings As String, ByVal DesignDescription As String, ByVal Available_For_Sale As String, _
            ByVal North As String, ByVal DesignVar As Long, ByVal SoldPrice As Decimal) As Boolean
        ' This is a read, change and write: id, denomination, mint, design, grade, serial numbers
        ' and the Good, MS65 and Proof populations keep their stored values. RecNum should be a
        ' nonzero result of IsUniqueCoinInCollection.
        Dim Rec As CollectDBRecord = GetRecord(Of CollectDBRecord)(RecNum)
        Rec.PurchasePrice = PurchasePrice
        Rec.DateSold = DateSold
        Rec.DatePurchased = DatePurchased
        Rec.MS63_Population = MS63_Population
        Rec.VF20_Population = VF20_Population
        Rec.EF40_Population = EF40_Population
        Rec.AU50_Population = AU50_Population
        Rec.Coin_Set = Coin_Set
        Rec.NumberinGroup = NumberinGroup
        Rec.FS_Population = FS_Population
        Rec.Seller = Seller
        Rec.NumberSold = NumberSold
        Rec.Markings = Markings
        Rec.DesignDescription = DesignDescription
        Rec.Available_For_Sale = Available_For_Sale
        Rec.North = North
        Rec.DesignVar = DesignVar
        Rec.SoldPrice = SoldPrice
        PutRecord(RecNum, Rec)
        ' The result is True on every path, so it tells the caller nothing about the write.
        Return True
    End Function
End Class
