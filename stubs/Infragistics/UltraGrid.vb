' Stand-in for the Infragistics UltraGrid: a control that hosts a DataGridView. Binding a
' DataSource (DataTable, DataSet, DataView, DataViewManager, BindingSource or a list) builds the
' bands and columns from the data, raises InitializeLayout, shows the first band's rows and
' raises InitializeRow for each. Column settings (Hidden, Width, Header.Caption, Format,
' CellActivation, VisiblePosition) are applied to the DataGridView; the grid's events are raised
' from the DataGridView's. Appearance settings are kept; only cell colours and alignment are shown.
Imports System.Collections
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGrid
        Inherits UserControl
        Implements ISupportInitialize

        Friend ReadOnly View As DataGridView
        Private ReadOnly _layout As UltraGridLayout
        Private _dataSource As Object
        Private _list As IList
        Private _bindingList As IBindingList
        Private _rows As RowsCollection
        Private _activeRow As UltraGridRow
        Private _activeCell As UltraGridCell
        Private _syncing As Boolean
        Private _dragStart As Point?
        Private _inViewEvent As Integer

        Public Event InitializeLayout(sender As Object, e As InitializeLayoutEventArgs)
        Public Event InitializeRow(sender As Object, e As InitializeRowEventArgs)
        Public Event AfterCellUpdate(sender As Object, e As CellEventArgs)
        Public Event CellChange(sender As Object, e As CellEventArgs)
        Public Event DoubleClickCell(sender As Object, e As DoubleClickCellEventArgs)
        Public Event DoubleClickHeader(sender As Object, e As DoubleClickHeaderEventArgs)
        Public Event AfterRowActivate(sender As Object, e As EventArgs)
        Public Event SelectionDrag(sender As Object, e As CancelEventArgs)

        Public Sub New()
            View = New DataGridView() With {
                .Dock = DockStyle.Fill,
                .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False,
                .BackgroundColor = SystemColors.Window,
                .BorderStyle = Windows.Forms.BorderStyle.None
            }
            Controls.Add(View)
            _layout = New UltraGridLayout(Me)
            Selected = New GridSelection(Me)
            ActiveRowScrollRegion = New RowScrollRegion(Me)
            _rows = New RowsCollection(Me, Nothing, Nothing)
            AddHandler View.DataBindingComplete, Sub(s, e)
                                                     SyncAll()
                                                     FollowViewRow(False)
                                                 End Sub
            AddHandler View.CellClick, Sub(s, e) FollowViewRow(True)
            AddHandler View.CurrentCellChanged, AddressOf View_CurrentCellChanged
            AddHandler View.CellValueChanged, AddressOf View_CellValueChanged
            AddHandler View.CurrentCellDirtyStateChanged, AddressOf View_CurrentCellDirtyStateChanged
            AddHandler View.CellDoubleClick, AddressOf View_CellDoubleClick
            AddHandler View.ColumnHeaderMouseDoubleClick, AddressOf View_ColumnHeaderMouseDoubleClick
            AddHandler View.CellFormatting, AddressOf View_CellFormatting
            AddHandler View.DataError, Sub(s, e) e.ThrowException = False
            AddHandler View.Click, Sub(s, e) OnClick(e)
            AddHandler View.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler View.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler View.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler View.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler View.MouseDown, AddressOf View_MouseDown
            AddHandler View.MouseUp, Sub(s, e)
                                         _dragStart = Nothing
                                         OnMouseUp(e)
                                     End Sub
            AddHandler View.MouseMove, AddressOf View_MouseMove
            AddHandler View.DragEnter, Sub(s, e) OnDragEnter(e)
            AddHandler View.DragOver, Sub(s, e) OnDragOver(e)
            AddHandler View.DragDrop, Sub(s, e) OnDragDrop(e)
            SyncLayout()
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property

        Public ReadOnly Property Selected As GridSelection
        Public ReadOnly Property ActiveRowScrollRegion As RowScrollRegion
        Public Property UpdateMode As UpdateMode

        ''' <summary>The rows of the first band, in the order the bound list has them.</summary>
        Public ReadOnly Property Rows As RowsCollection
            Get
                Return _rows
            End Get
        End Property

        Public Overrides Property AllowDrop As Boolean
            Get
                Return MyBase.AllowDrop
            End Get
            Set(value As Boolean)
                MyBase.AllowDrop = value
                View.AllowDrop = value
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Bind()
            End Set
        End Property

#Region "Binding"

        Private Sub Bind()
            If _bindingList IsNot Nothing Then RemoveHandler _bindingList.ListChanged, AddressOf List_ListChanged
            _list = ResolveList(_dataSource)
            _bindingList = TryCast(_list, IBindingList)
            If _bindingList IsNot Nothing Then AddHandler _bindingList.ListChanged, AddressOf List_ListChanged
            _activeRow = Nothing
            _activeCell = Nothing
            BuildBands()
            ' Only the first band's rows become Rows and the DataGridView's rows. Child bands are
            ' built for their columns, but their rows are never shown, whereas Infragistics nests
            ' child rows under each parent row.
            _rows = New RowsCollection(Me, If(_layout.Bands.Count > 0, _layout.Bands(0), Nothing), _list)
            If _list IsNot Nothing Then RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(_layout))
            Dim unused = _rows.Count
            ' A screen may bind again from a handler of an event that the DataGridView raises while
            ' it moves its current cell; the DataGridView is then bound once that event is over.
            If _inViewEvent > 0 AndAlso View.IsHandleCreated Then
                View.BeginInvoke(New MethodInvoker(AddressOf BindView))
            Else
                BindView()
            End If
        End Sub

        Private Sub BindView()
            _syncing = True
            Try
                View.DataSource = Nothing
                View.Columns.Clear()
                View.AutoGenerateColumns = True
                View.DataSource = _list
            Finally
                _syncing = False
            End Try
            SyncAll()
            FollowViewRow(False)
        End Sub

        ''' <summary>The list whose items are the first band's rows.</summary>
        Private Shared Function ResolveList(source As Object) As IList
            If source Is Nothing Then Return Nothing
            If TypeOf source Is DataViewManager Then
                Dim dvm = DirectCast(source, DataViewManager)
                Dim t = RootTable(dvm.DataSet)
                Return If(t Is Nothing, Nothing, dvm.CreateDataView(t))
            End If
            If TypeOf source Is DataSet Then
                Dim t = RootTable(DirectCast(source, DataSet))
                Return If(t Is Nothing, Nothing, t.DefaultView)
            End If
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable).DefaultView
            If TypeOf source Is IList Then Return DirectCast(source, IList)
            If TypeOf source Is IListSource Then Return DirectCast(source, IListSource).GetList()
            If TypeOf source Is IEnumerable Then Return New ArrayList(DirectCast(source, IEnumerable).Cast(Of Object)().ToList())
            Return Nothing
        End Function

        ''' <summary>The first table that is no relation's child.</summary>
        Private Shared Function RootTable(ds As DataSet) As DataTable
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return Nothing
            For Each t As DataTable In ds.Tables
                If t.ParentRelations.Count = 0 Then Return t
            Next
            Return ds.Tables(0)
        End Function

        Private Sub BuildBands()
            _layout.Bands.Items.Clear()
            If _list Is Nothing Then Return
            Dim key = "Band 0"
            If TypeOf _list Is DataView AndAlso DirectCast(_list, DataView).Table IsNot Nothing Then key = DirectCast(_list, DataView).Table.TableName
            AddBand(key, -1, New List(Of PropertyDescriptor))
        End Sub

        Private Sub AddBand(key As String, parentIndex As Integer, path As List(Of PropertyDescriptor))
            Dim band As New UltraGridBand(key, parentIndex)
            band.Properties = ListBindingHelper.GetListItemProperties(_list, path.ToArray())
            If path.Count > 0 Then band.ListPropertyName = path(path.Count - 1).Name
            band.Attach(_layout)
            Dim index = _layout.Bands.Items.Count
            _layout.Bands.Items.Add(band)
            Dim designed = If(index < _layout.BandsSerializer.Items.Count, _layout.BandsSerializer.Items(index), Nothing)
            Dim children As New List(Of PropertyDescriptor)
            For Each pd As PropertyDescriptor In band.Properties
                If GetType(IList).IsAssignableFrom(pd.PropertyType) Then
                    children.Add(pd)
                    Continue For
                End If
                Dim col As New UltraGridColumn(pd.Name)
                col.DataType = If(Nullable.GetUnderlyingType(pd.PropertyType), pd.PropertyType)
                Dim preset = designed?.Columns.Find(pd.Name)
                If preset IsNot Nothing Then col.CopySettingsFrom(preset)
                band.Columns.Attach(col)
            Next
            ' Bands stop five levels down. The root band's path is empty, each child band adds one
            ' property, and a band whose path already has four properties gets no children.
            ' Infragistics instead takes its depth limit from DisplayLayout.MaxBandDepth.
            If path.Count >= 4 Then Return
            For Each pd In children
                Dim childPath As New List(Of PropertyDescriptor)(path)
                childPath.Add(pd)
                AddBand(pd.Name, index, childPath)
            Next
        End Sub

        Private Sub List_ListChanged(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemChanged Then
                If e.NewIndex >= 0 AndAlso e.NewIndex < _list.Count Then
                    Dim row = _rows.FindByItem(_list(e.NewIndex))
                    If row IsNot Nothing Then OnRowInitialized(row)
                End If
                Return
            End If
            If e.ListChangedType = ListChangedType.PropertyDescriptorAdded OrElse
               e.ListChangedType = ListChangedType.PropertyDescriptorDeleted OrElse
               e.ListChangedType = ListChangedType.PropertyDescriptorChanged Then Return
            _rows.Invalidate()
        End Sub

        Friend Sub OnRowInitialized(row As UltraGridRow)
            RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(row))
        End Sub

        Friend Sub OnCellUpdated(cell As UltraGridCell)
            RaiseEvent AfterCellUpdate(Me, New CellEventArgs(cell))
        End Sub

#End Region

#Region "Showing the settings on the DataGridView"

        Private Function FirstBand() As UltraGridBand
            Return If(_layout.Bands.Count > 0, _layout.Bands(0), Nothing)
        End Function

        Private Function ViewColumn(col As UltraGridColumn) As DataGridViewColumn
            For Each c As DataGridViewColumn In View.Columns
                Dim name = If(String.IsNullOrEmpty(c.DataPropertyName), c.Name, c.DataPropertyName)
                If String.Equals(name, col.Key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Private Function GridColumn(c As DataGridViewColumn) As UltraGridColumn
            Dim band = FirstBand()
            If band Is Nothing OrElse c Is Nothing Then Return Nothing
            Return band.Columns.Find(If(String.IsNullOrEmpty(c.DataPropertyName), c.Name, c.DataPropertyName))
        End Function

        ''' <summary>The grid row a DataGridView row shows.</summary>
        Private Function GridRow(viewIndex As Integer) As UltraGridRow
            If viewIndex < 0 OrElse viewIndex >= View.Rows.Count Then Return Nothing
            Dim item = View.Rows(viewIndex).DataBoundItem
            If item IsNot Nothing Then Return _rows.FindByItem(item)
            If viewIndex < _rows.Count Then Return _rows(viewIndex)
            Return Nothing
        End Function

        ''' <summary>The DataGridView row that shows a grid row, if it is shown.</summary>
        Private Function ViewRow(row As UltraGridRow) As DataGridViewRow
            If row Is Nothing OrElse Not row.IsShown Then Return Nothing
            If row.Index < View.Rows.Count Then
                Dim vr = View.Rows(row.Index)
                If vr.DataBoundItem Is Nothing OrElse RowsCollection.KeyOf(vr.DataBoundItem) Is RowsCollection.KeyOf(row.ListObject) Then Return vr
            End If
            For Each vr As DataGridViewRow In View.Rows
                If vr.DataBoundItem IsNot Nothing AndAlso RowsCollection.KeyOf(vr.DataBoundItem) Is RowsCollection.KeyOf(row.ListObject) Then Return vr
            Next
            Return Nothing
        End Function

        Friend Sub SyncLayout()
            If _layout Is Nothing OrElse View Is Nothing Then Return
            Dim o = _layout.Override
            View.RowHeadersVisible = o.RowSelectors <> DefaultableBoolean.False
            View.ReadOnly = o.AllowUpdate = DefaultableBoolean.False
            View.MultiSelect = o.SelectTypeRow <> SelectType.Single
            Dim mode = If(o.CellClickAction = CellClickAction.EditAndSelectText OrElse o.CellClickAction = CellClickAction.CellSelect,
                          DataGridViewSelectionMode.RowHeaderSelect, DataGridViewSelectionMode.FullRowSelect)
            If View.SelectionMode <> mode Then
                Try
                    View.SelectionMode = mode
                Catch ex As InvalidOperationException
                End Try
            End If
            View.AutoSizeColumnsMode = If(_layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns,
                                          DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            If _layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn Then
                Dim last = View.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).LastOrDefault()
                If last IsNot Nothing Then last.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
        End Sub

        ''' <summary>Applies every column's settings (after binding and InitializeLayout).</summary>
        Friend Sub SyncAll()
            Dim band = FirstBand()
            If band Is Nothing Then Return
            For Each col In band.Columns.Items
                SyncColumn(col)
            Next
            Dim positioned = band.Columns.Items.Where(Function(c) c.Header.PositionSet).OrderBy(Function(c) c.Header.VisiblePosition).ToList()
            For Each col In positioned
                Dim vc = ViewColumn(col)
                If vc IsNot Nothing Then vc.DisplayIndex = Math.Min(Math.Max(col.Header.VisiblePosition, 0), View.Columns.Count - 1)
            Next
            For Each row In _rows.Items
                For Each col In band.Columns.Items.Where(Function(c) c.IsUnbound)
                    ShowUnboundValue(row.Cells.CellFor(col))
                Next
            Next
            SyncLayout()
        End Sub

        Friend Sub SyncColumn(col As UltraGridColumn)
            If col.Band Is Nothing OrElse col.Band IsNot FirstBand() Then Return
            If col.IsUnbound Then EnsureUnboundViewColumn(col)
            Dim vc = ViewColumn(col)
            If vc Is Nothing Then Return
            vc.Visible = Not col.Hidden
            vc.HeaderText = col.Header.Caption
            vc.DefaultCellStyle.Format = col.Format
            ' NoEdit and Disabled both only make the DataGridView column read-only, so Disabled
            ' cells can still be activated and look normal. In Infragistics, a Disabled cell
            ' cannot be activated and is drawn greyed out.
            vc.ReadOnly = col.CellActivation <> Activation.AllowEdit
            vc.DefaultCellStyle.WrapMode = If(col.CellMultiLine = DefaultableBoolean.True, DataGridViewTriState.True, DataGridViewTriState.NotSet)
            If col.MinWidth > 0 Then vc.MinimumWidth = Math.Max(2, col.MinWidth)
            If col.SetWidth > 0 Then vc.Width = Math.Max(col.SetWidth, col.MinWidth)
            If col.MaxWidth > 0 AndAlso vc.Width > col.MaxWidth Then vc.Width = Math.Max(col.MaxWidth, vc.MinimumWidth)
            If col.Header.PositionSet AndAlso View.Columns.Count > 0 Then
                vc.DisplayIndex = Math.Min(Math.Max(col.Header.VisiblePosition, 0), View.Columns.Count - 1)
            End If
        End Sub

        Friend Function ShownWidth(col As UltraGridColumn) As Integer?
            If col.Band Is Nothing OrElse col.Band IsNot FirstBand() Then Return Nothing
            Dim vc = ViewColumn(col)
            If vc Is Nothing Then Return Nothing
            Return vc.Width
        End Function

        Friend Sub AutoResizeShownColumns()
            Try
                View.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Friend Sub AutoResizeColumn(col As UltraGridColumn)
            Dim vc = ViewColumn(col)
            If vc Is Nothing Then Return
            Try
                View.AutoResizeColumn(vc.Index, DataGridViewAutoSizeColumnMode.AllCells)
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Friend Sub AddUnboundColumn(col As UltraGridColumn)
            col.IsUnbound = True
            SyncColumn(col)
        End Sub

        ''' <summary>An unbound column shows as a DataGridView column of its own, a check box
        ''' column when its DataType is Boolean.</summary>
        Private Sub EnsureUnboundViewColumn(col As UltraGridColumn)
            Dim vc = ViewColumn(col)
            Dim wantCheck = col.DataType Is GetType(Boolean)
            If vc IsNot Nothing AndAlso (TypeOf vc Is DataGridViewCheckBoxColumn) = wantCheck Then Return
            Dim position = -1
            If vc IsNot Nothing Then
                position = vc.Index
                View.Columns.Remove(vc)
            End If
            Dim fresh As DataGridViewColumn = If(wantCheck, CType(New DataGridViewCheckBoxColumn(), DataGridViewColumn), New DataGridViewTextBoxColumn())
            fresh.Name = col.Key
            fresh.HeaderText = col.Header.Caption
            If position >= 0 Then View.Columns.Insert(position, fresh) Else View.Columns.Add(fresh)
            For Each row In _rows.Items
                ShowUnboundValue(row.Cells.CellFor(col))
            Next
        End Sub

        Friend Sub ShowUnboundValue(cell As UltraGridCell)
            Dim vr = ViewRow(cell.Row)
            Dim vc = ViewColumn(cell.Column)
            If vr Is Nothing OrElse vc Is Nothing Then Return
            Dim was = _syncing
            _syncing = True
            Try
                vr.Cells(vc.Index).Value = cell.Value
            Finally
                _syncing = was
            End Try
        End Sub

        Private Sub View_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            Dim row = GridRow(e.RowIndex)
            Dim col = GridColumn(View.Columns(e.ColumnIndex))
            For Each a In {If(col?.CellAppearance, Nothing), If(row?.CellAppearance, Nothing)}
                If a Is Nothing Then Continue For
                If Not a.BackColor.IsEmpty Then e.CellStyle.BackColor = a.BackColor
                If Not a.ForeColor.IsEmpty Then e.CellStyle.ForeColor = a.ForeColor
                Select Case a.TextHAlign
                    Case HAlign.Left : e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case HAlign.Center : e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case HAlign.Right : e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End Select
            Next
        End Sub

