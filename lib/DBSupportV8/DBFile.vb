'The program's own record-file library DBSupportV8, written from its callers. This file is the storage that every class of the library shares.
'
'A record file is plain text, one block per record, each block headed by its record number:
'
'   [0]
'   FileType=Defaults
'   [1]
'   [2]
'   [3]
'   DefUserName=Main
'   DefAltVal(3)=False|False|False|False
'
'Records 0 to 2 are the file's own (record 0 names the class that made the file; V5DB0 keeps its
'collection header in record 1); data records start at 3. Each line of a block is one public field
'of the record structure, Name=value, in declaration order. Arrays carry their upper bounds like a
'ReDim, Name(16)= or Name(7,3)=, with the elements separated by "|" (a 2-D array row by row).
'Text keeps backslashes as they are; only %, |, CR and LF are written as %25, %7C, %0D and %0A.
'Numbers and dates are written in the invariant culture, dates as yyyy-MM-dd HH:mm:ss.
'A field missing from a block keeps its empty value and a name the structure lacks is skipped, so a
'file written with fewer or other fields still reads. Every call reads the file afresh and every
'change rewrites it, so several objects on the same file always see each other's changes.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Reflection

'The file's record count, records 0 to 2 included.
Public Structure DBInfoRecord
    Public DBNumRecords As Long
End Structure

'The upper bounds an array field of a record gets when a record is read (at least these, more when
'the file holds more), so a record read from the file always has its arrays.
<AttributeUsage(AttributeTargets.Field)> _
Friend Class DBArrayAttribute
    Inherits Attribute
    Public ReadOnly UpperBounds() As Integer
    Public Sub New(ByVal ParamArray UpperBounds() As Integer)
        Me.UpperBounds = UpperBounds
    End Sub
End Class

Public MustInherit Class DBFile
    Private MyMainDir As String
    Private MyFileName As String
    Private MyFileExt As String

    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Public Property MainDir() As String
        Get
            MainDir = MyMainDir
        End Get
        Set(ByVal Value As String)
            MyMainDir = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            FileName = MyFileName
        End Get
        Set(ByVal Value As String)
            MyFileName = Value
        End Set
    End Property

    Public Property FileExt() As String
        Get
            FileExt = MyFileExt
        End Get
        Set(ByVal Value As String)
            MyFileExt = Value
        End Set
    End Property

    'Counts the records the file holds now; 0 when there is no file.
    Public ReadOnly Property DBInfo() As DBInfoRecord
        Get
            Dim Info As DBInfoRecord
            If File.Exists(FilePath) Then Info.DBNumRecords = ReadFile().Count
            Return Info
        End Get
    End Property

    Protected Overridable ReadOnly Property FilePath() As String
        Get
            Return MyMainDir & MyFileName & MyFileExt
        End Get
    End Property

    'Creates the file with its own records 0 to 2 when it is absent.
    Protected Sub OpenFile()
        If File.Exists(FilePath) Then Exit Sub
        Dim Recs As New List(Of List(Of String))
        Recs.Add(New List(Of String)(New String() {"FileType=" & Me.GetType().Name}))
        Recs.Add(New List(Of String))
        Recs.Add(New List(Of String))
        WriteFile(Recs)
    End Sub

    'A record with empty fields and its arrays at their sizes.
    Protected Shared Function NewRecord(Of T As Structure)() As T
        Return ParseRecord(Of T)(New List(Of String), New T)
    End Function

    'Record RecNum of the file; an empty record when the file has no such record.
    Protected Function GetRecord(Of T As Structure)(ByVal RecNum As Long) As T
        Dim Recs As List(Of List(Of String)) = ReadFile()
        If RecNum >= 0 And RecNum < Recs.Count Then Return ParseRecord(Of T)(Recs(CInt(RecNum)), New T)
        Return NewRecord(Of T)()
    End Function

    'Every data record of the file (from 3), in order.
    Protected Function GetDataRecords(Of T As Structure)() As List(Of T)
        Dim Result As New List(Of T)
        Dim Recs As List(Of List(Of String)) = ReadFile()
        For i As Integer = 3 To Recs.Count - 1
            Result.Add(ParseRecord(Of T)(Recs(i), New T))
        Next
        Return Result
    End Function

    'Writes record RecNum; a file that is shorter gets empty records up to it.
    Protected Sub PutRecord(ByVal RecNum As Long, ByVal Rec As Object)
        Dim Recs As List(Of List(Of String)) = ReadFile()
        Do While Recs.Count <= RecNum
            Recs.Add(New List(Of String))
        Loop
        Recs(CInt(RecNum)) = RecordLines(Rec)
        WriteFile(Recs)
    End Sub

    Protected Sub AddRecord(ByVal Rec As Object)
        Dim Recs As List(Of List(Of String)) = ReadFile()
        Recs.Add(RecordLines(Rec))
        WriteFile(Recs)
    End Sub

    'Removes record RecNum; the records after it move down by one.
    Protected Sub DeleteRecord(ByVal RecNum As Long)
        Dim Recs As List(Of List(Of String)) = ReadFile()
        Recs.RemoveAt(CInt(RecNum))
        WriteFile(Recs)
    End Sub

    'Cuts the file to NumRecords records or fills it up with empty ones (never below records 0 to 2).
    Protected Sub SetRecordCount(ByVal NumRecords As Long)
        Dim Recs As List(Of List(Of String)) = ReadFile()
        Dim Count As Integer = CInt(Math.Max(NumRecords, 3))
        Do While Recs.Count > Count
            Recs.RemoveAt(Recs.Count - 1)
        Loop
        Do While Recs.Count < Count
            Recs.Add(New List(Of String))
        Loop
        WriteFile(Recs)
    End Sub

    'The data records (from 3) of another file of the same format, each read over Base, so that the
    'fields the other file lacks keep the values of Base.
    Protected Shared Function ReadDataRecordsOf(Of T As Structure)(ByVal Path As String, ByVal Base As T) As List(Of T)
        Dim Result As New List(Of T)
        Dim Recs As List(Of List(Of String)) = ReadBlocks(Path)
        For i As Integer = 3 To Recs.Count - 1
            Result.Add(ParseRecord(Of T)(Recs(i), Base))
        Next
        Return Result
    End Function

#Region "Text form"
    Private Function ReadFile() As List(Of List(Of String))
        Return ReadBlocks(FilePath)
    End Function

    Private Shared Function ReadBlocks(ByVal Path As String) As List(Of List(Of String))
        Dim Recs As New List(Of List(Of String))
        For Each Line As String In File.ReadAllLines(Path)
            If Line.Trim().StartsWith("[") And Line.Trim().EndsWith("]") Then
                Recs.Add(New List(Of String))
            ElseIf Recs.Count > 0 And Line <> "" Then
                Recs(Recs.Count - 1).Add(Line)
            End If
        Next
        Return Recs
    End Function

    Private Sub WriteFile(ByVal Recs As List(Of List(Of String)))
        Dim Lines As New List(Of String)
        For i As Integer = 0 To Recs.Count - 1
            Lines.Add("[" & i & "]")
            Lines.AddRange(Recs(i))
        Next
        File.WriteAllLines(FilePath, Lines.ToArray())
    End Sub

    Private Shared Function RecordLines(ByVal Rec As Object) As List(Of String)
        Dim Lines As New List(Of String)
        For Each Field As FieldInfo In Rec.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
            Dim Value As Object = Field.GetValue(Rec)
            If Not Field.FieldType.IsArray Then
                Lines.Add(Field.Name & "=" & ValueText(Value))
            ElseIf Value IsNot Nothing Then
                Dim Arr As Array = DirectCast(Value, Array)
                Dim Bounds As New List(Of String)
                For d As Integer = 0 To Arr.Rank - 1
                    Bounds.Add(CStr(Arr.GetUpperBound(d)))
                Next
                Dim Items As New List(Of String)
                For Each Item As Object In Arr
                    Items.Add(ValueText(Item))
                Next
                Lines.Add(Field.Name & "(" & String.Join(",", Bounds.ToArray()) & ")=" & String.Join("|", Items.ToArray()))
            End If
        Next
        Return Lines
    End Function

    Private Shared Function ParseRecord(Of T As Structure)(ByVal Lines As List(Of String), ByVal Base As T) As T
        'A ValueType variable, not Object: VB copies a boxed structure passed on from an Object variable,
        'and SetValue would then change the copy.
        Dim Rec As ValueType = Base
        Dim Stored As New Dictionary(Of String, String)
        For Each Line As String In Lines
            Dim Eq As Integer = Line.IndexOf("="c)
            If Eq > 0 Then Stored(Line.Substring(0, Eq)) = Line.Substring(Eq + 1)
        Next
        For Each Field As FieldInfo In GetType(T).GetFields(BindingFlags.Public Or BindingFlags.Instance)
            If Field.FieldType.IsArray Then
                Dim StoredBounds() As Integer = Nothing
                Dim Text As String = Nothing
                For Each Key As String In Stored.Keys
                    If Key.StartsWith(Field.Name & "(") And Key.EndsWith(")") Then
                        StoredBounds = Array.ConvertAll(Key.Substring(Field.Name.Length + 1, Key.Length - Field.Name.Length - 2).Split(","c), AddressOf Integer.Parse)
                        Text = Stored(Key)
                    End If
                Next
                If StoredBounds IsNot Nothing Then
                    Field.SetValue(Rec, ArrayValue(Field, StoredBounds, Text))
                ElseIf Field.GetValue(Rec) Is Nothing AndAlso Field.IsDefined(GetType(DBArrayAttribute), False) Then
                    Field.SetValue(Rec, ArrayValue(Field, Nothing, Nothing))
                End If
            ElseIf Stored.ContainsKey(Field.Name) Then
                Field.SetValue(Rec, TextValue(Field.FieldType, Stored(Field.Name)))
            End If
        Next
        Return DirectCast(Rec, T)
    End Function

    'An array of the field's element type with the stored bounds, at least those of the field's
    'DBArray, filled with the stored elements (row by row for 2-D).
    Private Shared Function ArrayValue(ByVal Field As FieldInfo, ByVal StoredBounds() As Integer, ByVal Text As String) As Array
        Dim ElementType As Type = Field.FieldType.GetElementType()
        Dim Rank As Integer = Field.FieldType.GetArrayRank()
        Dim Lengths(Rank - 1) As Integer
        Dim Attr As DBArrayAttribute = CType(Attribute.GetCustomAttribute(Field, GetType(DBArrayAttribute)), DBArrayAttribute)
        For d As Integer = 0 To Rank - 1
            Lengths(d) = 0
            If StoredBounds IsNot Nothing Then Lengths(d) = StoredBounds(d) + 1
            If Attr IsNot Nothing Then Lengths(d) = Math.Max(Lengths(d), Attr.UpperBounds(d) + 1)
        Next
        Dim Arr As Array = Array.CreateInstance(ElementType, Lengths)
        If StoredBounds Is Nothing Then Return Arr
        Dim Items() As String = Text.Split("|"c)
        If Rank = 1 Then
            For i As Integer = 0 To Math.Min(Items.Length, StoredBounds(0) + 1) - 1
                Arr.SetValue(TextValue(ElementType, Items(i)), i)
            Next
        Else
            Dim k As Integer = 0
            For i As Integer = 0 To StoredBounds(0)
                For j As Integer = 0 To StoredBounds(1)
                    If k < Items.Length Then Arr.SetValue(TextValue(ElementType, Items(k)), i, j)
                    k += 1
                Next
            Next
        End If
        Return Arr
    End Function

    Private Shared Function ValueText(ByVal Value As Object) As String
        If Value Is Nothing Then Return ""
        If TypeOf Value Is String Then
            Return CStr(Value).Replace("%", "%25").Replace("|", "%7C").Replace(vbCr, "%0D").Replace(vbLf, "%0A")
        End If
        If TypeOf Value Is Date Then Return CDate(Value).ToString("yyyy-MM-dd HH:mm:ss", Inv)
        If TypeOf Value Is Double Then Return CDbl(Value).ToString("R", Inv)
        If TypeOf Value Is Single Then Return CSng(Value).ToString("R", Inv)
        Return Convert.ToString(Value, Inv)
    End Function

    Private Shared Function TextValue(ByVal ValueType As Type, ByVal Text As String) As Object
        If ValueType Is GetType(String) Then
            Return Text.Replace("%7C", "|").Replace("%0D", vbCr).Replace("%0A", vbLf).Replace("%25", "%")
        End If
        If Text = "" Then Return Activator.CreateInstance(ValueType)
        If ValueType Is GetType(Date) Then Return Date.Parse(Text, Inv)
        Return Convert.ChangeType(Text, ValueType, Inv)
    End Function
#End Region
End Class
