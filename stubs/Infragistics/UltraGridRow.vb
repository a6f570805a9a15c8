' Stand-in for the Infragistics grid rows and cells: a row wraps one item of the bound list
' (a DataRowView for a DataTable or DataView) and its cells read and write that item's fields.
Imports System.Collections
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

    Public Class RowsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGrid
        Private ReadOnly _band As UltraGridBand
        Private ReadOnly _list As IList
        Private _items As List(Of UltraGridRow)
        Private _byItem As New Dictionary(Of Object, UltraGridRow)

        Friend Sub New(grid As UltraGrid, band As UltraGridBand, list As IList)
            _grid = grid
            _band = band
            _list = list
        End Sub

        ''' <summary>The list changed: the rows are read again on next use.</summary>
        Friend Sub Invalidate()
            _items = Nothing
        End Sub

        ''' <summary>The rows in list order. A row keeps its identity while its data item stays in
        ''' the list; rows met for the first time raise the grid's InitializeRow.</summary>
        Friend ReadOnly Property Items As List(Of UltraGridRow)
            Get
                If _items Is Nothing Then Build()
                Return _items
            End Get
        End Property

        Private Sub Build()
            Dim fresh As New List(Of UltraGridRow)
            Dim added As New List(Of UltraGridRow)
            Dim map As New Dictionary(Of Object, UltraGridRow)
            If _list IsNot Nothing Then
                For i = 0 To _list.Count - 1
                    Dim item = _list(i)
                    Dim key = KeyOf(item)
                    Dim row As UltraGridRow = Nothing
                    If key Is Nothing OrElse Not _byItem.TryGetValue(key, row) Then
                        row = New UltraGridRow(_grid, _band, Me)
                        added.Add(row)
                    End If
                    row.ListObject = item
                    row.SetIndex(i)
                    fresh.Add(row)
                    If key IsNot Nothing Then map(key) = row
                Next
            End If
            _items = fresh
            _byItem = map
            For Each row In added
                _grid.OnRowInitialized(row)
            Next
        End Sub

        Friend Shared Function KeyOf(item As Object) As Object
            Dim drv = TryCast(item, DataRowView)
            If drv IsNot Nothing Then Return drv.Row
            Return item
        End Function

        Friend Function FindByItem(item As Object) As UltraGridRow
            Dim key = KeyOf(item)
            If key Is Nothing Then Return Nothing
            Dim unused = Items
            Dim row As UltraGridRow = Nothing
            _byItem.TryGetValue(key, row)
            Return row
        End Function

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return Items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As RowEnumerator
            Return New RowEnumerator(Items)
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' <summary>Marks every row (and, when recursive, every child row) expanded.</summary>
        Public Sub ExpandAll(recursive As Boolean)
            SetExpanded(True, recursive)
        End Sub

        Public Sub CollapseAll(recursive As Boolean)
            SetExpanded(False, recursive)
        End Sub

        Private Sub SetExpanded(value As Boolean, recursive As Boolean)
            For Each r In Items
                r.Expanded = value
                If recursive Then
                    For Each child In r.ChildRowCollections()
                        child.SetExpanded(value, True)
                    Next
                End If
            Next
        End Sub
    End Class

    ''' <summary>Walks a copy of the rows, so the rows may change while it is used.</summary>
    Public Class RowEnumerator
        Implements IEnumerator
        Private ReadOnly _items As List(Of UltraGridRow)
        Private _pos As Integer = -1

        Friend Sub New(items As List(Of UltraGridRow))
            _items = New List(Of UltraGridRow)(items)
        End Sub

        Public ReadOnly Property Current As UltraGridRow
            Get
                Return _items(_pos)
            End Get
        End Property

        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _pos += 1
            Return _pos < _items.Count
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _pos = -1
        End Sub
    End Class

    Public Class UltraGridRow
        Private ReadOnly _grid As UltraGrid
        Private ReadOnly _parent As RowsCollection
        Private _index As Integer
        Private _selected As Boolean
        Private _children As List(Of RowsCollection)
        Friend ReadOnly UnboundValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(grid As UltraGrid, band As UltraGridBand, parent As RowsCollection)
            _grid = grid
            Me.Band = band
            _parent = parent
            Cells = New CellsCollection(Me)
        End Sub

        ''' <summary>The data item the row shows (a DataRowView when bound to a DataTable/DataView).</summary>
        Friend Property ListObject As Object
        Public ReadOnly Property Band As UltraGridBand
        Public ReadOnly Property Cells As CellsCollection
        Public Property CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Friend Property Expanded As Boolean

        Friend ReadOnly Property Grid As UltraGrid
            Get
                Return _grid
            End Get
        End Property

        ''' <summary>True for the rows of the first band, which the grid shows.</summary>
        Friend ReadOnly Property IsShown As Boolean
            Get
                Return _parent Is _grid.Rows
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return _index
            End Get
        End Property

        Friend Sub SetIndex(i As Integer)
            _index = i
        End Sub

        Public Property Selected As Boolean
            Get
                Dim shown = _grid.ViewRowSelected(Me)
                If shown.HasValue Then Return shown.Value
                Return _selected
            End Get
            Set(value As Boolean)
                _selected = value
                _grid.SetViewRowSelected(Me, value)
            End Set
        End Property

        ''' <summary>True while the row is the grid's active row; setting it True activates it.</summary>
        Public Property Activated As Boolean
            Get
                Return _grid.ActiveRow Is Me
            End Get
            Set(value As Boolean)
                If value Then
                    _grid.ActiveRow = Me
                ElseIf _grid.ActiveRow Is Me Then
                    _grid.ActiveRow = Nothing
                End If
            End Set
        End Property

        ''' <summary>The rows of each child band under this row (a DataSet's relations).</summary>
        Friend Function ChildRowCollections() As List(Of RowsCollection)
            If _children Is Nothing Then
                _children = New List(Of RowsCollection)
                Dim layout = Band.Layout
                If layout IsNot Nothing AndAlso Band.Properties IsNot Nothing Then
                    For Each child As UltraGridBand In layout.Bands
                        If child.ParentIndex = Band.Index AndAlso child.ListPropertyName IsNot Nothing Then
                            Dim pd = Band.Properties.Find(child.ListPropertyName, True)
                            Dim list = If(pd Is Nothing, Nothing, TryCast(pd.GetValue(ListObject), IList))
                            _children.Add(New RowsCollection(_grid, child, list))
                        End If
                    Next
                End If
            End If
            Return _children
        End Function
    End Class

    Public Class CellsCollection
        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _cells As New Dictionary(Of UltraGridColumn, UltraGridCell)

        Friend Sub New(row As UltraGridRow)
            _row = row
        End Sub

        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Return CellFor(_row.Band.Columns(key))
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridCell
            Get
                Return CellFor(_row.Band.Columns(index))
            End Get
        End Property

        Friend Function CellFor(column As UltraGridColumn) As UltraGridCell
            Dim cell As UltraGridCell = Nothing
            If Not _cells.TryGetValue(column, cell) Then
                cell = New UltraGridCell(_row, column)
                _cells(column) = cell
            End If
            Return cell
        End Function
    End Class

    Public Class UltraGridCell
        Friend Sub New(row As UltraGridRow, column As UltraGridColumn)
            Me.Row = row
            Me.Column = column
        End Sub

        Public ReadOnly Property Row As UltraGridRow
        Public ReadOnly Property Column As UltraGridColumn
        ''' <summary>The field of the row's data item under this column (Nothing for an unbound
        ''' column never set). Setting it writes the data item and raises AfterCellUpdate.</summary>
        Public Property Value As Object
            Get
                If Column.IsUnbound Then
                    Dim v As Object = Nothing
                    Row.UnboundValues.TryGetValue(Column.Key, v)
                    Return v
                End If
                Dim pd = FieldDescriptor()
                If pd Is Nothing Then Return Nothing
                Return pd.GetValue(Row.ListObject)
            End Get
            Set(value As Object)
                If Column.IsUnbound Then
                    Row.UnboundValues(Column.Key) = value
                    Row.Grid.ShowUnboundValue(Me)
                Else
                    Dim pd = FieldDescriptor()
                    If pd Is Nothing Then Throw New InvalidOperationException("The column has no data field: " & Column.Key)
                    If value Is Nothing Then value = DBNull.Value
                    pd.SetValue(Row.ListObject, value)
                End If
                Row.Grid.OnCellUpdated(Me)
            End Set
        End Property

        ''' <summary>The value as the column's Format shows it.</summary>
        Friend ReadOnly Property Text As String
            Get
                Dim v = Value
                If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
                If Not String.IsNullOrEmpty(Column.Format) AndAlso TypeOf v Is IFormattable Then
                    Return DirectCast(v, IFormattable).ToString(Column.Format, Nothing)
                End If
                Return v.ToString()
            End Get
        End Property

        Private Function FieldDescriptor() As PropertyDescriptor
            If Row.Band.Properties Is Nothing Then Return Nothing
            Return Row.Band.Properties.Find(Column.Key, True)
        End Function

        ''' <summary>Makes this cell's row the active row and this cell the current cell.</summary>
        Public Function Activate() As Boolean
            Row.Grid.ActivateCell(Me)
            Return Row.Grid.ActiveRow Is Row
        End Function
    End Class

    Public Class SelectedRowsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub

        Private Function Items() As List(Of UltraGridRow)
            ' Only the first band's rows are scanned in this stub, so a selected child row is
            ' never counted or returned here, while Infragistics's Selected.Rows also holds the
            ' selected rows of child bands.
            Return _grid.Rows.Items.Where(Function(r) r.Selected).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return Items()(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items().GetEnumerator()
        End Function
    End Class

    Public Class GridSelection
        Friend Sub New(grid As UltraGrid)
            Rows = New SelectedRowsCollection(grid)
        End Sub

        Public ReadOnly Property Rows As SelectedRowsCollection
    End Class

    ''' <summary>The scrolling part of the grid: which row shows first.</summary>
    Public Class RowScrollRegion
        Private ReadOnly _grid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub

        Public Property FirstRow As UltraGridRow
            Get
                Return _grid.FirstShownRow()
            End Get
            Set(value As UltraGridRow)
                _grid.ScrollToRow(value)
            End Set
        End Property

        Public Sub Scroll(action As RowScrollAction)
            ' Every action other than LineUp moves one row down in this stub, while Infragistics
            ' scrolls by a page for PageUp or PageDown and to an end for Top or Bottom.
            _grid.ScrollBy(If(action = RowScrollAction.LineUp, -1, 1))
        End Sub
    End Class

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs

        Friend Sub New(layout As UltraGridLayout)
            Me.Layout = layout
        End Sub

        Public ReadOnly Property Layout As UltraGridLayout
    End Class

    Public Class InitializeRowEventArgs
        Inherits EventArgs

        Friend Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub

        Public ReadOnly Property Row As UltraGridRow
    End Class

    Public Class CellEventArgs
        Inherits EventArgs

        Friend Sub New(cell As UltraGridCell)
            Me.Cell = cell
        End Sub

        Public ReadOnly Property Cell As UltraGridCell
    End Class

    Public Class DoubleClickCellEventArgs
        Inherits EventArgs

        Friend Sub New(cell As UltraGridCell)
            Me.Cell = cell
        End Sub

        Public ReadOnly Property Cell As UltraGridCell
    End Class

    Public Class DoubleClickHeaderEventArgs
        Inherits EventArgs

        Friend Sub New(header As ColumnHeader)
            Me.Header = header
        End Sub

        Public ReadOnly Property Header As ColumnHeader
    End Class

End Namespace
