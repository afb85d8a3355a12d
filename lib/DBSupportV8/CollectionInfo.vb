'DBSupportV8.CollectionInfo, part of the program's own record-file library: the collections of the current group with their totals,
'handed to the collection windows. Entries are kept from index 1; index 0 stays unused.
Public Structure CollectionInfo
    Public CollCount As Integer
    Public CollNames() As String
    Public CollSelected() As Boolean
    Public CollTotalCost() As Decimal
    Public CollTotalItems() As Long
    Public CollTotalValues() As Decimal
    Public CollTotalRealValues() As Decimal
End Structure
