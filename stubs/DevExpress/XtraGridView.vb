' Stand-in for DevExpress WinForms 15.1 (DevExpress.XtraGrid.Views.Grid.GridView and its options,
' appearances, event data and hit info). The view puts its columns onto the GridControl's DataGridView
' (field, caption, visibility, order, width, format, editor, read-only state, appearances), raises its
' events from the DataGridView's (focus, selection, cell values, row style, cell merge, header drawing),
' draws the caption and the footer summaries, and exports the shown rows to Excel through NPOI.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DetailMode
        [Default] = 0
        Classic = 1
        Embedded = 2
    End Enum

    Public Enum GridMultiSelectMode
        RowSelect = 0
        CellSelect = 1
        CheckBoxRowSelect = 2
    End Enum

    Public Enum DrawFocusRectStyle
        None = 0
        CellFocus = 1
        RowFocus = 2
        RowFullFocus = 3
    End Enum

    Public Class GridOptionsView
        Friend Event Changed As EventHandler
        Private _groupPanel As Boolean = True
        Private _autoFilter As Boolean
        Private _footer As Boolean
        Private _caption As Boolean
        Private _merge As Boolean
        Private _odd As Boolean
        Private _even As Boolean
        Private _autoWidth As Boolean = True
        Private _indicator As Boolean = True
        Private _headers As Boolean = True

        Private Sub Fire()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' This is stored and raises Changed, but no group panel is ever drawn. DevExpress shows a
        ''' group panel above the column headers while this is True, which is its default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean
            Get
                Return _groupPanel
            End Get
            Set(value As Boolean)
                _groupPanel = value : Fire()
            End Set
        End Property

        ''' <summary>
        ''' This is stored only, and no auto filter row appears in the grid. DevExpress shows a
        ''' filter row under the column headers when this is True.
        ''' </summary>
        Public Property ShowAutoFilterRow As Boolean
            Get
                Return _autoFilter
            End Get
            Set(value As Boolean)
                _autoFilter = value : Fire()
            End Set
        End Property

        Public Property ShowFooter As Boolean
            Get
                Return _footer
            End Get
            Set(value As Boolean)
                _footer = value : Fire()
            End Set
        End Property

        Public Property ShowViewCaption As Boolean
            Get
                Return _caption
            End Get
            Set(value As Boolean)
                _caption = value : Fire()
            End Set
        End Property

        Public Property AllowCellMerge As Boolean
            Get
                Return _merge
            End Get
            Set(value As Boolean)
                _merge = value : Fire()
            End Set
        End Property

        Public Property EnableAppearanceOddRow As Boolean
            Get
                Return _odd
            End Get
            Set(value As Boolean)
                _odd = value : Fire()
            End Set
        End Property

        Public Property EnableAppearanceEvenRow As Boolean
            Get
                Return _even
            End Get
            Set(value As Boolean)
                _even = value : Fire()
            End Set
        End Property

        Public Property ColumnAutoWidth As Boolean
            Get
                Return _autoWidth
            End Get
            Set(value As Boolean)
                _autoWidth = value : Fire()
            End Set
        End Property

        Public Property ShowIndicator As Boolean
            Get
                Return _indicator
            End Get
            Set(value As Boolean)
                _indicator = value : Fire()
            End Set
        End Property

        Public Property ShowColumnHeaders As Boolean
            Get
                Return _headers
            End Get
            Set(value As Boolean)
                _headers = value : Fire()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DetailMode is only stored, and no detail views are shown here, so it changes nothing.
    ''' DevExpress uses it to lay out master-detail rows.
    ''' </summary>
    Public Class GridOptionsDetail
        Public Property DetailMode As DetailMode = DetailMode.Default
    End Class

    ''' <summary>
    ''' Both flags are only stored, and this stub never shows a column header menu. DevExpress opens
    ''' one on a right click of a header while EnableColumnMenu is True.
    ''' </summary>
    Public Class GridOptionsMenu
        Public Property ShowGroupSummaryEditorItem As Boolean
        Public Property EnableColumnMenu As Boolean = True
    End Class

    ''' <summary>
    ''' These flags are only stored, and nothing here reads them when printing or exporting.
    ''' DevExpress applies them to the odd and even rows it prints and exports.
    ''' </summary>
    Public Class GridOptionsPrint
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
    End Class

    ''' <summary>The appearances of a grid view's parts.</summary>
    Public Class GridViewAppearances
        Friend Event Changed As EventHandler

        Public ReadOnly Property EvenRow As New AppearanceObject()
        Public ReadOnly Property OddRow As New AppearanceObject()
        Public ReadOnly Property FocusedRow As New AppearanceObject()
        Public ReadOnly Property FocusedCell As New AppearanceObject()
        Public ReadOnly Property SelectedRow As New AppearanceObject()
        Public ReadOnly Property HeaderPanel As New AppearanceObject()
        Public ReadOnly Property GroupPanel As New AppearanceObject()
        Public ReadOnly Property Row As New AppearanceObject()
        Public ReadOnly Property ViewCaption As New AppearanceObject()
        Public ReadOnly Property FooterPanel As New AppearanceObject()

        Public Sub New()
            For Each a In {EvenRow, OddRow, FocusedRow, FocusedCell, SelectedRow, HeaderPanel, GroupPanel, Row, ViewCaption, FooterPanel}
                AddHandler a.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
            Next
        End Sub
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property HighPriority As Boolean
    End Class

    Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)

    Public Class CellMergeEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle1 As Integer, rowHandle2 As Integer, column As GridColumn, cellValue1 As Object, cellValue2 As Object)
            Me.RowHandle1 = rowHandle1
            Me.RowHandle2 = rowHandle2
            Me.Column = column
            Me.CellValue1 = cellValue1
            Me.CellValue2 = cellValue2
        End Sub

        Public ReadOnly Property RowHandle1 As Integer
        Public ReadOnly Property RowHandle2 As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue1 As Object
        Public ReadOnly Property CellValue2 As Object
        Public Property Merge As Boolean
        Public Property Handled As Boolean
    End Class

    Public Delegate Sub CellMergeEventHandler(sender As Object, e As CellMergeEventArgs)

    Public Class ColumnHeaderCustomDrawEventArgs
        Inherits EventArgs

        Public Sub New(graphics As Graphics, column As GridColumn, bounds As Rectangle, appearance As AppearanceObject, info As DevExpress.Utils.Drawing.HeaderObjectInfoArgs)
            Me.Graphics = graphics
            Me.Column = column
            Me.Bounds = bounds
            Me.Appearance = appearance
            Me.Info = info
        End Sub

        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property Info As DevExpress.Utils.Drawing.ObjectInfoArgs
        Public Property Handled As Boolean
    End Class

    Public Delegate Sub ColumnHeaderCustomDrawEventHandler(sender As Object, e As ColumnHeaderCustomDrawEventArgs)

    Public Class RowAllowEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, allow As Boolean)
            Me.RowHandle = rowHandle
            Me.Allow = allow
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public Property Allow As Boolean
    End Class

    Public Delegate Sub RowAllowEventHandler(sender As Object, e As RowAllowEventArgs)

    ''' <summary>A table of rows with column headers, the view the forms use.</summary>
    Public Class GridView
        Inherits ColumnView

        Public Event RowStyle As RowStyleEventHandler
        Public Event CellMerge As CellMergeEventHandler
        Public Event CustomDrawColumnHeader As ColumnHeaderCustomDrawEventHandler
        ''' <summary>
        ''' This is never raised here, because rows are not placed in group rows. DevExpress raises
        ''' it before a group row collapses, and the handler can stop the collapse through Allow.
        ''' </summary>
        Public Event GroupRowCollapsing As RowAllowEventHandler
        Public Event EndGrouping As EventHandler

        Private ReadOnly _optionsView As New GridOptionsView()
        Private ReadOnly _optionsDetail As New GridOptionsDetail()
        Private ReadOnly _optionsMenu As New GridOptionsMenu()
        Private ReadOnly _optionsPrint As New GridOptionsPrint()
        Private ReadOnly _appearance As New GridViewAppearances()
        Private ReadOnly _groupSummary As New GridGroupSummaryItemCollection()
        Private ReadOnly _hooked As New HashSet(Of DataGridView)
        Private _binding As Boolean
        Private _syncPending As Boolean
        Private ReadOnly _rowStyles As New Dictionary(Of Integer, RowStyleEventArgs)

        Public Sub New()
            AddHandler _optionsView.Changed, Sub(s, e) OnLayoutChanged()
            AddHandler _appearance.Changed, Sub(s, e) OnLayoutChanged()
        End Sub

        Public Sub New(grid As GridControl)
            Me.New()
            GridControl = grid
        End Sub

        Public ReadOnly Property OptionsView As GridOptionsView
            Get
                Return _optionsView
            End Get
        End Property

        Public ReadOnly Property OptionsDetail As GridOptionsDetail
            Get
                Return _optionsDetail
            End Get
        End Property

        Public ReadOnly Property OptionsMenu As GridOptionsMenu
            Get
                Return _optionsMenu
            End Get
        End Property

        Public ReadOnly Property OptionsPrint As GridOptionsPrint
            Get
                Return _optionsPrint
            End Get
        End Property

        Public ReadOnly Property Appearance As GridViewAppearances
            Get
                Return _appearance
            End Get
        End Property

        ''' <summary>
        ''' These items are kept but never computed or drawn, because no group rows exist here.
        ''' DevExpress shows group summaries in group rows or group footers.
        ''' </summary>
        Public ReadOnly Property GroupSummary As GridGroupSummaryItemCollection
            Get
                Return _groupSummary
            End Get
        End Property

        ''' <summary>
        ''' GroupPanelText, DetailHeight and FocusRectStyle are only stored. No group panel or
        ''' detail view is drawn, and the DataGridView draws its own focus frame whatever style is
        ''' set. DevExpress shows the group panel text, sizes detail views and draws the focus frame
        ''' by these values.
        ''' </summary>
        Public Property GroupPanelText As String = ""
        Public Property DetailHeight As Integer = 350
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus

        ''' <summary>The number of leading SortInfo columns the rows are grouped by. Grouped rows are kept
        ''' together by sorting, and the grouped columns are shown first with equal cells merged.</summary>
        Public Property GroupCount As Integer
            Get
                Return SortInfo.GroupCount
            End Get
            Set(value As Integer)
                SortInfo.SetGroupCount(value)
                OnLayoutChanged()
            End Set
        End Property

        ''' <summary>The grouped columns, outermost first.</summary>
        Public ReadOnly Property GroupedColumns As IList(Of GridColumn)
            Get
                Return SortInfo.Take(Math.Min(GroupCount, SortInfo.Count)).Select(Function(si) si.Column).ToList()
            End Get
        End Property

        Private _rowHeight As Integer = -1

        ''' <summary>The height of data rows (-1: the font's).</summary>
        Public Property RowHeight As Integer
            Get
                Return _rowHeight
            End Get
            Set(value As Integer)
                _rowHeight = value
                OnLayoutChanged()
            End Set
        End Property

        ''' <summary>True while a cell editor is open.</summary>
        Public ReadOnly Property IsEditing As Boolean
            Get
                Dim g = Grid
                Return g IsNot Nothing AndAlso g.IsCurrentCellInEditMode
            End Get
        End Property

        ''' <summary>Expands every group row; rows are shown ungrouped, so there is none to expand.</summary>
        Public Sub ExpandAllGroups()
        End Sub

        '============================================================ binding and layout
        Friend Sub BindTo(dgv As DataGridView, list As Object)
            Hook(dgv)
            If list IsNot Nothing AndAlso Columns.Count = 0 Then
                ' A view without columns shows every field of its list.
                _binding = True
                Try
                    dgv.DataSource = list
                Finally
                    _binding = False
                End Try
                PopulateColumnsFrom(list)
            End If
            _binding = True
            Try
                dgv.DataSource = Nothing
                dgv.Columns.Clear()
                SyncColumns(dgv)
                ApplyOptions(dgv)
                dgv.DataSource = list
                ApplySort(dgv)
            Finally
                _binding = False
            End Try
            _rowStyles.Clear()
            ResetFocusAfterBinding()
            If GroupCount > 0 Then RaiseEvent EndGrouping(Me, EventArgs.Empty)
            UpdateChrome()
        End Sub

        Private Sub PopulateColumnsFrom(list As Object)
            Dim names As New List(Of String)
            Dim dv = TryCast(list, DataView)
            If dv IsNot Nothing Then
                For Each dc As DataColumn In dv.Table.Columns
                    names.Add(dc.ColumnName)
                Next
            ElseIf TypeOf list Is ITypedList Then
                For Each p As PropertyDescriptor In DirectCast(list, ITypedList).GetItemProperties(Nothing)
                    names.Add(p.Name)
                Next
            End If
            BeginColumnsChange()
            For Each n In names
                Dim c = CreateColumn()
                c.FieldName = n
                c.Caption = n
                c.Name = "col" & n
                Columns.Add(c)
                c.Visible = True
            Next
            EndColumnsChange()
        End Sub

        Protected Friend Overrides Sub OnLayoutChanged()
            If _binding OrElse _initializing > 0 Then Return
            Dim g = Grid
            If g Is Nothing Then Return
            ' Changes are gathered and put onto the grid once the current code has run.
            If g.IsHandleCreated Then
                If _syncPending Then Return
                _syncPending = True
                g.BeginInvoke(New MethodInvoker(AddressOf ApplyLayout))
            Else
                ApplyLayout()
            End If
        End Sub

        Protected Friend Overrides Sub ApplyLayout()
            _syncPending = False
            Dim g = Grid
            If g Is Nothing Then Return
            _binding = True
            Try
                SyncColumns(g)
                ApplyOptions(g)
            Finally
                _binding = False
            End Try
            If g.Rows.Count = 0 AndAlso GridControl.BoundList IsNot Nothing AndAlso TypeOf GridControl.BoundList Is IList AndAlso DirectCast(GridControl.BoundList, IList).Count > 0 Then
                ' The grid had no column to carry rows: bind again.
                BindTo(g, GridControl.BoundList)
                Return
            End If
            UpdateChrome()
            g.Invalidate()
        End Sub

        Private Function IsCheckColumn(gc As GridColumn) As Boolean
            If TypeOf gc.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit Then Return True
            If gc.UnboundType = DevExpress.Data.UnboundColumnType.Boolean AndAlso Not IsBoundField(gc.FieldName) Then Return True
            Dim t = BoundTable
            If t IsNot Nothing AndAlso t.Columns.Contains(gc.FieldName) Then Return t.Columns(gc.FieldName).DataType Is GetType(Boolean)
            Return False
        End Function

        Private Function IsLookupColumn(gc As GridColumn) As Boolean
            Return TypeOf gc.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase
        End Function

        Private Function IsEditable(gc As GridColumn) As Boolean
            Return OptionsBehavior.Editable AndAlso Not OptionsBehavior.ReadOnly AndAlso gc.OptionsColumn.AllowEdit AndAlso Not gc.OptionsColumn.ReadOnly
        End Function

        ''' <summary>The order of visible columns on screen.</summary>
        Protected Friend Overridable Function DisplayOrder() As List(Of GridColumn)
            Return WithGroupedFirst(VisibleColumns.ToList())
        End Function

        ''' <summary>Puts the grouped columns in front (shown even when hidden, as their group rows would show them).</summary>
        Protected Friend Function WithGroupedFirst(order As List(Of GridColumn)) As List(Of GridColumn)
            Dim grouped = GroupedColumns
            If grouped.Count = 0 Then Return order
            Dim result As New List(Of GridColumn)(grouped.Where(Function(c) c IsNot Nothing))
            result.AddRange(order.Where(Function(c) Not result.Contains(c)))
            Return result
        End Function

        ''' <summary>Makes the DataGridView's columns match the view's.</summary>
        Private Sub SyncColumns(g As DataGridView)
            Dim t = BoundTable
            ' Remove columns that are gone or whose kind changed.
            For i As Integer = g.Columns.Count - 1 To 0 Step -1
                Dim dc = g.Columns(i)
                Dim gc = ColumnOf(dc)
                If gc Is Nothing OrElse Not Columns.Contains(gc) OrElse Not KindFits(dc, gc) Then g.Columns.RemoveAt(i)
            Next
            For Each gc In Columns
                Dim dc = FindGridColumn(gc)
                If dc Is Nothing Then
                    dc = MakeColumn(gc)
                    g.Columns.Add(dc)
                End If
                UpdateColumn(dc, gc, t)
            Next
            Dim order = DisplayOrder()
            Dim index As Integer = 0
            For Each gc In order
                Dim dc = FindGridColumn(gc)
                If dc IsNot Nothing Then
                    dc.DisplayIndex = index
                    index += 1
                End If
            Next
        End Sub

        Private Function KindFits(dc As DataGridViewColumn, gc As GridColumn) As Boolean
            If IsCheckColumn(gc) Then Return TypeOf dc Is DataGridViewCheckBoxColumn
            If IsLookupColumn(gc) Then Return TypeOf dc Is LookUpGridColumn
            Return TypeOf dc Is DataGridViewTextBoxColumn
        End Function

        Private Function MakeColumn(gc As GridColumn) As DataGridViewColumn
            Dim dc As DataGridViewColumn
            If IsCheckColumn(gc) Then
                dc = New DataGridViewCheckBoxColumn()
            ElseIf IsLookupColumn(gc) Then
                dc = New LookUpGridColumn()
            Else
                dc = New DataGridViewTextBoxColumn()
            End If
            dc.Tag = gc
            dc.SortMode = DataGridViewColumnSortMode.Automatic
            Return dc
        End Function

        Private Sub UpdateColumn(dc As DataGridViewColumn, gc As GridColumn, t As DataTable)
            dc.Name = If(gc.Name <> "", gc.Name, gc.FieldName)
            dc.HeaderText = gc.GetCaption()
            dc.ToolTipText = gc.ToolTip
            Dim bound As Boolean = IsBoundField(gc.FieldName)
            dc.DataPropertyName = If(bound, gc.FieldName, "")
            dc.Visible = gc.Visible OrElse GroupedColumns.Contains(gc)
            dc.MinimumWidth = Math.Max(2, Math.Min(gc.MinWidth, gc.Width))
            If OptionsView.ColumnAutoWidth AndAlso Not gc.OptionsColumn.FixedWidth Then
                dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dc.FillWeight = Math.Max(1, gc.Width)
            Else
                dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                dc.Width = gc.Width
            End If
            dc.Resizable = If(gc.OptionsColumn.FixedWidth, DataGridViewTriState.False, DataGridViewTriState.True)
            ' Check boxes are toggled by the view itself (CellMouseClick / Space), the same on every runtime.
            dc.ReadOnly = Not IsEditable(gc) OrElse TypeOf dc Is DataGridViewCheckBoxColumn
            If gc.OptionsColumn.AllowSort = DefaultBoolean.False Then dc.SortMode = DataGridViewColumnSortMode.NotSortable
            ' Cell style: format and appearance.
            Dim st As New DataGridViewCellStyle()
            Dim fieldType As Type = Nothing
            If t IsNot Nothing AndAlso t.Columns.Contains(gc.FieldName) Then fieldType = t.Columns(gc.FieldName).DataType
            Dim fmt As FormatInfo = EffectiveFormat(gc)
            Select Case fmt.FormatType
                Case FormatType.Numeric, FormatType.DateTime
                    st.Format = InnerFormat(fmt.FormatString)
                    If fmt.Format IsNot Nothing Then st.FormatProvider = fmt.Format
                Case Else
                    If fieldType Is GetType(Date) Then st.Format = "d"
            End Select
            If IsNumeric(fieldType) AndAlso Not TypeOf dc Is LookUpGridColumn Then st.Alignment = DataGridViewContentAlignment.MiddleRight
            If TypeOf dc Is DataGridViewCheckBoxColumn Then
                st.Alignment = DataGridViewContentAlignment.MiddleCenter
                Dim cb = DirectCast(dc, DataGridViewCheckBoxColumn)
                If fieldType IsNot Nothing AndAlso fieldType IsNot GetType(Boolean) AndAlso IsNumeric(fieldType) Then
                    cb.TrueValue = Convert.ChangeType(1, fieldType)
                    cb.FalseValue = Convert.ChangeType(0, fieldType)
                End If
            End If
            gc.AppearanceCell.ApplyTo(st)
            st.NullValue = If(TypeOf dc Is DataGridViewCheckBoxColumn, CObj(False), CObj(""))
            dc.DefaultCellStyle = st
            Dim hs As New DataGridViewCellStyle()
            hs.Alignment = DataGridViewContentAlignment.MiddleCenter
            _appearance.HeaderPanel.ApplyTo(hs)
            gc.AppearanceHeader.ApplyTo(hs)
            dc.HeaderCell.Style = hs
            If TypeOf dc Is LookUpGridColumn Then DirectCast(dc, LookUpGridColumn).Repository = DirectCast(gc.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase)
        End Sub

        ''' <summary>The column's display format, or its editor's when the column sets none.</summary>
        Private Shared Function EffectiveFormat(gc As GridColumn) As FormatInfo
            If gc.DisplayFormat.FormatType = FormatType.None AndAlso gc.ColumnEdit IsNot Nothing AndAlso gc.ColumnEdit.DisplayFormat.FormatType <> FormatType.None Then Return gc.ColumnEdit.DisplayFormat
            Return gc.DisplayFormat
        End Function

        Private Shared Function IsNumeric(t As Type) As Boolean
            If t Is Nothing Then Return False
            Return t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Short) OrElse t Is GetType(Byte) OrElse t Is GetType(Decimal) OrElse t Is GetType(Double) OrElse t Is GetType(Single)
        End Function

        ''' <summary>"{0:n2}" → "n2"; a plain format stays.</summary>
        Private Shared Function InnerFormat(f As String) As String
            If String.IsNullOrEmpty(f) Then Return ""
            Dim m = System.Text.RegularExpressions.Regex.Match(f, "^\{0:(.*)\}$")
            If m.Success Then Return m.Groups(1).Value
            If f.Contains("{") Then Return ""
            Return f
        End Function

        Private Sub ApplyOptions(g As DataGridView)
            g.MultiSelect = OptionsSelection.MultiSelect
            Dim mode = If(OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            If g.SelectionMode <> mode Then g.SelectionMode = mode
            If _rowHeight > 0 Then
                g.RowTemplate.Height = _rowHeight
                For Each r As DataGridViewRow In g.Rows
                    r.Height = _rowHeight
                Next
            End If
            g.RowHeadersVisible = OptionsView.ShowIndicator
            g.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
            g.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            ' Columns that fill the width need no horizontal scroll bar (Mono's fill can overshoot a pixel, and the
            ' bar then toggles with the vertical one, each time refilling the columns, endlessly).
            g.ScrollBars = If(OptionsView.ColumnAutoWidth, ScrollBars.Vertical, ScrollBars.Both)
            Dim rowStyle As New DataGridViewCellStyle()
            _appearance.Row.ApplyTo(rowStyle, False)
            If OptionsView.EnableAppearanceEvenRow Then _appearance.EvenRow.ApplyTo(rowStyle, False)
            If _appearance.FocusedRow.Options.UseBackColor Then rowStyle.SelectionBackColor = _appearance.FocusedRow.BackColor
            If _appearance.FocusedRow.Options.UseForeColor Then rowStyle.SelectionForeColor = _appearance.FocusedRow.ForeColor
            g.RowsDefaultCellStyle = rowStyle
            Dim alt As New DataGridViewCellStyle()
            If OptionsView.EnableAppearanceOddRow Then _appearance.OddRow.ApplyTo(alt, False)
            g.AlternatingRowsDefaultCellStyle = alt
            Dim head As New DataGridViewCellStyle(g.ColumnHeadersDefaultCellStyle)
            _appearance.HeaderPanel.ApplyTo(head, False)
            g.ColumnHeadersDefaultCellStyle = head
            Dim h As Integer = CInt(Math.Ceiling(If(head.Font, g.Font).GetHeight())) + 10
            g.ColumnHeadersHeight = HeaderHeight(Math.Max(h, 24))
        End Sub

        ''' <summary>The height of the header strip (bands add a line).</summary>
        Protected Friend Overridable Function HeaderHeight(columnHeader As Integer) As Integer
            Return columnHeader
        End Function

        Private Sub ApplySort(g As DataGridView)
            Dim dv = TryCast(g.DataSource, DataView)
            If dv IsNot Nothing AndAlso SortInfo.Count > 1 Then
                ' Several sort columns (groups first): sort the rows by all of them.
                Dim parts As New List(Of String)
                For Each si In SortInfo
                    If si.Column Is Nothing OrElse Not dv.Table.Columns.Contains(si.Column.FieldName) OrElse si.SortOrder = DevExpress.Data.ColumnSortOrder.None Then Continue For
                    parts.Add("[" & si.Column.FieldName & "]" & If(si.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, " DESC", " ASC"))
                Next
                If parts.Count > 0 Then dv.Sort = String.Join(", ", parts)
                Return
            End If
            For Each si In SortInfo
                Dim dc = FindGridColumn(si.Column)
                If dc IsNot Nothing AndAlso dc.DataPropertyName <> "" AndAlso si.SortOrder <> DevExpress.Data.ColumnSortOrder.None AndAlso g.DataSource IsNot Nothing Then
                    Try
                        g.Sort(dc, If(si.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, ListSortDirection.Descending, ListSortDirection.Ascending))
                    Catch ex As InvalidOperationException
                    End Try
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>The caption strip and footer strip of the grid control.</summary>
        Private Sub UpdateChrome()
            If Not IsShown Then Return
            Dim cap = GridControl.CaptionLabel
            cap.Visible = OptionsView.ShowViewCaption
            cap.Text = ViewCaption
            _appearance.ViewCaption.ApplyTo(cap)
            If Not _appearance.ViewCaption.Options.UseFont Then cap.Font = New Font(GridControl.Font, FontStyle.Bold)
            cap.Height = CInt(Math.Ceiling(cap.Font.GetHeight())) + 8
            GridControl.FooterPanel.Visible = OptionsView.ShowFooter
            GridControl.FooterPanel.Invalidate()
        End Sub

        '============================================================ events of the DataGridView
        Private Sub Hook(g As DataGridView)
            If _hooked.Contains(g) Then Return
            _hooked.Add(g)
            AddHandler g.CurrentCellChanged, AddressOf OnCurrentCellChanged
            AddHandler g.SelectionChanged, AddressOf OnGridSelectionChanged
            AddHandler g.CellValueChanged, AddressOf OnGridCellValueChanged
            AddHandler g.CurrentCellDirtyStateChanged, AddressOf OnDirtyStateChanged
            AddHandler g.CellClick, AddressOf OnGridCellClick
            AddHandler g.CellMouseClick, AddressOf OnGridCellMouseClick
            AddHandler g.CellParsing, AddressOf OnCellParsing
            AddHandler g.KeyDown, AddressOf OnGridKeyDown
            AddHandler g.CellFormatting, AddressOf OnCellFormatting
            AddHandler g.CellPainting, AddressOf OnCellPainting
            AddHandler g.RowPrePaint, AddressOf OnRowPrePaint
            AddHandler g.Paint, AddressOf OnGridPaint
            AddHandler g.DataError, AddressOf OnDataError
            AddHandler g.DataBindingComplete, AddressOf OnDataBindingComplete
            AddHandler g.EditingControlShowing, AddressOf OnEditingControlShowing
            AddHandler g.ColumnDisplayIndexChanged, AddressOf OnColumnMoved
            AddHandler g.ColumnWidthChanged, AddressOf OnColumnWidthChanged
        End Sub

        Private Function Mine(sender As Object) As Boolean
            Return IsShown AndAlso Object.ReferenceEquals(sender, Grid)
        End Function

        Private Sub OnCurrentCellChanged(sender As Object, e As EventArgs)
            If Not Mine(sender) OrElse _binding Then Return
            Dim g = Grid
            If g.CurrentCell Is Nothing Then
                If g.Rows.Count = 0 Then SetFocused(InvalidRowHandle)
                Return
            End If
            Dim inner = TryCast(g, InnerDataGridView)
            If inner Is Nothing OrElse inner.UserAction > 0 Then
                ' The user moved the focus.
                SetFocused(g.CurrentCell.RowIndex)
            ElseIf IsValidRowHandle(FocusedRowHandle) AndAlso g.CurrentCell.RowIndex <> FocusedRowHandle AndAlso g.IsHandleCreated Then
                ' The grid moved its current cell by itself (e.g. when its window was made): keep the view's focus.
                g.BeginInvoke(New MethodInvoker(AddressOf RestoreCurrentCell))
            ElseIf Not IsValidRowHandle(FocusedRowHandle) Then
                SetFocused(g.CurrentCell.RowIndex)
            End If
        End Sub

        Private Sub RestoreCurrentCell()
            Dim g = Grid
            If g Is Nothing OrElse Not IsValidRowHandle(FocusedRowHandle) Then Return
            If g.CurrentCell IsNot Nothing AndAlso g.CurrentCell.RowIndex = FocusedRowHandle Then Return
            Dim dc = FirstShownColumn(g)
            If dc Is Nothing Then Return
            _binding = True
            Try
                g.CurrentCell = g.Rows(FocusedRowHandle).Cells(dc.Index)
                g.ClearSelection()
                g.Rows(FocusedRowHandle).Selected = True
            Catch ex As InvalidOperationException
            Finally
                _binding = False
            End Try
        End Sub

        Private _lastSelection As String = ""
        Private _selectionCheckPending As Boolean

        Private Sub OnGridSelectionChanged(sender As Object, e As EventArgs)
            If Not Mine(sender) OrElse _binding OrElse Not OptionsSelection.MultiSelect Then Return
            Dim g = Grid
            ' A change is raised once the grid has settled (a click clears then selects).
            If g.IsHandleCreated Then
                If _selectionCheckPending Then Return
                _selectionCheckPending = True
                g.BeginInvoke(New MethodInvoker(AddressOf CheckSelection))
            Else
                CheckSelection()
            End If
        End Sub

        Private Sub CheckSelection()
            _selectionCheckPending = False
            Dim now As String = String.Join(",", GetSelectedRows())
            If now = _lastSelection Then Return
            _lastSelection = now
            RaiseSelectionChanged()
        End Sub

        Private Sub OnDataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs)
            If Not Mine(sender) OrElse _binding Then Return
            If e.ListChangedType = ListChangedType.Reset Then
                _rowStyles.Clear()
                KeepFocusAfterReset()
                GridControl.FooterPanel.Invalidate()
            End If
        End Sub

        Private Sub OnGridCellClick(sender As Object, e As DataGridViewCellEventArgs)
            If Not Mine(sender) OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim g = Grid
            Dim dc = g.Columns(e.ColumnIndex)
            If Not dc.ReadOnly AndAlso Not TypeOf dc Is DataGridViewCheckBoxColumn AndAlso Not g.IsCurrentCellInEditMode AndAlso Control.ModifierKeys = Keys.None Then
                g.BeginEdit(True)
            End If
        End Sub

        Private Sub OnGridCellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If Not Mine(sender) OrElse e.Button <> MouseButtons.Left OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If Control.ModifierKeys <> Keys.None Then Return
            ToggleCheck(e.RowIndex, e.ColumnIndex)
        End Sub

        ''' <summary>A look-up cell stores the key its editor chose, not the text it shows.</summary>
        Private Sub OnCellParsing(sender As Object, e As DataGridViewCellParsingEventArgs)
            If Not Mine(sender) Then Return
            Dim ctl = TryCast(Grid.EditingControl, LookUpEditingControl)
            If ctl Is Nothing OrElse e.ColumnIndex < 0 OrElse Not TypeOf Grid.Columns(e.ColumnIndex) Is LookUpGridColumn Then Return
            Dim v = ctl.EditValue
            If v Is Nothing Then
                e.Value = DBNull.Value
            ElseIf e.DesiredType IsNot Nothing AndAlso e.DesiredType IsNot GetType(Object) AndAlso Not e.DesiredType.IsInstanceOfType(v) Then
                e.Value = Convert.ChangeType(v, If(Nullable.GetUnderlyingType(e.DesiredType), e.DesiredType))
            Else
                e.Value = v
            End If
            e.ParsingApplied = True
        End Sub

        Private Sub OnGridKeyDown(sender As Object, e As KeyEventArgs)
            If Not Mine(sender) OrElse e.KeyCode <> Keys.Space OrElse e.Modifiers <> Keys.None Then Return
            Dim g = Grid
            If g.CurrentCell Is Nothing Then Return
            If ToggleCheck(g.CurrentCell.RowIndex, g.CurrentCell.ColumnIndex) Then e.Handled = True
        End Sub

        ''' <summary>Flips the check box of an editable Boolean cell and raises CellValueChanged.</summary>
        Private Function ToggleCheck(rowIndex As Integer, columnIndex As Integer) As Boolean
            Dim g = Grid
            Dim dc = TryCast(g.Columns(columnIndex), DataGridViewCheckBoxColumn)
            Dim gc = ColumnOf(g.Columns(columnIndex))
            If dc Is Nothing OrElse gc Is Nothing OrElse Not IsEditable(gc) Then Return False
            Dim current = GetRowCellValue(rowIndex, gc)
            Dim isChecked As Boolean
            If current IsNot Nothing AndAlso Not IsDBNull(current) Then
                Try
                    isChecked = Convert.ToBoolean(current)
                Catch ex As Exception
                    isChecked = False
                End Try
            End If
            Dim item = g.Rows(rowIndex).DataBoundItem
            Dim drv = TryCast(item, DataRowView)
            If dc.DataPropertyName = "" Then
                SetUnboundValue(item, gc.FieldName, Not isChecked)
                g.InvalidateCell(columnIndex, rowIndex)
            ElseIf drv IsNot Nothing Then
                Dim col = drv.Row.Table.Columns(gc.FieldName)
                Dim newValue As Object = Not isChecked
                If col.DataType IsNot GetType(Boolean) Then newValue = Convert.ChangeType(If(isChecked, 0, 1), col.DataType)
                drv.Row(col) = newValue
            Else
                Dim p = TypeDescriptor.GetProperties(item).Find(gc.FieldName, True)
                If p Is Nothing Then Return False
                p.SetValue(item, Not isChecked)
            End If
            RaiseCellValueChanged(rowIndex, gc, GetRowCellValue(rowIndex, gc))
            GridControl.FooterPanel.Invalidate()
            Return True
        End Function

        Private Sub OnDirtyStateChanged(sender As Object, e As EventArgs)
            If Not Mine(sender) Then Return
            Dim g = Grid
            ' A check box posts its value at once.
            If g.IsCurrentCellDirty AndAlso g.CurrentCell IsNot Nothing AndAlso TypeOf g.CurrentCell Is DataGridViewCheckBoxCell Then
                g.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End Sub

        Private Sub OnGridCellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If Not Mine(sender) OrElse _binding OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim g = Grid
            Dim dc = g.Columns(e.ColumnIndex)
            Dim gc = ColumnOf(dc)
            If gc Is Nothing Then Return
            If dc.DataPropertyName = "" Then
                ' Unbound column: keep the value for the row.
                SetUnboundValue(g.Rows(e.RowIndex).DataBoundItem, gc.FieldName, g.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            ElseIf TypeOf dc Is DataGridViewCheckBoxColumn Then
                ' Post the row so that the table sees the checked value.
                Dim drv = TryCast(g.Rows(e.RowIndex).DataBoundItem, DataRowView)
                If drv IsNot Nothing AndAlso g.IsHandleCreated Then
                    g.BeginInvoke(New MethodInvoker(Sub()
                                                        Try
                                                            If drv.IsEdit Then drv.EndEdit()
                                                        Catch ex As Exception
                                                        End Try
                                                    End Sub))
                End If
            End If
            RaiseCellValueChanged(e.RowIndex, gc, GetRowCellValue(e.RowIndex, gc))
            GridControl.FooterPanel.Invalidate()
        End Sub

        Protected Friend Overrides Sub RefreshUnboundCells(rowHandle As Integer)
            Dim g = Grid
            If g IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < g.Rows.Count Then g.InvalidateRow(rowHandle)
        End Sub

        Private Sub OnDataError(sender As Object, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            If (e.Context And DataGridViewDataErrorContexts.Commit) <> 0 OrElse (e.Context And DataGridViewDataErrorContexts.Parsing) <> 0 Then
                Dim g = TryCast(sender, DataGridView)
                If g IsNot Nothing AndAlso e.RowIndex >= 0 Then g.Rows(e.RowIndex).ErrorText = e.Exception.Message
                e.Cancel = False
                If g IsNot Nothing Then g.CancelEdit()
            End If
        End Sub

        Private Sub OnColumnMoved(sender As Object, e As DataGridViewColumnEventArgs)
            If Not Mine(sender) OrElse _binding Then Return
            Dim g = Grid
            ' The user dragged a header: the view's visible order follows.
            Dim order = g.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible AndAlso ColumnOf(c) IsNot Nothing).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) ColumnOf(c)).ToList()
            For i As Integer = 0 To order.Count - 1
                order(i).SetVisibleIndexRaw(i)
            Next
        End Sub

        Private Sub OnColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            If Not Mine(sender) OrElse _binding Then Return
            Invalidate()
        End Sub

        Private Sub Invalidate()
            Dim g = Grid
            If g IsNot Nothing Then g.Invalidate()
        End Sub

        Private Sub OnEditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
        End Sub

        '---------------------------------------------------------------- formatting and drawing
        Private Function StyleOfRow(rowHandle As Integer) As RowStyleEventArgs
            Dim args As RowStyleEventArgs = Nothing
            If _rowStyles.TryGetValue(rowHandle, args) Then Return args
            args = New RowStyleEventArgs(rowHandle, New AppearanceObject())
            RaiseEvent RowStyle(Me, args)
            _rowStyles(rowHandle) = args
            Return args
        End Function

        Private Sub OnRowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs)
            If Not Mine(sender) Then Return
            _rowStyles.Remove(e.RowIndex)
        End Sub

        Private Sub OnCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If Not Mine(sender) OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim g = Grid
            Dim dc = g.Columns(e.ColumnIndex)
            Dim gc = ColumnOf(dc)
            If gc Is Nothing Then Return
            If dc.DataPropertyName = "" Then
                Dim v = GetUnboundValue(g.Rows(e.RowIndex).DataBoundItem, gc.FieldName)
                If TypeOf dc Is DataGridViewCheckBoxColumn Then
                    e.Value = v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v)
                Else
                    e.Value = If(v Is Nothing OrElse IsDBNull(v), "", gc.DisplayFormat.GetDisplayText(v))
                End If
                e.FormattingApplied = True
            ElseIf EffectiveFormat(gc).FormatType = FormatType.Custom AndAlso EffectiveFormat(gc).FormatString <> "" AndAlso Not TypeOf dc Is DataGridViewCheckBoxColumn AndAlso Not TypeOf dc Is LookUpGridColumn Then
                e.Value = EffectiveFormat(gc).GetDisplayText(e.Value)
                e.FormattingApplied = True
            End If
            If RowStyleHandled Then
                Dim rs = StyleOfRow(e.RowIndex)
                Dim a = rs.Appearance
                If a.Options.UseBackColor AndAlso Not a.BackColor.IsEmpty Then
                    e.CellStyle.BackColor = a.BackColor
                    If rs.HighPriority Then e.CellStyle.SelectionBackColor = a.BackColor
                End If
                If a.Options.UseForeColor AndAlso Not a.ForeColor.IsEmpty Then
                    e.CellStyle.ForeColor = a.ForeColor
                    If rs.HighPriority Then e.CellStyle.SelectionForeColor = a.ForeColor
                End If
                If a.Options.UseFont AndAlso a.Font IsNot Nothing Then e.CellStyle.Font = a.Font
            End If
        End Sub

        Private ReadOnly Property RowStyleHandled As Boolean
            Get
                Return RowStyleEvent IsNot Nothing
            End Get
        End Property

        ''' <summary>Whether two rows show one merged cell in a column.</summary>
        Private Function MergeCells(row1 As Integer, row2 As Integer, gc As GridColumn) As Boolean
            Dim grouped = GroupedColumns
            Dim gi = grouped.IndexOf(gc)
            If gi >= 0 Then
                For i As Integer = 0 To gi
                    If Not Object.Equals(GetRowCellValue(row1, grouped(i)), GetRowCellValue(row2, grouped(i))) Then Return False
                Next
                Return True
            End If
            Dim v1 = GetRowCellValue(row1, gc)
            Dim v2 = GetRowCellValue(row2, gc)
            Dim args As New CellMergeEventArgs(row1, row2, gc, v1, v2)
            RaiseEvent CellMerge(Me, args)
            If args.Handled Then Return args.Merge
            Return Object.Equals(v1, v2) OrElse (v1 IsNot Nothing AndAlso v2 IsNot Nothing AndAlso Convert.ToString(v1) = Convert.ToString(v2))
        End Function

        Private Function CanMerge(gc As GridColumn) As Boolean
            If gc Is Nothing Then Return False
            Dim grouped = GroupedColumns
            If grouped.Contains(gc) Then Return True
            If Not OptionsView.AllowCellMerge Then Return False
            Return gc.OptionsColumn.AllowMerge <> DefaultBoolean.False
        End Function

        Private Sub OnCellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If Not Mine(sender) OrElse e.ColumnIndex < 0 Then Return
            Dim g = Grid
            Dim gc = ColumnOf(g.Columns(e.ColumnIndex))
            If e.RowIndex = -1 Then
                PaintHeader(e, gc)
                Return
            End If
            If Not CanMerge(gc) Then Return
            Dim withPrev As Boolean = e.RowIndex > 0 AndAlso MergeCells(e.RowIndex - 1, e.RowIndex, gc)
            Dim withNext As Boolean = e.RowIndex < g.Rows.Count - 1 AndAlso MergeCells(e.RowIndex, e.RowIndex + 1, gc)
            If Not withPrev AndAlso Not withNext Then Return
            If withNext Then e.AdvancedBorderStyle.Bottom = DataGridViewAdvancedCellBorderStyle.None
            Dim parts As DataGridViewPaintParts = e.PaintParts
            If withPrev AndAlso e.RowIndex <> g.FirstDisplayedScrollingRowIndex Then
                parts = parts And Not DataGridViewPaintParts.ContentForeground
            End If
            e.Paint(e.ClipBounds, parts)
            e.Handled = True
        End Sub

        ''' <summary>Draws a column header, raising CustomDrawColumnHeader first.</summary>
        Protected Friend Overridable Sub PaintHeader(e As DataGridViewCellPaintingEventArgs, gc As GridColumn)
            If gc Is Nothing Then Return
            Dim bounds As Rectangle = HeaderCellBounds(e.CellBounds)
            Dim info As New DevExpress.Utils.Drawing.HeaderObjectInfoArgs() With {.Bounds = bounds, .Graphics = e.Graphics, .Caption = gc.GetCaption()}
            Dim args As New ColumnHeaderCustomDrawEventArgs(e.Graphics, gc, bounds, gc.AppearanceHeader, info)
            RaiseEvent CustomDrawColumnHeader(Me, args)
            If args.Handled Then
                e.Handled = True
                Return
            End If
            Dim back As Color = e.CellStyle.BackColor
            If info.AllowColoring AndAlso Not gc.AppearanceHeader.BackColor.IsEmpty Then back = gc.AppearanceHeader.BackColor
            Using b As New SolidBrush(back)
                e.Graphics.FillRectangle(b, e.CellBounds)
            End Using
            Using p As New Pen(g_LineColor)
                e.Graphics.DrawRectangle(p, New Rectangle(bounds.X - 1, bounds.Y - 1, bounds.Width, bounds.Height))
            End Using
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
            If gc.AppearanceHeader.TextOptions.WordWrap = WordWrap.Wrap Then flags = flags Or TextFormatFlags.WordBreak
            Select Case e.CellStyle.Alignment
                Case DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.BottomCenter
                    flags = flags Or TextFormatFlags.HorizontalCenter
                Case DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.BottomRight
                    flags = flags Or TextFormatFlags.Right
            End Select
            TextRenderer.DrawText(e.Graphics, gc.GetCaption(), If(e.CellStyle.Font, Grid.Font), Rectangle.Inflate(bounds, -2, 0), e.CellStyle.ForeColor, flags)
            e.Handled = True
        End Sub

        Protected Shared ReadOnly g_LineColor As Color = SystemColors.ControlDark

        ''' <summary>The part of a header cell a column's header takes (bands take the top of it).</summary>
        Protected Friend Overridable Function HeaderCellBounds(cell As Rectangle) As Rectangle
            Return cell
        End Function

        Private Sub OnGridPaint(sender As Object, e As PaintEventArgs)
            If Not Mine(sender) Then Return
            PaintOver(e.Graphics)
        End Sub

        ''' <summary>Drawn over the grid after it paints (band headers).</summary>
        Protected Friend Overridable Sub PaintOver(g As Graphics)
        End Sub

        ''' <summary>Draws the column summaries under their columns.</summary>
        Friend Sub PaintFooter(gr As Graphics, footer As Panel)
            Dim g = Grid
            If g Is Nothing Then Return
            gr.Clear(SystemColors.Control)
            For Each dc As DataGridViewColumn In g.Columns
                Dim gc = ColumnOf(dc)
                If gc Is Nothing OrElse Not dc.Visible OrElse gc.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.None Then Continue For
                Dim r = g.GetColumnDisplayRectangle(dc.Index, False)
                If r.Width <= 0 Then Continue For
                Dim field As String = If(gc.SummaryItem.FieldName <> "", gc.SummaryItem.FieldName, gc.FieldName)
                Dim values As New List(Of Object)
                For h As Integer = 0 To RowCount - 1
                    values.Add(GetRowCellValue(h, field))
                Next
                Dim text As String = gc.SummaryItem.GetDisplayText(gc.SummaryItem.Compute(values))
                Dim box As New Rectangle(r.X + g.Left, 2, r.Width, footer.Height - 4)
                gr.DrawRectangle(SystemPens.ControlDark, box)
                TextRenderer.DrawText(gr, text, g.Font, box, SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        '============================================================ hit info
        ''' <summary>What lies at a point of the grid control.</summary>
        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            Dim info As New GridHitInfo() With {.HitPoint = pt}
            Dim g = Grid
            If g Is Nothing Then Return info
            Dim ht = g.HitTest(pt.X - g.Left, pt.Y - g.Top)
            If ht.ColumnIndex >= 0 Then info.Column = ColumnOf(g.Columns(ht.ColumnIndex))
            Select Case ht.Type
                Case DataGridViewHitTestType.Cell
                    info.RowHandle = ht.RowIndex
                    info.HitTest = GridHitTest.RowCell
                Case DataGridViewHitTestType.RowHeader
                    info.RowHandle = ht.RowIndex
                    info.HitTest = GridHitTest.RowIndicator
                Case DataGridViewHitTestType.ColumnHeader
                    info.HitTest = GridHitTest.Column
                Case DataGridViewHitTestType.TopLeftHeader
                    info.HitTest = GridHitTest.ColumnPanel
                ' Points over the caption strip above the grid or the footer strip below it fall
                ' here and give None, and GridHitTest.Footer is never returned. DevExpress reports
                ' Footer for points over the view's footer.
                Case Else
                    info.HitTest = If(pt.Y >= g.Top AndAlso pt.Y < g.Bottom, GridHitTest.EmptyRow, GridHitTest.None)
            End Select
            Return info
        End Function

        Public Function CalcHitInfo(x As Integer, y As Integer) As GridHitInfo
            Return CalcHitInfo(New Point(x, y))
        End Function

        '============================================================ selection
        ''' <summary>The selected columns of a row (every visible column of a selected row).</summary>
        Public Function GetSelectedCells(rowHandle As Integer) As GridColumn()
            If Not GetSelectedRows().Contains(rowHandle) Then Return New GridColumn() {}
            Dim g = Grid
            If g IsNot Nothing AndAlso g.SelectionMode = DataGridViewSelectionMode.CellSelect Then
                Return g.SelectedCells.Cast(Of DataGridViewCell)().Where(Function(c) c.RowIndex = rowHandle).OrderBy(Function(c) g.Columns(c.ColumnIndex).DisplayIndex).Select(Function(c) ColumnOf(g.Columns(c.ColumnIndex))).Where(Function(c) c IsNot Nothing).ToArray()
            End If
            Return DisplayOrder().ToArray()
        End Function

        Public Function GetSelectedCells() As GridCell()
            Dim cells As New List(Of GridCell)
            For Each h In GetSelectedRows()
                For Each c In GetSelectedCells(h)
                    cells.Add(New GridCell(h, c))
                Next
            Next
            Return cells.ToArray()
        End Function

        '============================================================ export
        Public Sub ExportToXlsx(filePath As String)
            Export(New NPOI.XSSF.UserModel.XSSFWorkbook(), filePath)
        End Sub

        Public Sub ExportToXls(filePath As String)
            Export(New NPOI.HSSF.UserModel.HSSFWorkbook(), filePath)
        End Sub

        ''' <summary>Writes the shown columns (captions) and rows into a workbook file.</summary>
        Private Sub Export(wb As NPOI.SS.UserModel.IWorkbook, filePath As String)
            Dim sheet = wb.CreateSheet(If(String.IsNullOrEmpty(Name), "Sheet1", Name))
            Dim order = DisplayOrder()
            Dim bold = wb.CreateFont()
            bold.IsBold = True
            Dim headStyle = wb.CreateCellStyle()
            headStyle.SetFont(bold)
            Dim dateStyle = wb.CreateCellStyle()
            dateStyle.DataFormat = wb.CreateDataFormat().GetFormat("dd/mm/yyyy")
            Dim head = sheet.CreateRow(0)
            For c As Integer = 0 To order.Count - 1
                Dim cell = head.CreateCell(c)
                cell.SetCellValue(order(c).GetCaption())
                cell.CellStyle = headStyle
            Next
            For h As Integer = 0 To RowCount - 1
                Dim row = sheet.CreateRow(h + 1)
                For c As Integer = 0 To order.Count - 1
                    Dim gc = order(c)
                    Dim v = GetRowCellValue(h, gc)
                    Dim cell = row.CreateCell(c)
                    If v Is Nothing OrElse IsDBNull(v) Then Continue For
                    If TypeOf gc.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase Then
                        cell.SetCellValue(GetRowCellDisplayText(h, gc))
                    ElseIf TypeOf v Is Boolean Then
                        cell.SetCellValue(CBool(v))
                    ElseIf IsNumeric(v.GetType()) Then
                        cell.SetCellValue(Convert.ToDouble(v))
                    ElseIf TypeOf v Is Date Then
                        cell.SetCellValue(CDate(v))
                        cell.CellStyle = dateStyle
                    Else
                        cell.SetCellValue(GetRowCellDisplayText(h, gc))
                    End If
                Next
            Next
            For c As Integer = 0 To order.Count - 1
                sheet.SetColumnWidth(c, Math.Min(255, Math.Max(8, order(c).Width \ 7)) * 256)
            Next
            Using fs As New FileStream(filePath, FileMode.Create, FileAccess.Write)
                wb.Write(fs)
            End Using
        End Sub
    End Class

    ''' <summary>A DataGridView column whose cells show a look-up editor's display text and edit with a LookUpEdit.</summary>
    Public Class LookUpGridColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New LookUpGridCell())
        End Sub

        Public Property Repository As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase
    End Class

    Public Class LookUpGridCell
        Inherits DataGridViewTextBoxCell

        Private ReadOnly Property Repository As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase
            Get
                Dim col = TryCast(OwningColumn, LookUpGridColumn)
                Return If(col Is Nothing, Nothing, col.Repository)
            End Get
        End Property

        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(LookUpEditingControl)
            End Get
        End Property

        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, valueTypeConverter As TypeConverter, formattedValueTypeConverter As TypeConverter, context As DataGridViewDataErrorContexts) As Object
            Dim repo = Repository
            If repo Is Nothing Then Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
            If value Is Nothing OrElse IsDBNull(value) Then Return repo.NullText
            Dim d = repo.GetDisplayValueByKeyValue(value)
            Return If(d Is Nothing, repo.NullText, Convert.ToString(d))
        End Function

        Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle, formattedValueTypeConverter As TypeConverter, valueTypeConverter As TypeConverter) As Object
            If formattedValue Is Nothing Then Return DBNull.Value
            Dim vt = ValueType
            If vt IsNot Nothing AndAlso vt IsNot GetType(Object) AndAlso Not vt.IsInstanceOfType(formattedValue) AndAlso Not IsDBNull(formattedValue) Then
                Return Convert.ChangeType(formattedValue, If(Nullable.GetUnderlyingType(vt), vt))
            End If
            Return formattedValue
        End Function

        ''' <summary>Stores a key: the chosen value of the open editor, or the key of a shown text.</summary>
        Protected Overrides Function SetValue(rowIndex As Integer, value As Object) As Boolean
            Dim repo = Repository
            Dim ctl As LookUpEditingControl = Nothing
            If DataGridView IsNot Nothing Then ctl = TryCast(DataGridView.EditingControl, LookUpEditingControl)
            If ctl IsNot Nothing AndAlso DataGridView.CurrentCell Is Me Then
                value = ctl.EditValue
            ElseIf TypeOf value Is String AndAlso repo IsNot Nothing AndAlso repo.SourceView() IsNot Nothing AndAlso repo.DisplayMember <> "" AndAlso repo.ValueMember <> "" Then
                For Each r As DataRowView In repo.SourceView()
                    If Convert.ToString(r(repo.DisplayMember)) = DirectCast(value, String) Then
                        value = r(repo.ValueMember)
                        Exit For
                    End If
                Next
            End If
            If value Is Nothing Then value = DBNull.Value
            Dim vt = ValueType
            If Not IsDBNull(value) AndAlso vt IsNot Nothing AndAlso vt IsNot GetType(Object) AndAlso Not vt.IsInstanceOfType(value) Then
                Try
                    value = Convert.ChangeType(value, If(Nullable.GetUnderlyingType(vt), vt))
                Catch ex As Exception
                End Try
            End If
            Return MyBase.SetValue(rowIndex, value)
        End Function

        ''' <summary>Not the text box cell's: Mono's would put its own text box in place of the EditType control.</summary>
        Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
            Dim ctl = TryCast(DataGridView.EditingControl, LookUpEditingControl)
            If ctl Is Nothing Then Return
            ctl.Load(Repository, GetValue(rowIndex))
        End Sub
    End Class

    ''' <summary>The LookUpEdit a look-up cell edits with; its changes raise the column editor's EditValueChanged.</summary>
    Public Class LookUpEditingControl
        Inherits DevExpress.XtraEditors.LookUpEdit
        Implements IDataGridViewEditingControl

        Private _grid As DataGridView
        Private _row As Integer
        Private _changed As Boolean
        Private _loading As Boolean
        Private _repo As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase

        Friend Sub Load(repo As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase, value As Object)
            _loading = True
            Try
                _repo = repo
                If repo IsNot Nothing Then TakeSettings(repo)
                EditValue = If(IsDBNull(value), Nothing, value)
            Finally
                _loading = False
            End Try
            _changed = False
        End Sub

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            If _loading Then Return
            _changed = True
            If _repo IsNot Nothing Then _repo.RaiseEditValueChanged(Me, e)
            If _grid IsNot Nothing Then
                ' The chosen value is posted to the row at once.
                _grid.NotifyCurrentCellDirty(True)
                _grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End Sub

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return _grid
            End Get
            Set(value As DataGridView)
                _grid = value
            End Set
        End Property

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return EditValue
            End Get
            Set(value As Object)
            End Set
        End Property

        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
            End Set
        End Property

        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return _changed
            End Get
            Set(value As Boolean)
                _changed = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return Cursors.Default
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
        End Sub

        Public Function EditingControlWantsInputKey(keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Enter
                    Return True
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        Public Function GetEditingControlFormattedValue(context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return EditValue
        End Function

        ''' <summary>The list drops down as the editor opens, as a look-up editor's popup does on a click.</summary>
        Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
            If Control.MouseButtons = MouseButtons.Left OrElse (_grid IsNot Nothing AndAlso TryCast(_grid, DevExpress.XtraGrid.InnerDataGridView) IsNot Nothing AndAlso DirectCast(_grid, DevExpress.XtraGrid.InnerDataGridView).UserAction >= 0) Then
                BeginInvoke(New MethodInvoker(Sub()
                                                  If Not IsDisposed AndAlso Visible Then DroppedDown = True
                                              End Sub))
            End If
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Enum GridHitTest
        None = 0
        RowCell = 1
        Column = 2
        ColumnPanel = 3
        RowIndicator = 4
        EmptyRow = 5
        Footer = 6
    End Enum

    ''' <summary>What lies under a point of a grid view.</summary>
    Public Class GridHitInfo
        Public Property HitPoint As Point
        Public Property RowHandle As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Public Property Column As GridColumn
        Public Property HitTest As GridHitTest

        Public ReadOnly Property InRow As Boolean
            Get
                Return HitTest = GridHitTest.RowCell OrElse HitTest = GridHitTest.RowIndicator
            End Get
        End Property

        Public ReadOnly Property InRowCell As Boolean
            Get
                Return HitTest = GridHitTest.RowCell
            End Get
        End Property

        Public ReadOnly Property InColumn As Boolean
            Get
                Return HitTest = GridHitTest.Column
            End Get
        End Property

        Public ReadOnly Property InColumnPanel As Boolean
            Get
                Return HitTest = GridHitTest.Column OrElse HitTest = GridHitTest.ColumnPanel
            End Get
        End Property

        Public ReadOnly Property IsValid As Boolean
            Get
                Return HitTest <> GridHitTest.None
            End Get
        End Property
    End Class

End Namespace
