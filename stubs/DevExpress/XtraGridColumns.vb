' Stand-in for DevExpress WinForms 15.1 (DevExpress.XtraGrid columns, summaries and level tree):
' a column keeps its field, caption, visibility, width, formats, editor and options, and tells its
' view when they change. Only what the program calls.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    ''' <summary>A summary shown under a column (Sum, Count, ...) with its display format.</summary>
    Public Class GridSummaryItem
        Private _type As DevExpress.Data.SummaryItemType = DevExpress.Data.SummaryItemType.None
        Private _field As String = ""
        Private _format As String = ""
        Friend Event Changed As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, displayFormat As String)
            _type = summaryType
            _field = fieldName
            _format = displayFormat
        End Sub

        Public Property SummaryType As DevExpress.Data.SummaryItemType
            Get
                Return _type
            End Get
            Set(value As DevExpress.Data.SummaryItemType)
                _type = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property FieldName As String
            Get
                Return _field
            End Get
            Set(value As String)
                _field = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property DisplayFormat As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Tag As Object

        ''' <summary>The value of the summary over the given values.</summary>
        Friend Function Compute(values As IEnumerable(Of Object)) As Object
            Dim present = values.Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).ToList()
            Select Case _type
                Case DevExpress.Data.SummaryItemType.Count
                    Return present.Count
                Case DevExpress.Data.SummaryItemType.Sum
                    Return present.Sum(Function(v) ToDecimal(v))
                Case DevExpress.Data.SummaryItemType.Average
                    If present.Count = 0 Then Return Nothing
                    Return present.Average(Function(v) ToDecimal(v))
                Case DevExpress.Data.SummaryItemType.Min
                    If present.Count = 0 Then Return Nothing
                    Return present.Min(Function(v) DirectCast(v, IComparable))
                Case DevExpress.Data.SummaryItemType.Max
                    If present.Count = 0 Then Return Nothing
                    Return present.Max(Function(v) DirectCast(v, IComparable))
                Case Else
                    Return Nothing
            End Select
        End Function

        Private Shared Function ToDecimal(v As Object) As Decimal
            Try
                Return Convert.ToDecimal(v)
            Catch ex As Exception
                Return 0D
            End Try
        End Function

        Friend Function GetDisplayText(value As Object) As String
            If _type = DevExpress.Data.SummaryItemType.None Then Return ""
            Dim fmt As String = _format
            If String.IsNullOrEmpty(fmt) Then fmt = "{0}"
            If Not fmt.Contains("{") Then fmt = "{0:" & fmt & "}"
            Try
                Return String.Format(fmt, value)
            Catch ex As FormatException
                Return Convert.ToString(value)
            End Try
        End Function
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New()
        End Sub

        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
    End Class

    ''' <summary>A summary over the rows of a group (kept; the grid shows no group rows).</summary>
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem

        Public Property ShowInGroupColumnFooter As DevExpress.XtraGrid.Columns.GridColumn
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits DevExpress.Utils.RangeCollection(Of GridGroupSummaryItem)
    End Class

    ''' <summary>A node of the level tree (master-detail relations of the grid).</summary>
    Public Class GridLevelNode
        Private ReadOnly _nodes As New GridLevelNodeCollection()

        Public Property RelationName As String = ""

        Public ReadOnly Property Nodes As GridLevelNodeCollection
            Get
                Return _nodes
            End Get
        End Property
    End Class

    Public Class GridLevelNodeCollection
        Inherits DevExpress.Utils.RangeCollection(Of GridLevelNode)
    End Class

    Public Class ViewRepositoryCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseView)

        Public Sub AddRange(views As BaseView())
            For Each v In views
                If Not Contains(v) Then Add(v)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Friend Event Changed As EventHandler
        Private _allowEdit As Boolean = True
        Private _readOnly As Boolean
        Private _allowMerge As DefaultBoolean = DefaultBoolean.Default
        Private _fixedWidth As Boolean
        Private _allowSort As DefaultBoolean = DefaultBoolean.Default

        Private Sub Fire()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value : Fire()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value : Fire()
            End Set
        End Property

        Public Property AllowMerge As DefaultBoolean
            Get
                Return _allowMerge
            End Get
            Set(value As DefaultBoolean)
                _allowMerge = value : Fire()
            End Set
        End Property

        Public Property FixedWidth As Boolean
            Get
                Return _fixedWidth
            End Get
            Set(value As Boolean)
                _fixedWidth = value : Fire()
            End Set
        End Property

        Public Property AllowSort As DefaultBoolean
            Get
                Return _allowSort
            End Get
            Set(value As DefaultBoolean)
                _allowSort = value : Fire()
            End Set
        End Property
    End Class

    ''' <summary>A column of a grid view: the field it shows and how.</summary>
    Public Class GridColumn
        Inherits Component

        Private _caption As String = ""
        Private _field As String = ""
        Private _name As String = ""
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75
        Private _minWidth As Integer = 20
        Private _edit As DevExpress.XtraEditors.Repository.RepositoryItem
        Private _unbound As DevExpress.Data.UnboundColumnType = DevExpress.Data.UnboundColumnType.Bound
        Private ReadOnly _display As New FormatInfo()
        Private ReadOnly _group As New FormatInfo()
        Private ReadOnly _options As New OptionsColumn()
        Private ReadOnly _cell As New AppearanceObject()
        Private ReadOnly _header As New AppearanceObject()
        Private ReadOnly _summary As New GridColumnSummaryItem()
        Private _sortOrder As DevExpress.Data.ColumnSortOrder = DevExpress.Data.ColumnSortOrder.None
        Friend _view As ColumnView

        Public Sub New()
            AddHandler _display.Changed, AddressOf PartChanged
            AddHandler _options.Changed, AddressOf PartChanged
            AddHandler _cell.Changed, AddressOf PartChanged
            AddHandler _header.Changed, AddressOf PartChanged
            AddHandler _summary.Changed, AddressOf PartChanged
        End Sub

        Private Sub PartChanged(sender As Object, e As EventArgs)
            Changed()
        End Sub

        Protected Friend Sub Changed()
            If _view IsNot Nothing Then _view.OnColumnChanged(Me)
        End Sub

        Public ReadOnly Property View As ColumnView
            Get
                Return _view
            End Get
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed()
            End Set
        End Property

        ''' <summary>The caption shown: Caption, or the field name when there is none.</summary>
        Public Function GetCaption() As String
            If _caption <> "" Then Return _caption
            Return _field
        End Function

        Public Property FieldName As String
            Get
                Return _field
            End Get
            Set(value As String)
                _field = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Property Tag As Object
        Public Property ToolTip As String = ""

        ''' <summary>Position among the visible columns; -1 when hidden.</summary>
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                If value < -1 Then value = -1
                If _view IsNot Nothing Then
                    _view.MoveColumn(Me, value)
                Else
                    _visibleIndex = value
                End If
                Changed()
            End Set
        End Property

        Friend Sub SetVisibleIndexRaw(value As Integer)
            _visibleIndex = value
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                If value Then
                    VisibleIndex = If(_view Is Nothing, 0, _view.VisibleColumnCount())
                Else
                    VisibleIndex = -1
                End If
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                ' Only a floor of 1 is kept here, so Width can fall below MinWidth in this stub,
                ' unlike DevExpress, which keeps a column no narrower than its MinWidth.
                _width = Math.Max(value, 1)
                Changed()
            End Set
        End Property

        Public Property MinWidth As Integer
            Get
                Return _minWidth
            End Get
            Set(value As Integer)
                _minWidth = Math.Max(value, 2)
                Changed()
            End Set
        End Property

        Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As DevExpress.XtraEditors.Repository.RepositoryItem)
                _edit = value
                Changed()
            End Set
        End Property

        Public Property UnboundType As DevExpress.Data.UnboundColumnType
            Get
                Return _unbound
            End Get
            Set(value As DevExpress.Data.UnboundColumnType)
                _unbound = value
                Changed()
            End Set
        End Property

        Public Property SortOrder As DevExpress.Data.ColumnSortOrder
            Get
                Return _sortOrder
            End Get
            Set(value As DevExpress.Data.ColumnSortOrder)
                _sortOrder = value
                If _view IsNot Nothing Then _view.OnSortChanged()
            End Set
        End Property

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _display
            End Get
        End Property

        Public ReadOnly Property GroupFormat As FormatInfo
            Get
                Return _group
            End Get
        End Property

        Public ReadOnly Property OptionsColumn As OptionsColumn
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property AppearanceCell As AppearanceObject
            Get
                Return _cell
            End Get
        End Property

        Public ReadOnly Property AppearanceHeader As AppearanceObject
            Get
                Return _header
            End Get
        End Property

        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                Return _summary
            End Get
        End Property

        ''' <summary>Sizes the column to fit its header and cell texts.</summary>
        Public Sub BestFit()
            If _view IsNot Nothing Then _view.BestFitColumn(Me)
        End Sub

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Private ReadOnly _view As ColumnView

        Public Sub New(view As ColumnView)
            _view = view
        End Sub

        Public ReadOnly Property View As ColumnView
            Get
                Return _view
            End Get
        End Property

        ''' <summary>The column of a field (Nothing when the view has none).</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            For Each c In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.Ordinal) Then Return c
            Next
            For Each c In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Sub AddRange(columns As GridColumn())
            _view.BeginColumnsChange()
            For Each c In columns
                Add(c)
            Next
            _view.EndColumnsChange()
        End Sub

        ''' <summary>Adds a hidden column for a field and returns it.</summary>
        Public Function AddField(fieldName As String) As GridColumn
            Dim c As GridColumn = _view.CreateColumn()
            c.FieldName = fieldName
            c.Name = "col" & fieldName
            Add(c)
            Return c
        End Function

        ''' <summary>Adds a visible column for a field and returns it.</summary>
        Public Function AddVisible(fieldName As String, caption As String) As GridColumn
            Dim c As GridColumn = AddField(fieldName)
            c.Caption = caption
            c.Visible = True
            Return c
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            If item Is Nothing OrElse Contains(item) Then Return
            MyBase.InsertItem(index, item)
            item._view = _view
            _view.OnColumnsChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim c = Me(index)
            MyBase.RemoveItem(index)
            c._view = Nothing
            _view.OnColumnsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c._view = Nothing
            Next
            MyBase.ClearItems()
            _view.OnColumnsChanged()
        End Sub
    End Class

    Public Class GridColumnSortInfo
        Public Sub New(column As GridColumn, sortOrder As DevExpress.Data.ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As DevExpress.Data.ColumnSortOrder
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumnSortInfo)
        Private ReadOnly _view As ColumnView
        Private _groupCount As Integer

        Public Sub New(view As ColumnView)
            _view = view
        End Sub

        Public ReadOnly Property GroupCount As Integer
            Get
                Return _groupCount
            End Get
        End Property

        Public Sub AddRange(infos As GridColumnSortInfo())
            AddRange(infos, _groupCount)
        End Sub

        Friend Sub SetGroupCount(value As Integer)
            _groupCount = Math.Max(0, value)
        End Sub

        Public Sub AddRange(infos As GridColumnSortInfo(), groupCount As Integer)
            _groupCount = groupCount
            For Each i In infos
                Add(i)
            Next
            _view.OnSortChanged()
        End Sub
    End Class

End Namespace
