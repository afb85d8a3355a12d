'DBSupportV8.ComboDB, part of the program's own record-file library: a choice list (Combos\[<folder>\]<name>.cb8). Each record from 3 holds up
'to 65 choices, ComboDesc(0 to ComboNumFilled) with their values; a linked list keeps one record per
'parent choice (ComboParentDesc).
Public Class ComboDB
    Inherits DBFile

    Public Structure ComboDBRecord
        Public ComboType As String
        Public ComboNumFilled As Integer
        Public ComboExtra As String
        Public ComboParentDesc As String
        <DBArray(64)> Public ComboDesc() As String
        <DBArray(64)> Public ComboValue() As Double
    End Structure

    Private MyComboDBRec As ComboDBRecord

    Public Property ComboDBRec() As ComboDBRecord
        Get
            ComboDBRec = MyComboDBRec
        End Get
        Set(ByVal Value As ComboDBRecord)
            MyComboDBRec = Value
        End Set
    End Property

    Public Sub DB_ComboDBInit()
        OpenFile()
    End Sub

    Public Sub DBFileGet(ByVal RecNum As Long)
        MyComboDBRec = GetRecord(Of ComboDBRecord)(RecNum)
    End Sub

    Public Sub DBFilePut(ByVal RecNum As Long, ByVal Rec As ComboDBRecord)
        PutRecord(RecNum, Rec)
    End Sub

    Public Sub AddRec(ByVal Rec As ComboDBRecord)
        AddRecord(Rec)
    End Sub

    Public Sub DeleteRec(ByVal RecNum As Long)
        DeleteRecord(RecNum)
    End Sub
End Class
