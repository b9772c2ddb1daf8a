' Stand-in for DevExpress WinForms 15.1 (DevExpress.XtraGrid.Views.BandedGrid): a grid view whose
' columns sit under bands; the band captions are drawn as a header line above their columns.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid.Views.BandedGrid

    Public Class BandedGridColumnCollection
        Inherits DevExpress.Utils.RangeCollection(Of BandedGridColumn)
        Private ReadOnly _band As GridBand

        Friend Sub New(band As GridBand)
            _band = band
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BandedGridColumn)
            If item Is Nothing OrElse Contains(item) Then Return
            If item.OwnerBand IsNot Nothing AndAlso item.OwnerBand IsNot _band Then item.OwnerBand.Columns.Remove(item)
            MyBase.InsertItem(index, item)
            item.SetOwnerBandRaw(_band)
            _band.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim c = Me(index)
            MyBase.RemoveItem(index)
            If c.OwnerBand Is _band Then c.SetOwnerBandRaw(Nothing)
            _band.Changed()
        End Sub
    End Class

    ''' <summary>A captioned group of columns.</summary>
    Public Class GridBand
        Inherits Component

        Private _caption As String = ""
        Private _visibleIndex As Integer = 0
        Private _visible As Boolean = True
        Private _width As Integer = 75
        Private ReadOnly _columns As BandedGridColumnCollection
        Private ReadOnly _header As New AppearanceObject()
        Private ReadOnly _children As GridBandCollection
        Friend _view As BandedGridView

        Public Sub New()
            _columns = New BandedGridColumnCollection(Me)
            ' Child bands go into a collection with no view, so they never reach this stub's
            ' layout or painting, unlike DevExpress, which shows child bands beneath their parent
            ' band.
            _children = New GridBandCollection(Nothing)
            AddHandler _header.Changed, Sub(s, e) Changed()
        End Sub

        Friend Sub Changed()
            If _view IsNot Nothing Then _view.OnLayoutChanged()
        End Sub

        Public Property Name As String = ""
        Public Property Tag As Object
        ''' <summary>
        ''' RowCount is only stored and affects nothing in this stub, unlike DevExpress, where it
        ''' sets how many rows of column headers a band holds.
        ''' </summary>
        Public Property RowCount As Integer = 1
        Public Property ParentBand As GridBand

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return If(_visible, _visibleIndex, -1)
            End Get
            Set(value As Integer)
                _visibleIndex = value
                _visible = value >= 0
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property Columns As BandedGridColumnCollection
            Get
                Return _columns
            End Get
        End Property

        Public ReadOnly Property Children As GridBandCollection
            Get
                Return _children
            End Get
        End Property

        Public ReadOnly Property AppearanceHeader As AppearanceObject
            Get
                Return _header
            End Get
        End Property

        Public ReadOnly Property View As BandedGridView
            Get
                Return _view
            End Get
        End Property
    End Class

    Public Class GridBandCollection
        Inherits DevExpress.Utils.RangeCollection(Of GridBand)
        Private ReadOnly _view As BandedGridView

        Friend Sub New(view As BandedGridView)
            _view = view
        End Sub

        Public Function AddBand(caption As String) As GridBand
            Dim b As New GridBand() With {.Caption = caption}
            Add(b)
            Return b
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridBand)
            If item Is Nothing OrElse Contains(item) Then Return
            MyBase.InsertItem(index, item)
            If _view IsNot Nothing Then
                item._view = _view
                _view.OnLayoutChanged()
            End If
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim b = Me(index)
            MyBase.RemoveItem(index)
            If _view IsNot Nothing Then
                b._view = Nothing
                _view.OnLayoutChanged()
            End If
        End Sub
    End Class

    ''' <summary>A column placed under a band.</summary>
    Public Class BandedGridColumn
        Inherits GridColumn

        Private _band As GridBand

        ''' <summary>The band the column sits under; setting it moves the column there.</summary>
        Public Property OwnerBand As GridBand
            Get
                Return _band
            End Get
            Set(value As GridBand)
                If value Is _band Then Return
                If _band IsNot Nothing Then _band.Columns.Remove(Me)
                If value IsNot Nothing Then value.Columns.Add(Me) Else _band = Nothing
                Changed()
            End Set
        End Property

        Friend Sub SetOwnerBandRaw(band As GridBand)
            _band = band
        End Sub

        ''' <summary>
        ''' RowIndex and ColVIndex are only stored; DisplayOrder and PaintOver in this stub place a
        ''' column by VisibleIndex alone, unlike DevExpress, which uses them to position a column
        ''' inside its band.
        ''' </summary>
        Public Property RowIndex As Integer
        Public Property ColVIndex As Integer
    End Class

    ''' <summary>A grid view whose columns are grouped under bands.</summary>
    Public Class BandedGridView
        Inherits GridView

        Private ReadOnly _bands As GridBandCollection

        Public Sub New()
            _bands = New GridBandCollection(Me)
        End Sub

        Public ReadOnly Property Bands As GridBandCollection
            Get
                Return _bands
            End Get
        End Property

        Protected Friend Overrides Function CreateColumn() As GridColumn
            Return New BandedGridColumn()
        End Function

        Private Function VisibleBands() As List(Of GridBand)
            Return _bands.Where(Function(b) b.Visible).OrderBy(Function(b) b.VisibleIndex).ThenBy(Function(b) _bands.IndexOf(b)).ToList()
        End Function

        ''' <summary>Columns by band order, then by their order inside the band.</summary>
        Protected Friend Overrides Function DisplayOrder() As List(Of GridColumn)
            Dim visible = VisibleColumns
            Dim result As New List(Of GridColumn)
            For Each b In VisibleBands()
                For Each c In b.Columns.Where(Function(x) visible.Contains(x)).OrderBy(Function(x) x.VisibleIndex)
                    result.Add(c)
                Next
            Next
            ' Columns under no band come last.
            For Each c In visible
                If Not result.Contains(c) AndAlso (TryCast(c, BandedGridColumn) Is Nothing OrElse DirectCast(c, BandedGridColumn).OwnerBand Is Nothing) Then result.Add(c)
            Next
            Return result
        End Function

        Private ReadOnly Property HasBands As Boolean
            Get
                Return _bands.Count > 0
            End Get
        End Property

        Protected Friend Overrides Function HeaderHeight(columnHeader As Integer) As Integer
            If HasBands Then Return columnHeader * 2
            Return columnHeader
        End Function

        Protected Friend Overrides Function HeaderCellBounds(cell As Rectangle) As Rectangle
            If Not HasBands Then Return cell
            Dim half As Integer = cell.Height \ 2
            Return New Rectangle(cell.X, cell.Y + half, cell.Width, cell.Height - half)
        End Function

        ''' <summary>Draws each band's caption across the top half of its columns' headers.</summary>
        Protected Friend Overrides Sub PaintOver(gr As Graphics)
            Dim g = Grid
            If g Is Nothing OrElse Not HasBands OrElse Not g.ColumnHeadersVisible Then Return
            Dim half As Integer = g.ColumnHeadersHeight \ 2
            For Each b In VisibleBands()
                Dim left As Integer = Integer.MaxValue, right As Integer = Integer.MinValue
                For Each c In b.Columns
                    Dim dc = FindGridColumn(c)
                    If dc Is Nothing OrElse Not dc.Visible Then Continue For
                    Dim r = g.GetColumnDisplayRectangle(dc.Index, False)
                    If r.Width <= 0 Then Continue For
                    left = Math.Min(left, r.Left)
                    right = Math.Max(right, r.Right)
                Next
                If left >= right Then Continue For
                Dim box As New Rectangle(left, 0, right - left, half)
                Dim back As Color = If(b.AppearanceHeader.Options.UseBackColor, b.AppearanceHeader.BackColor, g.ColumnHeadersDefaultCellStyle.BackColor)
                Using br As New SolidBrush(back)
                    gr.FillRectangle(br, box)
                End Using
                Using p As New Pen(g_LineColor)
                    gr.DrawRectangle(p, New Rectangle(box.X - 1, box.Y, box.Width, box.Height - 1))
                End Using
                Dim font As Font = If(b.AppearanceHeader.Options.UseFont AndAlso b.AppearanceHeader.Font IsNot Nothing, b.AppearanceHeader.Font, If(g.ColumnHeadersDefaultCellStyle.Font, g.Font))
                TextRenderer.DrawText(gr, b.Caption, font, box, g.ColumnHeadersDefaultCellStyle.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub
    End Class

End Namespace
