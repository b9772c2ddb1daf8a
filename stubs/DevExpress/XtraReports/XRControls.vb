' Stand-in for DevExpress XtraReports 15.1 (a renderer can't be had here): the report controls
' (XRControl, XRLabel, XRTable/Row/Cell, XRPanel, XRLine, XRPictureBox, XRPageInfo, XRPageBreak,
' XRSubreport), the bands, data bindings, summaries, group fields and formatting rules.
' Appearance (font, colours, borders, padding, alignment) is inherited from the parent container
' when a control doesn't set it, as in XtraReports. The drawing is done by XtraReport (XtraReport.vb).
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UseTextAlignment As Boolean = True
        Public Property UseBorders As Boolean = True
        Public Property UsePadding As Boolean = True
        Public Property UseBackColor As Boolean = True
        Public Property UseBorderColor As Boolean = True
        Public Property UseForeColor As Boolean = True
        Public Property UseBorderDashStyle As Boolean = True
        Public Property UseBorderWidth As Boolean = True
    End Class

    ''' <summary>A data binding of one control property ("Text", "ImageUrl") to a column.</summary>
    Public Class XRBinding
        Public Property PropertyName As String
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property FormatString As String
        Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, Optional ByVal formatString As String = "")
            Me.PropertyName = propertyName
            Me.DataSource = dataSource
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub
    End Class

    Public Class XRBindingCollection
        Inherits Collection(Of XRBinding)
        ''' <summary>Binding a property that is already bound replaces the earlier binding.</summary>
        Public Overloads Function Add(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String) As XRBinding
            Return Add(propertyName, dataSource, dataMember, "")
        End Function
        Public Overloads Function Add(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal formatString As String) As XRBinding
            Dim b As New XRBinding(propertyName, dataSource, dataMember, formatString)
            Dim old As XRBinding = Me(propertyName)
            If old IsNot Nothing Then Remove(old)
            MyBase.Add(b)
            Return b
        End Function
        Default Public Overloads ReadOnly Property Item(ByVal propertyName As String) As XRBinding
            Get
                For Each b In Me
                    If String.Equals(b.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase) Then Return b
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Enum SummaryFunc
        Avg
        Count
        Custom
        DAvg
        DCount
        DStdDev
        DStdDevP
        DSum
        DVar
        DVarP
        Max
        Median
        Min
        Percentage
        RecordNumber
        RunningSum
        StdDev
        StdDevP
        Sum
        Var
        VarP
    End Enum

    Public Enum SummaryRunning
        None
        Group
        Page
        Report
    End Enum

    ''' <summary>A summary computed over the detail rows of a group, a page or the report.</summary>
    Public Class XRSummary
        Public Property Func As SummaryFunc = SummaryFunc.Sum
        Public Property Running As SummaryRunning = SummaryRunning.None
        Public Property FormatString As String = ""
        Public Property IgnoreNullValues As Boolean
    End Class

    Public Class FormattingRuleFormatting
        Public Property TextAlignment As TextAlignment = TextAlignment.TopLeft
        Public Property Visible As Boolean = True
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property Borders As BorderSide
    End Class

    Public Class FormattingRule
        Inherits Component
        Public Property Name As String
        Public Property Condition As String = ""
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public ReadOnly Property Formatting As New FormattingRuleFormatting
    End Class

    Public Class FormattingRuleSheet
        Inherits Collection(Of FormattingRule)
        Public Sub AddRange(ByVal rules As FormattingRule())
            For Each r In rules
                Add(r)
            Next
        End Sub
    End Class

    Public Enum XRColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Class GroupField
        Public Property FieldName As String
        Public Property SortOrder As XRColumnSortOrder = XRColumnSortOrder.Ascending
        Public Sub New()
        End Sub
        Public Sub New(ByVal fieldName As String)
            Me.FieldName = fieldName
        End Sub
        Public Sub New(ByVal fieldName As String, ByVal sortOrder As XRColumnSortOrder)
            Me.FieldName = fieldName
            Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GroupFieldCollection
        Inherits Collection(Of GroupField)
        Public Sub AddRange(ByVal fields As GroupField())
            For Each f In fields
                Add(f)
            Next
        End Sub
    End Class

    ''' <summary>Children of a report control (controls, table rows and cells, bands); adding one sets its parent.</summary>
    Public Class XRChildCollection(Of T As XRControl)
        Inherits Collection(Of T)
        Private ReadOnly mOwner As XRControl
        Friend Sub New(ByVal owner As XRControl)
            mOwner = owner
        End Sub
        Public Sub AddRange(ByVal items As T())
            For Each child In items
                Add(child)
            Next
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            If item IsNot Nothing Then item.mParent = mOwner
            MyBase.InsertItem(index, item)
        End Sub
        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            If item IsNot Nothing Then item.mParent = mOwner
            MyBase.SetItem(index, item)
        End Sub
    End Class

    ''' <summary>Child controls of a band or container.</summary>
    Public Class XRControlCollection
        Inherits XRChildCollection(Of XRControl)
        Friend Sub New(ByVal owner As XRControl)
            MyBase.New(owner)
        End Sub
    End Class

    ''' <summary>Base of every report control and band.</summary>
    Public Class XRControl
        Inherits Component

        Friend mParent As XRControl
        Private mControls As XRControlCollection
        Private mFont As Font
        Private mForeColor As Color = Color.Empty
        Private mBackColor As Color = Color.Empty
        Private mBorderColor As Color = Color.Empty
        Private mBorders As BorderSide?
        Private mBorderWidth As Single?
        Private mBorderDashStyle As BorderDashStyle?
        Private mTextAlignment As TextAlignment?
        Private mPadding As PaddingInfo?
        Friend mLeft, mTop, mWidth, mHeight As Single

        Public Event BeforePrint As PrintEventHandler

        Public Property Name As String = ""
        Public Property Dpi As Single = 100.0!
        Public Overridable Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property XlsxFormatString As String = ""
        Public Property Tag As Object
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property DataBindings As New XRBindingCollection

        Public ReadOnly Property Controls As XRControlCollection
            Get
                If mControls Is Nothing Then mControls = New XRControlCollection(Me)
                Return mControls
            End Get
        End Property

        Friend ReadOnly Property HasControls As Boolean
            Get
                Return mControls IsNot Nothing AndAlso mControls.Count > 0
            End Get
        End Property

        Public ReadOnly Property Parent As XRControl
            Get
                Return mParent
            End Get
        End Property

        ''' <summary>The band that holds this control.</summary>
        Public ReadOnly Property Band As Band
            Get
                Dim c As XRControl = Me
                While c IsNot Nothing AndAlso Not TypeOf c Is Band
                    c = c.mParent
                End While
                Return CType(c, Band)
            End Get
        End Property

        ''' <summary>The report whose bands hold this control.</summary>
        Public ReadOnly Property RootReport As XtraReport
            Get
                Dim c As XRControl = Me
                While c IsNot Nothing AndAlso Not TypeOf c Is XtraReport
                    c = c.mParent
                End While
                Return CType(c, XtraReport)
            End Get
        End Property

        Public ReadOnly Property Report As XtraReport
            Get
                Return RootReport
            End Get
        End Property

        ' ---- layout ----
        Public Property LocationFloat As DevExpress.Utils.PointFloat
            Get
                Return New DevExpress.Utils.PointFloat(LeftF, TopF)
            End Get
            Set(value As DevExpress.Utils.PointFloat)
                LeftF = value.X
                TopF = value.Y
            End Set
        End Property

        Public Property LocationF As PointF
            Get
                Return New PointF(LeftF, TopF)
            End Get
            Set(value As PointF)
                LeftF = value.X
                TopF = value.Y
            End Set
        End Property

        Public Overridable Property LeftF As Single
            Get
                Return mLeft
            End Get
            Set(value As Single)
                mLeft = value
            End Set
        End Property

        Public Overridable Property TopF As Single
            Get
                Return mTop
            End Get
            Set(value As Single)
                mTop = value
            End Set
        End Property

        Public Overridable Property WidthF As Single
            Get
                Return mWidth
            End Get
            Set(value As Single)
                mWidth = value
            End Set
        End Property

        Public Overridable Property HeightF As Single
            Get
                Return mHeight
            End Get
            Set(value As Single)
                mHeight = value
            End Set
        End Property

        Public Property SizeF As SizeF
            Get
                Return New SizeF(WidthF, HeightF)
            End Get
            Set(value As SizeF)
                WidthF = value.Width
                HeightF = value.Height
            End Set
        End Property

        Public ReadOnly Property BoundsF As RectangleF
            Get
                Return New RectangleF(LeftF, TopF, WidthF, HeightF)
            End Get
        End Property

        Public ReadOnly Property RightF As Single
            Get
                Return LeftF + WidthF
            End Get
        End Property

        Public ReadOnly Property BottomF As Single
            Get
                Return TopF + HeightF
            End Get
        End Property

        ' ---- appearance, inherited from the parent when not set ----
        Public Property Font As Font
            Get
                If mFont IsNot Nothing Then Return mFont
                If mParent IsNot Nothing Then Return mParent.Font
                Return DefaultReportFont
            End Get
            Set(value As Font)
                mFont = value
            End Set
        End Property

        Friend Shared ReadOnly DefaultReportFont As New Font("Times New Roman", 9.75!)

        Public Property ForeColor As Color
            Get
                If Not mForeColor.IsEmpty Then Return mForeColor
                If mParent IsNot Nothing Then Return mParent.ForeColor
                Return Color.Black
            End Get
            Set(value As Color)
                mForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                If Not mBackColor.IsEmpty Then Return mBackColor
                If mParent IsNot Nothing Then Return mParent.BackColor
                Return Color.Transparent
            End Get
            Set(value As Color)
                mBackColor = value
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                If Not mBorderColor.IsEmpty Then Return mBorderColor
                If mParent IsNot Nothing Then Return mParent.BorderColor
                Return Color.Black
            End Get
            Set(value As Color)
                mBorderColor = value
            End Set
        End Property

        Public Property Borders As BorderSide
            Get
                If mBorders.HasValue Then Return mBorders.Value
                If mParent IsNot Nothing AndAlso Not TypeOf mParent Is Band Then Return mParent.Borders
                Return BorderSide.None
            End Get
            Set(value As BorderSide)
                mBorders = value
            End Set
        End Property

        Public Property BorderWidth As Single
            Get
                If mBorderWidth.HasValue Then Return mBorderWidth.Value
                If mParent IsNot Nothing Then Return mParent.BorderWidth
                Return 1.0!
            End Get
            Set(value As Single)
                mBorderWidth = value
            End Set
        End Property

        Public Property BorderDashStyle As BorderDashStyle
            Get
                If mBorderDashStyle.HasValue Then Return mBorderDashStyle.Value
                If mParent IsNot Nothing Then Return mParent.BorderDashStyle
                Return BorderDashStyle.Solid
            End Get
            Set(value As BorderDashStyle)
                mBorderDashStyle = value
            End Set
        End Property

        Public Property TextAlignment As TextAlignment
            Get
                If mTextAlignment.HasValue Then Return mTextAlignment.Value
                If mParent IsNot Nothing Then Return mParent.TextAlignment
                Return TextAlignment.TopLeft
            End Get
            Set(value As TextAlignment)
                mTextAlignment = value
            End Set
        End Property

        Public Property Padding As PaddingInfo
            Get
                If mPadding.HasValue Then Return mPadding.Value
                If mParent IsNot Nothing Then Return mParent.Padding
                Return New PaddingInfo(0, 0, 0, 0, 100.0!)
            End Get
            Set(value As PaddingInfo)
                mPadding = value
            End Set
        End Property

        Protected Overridable Sub OnBeforePrint(ByVal e As PrintEventArgs)
            RaiseEvent BeforePrint(Me, e)
        End Sub

        Friend Sub RaiseBeforePrint(ByVal e As PrintEventArgs)
            OnBeforePrint(e)
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl
        Public Property Angle As Single
        Public Property AutoWidth As Boolean
        Public Property Summary As New XRSummary
    End Class

    Public Class XRTableCell
        Inherits XRLabel
        Public Property Weight As Double = 1.0R

        Public ReadOnly Property Row As XRTableRow
            Get
                Return TryCast(mParent, XRTableRow)
            End Get
        End Property

        Public Overrides Property LeftF As Single
            Get
                Dim r As XRTableRow = Row
                If r Is Nothing Then Return MyBase.LeftF
                Dim x As Single = 0
                For Each c In r.Cells
                    If c Is Me Then Exit For
                    x += c.WidthF
                Next
                Return x
            End Get
            Set(value As Single)
                MyBase.LeftF = value
            End Set
        End Property

        Public Overrides Property WidthF As Single
            Get
                Dim r As XRTableRow = Row
                If r Is Nothing Then Return MyBase.WidthF
                Dim sum As Double = 0
                For Each c In r.Cells
                    sum += c.Weight
                Next
                If sum <= 0 Then Return 0
                Return CSng(r.WidthF * Weight / sum)
            End Get
            Set(value As Single)
                MyBase.WidthF = value
            End Set
        End Property

        Public Overrides Property TopF As Single
            Get
                If Row Is Nothing Then Return MyBase.TopF
                Return 0
            End Get
            Set(value As Single)
                MyBase.TopF = value
            End Set
        End Property

        Public Overrides Property HeightF As Single
            Get
                Dim r As XRTableRow = Row
                If r Is Nothing Then Return MyBase.HeightF
                Return r.HeightF
            End Get
            Set(value As Single)
                MyBase.HeightF = value
            End Set
        End Property
    End Class

    Public Class XRTableCellCollection
        Inherits XRChildCollection(Of XRTableCell)
        Friend Sub New(ByVal owner As XRTableRow)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class XRTableRow
        Inherits XRControl
        Public Property Weight As Double = 1.0R
        Public ReadOnly Property Cells As XRTableCellCollection

        Public Sub New()
            Cells = New XRTableCellCollection(Me)
        End Sub

        Public ReadOnly Property Table As XRTable
            Get
                Return TryCast(mParent, XRTable)
            End Get
        End Property

        Public Overrides Property LeftF As Single
            Get
                Return 0
            End Get
            Set(value As Single)
            End Set
        End Property

        Public Overrides Property WidthF As Single
            Get
                If Table Is Nothing Then Return MyBase.WidthF
                Return Table.WidthF
            End Get
            Set(value As Single)
                MyBase.WidthF = value
            End Set
        End Property

        Public Overrides Property TopF As Single
            Get
                Dim t As XRTable = Table
                If t Is Nothing Then Return MyBase.TopF
                Dim y As Single = 0
                For Each r In t.Rows
                    If r Is Me Then Exit For
                    y += r.HeightF
                Next
                Return y
            End Get
            Set(value As Single)
                MyBase.TopF = value
            End Set
        End Property

        Public Overrides Property HeightF As Single
            Get
                Dim t As XRTable = Table
                If t Is Nothing Then Return MyBase.HeightF
                Dim sum As Double = 0
                For Each r In t.Rows
                    sum += r.Weight
                Next
                If sum <= 0 Then Return 0
                Return CSng(t.HeightF * Weight / sum)
            End Get
            Set(value As Single)
                MyBase.HeightF = value
            End Set
        End Property
    End Class

    Public Class XRTableRowCollection
        Inherits XRChildCollection(Of XRTableRow)
        Friend Sub New(ByVal owner As XRTable)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class XRTable
        Inherits XRControl
        Implements ISupportInitialize
        Public ReadOnly Property Rows As XRTableRowCollection
        Public Sub New()
            Rows = New XRTableRowCollection(Me)
        End Sub
        ''' <summary>
        ''' BeginInit and EndInit have empty bodies in this stub, whereas in XtraReports they hold
        ''' back the table's layout updates until EndInit. Here rows and cells work out their
        ''' positions and sizes from their weights each time they are read, so nothing waits for
        ''' EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XRPanel
        Inherits XRControl
    End Class

    Public Enum LineDirection
        Horizontal
        Vertical
        Slant
        BackSlant
    End Enum

    Public Class XRLine
        Inherits XRControl
        Public Property LineDirection As LineDirection = LineDirection.Horizontal
        Public Property LineWidth As Integer = 1
        Public Property LineStyle As System.Drawing.Drawing2D.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Public Property Image As Image
        Public Property ImageUrl As String = ""
        Public Property Sizing As ImageSizeMode = ImageSizeMode.Normal
        Public Property ImageAlignment As ImageAlignment = ImageAlignment.Default
    End Class

    Public Enum PageInfo
        None
        Number
        NumberOfTotal
        RomLowNumber
        RomHiNumber
        DateTime
        UserName
        Total
    End Enum

    Public Class XRPageInfo
        Inherits XRControl
        Public Property PageInfo As PageInfo = PageInfo.NumberOfTotal
        Public Property Format As String = ""
        Public Property StartPageNumber As Integer = 1
    End Class

    Public Class XRPageBreak
        Inherits XRControl
    End Class

    Public Class XRSubreport
        Inherits XRControl
        Public Property ReportSource As XtraReport
    End Class

    ' ---- bands ----
    Public Enum PageBreak
        None
        BeforeBand
        AfterBand
        BeforeBandExceptFirstEntry
        AfterBandExceptLastEntry
    End Enum

    Public MustInherit Class Band
        Inherits XRControl
        Public Property PageBreak As PageBreak = PageBreak.None

        Public Overrides Property WidthF As Single
            Get
                Dim r As XtraReport = RootReport
                If r Is Nothing Then Return MyBase.WidthF
                Return r.PageWidth - r.Margins.Left - r.Margins.Right
            End Get
            Set(value As Single)
                MyBase.WidthF = value
            End Set
        End Property
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class

    Public Class BottomMarginBand
        Inherits Band
    End Class

    Public Class ReportHeaderBand
        Inherits Band
    End Class

    Public Class ReportFooterBand
        Inherits Band
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class PageFooterBand
        Inherits Band
    End Class

    Public Class GroupHeaderBand
        Inherits Band
        Public Property Level As Integer
        Public ReadOnly Property GroupFields As New GroupFieldCollection
    End Class

    Public Class GroupFooterBand
        Inherits Band
        Public Property Level As Integer
    End Class

    Public Class BandCollection
        Inherits XRChildCollection(Of Band)
        Friend Sub New(ByVal owner As XtraReport)
            MyBase.New(owner)
        End Sub
        Friend Function Find(Of T As Band)() As T
            For Each b In Me
                If TypeOf b Is T Then Return CType(b, T)
            Next
            Return Nothing
        End Function
    End Class

End Namespace
