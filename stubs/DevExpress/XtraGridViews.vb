' Stand-in for DevExpress WinForms 15.1 (DevExpress.XtraGrid.Views.*): the column view, grid view and
' banded grid view. A view maps its columns onto the DataGridView of its GridControl and answers row,
' cell, focus and selection calls from the bound rows; row handles are the rows' display positions.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.Utils

    ''' <summary>Mouse data of a grid view event; Handled stops the grid's own handling.</summary>
    Public Class DXMouseEventArgs
        Inherits MouseEventArgs

        Public Sub New(button As MouseButtons, clicks As Integer, x As Integer, y As Integer, delta As Integer)
            MyBase.New(button, clicks, x, y, delta)
        End Sub

        Public Property Handled As Boolean

        Public Shared Function GetMouseArgs(e As MouseEventArgs) As DXMouseEventArgs
            Dim dx = TryCast(e, DXMouseEventArgs)
            If dx IsNot Nothing Then Return dx
            Return New DXMouseEventArgs(e.Button, e.Clicks, e.X, e.Y, e.Delta)
        End Function
    End Class

End Namespace

Namespace DevExpress.Utils.Drawing

    Public Class ObjectInfoArgs
        Public Property Bounds As Rectangle
        Public Property Graphics As Graphics
    End Class

    ''' <summary>What is drawn for a column header; AllowColoring lets the header's own BackColor show.</summary>
    Public Class HeaderObjectInfoArgs
        Inherits ObjectInfoArgs

        Public Property AllowColoring As Boolean
        Public Property Caption As String = ""
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub

        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Class CellValueChangedEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    ''' <summary>The filter of a view (its DataSet WHERE text).</summary>
    Public Class ViewFilter
        Private _expression As String = ""

        Public Property Expression As String
            Get
                Return _expression
            End Get
            Friend Set(value As String)
                _expression = If(value, "")
            End Set
        End Property

        Public ReadOnly Property Criteria As DevExpress.Data.Filtering.CriteriaOperator
            Get
                Return DevExpress.Data.Filtering.CriteriaOperator.Parse(_expression)
            End Get
        End Property
    End Class

    Public Class GridCell
        Public Sub New(rowHandle As Integer, column As GridColumn)
            Me.RowHandle = rowHandle
            Me.Column = column
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
    End Class

    Public Class ColumnViewOptionsBehavior
        Friend Event Changed As EventHandler
        Private _editable As Boolean = True
        Private _readOnly As Boolean

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property AllowIncrementalSearch As Boolean
    End Class

    Public Class ColumnViewOptionsSelection
        Friend Event Changed As EventHandler
        Private _multi As Boolean

        Public Property MultiSelect As Boolean
            Get
                Return _multi
            End Get
            Set(value As Boolean)
                _multi = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property MultiSelectMode As DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode
            Get
                Return _mode
            End Get
            Set(value As DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode)
                _mode = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Private _mode As DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect

        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
    End Class

    Public Class ColumnViewOptionsFind
        Public Property AllowFindPanel As Boolean = True
        Public Property AlwaysVisible As Boolean
        Public Property FindDelay As Integer = 1000
        Public Property FindNullPrompt As String = ""
    End Class

    ''' <summary>A view: a named, captioned presentation of a GridControl's data.</summary>
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _grid As GridControl
        Private _caption As String = ""
        Protected _initializing As Integer

        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event KeyUp As KeyEventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event MouseMove As MouseEventHandler
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler

        Public Property Name As String = ""
        Public Property Tag As Object

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                If Object.ReferenceEquals(_grid, value) Then Return
                _grid = value
                If value IsNot Nothing AndAlso Object.ReferenceEquals(value.MainView, Me) Then value.ShowView()
            End Set
        End Property

        Public Property ViewCaption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                OnLayoutChanged()
            End Set
        End Property

        ''' <summary>True while this view is the one its GridControl shows.</summary>
        Protected Friend ReadOnly Property IsShown As Boolean
            Get
                Return _grid IsNot Nothing AndAlso Object.ReferenceEquals(_grid.MainView, Me)
            End Get
        End Property

        Protected Friend ReadOnly Property Grid As DataGridView
            Get
                If Not IsShown Then Return Nothing
                Return _grid.InnerGrid
            End Get
        End Property

        Protected Friend Overridable Sub OnLayoutChanged()
            If IsShown Then _grid.ScheduleLayout()
        End Sub

        ''' <summary>Puts the view's columns and settings onto the grid control's DataGridView.</summary>
        Protected Friend Overridable Sub ApplyLayout()
        End Sub

        Protected Friend Overridable Sub OnDataBound()
        End Sub

        Protected Friend Sub RaiseKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Protected Friend Sub RaiseKeyUp(e As KeyEventArgs)
            RaiseEvent KeyUp(Me, e)
        End Sub

        Protected Friend Sub RaiseKeyPress(e As KeyPressEventArgs)
            RaiseEvent KeyPress(Me, e)
        End Sub

        Protected Friend Sub RaiseMouseDown(e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub

        Protected Friend Sub RaiseMouseUp(e As MouseEventArgs)
            RaiseEvent MouseUp(Me, e)
        End Sub

        Protected Friend Sub RaiseMouseMove(e As MouseEventArgs)
            RaiseEvent MouseMove(Me, e)
        End Sub

        Protected Friend Sub RaiseClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Protected Friend Sub RaiseDoubleClick(e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initializing > 0 Then _initializing -= 1
            If _initializing = 0 Then OnLayoutChanged()
        End Sub
    End Class

    ''' <summary>A view with columns over the rows of the data source.</summary>
    Public Class ColumnView
        Inherits BaseView

        Public Const InvalidRowHandle As Integer = Integer.MinValue

        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event SelectionChanged As DevExpress.Data.SelectionChangedEventHandler

        Private ReadOnly _columns As GridColumnCollection
        Private ReadOnly _sortInfo As GridColumnSortInfoCollection
        Private ReadOnly _behavior As New ColumnViewOptionsBehavior()
        Private ReadOnly _selection As New ColumnViewOptionsSelection()
        Private ReadOnly _find As New ColumnViewOptionsFind()
        Private ReadOnly _filter As New ViewFilter()
        Private _columnsChanging As Integer
        Private _focused As Integer = InvalidRowHandle
        Private _focusedColumn As GridColumn
        ''' <summary>Values of unbound columns, per row object.</summary>
        Private ReadOnly _unbound As New Dictionary(Of Object, Dictionary(Of String, Object))

        Public Sub New()
            _columns = New GridColumnCollection(Me)
            _sortInfo = New GridColumnSortInfoCollection(Me)
            AddHandler _behavior.Changed, Sub(s, e) OnLayoutChanged()
            AddHandler _selection.Changed, Sub(s, e) OnLayoutChanged()
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return _columns
            End Get
        End Property

        Public ReadOnly Property SortInfo As GridColumnSortInfoCollection
            Get
                Return _sortInfo
            End Get
        End Property

        Public ReadOnly Property OptionsBehavior As ColumnViewOptionsBehavior
            Get
                Return _behavior
            End Get
        End Property

        Public ReadOnly Property OptionsSelection As ColumnViewOptionsSelection
            Get
                Return _selection
            End Get
        End Property

        Public ReadOnly Property OptionsFind As ColumnViewOptionsFind
            Get
                Return _find
            End Get
        End Property

        Public ReadOnly Property ActiveFilter As ViewFilter
            Get
                Return _filter
            End Get
        End Property

        Public Property ActiveFilterEnabled As Boolean = True

        Public Property ActiveFilterString As String
            Get
                Return _filter.Expression
            End Get
            Set(value As String)
                If If(value, "") = _filter.Expression Then Return
                _filter.Expression = value
                ' The grid shows the rows the filter lets through.
                If IsShown Then GridControl.RefreshDataSource()
            End Set
        End Property

        Public ReadOnly Property ActiveFilterCriteria As DevExpress.Data.Filtering.CriteriaOperator
            Get
                Return _filter.Criteria
            End Get
        End Property

        Protected Friend Overridable Function CreateColumn() As GridColumn
            Return New GridColumn()
        End Function

        '---------------------------------------------------------------- columns
        Friend Sub BeginColumnsChange()
            _columnsChanging += 1
        End Sub

        Friend Sub EndColumnsChange()
            _columnsChanging -= 1
            If _columnsChanging = 0 Then OnLayoutChanged()
        End Sub

        Friend Sub OnColumnsChanged()
            If _columnsChanging = 0 Then OnLayoutChanged()
        End Sub

        Friend Sub OnColumnChanged(col As GridColumn)
            If _columnsChanging = 0 Then OnLayoutChanged()
        End Sub

        Friend Sub OnSortChanged()
            OnLayoutChanged()
        End Sub

        ''' <summary>The visible columns in display order.</summary>
        Public Overridable ReadOnly Property VisibleColumns As IList(Of GridColumn)
            Get
                Return _columns.Where(Function(c) c.VisibleIndex >= 0).OrderBy(Function(c) c.VisibleIndex).ToList()
            End Get
        End Property

        Friend Function VisibleColumnCount() As Integer
            Return _columns.Where(Function(c) c.VisibleIndex >= 0).Count()
        End Function

        ''' <summary>Moves a column to a visible position (or hides it with -1), shifting the others.</summary>
        Friend Sub MoveColumn(col As GridColumn, index As Integer)
            Dim order = _columns.Where(Function(c) c.VisibleIndex >= 0 AndAlso c IsNot col).OrderBy(Function(c) c.VisibleIndex).ToList()
            If index >= 0 Then order.Insert(Math.Min(index, order.Count), col) Else col.SetVisibleIndexRaw(-1)
            For i As Integer = 0 To order.Count - 1
                order(i).SetVisibleIndexRaw(i)
            Next
        End Sub

        Friend Overridable Sub BestFitColumn(col As GridColumn)
            Dim g = Grid
            If g Is Nothing Then Return
            Dim dc = FindGridColumn(col)
            If dc Is Nothing Then Return
            dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            dc.Width = dc.GetPreferredWidth(DataGridViewAutoSizeColumnMode.AllCells, True)
        End Sub

        ''' <summary>The first visible column in display order (Nothing when none is visible).</summary>
        Protected Friend Shared Function FirstShownColumn(g As DataGridView) As DataGridViewColumn
            Return g.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
        End Function

        Protected Friend Function FindGridColumn(col As GridColumn) As DataGridViewColumn
            Dim g = Grid
            If g Is Nothing OrElse col Is Nothing Then Return Nothing
            For Each dc As DataGridViewColumn In g.Columns
                If Object.ReferenceEquals(dc.Tag, col) Then Return dc
            Next
            Return Nothing
        End Function

        Protected Friend Function ColumnOf(dc As DataGridViewColumn) As GridColumn
            If dc Is Nothing Then Return Nothing
            Return TryCast(dc.Tag, GridColumn)
        End Function

        '---------------------------------------------------------------- data
        ''' <summary>The list the view shows: the DataView of a bound table.</summary>
        Public ReadOnly Property DataSource As Object
            Get
                If GridControl Is Nothing OrElse Not IsShown Then Return Nothing
                Return GridControl.BoundList
            End Get
        End Property

        Protected ReadOnly Property BoundTable As DataTable
            Get
                Dim dv = TryCast(DataSource, DataView)
                If dv IsNot Nothing Then Return dv.Table
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Dim g = Grid
                If g Is Nothing OrElse DataSource Is Nothing Then Return 0
                Return g.Rows.Count
            End Get
        End Property

        Public Function IsValidRowHandle(rowHandle As Integer) As Boolean
            ' Only handles from 0 to RowCount - 1 count as valid here, so a negative handle is
            ' never valid. In DevExpress, group rows have negative handles and IsValidRowHandle
            ' accepts them.
            Return rowHandle >= 0 AndAlso rowHandle < RowCount
        End Function

        Public Function IsDataRow(rowHandle As Integer) As Boolean
            Return IsValidRowHandle(rowHandle)
        End Function

        ''' <summary>The row object (DataRowView for tables) at a row handle.</summary>
        Public Function GetRow(rowHandle As Integer) As Object
            If Not IsValidRowHandle(rowHandle) Then Return Nothing
            Return Grid.Rows(rowHandle).DataBoundItem
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim drv = TryCast(GetRow(rowHandle), DataRowView)
            If drv Is Nothing Then Return Nothing
            Return drv.Row
        End Function

        Public Function GetFocusedRow() As Object
            Return GetRow(FocusedRowHandle)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function

        Private Shared Function RowKey(item As Object) As Object
            Dim drv = TryCast(item, DataRowView)
            If drv IsNot Nothing Then Return drv.Row
            Return item
        End Function

        Friend Function IsBoundField(fieldName As String) As Boolean
            Dim t = BoundTable
            If t IsNot Nothing Then Return t.Columns.Contains(fieldName)
            Dim list = TryCast(DataSource, ITypedList)
            If list IsNot Nothing Then Return list.GetItemProperties(Nothing).Find(fieldName, True) IsNot Nothing
            Dim l = TryCast(DataSource, IList)
            If l IsNot Nothing AndAlso l.Count > 0 Then Return TypeDescriptor.GetProperties(l(0)).Find(fieldName, True) IsNot Nothing
            Return False
        End Function

        Friend Function GetUnboundValue(item As Object, fieldName As String) As Object
            Dim values As Dictionary(Of String, Object) = Nothing
            If item Is Nothing OrElse Not _unbound.TryGetValue(RowKey(item), values) Then Return Nothing
            Dim v As Object = Nothing
            values.TryGetValue(fieldName, v)
            Return v
        End Function

        Friend Sub SetUnboundValue(item As Object, fieldName As String, value As Object)
            If item Is Nothing Then Return
            Dim key = RowKey(item)
            Dim values As Dictionary(Of String, Object) = Nothing
            If Not _unbound.TryGetValue(key, values) Then
                values = New Dictionary(Of String, Object)
                _unbound(key) = values
            End If
            values(fieldName) = value
        End Sub

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return Nothing
            Dim drv = TryCast(item, DataRowView)
            If drv IsNot Nothing Then
                If drv.Row.Table.Columns.Contains(fieldName) Then Return drv(fieldName)
                Return GetUnboundValue(item, fieldName)
            End If
            Dim p = TypeDescriptor.GetProperties(item).Find(fieldName, True)
            If p IsNot Nothing Then Return p.GetValue(item)
            Return GetUnboundValue(item, fieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            If column Is Nothing Then Return ""
            Dim v = GetRowCellValue(rowHandle, column)
            Dim lookup = TryCast(column.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase)
            If lookup IsNot Nothing Then
                Dim d = lookup.GetDisplayValueByKeyValue(v)
                Return If(d Is Nothing, "", Convert.ToString(d))
            End If
            If column.DisplayFormat.FormatType <> FormatType.None Then Return column.DisplayFormat.GetDisplayText(v)
            If TypeOf v Is Date Then Return DirectCast(v, Date).ToShortDateString()
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return Convert.ToString(v)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Dim col = _columns.ColumnByFieldName(fieldName)
            If col Is Nothing Then
                Dim v = GetRowCellValue(rowHandle, fieldName)
                Return If(v Is Nothing OrElse IsDBNull(v), "", Convert.ToString(v))
            End If
            Return GetRowCellDisplayText(rowHandle, col)
        End Function

        ''' <summary>Writes a cell of a row into its data row (or the unbound store) and raises CellValueChanged.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return
            Dim drv = TryCast(item, DataRowView)
            If drv IsNot Nothing AndAlso drv.Row.Table.Columns.Contains(fieldName) Then
                Dim dc = drv.Row.Table.Columns(fieldName)
                drv.Row(dc) = ToColumnValue(value, dc.DataType)
            ElseIf drv Is Nothing AndAlso TypeDescriptor.GetProperties(item).Find(fieldName, True) IsNot Nothing Then
                TypeDescriptor.GetProperties(item).Find(fieldName, True).SetValue(item, value)
            ElseIf _columns.ColumnByFieldName(fieldName) IsNot Nothing Then
                SetUnboundValue(item, fieldName, value)
                RefreshUnboundCells(rowHandle)
            Else
                Return
            End If
            RaiseCellValueChanged(rowHandle, _columns.ColumnByFieldName(fieldName), GetRowCellValue(rowHandle, fieldName))
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column Is Nothing Then Return
            SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub

        Private Shared Function ToColumnValue(value As Object, type As Type) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            If type.IsInstanceOfType(value) Then Return value
            If TypeOf value Is String AndAlso DirectCast(value, String) = "" AndAlso type IsNot GetType(String) Then Return DBNull.Value
            Return Convert.ChangeType(value, type)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(FocusedRowHandle, fieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        Protected Friend Overridable Sub RefreshUnboundCells(rowHandle As Integer)
        End Sub

        Protected Friend Sub RaiseCellValueChanged(rowHandle As Integer, column As GridColumn, value As Object)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        '---------------------------------------------------------------- focus
        Public Property FocusedRowHandle As Integer
            Get
                If Not IsValidRowHandle(_focused) Then Return InvalidRowHandle
                Return _focused
            End Get
            Set(value As Integer)
                If Not IsValidRowHandle(value) Then Return
                Dim g = Grid
                Dim dc As DataGridViewColumn = Nothing
                If g IsNot Nothing Then dc = FirstShownColumn(g)
                ' The row is recorded before the grid moves, so SelectionChanged raised by the move sees it focused.
                Dim prev = _focused
                _focused = value
                If g IsNot Nothing AndAlso dc IsNot Nothing Then
                    Try
                        g.CurrentCell = g.Rows(value).Cells(dc.Index)
                        g.ClearSelection()
                        g.Rows(value).Selected = True
                    Catch ex As InvalidOperationException
                    End Try
                End If
                _focused = prev
                SetFocused(value)
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                Dim g = Grid
                If g IsNot Nothing AndAlso g.CurrentCell IsNot Nothing Then
                    Dim c = ColumnOf(g.Columns(g.CurrentCell.ColumnIndex))
                    If c IsNot Nothing Then Return c
                End If
                If _focusedColumn IsNot Nothing Then Return _focusedColumn
                Return VisibleColumns.FirstOrDefault()
            End Get
            Set(value As GridColumn)
                _focusedColumn = value
                Dim g = Grid
                Dim dc = FindGridColumn(value)
                If g IsNot Nothing AndAlso dc IsNot Nothing AndAlso dc.Visible AndAlso IsValidRowHandle(_focused) Then
                    Try
                        g.CurrentCell = g.Rows(_focused).Cells(dc.Index)
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Set
        End Property

        ''' <summary>Records the focused row and raises FocusedRowChanged when it moved.</summary>
        Protected Friend Sub SetFocused(handle As Integer)
            If Not IsValidRowHandle(handle) Then handle = InvalidRowHandle
            If handle = _focused Then Return
            Dim prev = _focused
            _focused = handle
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, handle))
        End Sub

        ''' <summary>After the list was reset (the same list): the focused handle stays where it was
        ''' while it is still a row, and FocusedRowChanged is raised only if it had to move.</summary>
        Protected Friend Sub KeepFocusAfterReset()
            Dim g = Grid
            If g Is Nothing Then Return
            Dim h As Integer = _focused
            If Not IsValidRowHandle(h) Then h = If(RowCount > 0, Math.Max(0, Math.Min(If(h = InvalidRowHandle, 0, h), RowCount - 1)), InvalidRowHandle)
            Dim dc = FirstShownColumn(g)
            If h <> InvalidRowHandle AndAlso dc IsNot Nothing AndAlso (g.CurrentCell Is Nothing OrElse g.CurrentCell.RowIndex <> h) Then
                Dim keep = _focused
                _focused = h
                Try
                    g.CurrentCell = g.Rows(h).Cells(If(g.CurrentCell IsNot Nothing AndAlso g.Columns(g.CurrentCell.ColumnIndex).Visible, g.CurrentCell.ColumnIndex, dc.Index))
                    g.ClearSelection()
                    g.Rows(h).Selected = True
                Catch ex As InvalidOperationException
                End Try
                _focused = keep
            End If
            SetFocused(h)
        End Sub

        Protected Friend Sub ResetFocusAfterBinding()
            Dim g = Grid
            Dim h As Integer = InvalidRowHandle
            If g IsNot Nothing AndAlso g.CurrentCell IsNot Nothing Then
                h = g.CurrentCell.RowIndex
            ElseIf RowCount > 0 Then
                h = If(IsValidRowHandle(_focused), _focused, 0)
            End If
            If h <> InvalidRowHandle AndAlso g IsNot Nothing AndAlso g.CurrentCell Is Nothing Then
                Dim dc = FirstShownColumn(g)
                If dc IsNot Nothing Then
                    Try
                        g.CurrentCell = g.Rows(h).Cells(dc.Index)
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End If
            ' A new list: the focus is raised again even at the same position, as the row is another.
            If h = _focused AndAlso h <> InvalidRowHandle Then
                _focused = InvalidRowHandle
            End If
            SetFocused(h)
        End Sub

        '---------------------------------------------------------------- selection
        Public Function GetSelectedRows() As Integer()
            Dim g = Grid
            If g Is Nothing Then Return New Integer() {}
            If OptionsSelection.MultiSelect Then
                Dim rows As New List(Of Integer)
                For Each r As DataGridViewRow In g.SelectedRows
                    rows.Add(r.Index)
                Next
                If rows.Count = 0 Then
                    For Each c As DataGridViewCell In g.SelectedCells
                        If Not rows.Contains(c.RowIndex) Then rows.Add(c.RowIndex)
                    Next
                End If
                rows.Sort()
                Return rows.ToArray()
            End If
            If IsValidRowHandle(FocusedRowHandle) Then Return New Integer() {FocusedRowHandle}
            Return New Integer() {}
        End Function

        Public Sub SelectRow(rowHandle As Integer)
            If IsValidRowHandle(rowHandle) Then Grid.Rows(rowHandle).Selected = True
        End Sub

        Public Sub ClearSelection()
            Dim g = Grid
            If g IsNot Nothing Then g.ClearSelection()
        End Sub

        Public Sub SelectAll()
            Dim g = Grid
            If g IsNot Nothing AndAlso OptionsSelection.MultiSelect Then g.SelectAll()
        End Sub

        Protected Friend Sub RaiseSelectionChanged()
            ' This stub always reports a Refresh action with no controller row. DevExpress also
            ' raises Add and Remove actions that carry the handle of the row whose selection
            ' changed.
            RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(CollectionChangeAction.Refresh, InvalidRowHandle))
        End Sub

        '---------------------------------------------------------------- editing
        ''' <summary>Puts the value of the open cell editor into the row.</summary>
        Public Sub PostEditor()
            Dim g = Grid
            ' PostEditor is a Sub here and gives no result. In DevExpress, PostEditor returns a
            ' Boolean that tells whether the editor's value was posted.
            If g IsNot Nothing AndAlso g.IsCurrentCellInEditMode Then g.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Public Sub CloseEditor()
            Dim g = Grid
            If g IsNot Nothing AndAlso g.IsCurrentCellInEditMode Then g.EndEdit()
        End Sub

        ''' <summary>Ends the edit of the focused row so its values are in the table.</summary>
        Public Function UpdateCurrentRow() As Boolean
            Dim g = Grid
            If g Is Nothing Then Return True
            If g.IsCurrentCellInEditMode Then g.EndEdit()
            Dim drv = TryCast(GetRow(FocusedRowHandle), DataRowView)
            If drv IsNot Nothing AndAlso drv.IsEdit Then drv.EndEdit()
            ' This stub always returns True, so a caller never sees a failure. DevExpress returns
            ' False when the row fails validation and stays in edit.
            Return True
        End Function

        Public Sub BeginUpdate()
            BeginColumnsChange()
        End Sub

        Public Sub EndUpdate()
            EndColumnsChange()
        End Sub
    End Class

End Namespace
