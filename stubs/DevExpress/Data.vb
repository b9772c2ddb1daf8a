' Stand-in for DevExpress WinForms 15.1 (DevExpress.Data): enums and event data the grid uses,
' and the filter-criteria helper. Only what the program calls.
Namespace DevExpress.Data

    Public Enum SummaryItemType
        Sum = 0
        Min = 1
        Max = 2
        Count = 3
        Average = 4
        Custom = 5
        None = 6
    End Enum

    Public Enum UnboundColumnType
        Bound = 0
        [Integer] = 1
        [Decimal] = 2
        [DateTime] = 3
        [String] = 4
        [Boolean] = 5
        [Object] = 6
    End Enum

    Public Enum ColumnSortOrder
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)

    ''' <summary>What changed in a view's selection: Add/Remove of one row, or Refresh of many.</summary>
    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Private ReadOnly _action As System.ComponentModel.CollectionChangeAction
        Private ReadOnly _row As Integer

        Public Sub New()
            Me.New(System.ComponentModel.CollectionChangeAction.Refresh, Integer.MinValue)
        End Sub

        Public Sub New(action As System.ComponentModel.CollectionChangeAction, controllerRow As Integer)
            _action = action
            _row = controllerRow
        End Sub

        Public ReadOnly Property Action As System.ComponentModel.CollectionChangeAction
            Get
                Return _action
            End Get
        End Property

        Public ReadOnly Property ControllerRow As Integer
            Get
                Return _row
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.Data.Filtering

    ''' <summary>A filter condition; here it holds the DataView RowFilter text it stands for.</summary>
    Public Class CriteriaOperator
        Private ReadOnly _text As String

        Public Sub New(rowFilter As String)
            _text = If(rowFilter, "")
        End Sub

        Public Shared Function Parse(criteria As String) As CriteriaOperator
            If String.IsNullOrEmpty(criteria) Then Return Nothing
            Return New CriteriaOperator(criteria)
        End Function

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    Public Class CriteriaToWhereClauseHelper
        ''' <summary>The DataSet (RowFilter) WHERE text of a criteria.</summary>
        Public Shared Function GetDataSetWhere(op As CriteriaOperator) As String
            If op Is Nothing Then Return ""
            Return op.ToString()
        End Function
    End Class

End Namespace