#End Region

#Region "Active row, active cell, selection, scrolling"

        ''' <summary>The row the user or the code last activated (Nothing when none).</summary>
        Public Property ActiveRow As UltraGridRow
            Get
                Return _activeRow
            End Get
            Set(value As UltraGridRow)
                If value Is _activeRow Then Return
                _activeRow = value
                _activeCell = Nothing
                Dim vr = ViewRow(value)
                If vr IsNot Nothing Then
                    Dim first = View.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
                    If first IsNot Nothing Then MoveCurrentCell(vr.Cells(first.Index))
                End If
                RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The cell being edited or last activated, in the active row.</summary>
        Public ReadOnly Property ActiveCell As UltraGridCell
            Get
                If _activeCell IsNot Nothing Then Return _activeCell
                Dim cc = View.CurrentCell
                If cc Is Nothing OrElse _activeRow Is Nothing Then Return Nothing
                Dim col = GridColumn(View.Columns(cc.ColumnIndex))
                If col Is Nothing Then Return Nothing
                Return _activeRow.Cells.CellFor(col)
            End Get
        End Property

        Friend Sub ActivateCell(cell As UltraGridCell)
            ActiveRow = cell.Row
            _activeCell = cell
            Dim vr = ViewRow(cell.Row)
            Dim vc = ViewColumn(cell.Column)
            If vr IsNot Nothing AndAlso vc IsNot Nothing AndAlso vc.Visible Then MoveCurrentCell(vr.Cells(vc.Index))
        End Sub

        Private Sub MoveCurrentCell(target As DataGridViewCell)
            Dim was = _syncing
            _syncing = True
            Try
                View.CurrentCell = target
            Catch ex As InvalidOperationException
            Finally
                _syncing = was
            End Try
        End Sub

        Private Sub View_CurrentCellChanged(sender As Object, e As EventArgs)
            If _syncing Then Return
            _activeCell = Nothing
            FollowViewRow(True)
        End Sub

        ''' <summary>Makes the row of the DataGridView's current cell the active row (the first row
        ''' is current once the rows are shown), raising AfterRowActivate when asked.</summary>
        Private Sub FollowViewRow(raise As Boolean)
            Dim cc = View.CurrentCell
            If cc Is Nothing Then Return
            Dim row = GridRow(cc.RowIndex)
            If row Is Nothing OrElse row Is _activeRow Then Return
            _activeRow = row
            If Not raise Then Return
            _inViewEvent += 1
            Try
                RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
            Finally
                _inViewEvent -= 1
            End Try
        End Sub

        Friend Function ViewRowSelected(row As UltraGridRow) As Boolean?
            Dim vr = ViewRow(row)
            If vr Is Nothing Then Return Nothing
            Return vr.Selected
        End Function

        Friend Sub SetViewRowSelected(row As UltraGridRow, value As Boolean)
            Dim vr = ViewRow(row)
            If vr IsNot Nothing Then vr.Selected = value
        End Sub

        Friend Function FirstShownRow() As UltraGridRow
            Dim i = View.FirstDisplayedScrollingRowIndex
            If i < 0 Then Return If(_rows.Count > 0, _rows(0), Nothing)
            Return GridRow(i)
        End Function

        Friend Sub ScrollToRow(row As UltraGridRow)
            Dim vr = ViewRow(row)
            If vr Is Nothing Then Return
            Try
                View.FirstDisplayedScrollingRowIndex = vr.Index
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Friend Sub ScrollBy(lines As Integer)
            Dim i = View.FirstDisplayedScrollingRowIndex
            If i < 0 Then Return
            Dim target = Math.Min(Math.Max(i + lines, 0), View.Rows.Count - 1)
            Try
                View.FirstDisplayedScrollingRowIndex = target
            Catch ex As InvalidOperationException
            End Try
        End Sub

#End Region

#Region "Events from the DataGridView"

        Private Sub View_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If _syncing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim row = GridRow(e.RowIndex)
            Dim col = GridColumn(View.Columns(e.ColumnIndex))
            If row Is Nothing OrElse col Is Nothing Then Return
            If col.IsUnbound Then row.UnboundValues(col.Key) = View.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            _inViewEvent += 1
            Try
                OnCellUpdated(row.Cells.CellFor(col))
            Finally
                _inViewEvent -= 1
            End Try
        End Sub

        Private Sub View_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
            If _syncing OrElse Not View.IsCurrentCellDirty Then Return
            Dim cell = ActiveCell
            If cell Is Nothing Then Return
            _inViewEvent += 1
            Try
                RaiseEvent CellChange(Me, New CellEventArgs(cell))
            Finally
                _inViewEvent -= 1
            End Try
        End Sub

        Private Sub View_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim row = GridRow(e.RowIndex)
            Dim col = GridColumn(View.Columns(e.ColumnIndex))
            If row Is Nothing OrElse col Is Nothing Then Return
            RaiseEvent DoubleClickCell(Me, New DoubleClickCellEventArgs(row.Cells.CellFor(col)))
        End Sub

        Private Sub View_ColumnHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.ColumnIndex < 0 Then Return
            Dim col = GridColumn(View.Columns(e.ColumnIndex))
            If col IsNot Nothing Then RaiseEvent DoubleClickHeader(Me, New DoubleClickHeaderEventArgs(col.Header))
        End Sub

        Private Sub View_MouseDown(sender As Object, e As MouseEventArgs)
            Dim hit = View.HitTest(e.X, e.Y)
            _dragStart = Nothing
            If e.Button = MouseButtons.Left AndAlso hit.RowIndex >= 0 AndAlso View.Rows(hit.RowIndex).Selected Then _dragStart = e.Location
            OnMouseDown(e)
        End Sub

        ''' <summary>Dragging selected rows raises SelectionDrag once per drag.</summary>
        Private Sub View_MouseMove(sender As Object, e As MouseEventArgs)
            If _dragStart.HasValue AndAlso e.Button = MouseButtons.Left Then
                Dim d = SystemInformation.DragSize
                If Math.Abs(e.X - _dragStart.Value.X) > d.Width OrElse Math.Abs(e.Y - _dragStart.Value.Y) > d.Height Then
                    _dragStart = Nothing
                    RaiseEvent SelectionDrag(Me, New CancelEventArgs())
                End If
            End If
            OnMouseMove(e)
        End Sub

#End Region

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SyncLayout()
        End Sub

    End Class

End Namespace
