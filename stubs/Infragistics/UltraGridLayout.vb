' Stand-in for the Infragistics grid layout: bands, columns, headers, summaries, filters and the
' override settings the screens set. Column settings reach the grid's DataGridView through
' UltraGrid.SyncColumn; the rest is kept as set.
Imports System.Collections
Imports System.Drawing

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGridLayout
        Friend ReadOnly Grid As UltraGrid
        Private _autoFit As AutoFitStyle = AutoFitStyle.None

        Friend Sub New(grid As UltraGrid)
            Me.Grid = grid
            Bands = New BandsCollection(Me)
            Override = New UltraGridOverride(Me)
            BandsSerializer = New BandsSerializer(Me)
        End Sub

        Public ReadOnly Property Bands As BandsCollection
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property GroupByBox As New GroupByBox()
        Public ReadOnly Property BandsSerializer As BandsSerializer
        Public Property Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
        Public Property UseFixedHeaders As Boolean

        Public Property AutoFitStyle As AutoFitStyle
            Get
                Return _autoFit
            End Get
            Set(value As AutoFitStyle)
                _autoFit = value
                Grid?.SyncLayout()
            End Set
        End Property

        ''' <summary>The rows of the first band (the same collection as the grid's Rows).</summary>
        Public ReadOnly Property Rows As RowsCollection
            Get
                Return Grid.Rows
            End Get
        End Property

        Public Sub PerformAutoResizeColumns(sizeHiddenColumns As Boolean, autoSizeType As PerformAutoSizeType)
            ' Both arguments are ignored here and the grid's shown columns are resized either way,
            ' unlike Infragistics, where sizeHiddenColumns decides whether hidden columns are
            ' sized too and autoSizeType chooses which rows are measured.
            Grid?.AutoResizeShownColumns()
        End Sub
    End Class

    ''' <summary>Bands that a designer file lays out before any data is bound.</summary>
    Public Class BandsSerializer
        Private ReadOnly _layout As UltraGridLayout
        Friend ReadOnly Items As New List(Of UltraGridBand)

        Friend Sub New(layout As UltraGridLayout)
            _layout = layout
        End Sub

        ''' <summary>The band is the layout's until data is bound; binding then keeps the settings
        ''' of its columns whose keys the data has.</summary>
        Public Sub Add(band As UltraGridBand)
            Items.Add(band)
            If _layout.Grid Is Nothing OrElse _layout.Grid.DataSource Is Nothing Then
                band.Attach(_layout)
                _layout.Bands.Items.Add(band)
            End If
        End Sub
    End Class

    Public Class GroupByBox
        Public Property Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property BandLabelAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property PromptAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property BorderStyle As UIElementBorderStyle
        Public Property Prompt As String = ""
        Public Property Hidden As Boolean
    End Class

    Public Class UltraGridOverride
        Private ReadOnly _layout As UltraGridLayout
        Private _allowUpdate As DefaultableBoolean
        Private _rowSelectors As DefaultableBoolean
        Private _selectTypeRow As SelectType
        Private _cellClickAction As CellClickAction

        Friend Sub New(layout As UltraGridLayout)
            _layout = layout
        End Sub

        Private Sub Changed()
            _layout?.Grid?.SyncLayout()
        End Sub

        Public Property ActiveCellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property ActiveRowAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property CardAreaAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property GroupByRowAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property HeaderAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property RowAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property TemplateAddRowAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property FixedCellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property FixedCellSeparatorColor As Color
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellPadding As Integer
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AllowColSizing As AllowColSizing
        Public Property AllowColMoving As AllowColMoving
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowDelete As DefaultableBoolean
        Public Property SelectTypeCol As SelectType
        Public Property SelectTypeCell As SelectType
        Public Property RowSizing As RowSizing
        Public Property WrapHeaderText As DefaultableBoolean
        Public Property RowFilterMode As RowFilterMode
        Public Property FixedHeaderIndicator As FixedHeaderIndicator

        Public Property CellClickAction As CellClickAction
            Get
                Return _cellClickAction
            End Get
            Set(value As CellClickAction)
                _cellClickAction = value
                Changed()
            End Set
        End Property

        ''' <summary>False makes the whole grid read-only.</summary>
        Public Property AllowUpdate As DefaultableBoolean
            Get
                Return _allowUpdate
            End Get
            Set(value As DefaultableBoolean)
                _allowUpdate = value
                Changed()
            End Set
        End Property

        ''' <summary>Shows or hides the row selectors (the DataGridView's row headers).</summary>
        Public Property RowSelectors As DefaultableBoolean
            Get
                Return _rowSelectors
            End Get
            Set(value As DefaultableBoolean)
                _rowSelectors = value
                Changed()
            End Set
        End Property

        ''' <summary>Single allows one selected row; Extended (and Default) several.</summary>
        Public Property SelectTypeRow As SelectType
            Get
                Return _selectTypeRow
            End Get
            Set(value As SelectType)
                _selectTypeRow = value
                Changed()
            End Set
        End Property
    End Class

    Public Class BandsCollection
        Implements IEnumerable
        Private ReadOnly _layout As UltraGridLayout
        Friend ReadOnly Items As New List(Of UltraGridBand)

        Friend Sub New(layout As UltraGridLayout)
            _layout = layout
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                Return Items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class UltraGridBand
        Private _layout As UltraGridLayout

        ''' <summary>A band as a designer file declares it; parentIndex -1 is the first band.</summary>
        Public Sub New(key As String, parentIndex As Integer)
            Me.Key = key
            Me.ParentIndex = parentIndex
            Columns = New ColumnsCollection(Me)
            ' The band's Override gets no layout, so setting AllowUpdate, RowSelectors,
            ' SelectTypeRow or CellClickAction on it never reaches the grid, unlike Infragistics,
            ' where a band's override settings take effect for that band.
            Override = New UltraGridOverride(Nothing)
        End Sub

        Friend ReadOnly Key As String
        Friend ReadOnly ParentIndex As Integer
        ''' <summary>The list the band's rows come from (the bound list, or for a child band the
        ''' relation it follows).</summary>
        Friend ListPropertyName As String
        Friend Properties As System.ComponentModel.PropertyDescriptorCollection

        Public ReadOnly Property Columns As ColumnsCollection
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property Summaries As New SummarySettingsCollection(Me)
        Public ReadOnly Property ColumnFilters As New ColumnFiltersCollection()
        Public Property SummaryFooterCaption As String = ""
        Public Property ColHeadersVisible As Boolean = True
        Public Property ColHeaderLines As Integer = 1

        Public ReadOnly Property Index As Integer
            Get
                If _layout Is Nothing Then Return If(ParentIndex < 0, 0, -1)
                Return _layout.Bands.Items.IndexOf(Me)
            End Get
        End Property

        Public ReadOnly Property Layout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property

        Friend Sub Attach(layout As UltraGridLayout)
            _layout = layout
        End Sub

        ''' <summary>The data rows of this band: the grid's rows for the first band, the child rows
        ''' under every row of the parent band otherwise.</summary>
        Public Function GetRowEnumerator(rowType As GridRowType) As IEnumerable
            ' rowType is ignored, so every row whose Band is this band is returned, unlike
            ' Infragistics, where the row type picks which kinds of rows (such as data rows or
            ' group-by rows) are enumerated.
            Dim result As New List(Of UltraGridRow)
            If _layout Is Nothing Then Return result
            CollectRows(_layout.Grid.Rows, result)
            Return result
        End Function

        Private Sub CollectRows(rows As RowsCollection, result As List(Of UltraGridRow))
            For Each r As UltraGridRow In rows
                If r.Band Is Me Then
                    result.Add(r)
                Else
                    For Each child As RowsCollection In r.ChildRowCollections()
                        CollectRows(child, result)
                    Next
                End If
            Next
        End Sub
    End Class

    Public Class ColumnsCollection
        Implements IEnumerable
        Private ReadOnly _band As UltraGridBand
        Friend ReadOnly Items As New List(Of UltraGridColumn)

        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return Items(index)
            End Get
        End Property

        ''' <summary>Columns are found by key whatever the letter case.</summary>
        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim c = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return c
            End Get
        End Property

        Friend ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Friend Function Find(key As String) As UltraGridColumn
            For Each c In Items
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function Exists(key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        ''' <summary>Adds a column that no data field backs; its cells keep their own values.</summary>
        Public Function Add(key As String, caption As String) As UltraGridColumn
            Dim c As New UltraGridColumn(key)
            c.Header.Caption = caption
            Attach(c)
            _band.Layout?.Grid?.AddUnboundColumn(c)
            Return c
        End Function

        ''' <summary>Columns that a designer file declares for the band.</summary>
        Public Sub AddRange(columns As Object())
            For Each c As UltraGridColumn In columns
                Attach(c)
            Next
        End Sub

        Friend Sub Attach(c As UltraGridColumn)
            c.Band = _band
            Items.Add(c)
        End Sub

        Public Function GetEnumerator() As ColumnEnumerator
            Return New ColumnEnumerator(Items)
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class ColumnEnumerator
        Implements IEnumerator
        Private ReadOnly _items As List(Of UltraGridColumn)
        Private _pos As Integer = -1

        Friend Sub New(items As List(Of UltraGridColumn))
            _items = New List(Of UltraGridColumn)(items)
        End Sub

        Public ReadOnly Property Current As UltraGridColumn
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

    Public Class UltraGridColumn
        Private _hidden As Boolean
        Private _width As Integer
        Private _minWidth As Integer
        Private _maxWidth As Integer
        Private _format As String
        Private _activation As Activation = Activation.AllowEdit
        Private _multiLine As DefaultableBoolean
        Private _dataType As Type = GetType(String)

        Public Sub New(key As String)
            Me.Key = key
            Header = New ColumnHeader(Me)
        End Sub

        ''' <summary>A designer-declared column with its sort direction.</summary>
        Public Sub New(key As String, position As Integer, valueList As Object, sortPosition As Integer, sortIndicator As SortIndicator, hidden As Boolean)
            Me.New(key)
            Me.SortIndicator = sortIndicator
            _hidden = hidden
        End Sub

        Public ReadOnly Property Key As String
        Friend Band As UltraGridBand
        Public ReadOnly Property Header As ColumnHeader
        Friend SortIndicator As SortIndicator
        Public Property DataType As Type
            Get
                Return _dataType
            End Get
            Set(value As Type)
                _dataType = value
                If IsUnbound Then Changed()
            End Set
        End Property
        Public Property CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AutoCompleteMode As Infragistics.Win.AutoCompleteMode
        Public Property AutoSizeMode As ColumnAutoSizeMode
        Public Property AutoSizeEdit As DefaultableBoolean
        ''' <summary>True when the column has no data field behind it (added with Columns.Add).</summary>
        Friend IsUnbound As Boolean

        Public ReadOnly Property Layout As UltraGridLayout
            Get
                Return Band?.Layout
            End Get
        End Property

        ''' <summary>The column's position among its band's columns.</summary>
        Public ReadOnly Property Index As Integer
            Get
                If Band Is Nothing Then Return -1
                Return Band.Columns.Items.IndexOf(Me)
            End Get
        End Property

        Friend Sub Changed()
            Band?.Layout?.Grid?.SyncColumn(Me)
        End Sub

        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(value As Boolean)
                _hidden = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Dim shown = Band?.Layout?.Grid?.ShownWidth(Me)
                If shown.HasValue Then Return shown.Value
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Friend ReadOnly Property SetWidth As Integer
            Get
                Return _width
            End Get
        End Property

        Public Property MinWidth As Integer
            Get
                Return _minWidth
            End Get
            Set(value As Integer)
                _minWidth = value
                Changed()
            End Set
        End Property

        Public Property MaxWidth As Integer
            Get
                Return _maxWidth
            End Get
            Set(value As Integer)
                _maxWidth = value
                Changed()
            End Set
        End Property

        ''' <summary>A .NET format string for the cells' text ("N0", "#,##0.00"...).</summary>
        Public Property Format As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = value
                Changed()
            End Set
        End Property

        ''' <summary>AllowEdit lets the user edit; NoEdit and Disabled make the
        ''' cells read-only.</summary>
        Public Property CellActivation As Activation
            Get
                Return _activation
            End Get
            Set(value As Activation)
                _activation = value
                Changed()
            End Set
        End Property

        ''' <summary>True wraps the cells' text over several lines.</summary>
        Public Property CellMultiLine As DefaultableBoolean
            Get
                Return _multiLine
            End Get
            Set(value As DefaultableBoolean)
                _multiLine = value
                Changed()
            End Set
        End Property

        Public Sub PerformAutoResize()
            Band?.Layout?.Grid?.AutoResizeColumn(Me)
        End Sub

        ''' <summary>Takes the settings of a designer-declared column with the same key.</summary>
        Friend Sub CopySettingsFrom(other As UltraGridColumn)
            _hidden = other._hidden
            _width = other._width
            _minWidth = other._minWidth
            _maxWidth = other._maxWidth
            _format = other._format
            _activation = other._activation
            _multiLine = other._multiLine
            If Not String.Equals(other.Header.Caption, other.Key) Then Header.Caption = other.Header.Caption
            Header.SetVisiblePosition(other.Header.VisiblePosition)
            Header.Fixed = other.Header.Fixed
            SortIndicator = other.SortIndicator
            AllowRowFiltering = other.AllowRowFiltering
            AutoCompleteMode = other.AutoCompleteMode
            CellAppearance = other.CellAppearance
        End Sub
    End Class

    Public Class ColumnHeader
        Private _caption As String
        Private _position As Integer = -1

        Friend Sub New(column As UltraGridColumn)
            Me.Column = column
        End Sub

        Public ReadOnly Property Column As UltraGridColumn
        Public Property Fixed As Boolean
        Public Property Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

        ''' <summary>The header text; the column's key until set.</summary>
        Public Property Caption As String
            Get
                Return If(_caption, Column.Key)
            End Get
            Set(value As String)
                _caption = value
                Column.Changed()
            End Set
        End Property

        ''' <summary>Where the column is shown among the band's columns (left to right).</summary>
        Public Property VisiblePosition As Integer
            Get
                Return If(_position < 0, Column.Index, _position)
            End Get
            Set(value As Integer)
                _position = value
                Column.Changed()
            End Set
        End Property

        Friend ReadOnly Property PositionSet As Boolean
            Get
                Return _position >= 0
            End Get
        End Property

        Friend Sub SetVisiblePosition(value As Integer)
            _position = value
        End Sub
    End Class

    Public Class SummarySettings
        Friend Sub New(key As String, type As SummaryType, column As UltraGridColumn)
            Me.Key = key
            SummaryType = type
            SourceColumn = column
        End Sub

        Friend ReadOnly Key As String
        Friend ReadOnly SummaryType As SummaryType
        Friend ReadOnly SourceColumn As UltraGridColumn
        Public Property DisplayFormat As String = "{0}"
        Public Property Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    End Class

    Public Class SummarySettingsCollection
        Implements IEnumerable
        Private ReadOnly _items As New List(Of SummarySettings)
        Private ReadOnly _band As UltraGridBand

        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub

        Public Function Add(key As String, type As SummaryType, column As UltraGridColumn) As SummarySettings
            Dim s As New SummarySettings(key, type, column)
            _items.Add(s)
            Return s
        End Function

        Public Sub Clear()
            _items.Clear()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SummarySettings
            Get
                Return _items(index)
            End Get
        End Property

        ''' <summary>The summary of that key; a key the band has none of gets a sum of its column
        ''' of that key (FormGConBalanceCR clears the summaries, then sets each numeric column's format
        ''' through its key).</summary>
        Default Public ReadOnly Property Item(key As String) As SummarySettings
            Get
                For Each s In _items
                    If String.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                ' A key that has no summary is added on read here, unlike Infragistics, where
                ' reading a key the collection lacks does not create a summary.
                Return Add(key, SummaryType.Sum, _band.Columns.Find(key))
            End Get
        End Property

        Friend ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    Public Class FilterCondition
        Public Property CompareValue As Object
        Public Property ComparisionOperator As FilterComparisionOperator
    End Class

    Public Class FilterConditionsCollection
        Friend ReadOnly Items As New List(Of FilterCondition)

        Public Sub Add(condition As FilterCondition)
            Items.Add(condition)
        End Sub

        Public Sub Clear()
            Items.Clear()
        End Sub
    End Class

    Public Class ColumnFilter
        Public ReadOnly Property FilterConditions As New FilterConditionsCollection()
        Public Property LogicalOperator As FilterLogicalOperator
    End Class

    Public Class ColumnFiltersCollection
        Private ReadOnly _items As New Dictionary(Of String, ColumnFilter)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(key As String) As ColumnFilter
            Get
                Dim f As ColumnFilter = Nothing
                ' Any key gets a new, empty filter that is kept and returned, even when the band
                ' has no column of that key, unlike Infragistics, which only has column filters
                ' for the band's columns; the conditions are stored and no rows are filtered by
                ' them.
                If Not _items.TryGetValue(key, f) Then
                    f = New ColumnFilter()
                    _items(key) = f
                End If
                Return f
            End Get
        End Property
    End Class

End Namespace
