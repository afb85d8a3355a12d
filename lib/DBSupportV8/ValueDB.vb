'DBSupportV8.ValueDB, part of the program's own record-file library: the market values of the standard database, read from
'MainDir\StdDB\<database folder of CurrentCollectible>\values\<ValueYear>\<FileName><FileExt>, one
'value record per item from record 3. The value files ship with the value updates; nothing here
'writes them.
Imports System.Collections.Generic
Imports System.IO

Public Class ValueDB
    Inherits DBFile

    Public Structure ValueDBRecord
        Public ValueID As Long
        'The last quarter (1 to 4) of ValueYear that the values cover
        Public ValueLatestQuarter As Integer
    End Structure

    Private MyCurrentCollectible As String
    Private MyValueYear As Long
    Private MyValueDBRec As ValueDBRecord

    Public Property CurrentCollectible() As String
        Get
            CurrentCollectible = MyCurrentCollectible
        End Get
        Set(ByVal Value As String)
            MyCurrentCollectible = Value
        End Set
    End Property

    Public Property ValueYear() As Long
        Get
            ValueYear = MyValueYear
        End Get
        Set(ByVal Value As Long)
            MyValueYear = Value
        End Set
    End Property

    Public Property ValueDBRec() As ValueDBRecord
        Get
            ValueDBRec = MyValueDBRec
        End Get
        Set(ByVal Value As ValueDBRecord)
            MyValueDBRec = Value
        End Set
    End Property

    'The file depends on CurrentCollectible and ValueYear, which are set after this call, so the
    'file is only opened by DBGetValue.
    Public Sub DB_ValueDBInit()
        MyValueDBRec = NewRecord(Of ValueDBRecord)()
    End Sub

    Protected Overrides ReadOnly Property FilePath() As String
        Get
            Dim Folder As String = MyCurrentCollectible
            If MyCurrentCollectible = "Coin" Then Folder = "United States Coin"
            Return MainDir & "StdDB\" & Folder & "\values\" & CStr(MyValueYear) & "\" & FileName & FileExt
        End Get
    End Property

    'Fills ValueDBRec with the value record of item ItemID; an empty record when the value file or
    'the item is not there. The item is found by its id alone; the other arguments select among its
    'values and are not needed for that.
    Public Sub DBGetValue(ByVal ItemID As Long, ByVal Grade As String, ByVal Mint As String, ByVal Denomination As String, _
            ByVal Variety As String, ByVal Designation As String, ByVal ValueSource As String, ByVal Certified As Boolean)
        MyValueDBRec = NewRecord(Of ValueDBRecord)()
        If Not File.Exists(FilePath) Then Exit Sub
        For Each Rec As ValueDBRecord In GetDataRecords(Of ValueDBRecord)()
            If Rec.ValueID = ItemID Then
                MyValueDBRec = Rec
                Exit Sub
            End If
        Next
    End Sub
End Class
