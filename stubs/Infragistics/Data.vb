' Stand-in for the Infragistics data source and grid (Infragistics.Win.UltraWinDataSource and
' Infragistics.Win.UltraWinGrid) as the forms of CollectAsst8 and UserPreferences use them, written
' from those callers only. An UltraDataSource is one band of named columns and rows of cell values;
' the controls bound to it (UltraComboEditor, UltraCombo, UltraGrid) follow its changes. Grid
' layout settings are plain properties.

Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinDataSource

    Public Class UltraDataSource
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>Raised after any change of columns, rows or cell values.</summary>
        Friend Event DataChanged As EventHandler

        Public Sub New()
            Band = New UltraDataBand(Me)
            Rows = New UltraDataRowsCollection(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Band As UltraDataBand
        Public ReadOnly Property Rows As UltraDataRowsCollection

        Friend Sub OnDataChanged()
            RaiseEvent DataChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Fills a list with one column (the named one, else the first) of the rows.</summary>
        Friend Shared Sub FillList(ByVal box As ComboBox, ByVal source As UltraDataSource, ByVal member As String)
            Dim keep As String = box.Text
            box.BeginUpdate()
            box.Items.Clear()
            If source IsNot Nothing AndAlso source.Band.Columns.Count > 0 Then
                Dim column As Integer = Math.Max(0, source.Band.Columns.IndexOf(member))
                For row As Integer = 0 To source.Rows.Count - 1
                    Dim value As Object = source.Rows(row).GetCellValue(column)
                    box.Items.Add(If(value Is Nothing, "", value.ToString()))
                Next
            End If
            box.EndUpdate()
            box.Text = keep
        End Sub

        Private Sub BeginInitSource() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitSource() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraDataBand
        Private ReadOnly MySource As UltraDataSource

        Friend Sub New(ByVal source As UltraDataSource)
            MySource = source
            Columns = New UltraDataColumnsCollection(source)
        End Sub

        Public ReadOnly Property Columns As UltraDataColumnsCollection

        ''' <summary>Removes all columns, and with them all rows.</summary>
        Public Sub Reset()
            MySource.Rows.Clear()
            Columns.Clear()
        End Sub
    End Class

    Public Class UltraDataColumn
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key As String
        Public Property DataType As Type = GetType(String)
    End Class

    Public Class UltraDataColumnsCollection
        Private ReadOnly MySource As UltraDataSource
        Private ReadOnly MyColumns As New List(Of UltraDataColumn)

        Friend Sub New(ByVal source As UltraDataSource)
            MySource = source
        End Sub

        Public Function Add(ByVal key As String) As UltraDataColumn
            Dim column As New UltraDataColumn(key)
            MyColumns.Add(column)
            MySource.OnDataChanged()
            Return column
        End Function

        Public Sub AddRange(ByVal columns As Object())
            For Each column As UltraDataColumn In columns
                MyColumns.Add(column)
            Next
            MySource.OnDataChanged()
        End Sub

        Friend Sub Clear()
            MyColumns.Clear()
            MySource.OnDataChanged()
        End Sub

        Friend Function IndexOf(ByVal key As String) As Integer
            Return MyColumns.FindIndex(Function(column) String.Equals(column.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Friend ReadOnly Property Count As Integer
            Get
                Return MyColumns.Count
            End Get
        End Property

        Friend ReadOnly Property Item(ByVal index As Integer) As UltraDataColumn
            Get
                Return MyColumns(index)
            End Get
        End Property
    End Class

    ''' <summary>One row; cell values are kept by column key.</summary>
    Public Class UltraDataRow
        Private ReadOnly MyValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend Source As UltraDataSource

        Friend Sub New()
        End Sub

        ''' <summary>A row from pairs of column key and value.</summary>
        Public Sub New(ByVal keysAndValues As Object())
            For index As Integer = 0 To keysAndValues.Length - 2 Step 2
                MyValues(CStr(keysAndValues(index))) = keysAndValues(index + 1)
            Next
        End Sub

        Public Function GetCellValue(ByVal column As Integer) As Object
            Return Item(Source.Band.Columns.Item(column).Key)
        End Function

        Public Sub SetCellValue(ByVal column As Integer, ByVal value As Object)
            Item(Source.Band.Columns.Item(column).Key) = value
        End Sub

        Default Public Property Item(ByVal columnKey As String) As Object
            Get
                Dim value As Object = Nothing
                MyValues.TryGetValue(columnKey, value)
                Return value
            End Get
            Set(ByVal value As Object)
                MyValues(columnKey) = value
                If Source IsNot Nothing Then Source.OnDataChanged()
            End Set
        End Property
    End Class

    Public Class UltraDataRowsCollection
        Private ReadOnly MySource As UltraDataSource
        Private ReadOnly MyRows As New List(Of UltraDataRow)

        Friend Sub New(ByVal source As UltraDataSource)
            MySource = source
        End Sub

        Public Function Add() As UltraDataRow
            Dim row As New UltraDataRow With {.Source = MySource}
            MyRows.Add(row)
            MySource.OnDataChanged()
            Return row
        End Function

        Public Sub AddRange(ByVal rows As Object())
            For Each row As UltraDataRow In rows
                row.Source = MySource
                MyRows.Add(row)
            Next
            MySource.OnDataChanged()
        End Sub

        Public Sub Clear()
            MyRows.Clear()
            MySource.OnDataChanged()
        End Sub

        ''' <summary>Drops rows from the end or adds empty ones until there are count rows.</summary>
        Public Sub SetCount(ByVal count As Integer)
            If count < MyRows.Count Then MyRows.RemoveRange(count, MyRows.Count - count)
            While MyRows.Count < count
                MyRows.Add(New UltraDataRow With {.Source = MySource})
            End While
            MySource.OnDataChanged()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return MyRows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraDataRow
            Get
                Return MyRows(index)
            End Get
        End Property
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinGrid

    Public Enum CellClickAction
        EditAndSelectText
    End Enum

    Public Enum HeaderClickAction
        SortMulti
    End Enum

    Public Enum ScrollBounds
        ScrollToFill
    End Enum

    Public Enum ScrollStyle
        Immediate
    End Enum

    Public Enum ViewStyleBand
        OutlookGroupBy
    End Enum

    ''' <summary>
    ''' Every setting here is only stored; nothing in this stub reads it, so it never changes how
    ''' the grid or combo draws or behaves, unlike the library's DisplayLayout, which drives both.
    ''' </summary>
    Public Class UltraGridLayout
        Public Property Appearance As Appearance
        Public ReadOnly Property BandsSerializer As New List(Of UltraGridBand)
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public ReadOnly Property Override As New UltraGridOverride
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
    End Class

    Public Class GroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property PromptAppearance As Appearance
    End Class

    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowAppearance As Appearance
        Public Property RowSelectors As DefaultableBoolean
        Public Property TemplateAddRowAppearance As Appearance
    End Class

    ''' <summary>Layout description of a band; the data itself comes from the bound source.</summary>
    Public Class UltraGridBand
        ''' <summary>
        ''' The key and parent index are ignored, so a band made here carries no Key, unlike the
        ''' library's UltraGridBand, which keeps its key.
        ''' </summary>
        Public Sub New(ByVal key As String, ByVal parentIndex As Integer)
        End Sub

        Public ReadOnly Property Columns As New List(Of Object)
    End Class

    Public Class UltraGridColumn
        ''' <summary>
        ''' The key is ignored, so the column has no Key, unlike the library's UltraGridColumn,
        ''' which exposes it.
        ''' </summary>
        Public Sub New(ByVal key As String)
        End Sub

        Public Property AutoCompleteMode As AutoCompleteMode
        Public ReadOnly Property Header As New ColumnHeader
    End Class

    Public Class ColumnHeader
        Public Property VisiblePosition As Integer
    End Class

    Public Class CheckedListSettings
        Public Property CheckStateMember As String
    End Class

    ''' <summary>A row of an UltraCombo's list.</summary>
    Public Class UltraGridRow
        Friend Sub New(ByVal index As Integer)
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer
    End Class

    Public Class RowsCollection
        Private ReadOnly MyOwner As ComboBox

        Friend Sub New(ByVal owner As ComboBox)
            MyOwner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                If index < 0 OrElse index >= MyOwner.Items.Count Then Throw New ArgumentOutOfRangeException("index")
                Return New UltraGridRow(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A grid showing the columns and rows of the UltraDataSource it is bound to; edits go back
    ''' into the source.
    ''' </summary>
    Public Class UltraGrid
        Inherits DataGridView
        Private MySource As UltraWinDataSource.UltraDataSource

        ''' <summary>
        ''' In this stub the grid is a DataGridView in virtual mode that asks the bound source for
        ''' each cell as it is drawn. The library's UltraGrid is its own control and does not derive
        ''' from DataGridView.
        ''' </summary>
        Public Sub New()
            VirtualMode = True
            AllowUserToAddRows = False
            RowHeadersVisible = False
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return MySource
            End Get
            Set(ByVal value As Object)
                If MySource IsNot Nothing Then RemoveHandler MySource.DataChanged, AddressOf Source_DataChanged
                MySource = TryCast(value, UltraWinDataSource.UltraDataSource)
                If MySource IsNot Nothing Then AddHandler MySource.DataChanged, AddressOf Source_DataChanged
                Source_DataChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' DataMember is stored but never read, so the grid always shows the one band of its
        ''' source, unlike the library, which uses it to choose the member to bind.
        ''' </summary>
        Public Shadows Property DataMember As String
        Public ReadOnly Property DisplayLayout As New UltraGridLayout

        Private Sub Source_DataChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim columnCount As Integer = 0
            Dim rowCount As Integer = 0
            If MySource IsNot Nothing Then
                columnCount = MySource.Band.Columns.Count
                If columnCount > 0 Then rowCount = MySource.Rows.Count
            End If
            If rowCount < Me.RowCount Then Me.RowCount = rowCount
            If columnCount <> Me.ColumnCount Then
                Me.ColumnCount = columnCount
                For column As Integer = 0 To columnCount - 1
                    Columns(column).HeaderText = MySource.Band.Columns.Item(column).Key
                Next
            End If
            If rowCount <> Me.RowCount Then Me.RowCount = rowCount
            Invalidate()
        End Sub

        Protected Overrides Sub OnCellValueNeeded(ByVal e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            If MySource IsNot Nothing AndAlso e.RowIndex < MySource.Rows.Count AndAlso e.ColumnIndex < MySource.Band.Columns.Count Then
                e.Value = MySource.Rows(e.RowIndex).GetCellValue(e.ColumnIndex)
            End If
        End Sub

        Protected Overrides Sub OnCellValuePushed(ByVal e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            If MySource IsNot Nothing AndAlso e.RowIndex < MySource.Rows.Count Then
                MySource.Rows(e.RowIndex).SetCellValue(e.ColumnIndex, e.Value)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down list showing the first column of the rows of the UltraDataSource it is bound
    ''' to; Rows(i) and SelectedRow stand for those rows.
    ''' </summary>
    Public Class UltraCombo
        Inherits ComboBox
        Implements ISupportInitialize
        Private MySource As UltraWinDataSource.UltraDataSource

        Public Sub New()
            Rows = New RowsCollection(Me)
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return MySource
            End Get
            Set(ByVal value As Object)
                If MySource IsNot Nothing Then RemoveHandler MySource.DataChanged, AddressOf Source_DataChanged
                MySource = TryCast(value, UltraWinDataSource.UltraDataSource)
                If MySource IsNot Nothing Then AddHandler MySource.DataChanged, AddressOf Source_DataChanged
                Source_DataChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property Rows As RowsCollection

        Public Property SelectedRow As UltraGridRow
            Get
                If SelectedIndex < 0 Then Return Nothing
                Return Rows(SelectedIndex)
            End Get
            Set(ByVal value As UltraGridRow)
                SelectedIndex = If(value Is Nothing, -1, value.Index)
            End Set
        End Property

        Public ReadOnly Property CheckedListSettings As New CheckedListSettings
        Public ReadOnly Property DisplayLayout As New UltraGridLayout
        Public Property PreferredDropDownSize As Size

        Private Sub Source_DataChanged(ByVal sender As Object, ByVal e As EventArgs)
            ' The empty member means the list always shows the first column as plain text, unlike
            ' the library's UltraCombo, which drops down a grid of all columns and shows its
            ' DisplayMember.
            UltraWinDataSource.UltraDataSource.FillList(Me, MySource, "")
        End Sub

        Private Sub BeginInitCombo() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitCombo() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
