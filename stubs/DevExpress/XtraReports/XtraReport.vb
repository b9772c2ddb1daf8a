' Stand-in for DevExpress XtraReports 15.1 (a renderer can't be had here): XtraReport builds its
' document the plain way. It walks its DataSource row by row (sorted and split by the group
' fields), applies each control's DataBindings with their format strings, raises the report's own
' BeforePrint each time it builds its document, then BeforePrint of bands and controls once per
' row, computes XRSummary values per group, page or report, prints subreports from their own
' DataSource each time their parent prints them, and pages the bands between the page header and
' footer. The pages are drawn with System.Drawing in hundredths of an inch and shown through a
' System.Drawing.Printing.PrintDocument in a print preview.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

    ''' <summary>One thing drawn on a page: text in a box, a box, a line or an image.</summary>
    Friend Class DrawItem
        Public Enum ItemKind
            Text
            Box
            Line
            Picture
        End Enum
        Public Kind As ItemKind
        Public Rect As RectangleF
        Public Text As String = ""
        Public TextProvider As Func(Of Integer, Integer, String)
        Public Font As Font
        Public ForeColor As Color = Color.Black
        Public BackColor As Color = Color.Transparent
        Public Alignment As TextAlignment = TextAlignment.TopLeft
        Public Padding As RectangleF
        Public WordWrap As Boolean = True
        Public Angle As Single
        Public Borders As BorderSide
        Public BorderColor As Color = Color.Black
        Public BorderWidth As Single = 1
        Public BorderDash As BorderDashStyle
        Public LineDirection As LineDirection
        Public LineWidth As Single = 1
        Public Image As Image
        Public Sizing As ImageSizeMode

        Public Function Offset(ByVal dx As Single, ByVal dy As Single) As DrawItem
            Rect.Offset(dx, dy)
            Return Me
        End Function

        Private Shared Function MakePen(ByVal color As Color, ByVal width As Single, ByVal dash As BorderDashStyle) As Pen
            Dim p As New Pen(color, Math.Max(width, 0.5!))
            Select Case dash
                Case BorderDashStyle.Dash : p.DashStyle = DashStyle.Dash
                Case BorderDashStyle.Dot : p.DashStyle = DashStyle.Dot
                Case BorderDashStyle.DashDot : p.DashStyle = DashStyle.DashDot
                Case BorderDashStyle.DashDotDot : p.DashStyle = DashStyle.DashDotDot
            End Select
            Return p
        End Function

        Public Sub Draw(ByVal g As Graphics, ByVal pageNumber As Integer, ByVal pageCount As Integer)
            If BackColor.A > 0 AndAlso Kind <> ItemKind.Line Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, Rect)
                End Using
            End If
            Select Case Kind
                Case ItemKind.Text
                    Dim s As String = If(TextProvider IsNot Nothing, TextProvider(pageNumber, pageCount), Text)
                    If Not String.IsNullOrEmpty(s) Then
                        Dim r As New RectangleF(Rect.X + Padding.X, Rect.Y + Padding.Y,
                                                Rect.Width - Padding.X - Padding.Width, Rect.Height - Padding.Y - Padding.Height)
                        Using sf As New StringFormat()
                            Select Case Alignment
                                Case TextAlignment.TopLeft, TextAlignment.MiddleLeft, TextAlignment.BottomLeft,
                                     TextAlignment.TopJustify, TextAlignment.MiddleJustify, TextAlignment.BottomJustify
                                    sf.Alignment = StringAlignment.Near
                                Case TextAlignment.TopCenter, TextAlignment.MiddleCenter, TextAlignment.BottomCenter
                                    sf.Alignment = StringAlignment.Center
                                Case Else
                                    sf.Alignment = StringAlignment.Far
                            End Select
                            Select Case Alignment
                                Case TextAlignment.TopLeft, TextAlignment.TopCenter, TextAlignment.TopRight, TextAlignment.TopJustify
                                    sf.LineAlignment = StringAlignment.Near
                                Case TextAlignment.MiddleLeft, TextAlignment.MiddleCenter, TextAlignment.MiddleRight, TextAlignment.MiddleJustify
                                    sf.LineAlignment = StringAlignment.Center
                                Case Else
                                    sf.LineAlignment = StringAlignment.Far
                            End Select
                            If Not WordWrap Then sf.FormatFlags = sf.FormatFlags Or StringFormatFlags.NoWrap
                            sf.Trimming = StringTrimming.None
                            Using b As New SolidBrush(ForeColor)
                                Dim state = g.Save()
                                g.SetClip(Rect)
                                If Angle <> 0 Then
                                    Dim cx As Single = r.X + r.Width / 2, cy As Single = r.Y + r.Height / 2
                                    g.TranslateTransform(cx, cy)
                                    g.RotateTransform(-Angle)
                                    Dim swap As Boolean = (CInt(Math.Abs(Angle)) Mod 180) = 90
                                    Dim w As Single = If(swap, r.Height, r.Width), h As Single = If(swap, r.Width, r.Height)
                                    g.DrawString(s, Font, b, New RectangleF(-w / 2, -h / 2, w, h), sf)
                                Else
                                    g.DrawString(s, Font, b, r, sf)
                                End If
                                g.Restore(state)
                            End Using
                        End Using
                    End If
                Case ItemKind.Line
                    Using p As Pen = MakePen(ForeColor, LineWidth, BorderDashStyle.Solid)
                        Select Case LineDirection
                            Case LineDirection.Horizontal
                                Dim y As Single = Rect.Y + Rect.Height / 2
                                g.DrawLine(p, Rect.Left, y, Rect.Right, y)
                            Case LineDirection.Vertical
                                Dim x As Single = Rect.X + Rect.Width / 2
                                g.DrawLine(p, x, Rect.Top, x, Rect.Bottom)
                            Case LineDirection.Slant
                                g.DrawLine(p, Rect.Left, Rect.Bottom, Rect.Right, Rect.Top)
                            Case Else
                                g.DrawLine(p, Rect.Left, Rect.Top, Rect.Right, Rect.Bottom)
                        End Select
                    End Using
                Case ItemKind.Picture
                    If Image IsNot Nothing Then
                        Dim iw As Single = Image.Width * 100.0! / If(Image.HorizontalResolution > 0, Image.HorizontalResolution, 96.0!)
                        Dim ih As Single = Image.Height * 100.0! / If(Image.VerticalResolution > 0, Image.VerticalResolution, 96.0!)
                        Dim dest As RectangleF
                        Select Case Sizing
                            Case ImageSizeMode.StretchImage
                                dest = Rect
                            Case ImageSizeMode.ZoomImage, ImageSizeMode.Squeeze
                                Dim k As Single = Math.Min(Rect.Width / iw, Rect.Height / ih)
                                If Sizing = ImageSizeMode.Squeeze Then k = Math.Min(k, 1.0!)
                                dest = New RectangleF(Rect.X + (Rect.Width - iw * k) / 2, Rect.Y + (Rect.Height - ih * k) / 2, iw * k, ih * k)
                            Case ImageSizeMode.CenterImage
                                dest = New RectangleF(Rect.X + (Rect.Width - iw) / 2, Rect.Y + (Rect.Height - ih) / 2, iw, ih)
                            Case Else
                                dest = New RectangleF(Rect.X, Rect.Y, iw, ih)
                        End Select
                        Dim state = g.Save()
                        g.SetClip(Rect)
                        g.DrawImage(Image, dest)
                        g.Restore(state)
                    End If
            End Select
            If Borders <> BorderSide.None AndAlso Kind <> ItemKind.Line Then
                Using p As Pen = MakePen(BorderColor, BorderWidth, BorderDash)
                    If (Borders And BorderSide.Left) <> 0 Then g.DrawLine(p, Rect.Left, Rect.Top, Rect.Left, Rect.Bottom)
                    If (Borders And BorderSide.Top) <> 0 Then g.DrawLine(p, Rect.Left, Rect.Top, Rect.Right, Rect.Top)
                    If (Borders And BorderSide.Right) <> 0 Then g.DrawLine(p, Rect.Right, Rect.Top, Rect.Right, Rect.Bottom)
                    If (Borders And BorderSide.Bottom) <> 0 Then g.DrawLine(p, Rect.Left, Rect.Bottom, Rect.Right, Rect.Bottom)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>A band as printed once: its height and what it draws, relative to its top.</summary>
    Friend Class BandInstance
        Public Height As Single
        Public ReadOnly Items As New List(Of DrawItem)
        ''' <summary>Heights at which the band may be split across pages (between subreport rows).</summary>
        Public ReadOnly Breaks As New List(Of Single)
        ''' <summary>Heights of XRPageBreak controls.</summary>
        Public ReadOnly ForcedBreaks As New List(Of Single)
        Public OnPlaced As Action

        Public Sub Absorb(ByVal other As BandInstance, ByVal dx As Single, ByVal dy As Single)
            For Each it In other.Items
                Items.Add(it.Offset(dx, dy))
            Next
            For Each b In other.Breaks
                Breaks.Add(b + dy)
            Next
            For Each b In other.ForcedBreaks
                ForcedBreaks.Add(b + dy)
            Next
            If other.OnPlaced IsNot Nothing Then
                Dim prev As Action = OnPlaced, nxt As Action = other.OnPlaced
                OnPlaced = Sub()
                               If prev IsNot Nothing Then prev()
                               nxt()
                           End Sub
            End If
        End Sub
    End Class

    ''' <summary>Running values of one summary over one group, page or the report.</summary>
    Friend Class SummaryAcc
        Public Count As Integer
        Public Sum As Double
        Public Min As Object
        Public Max As Object
        Public ReadOnly Distinct As New HashSet(Of Object)

        Public Sub Add(ByVal v As Object)
            Count += 1
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return
            Distinct.Add(v)
            Dim d As Double
            If TypeOf v Is IConvertible AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is DateTime AndAlso Not TypeOf v Is Boolean Then
                d = Convert.ToDouble(v)
                Sum += d
            ElseIf TypeOf v Is String AndAlso Double.TryParse(CStr(v), d) Then
                Sum += d
            End If
            If Min Is Nothing OrElse Comparer.Default.Compare(v, Min) < 0 Then Min = v
            If Max Is Nothing OrElse Comparer.Default.Compare(v, Max) > 0 Then Max = v
        End Sub

        Public Function Result(ByVal func As SummaryFunc) As Object
            Select Case func
                Case SummaryFunc.Count, SummaryFunc.RecordNumber
                    Return Count
                Case SummaryFunc.DCount
                    Return Distinct.Count
                Case SummaryFunc.Sum, SummaryFunc.RunningSum
                    Return Sum
                Case SummaryFunc.Avg
                    If Count = 0 Then Return Nothing
                    Return Sum / Count
                Case SummaryFunc.Min
                    Return Min
                Case SummaryFunc.Max
                    Return Max
            End Select
            ' Summary functions not handled above, such as Median, StdDev or Var, give Nothing in
            ' this stub, so the label keeps its bound text or its text from the design.
            ' XtraReports computes these functions.
            Return Nothing
        End Function
    End Class

    Friend Class SummaryState
        Public Control As XRLabel
        Public GroupLevel As Integer = -1
        Public InDetail As Boolean
        Public ReportAcc As New SummaryAcc
        Public GroupAcc As New SummaryAcc
        Public PageAcc As New SummaryAcc

        Public Function CurrentAcc() As SummaryAcc
            Select Case Control.Summary.Running
                Case SummaryRunning.Group
                    If GroupLevel < 0 Then Return ReportAcc
                    Return GroupAcc
                Case SummaryRunning.Page
                    Return PageAcc
                Case Else
                    Return ReportAcc
            End Select
        End Function

        Public Function Format(ByVal acc As SummaryAcc) As String
            Dim v As Object = acc.Result(Control.Summary.Func)
            If v Is Nothing Then Return Nothing
            Dim fmt As String = Control.Summary.FormatString
            If String.IsNullOrEmpty(fmt) Then
                Dim b As XRBinding = Control.DataBindings("Text")
                If b IsNot Nothing Then fmt = b.FormatString
            End If
            If String.IsNullOrEmpty(fmt) Then Return Convert.ToString(v)
            Return String.Format(fmt, v)
        End Function
    End Class

    Public Class XtraReport
        Inherits Band
        Implements ISupportInitialize

        Private mPageWidth As Integer = -1
        Private mPageHeight As Integer = -1
        Private mDocumentCreated As Boolean

        Public ReadOnly Property Bands As BandCollection
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property Margins As Margins = New Margins(100, 100, 100, 100)
        Public Property PaperKind As PaperKind = PaperKind.Letter
        Public Property Landscape As Boolean
        Public Property Version As String = ""
        Public Property DisplayName As String = ""
        Public ReadOnly Property ExportOptions As New ExportOptions
        Public ReadOnly Property FormattingRuleSheet As New FormattingRuleSheet
        Public ReadOnly Property Pages As New PageList

        Public Sub New()
            Bands = New BandCollection(Me)
        End Sub

        ''' <summary>
        ''' Does nothing in this stub.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Does nothing in this stub.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Page size in hundredths of an inch: as set, or that of PaperKind (turned when Landscape).</summary>
        Public Property PageWidth As Integer
            Get
                If mPageWidth > 0 Then Return mPageWidth
                Dim s As Size = PaperSizeOf(PaperKind)
                Return If(Landscape, s.Height, s.Width)
            End Get
            Set(value As Integer)
                mPageWidth = value
            End Set
        End Property

        Public Property PageHeight As Integer
            Get
                If mPageHeight > 0 Then Return mPageHeight
                Dim s As Size = PaperSizeOf(PaperKind)
                Return If(Landscape, s.Width, s.Height)
            End Get
            Set(value As Integer)
                mPageHeight = value
            End Set
        End Property

        Private Shared Function PaperSizeOf(ByVal kind As PaperKind) As Size
            Select Case kind
                Case PaperKind.A4 : Return New Size(827, 1169)
                Case PaperKind.A3 : Return New Size(1169, 1654)
                Case PaperKind.A2 : Return New Size(1654, 2339)
                Case PaperKind.A5 : Return New Size(583, 827)
                Case PaperKind.Statement : Return New Size(550, 850)
                Case PaperKind.Legal : Return New Size(850, 1400)
                ' Any PaperKind not listed above gets Letter size (850 by 1100 hundredths of an
                ' inch) in this stub, whereas XtraReports uses the real size of that paper kind.
                Case Else : Return New Size(850, 1100)
            End Select
        End Function

        ' ---- current row ----
        Private mRows As List(Of Object)
        Private mCurrentRow As Object

        Public ReadOnly Property RowCount As Integer
            Get
                If mRows Is Nothing Then Return 0
                Return mRows.Count
            End Get
        End Property

        Public Function GetCurrentColumnValue(ByVal columnName As String) As Object
            Return ValueOf(mCurrentRow, columnName)
        End Function

        Public Function GetCurrentColumnValue(Of T)(ByVal columnName As String) As T
            Dim v As Object = GetCurrentColumnValue(columnName)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            Return CType(v, T)
        End Function

        Private Function ValueOf(ByVal row As Object, ByVal member As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(member) Then Return Nothing
            If Not String.IsNullOrEmpty(DataMember) AndAlso member.StartsWith(DataMember & ".", StringComparison.OrdinalIgnoreCase) Then
                member = member.Substring(DataMember.Length + 1)
            End If
            If TypeOf row Is DataRowView Then
                Dim drv As DataRowView = CType(row, DataRowView)
                If Not drv.DataView.Table.Columns.Contains(member) Then Return Nothing
                Return drv(member)
            ElseIf TypeOf row Is DataRow Then
                Dim dr As DataRow = CType(row, DataRow)
                If Not dr.Table.Columns.Contains(member) Then Return Nothing
                Return dr(member)
            End If
            Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(row).Find(member, True)
            If p Is Nothing Then Return Nothing
            Return p.GetValue(row)
        End Function

        ''' <summary>The rows of the DataSource, in its order (a DataTable through its DefaultView).</summary>
        Private Function ReadRows() As List(Of Object)
            Dim src As Object = DataSource
            If src Is Nothing Then Return Nothing
            If TypeOf src Is DataSet Then
                Dim ds As DataSet = CType(src, DataSet)
                If Not String.IsNullOrEmpty(DataMember) AndAlso ds.Tables.Contains(DataMember) Then
                    src = ds.Tables(DataMember)
                ElseIf ds.Tables.Count > 0 Then
                    src = ds.Tables(0)
                Else
                    Return New List(Of Object)
                End If
            End If
            If TypeOf src Is DataTable Then src = CType(src, DataTable).DefaultView
            If TypeOf src Is IListSource Then src = CType(src, IListSource).GetList()
            Dim list As New List(Of Object)
            If TypeOf src Is IEnumerable AndAlso Not TypeOf src Is String Then
                For Each o In CType(src, IEnumerable)
                    list.Add(o)
                Next
            Else
                list.Add(src)
            End If
            Return list
        End Function

        ' ---- data bindings ----
        Private Shared Function FormatValue(ByVal v As Object, ByVal fmt As String) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If String.IsNullOrEmpty(fmt) Then Return Convert.ToString(v)
            Return String.Format(fmt, v)
        End Function

        Private Sub ApplyBindings(ByVal c As XRControl)
            If c.DataBindings.Count = 0 Then Return
            Dim owner As XtraReport = c.RootReport
            If owner Is Nothing Then owner = Me
            For Each b In c.DataBindings
                Dim v As Object = owner.ValueOf(owner.mCurrentRow, b.DataMember)
                Select Case b.PropertyName.ToLowerInvariant()
                    Case "text"
                        c.Text = FormatValue(v, b.FormatString)
                    Case "imageurl"
                        If TypeOf c Is XRPictureBox Then CType(c, XRPictureBox).ImageUrl = FormatValue(v, b.FormatString)
                    Case "image"
                        If TypeOf c Is XRPictureBox Then CType(c, XRPictureBox).Image = If(TypeOf v Is Image, CType(v, Image), ImageFromBytes(v))
                    Case Else
                        Dim p = c.GetType().GetProperty(b.PropertyName)
                        If p IsNot Nothing AndAlso p.CanWrite AndAlso v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then
                            p.SetValue(c, Convert.ChangeType(v, p.PropertyType), Nothing)
                        End If
                End Select
            Next
        End Sub

        Private Shared Function ImageFromBytes(ByVal v As Object) As Image
            If TypeOf v Is Byte() Then
                Return Image.FromStream(New IO.MemoryStream(CType(v, Byte())))
            End If
            Return Nothing
        End Function

        Private Shared ReadOnly ImageCache As New Dictionary(Of String, Image)(StringComparer.OrdinalIgnoreCase)

        Private Shared Function LoadImageUrl(ByVal url As String) As Image
            If String.IsNullOrEmpty(url) Then Return Nothing
            Dim img As Image = Nothing
            If ImageCache.TryGetValue(url, img) Then Return img
            Try
                Dim path As String = url
                If path.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then path = New Uri(path).LocalPath
                ' Only a local file path or a file: URI gives an image in this stub. An http
                ' address, or any path that does not exist, is cached as Nothing. XRPictureBox in
                ' XtraReports can also load an image from a web address.
                If IO.File.Exists(path) Then
                    Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read)
                        img = New Bitmap(Image.FromStream(fs))
                    End Using
                End If
            Catch ex As Exception
                img = Nothing
            End Try
            ImageCache(url) = img
            Return img
        End Function

        ' ---- summaries ----
        Private mSummaries As List(Of SummaryState)

        Private Sub CollectSummaries()
            mSummaries = New List(Of SummaryState)
            Dim innermost As Integer = -1
            For Each b In Bands
                If TypeOf b Is GroupHeaderBand Then
                    Dim lv As Integer = CType(b, GroupHeaderBand).Level
                    If innermost < 0 OrElse lv < innermost Then innermost = lv
                End If
            Next
            For Each b In Bands
                Dim level As Integer = innermost
                If TypeOf b Is GroupHeaderBand Then level = CType(b, GroupHeaderBand).Level
                If TypeOf b Is GroupFooterBand Then level = CType(b, GroupFooterBand).Level
                For Each c In Descendants(b)
                    Dim lbl As XRLabel = TryCast(c, XRLabel)
                    If lbl IsNot Nothing AndAlso lbl.Summary IsNot Nothing AndAlso lbl.Summary.Running <> SummaryRunning.None Then
                        mSummaries.Add(New SummaryState With {.Control = lbl, .GroupLevel = level, .InDetail = TypeOf b Is DetailBand})
                    End If
                Next
            Next
        End Sub

        Private Shared Iterator Function Descendants(ByVal c As XRControl) As IEnumerable(Of XRControl)
            If TypeOf c Is XRTable Then
                For Each r In CType(c, XRTable).Rows
                    For Each cell In r.Cells
                        Yield cell
                        For Each d In Descendants(cell)
                            Yield d
                        Next
                    Next
                Next
            End If
            If c.HasControls Then
                For Each ch In c.Controls
                    Yield ch
                    For Each d In Descendants(ch)
                        Yield d
                    Next
                Next
            End If
        End Function

        Private Function FindSummary(ByVal c As XRControl) As SummaryState
            If mSummaries Is Nothing Then Return Nothing
            For Each s In mSummaries
                If s.Control Is c Then Return s
            Next
            Return Nothing
        End Function

        Private Sub AccumulateRow()
            For Each s In mSummaries
                Dim v As Object = 1
                Dim b As XRBinding = s.Control.DataBindings("Text")
                If b IsNot Nothing Then v = ValueOf(mCurrentRow, b.DataMember)
                s.ReportAcc.Add(v)
                s.GroupAcc.Add(v)
                s.PageAcc.Add(v)
            Next
        End Sub

        Private Sub ResetGroupSummaries(ByVal level As Integer)
            For Each s In mSummaries
                If s.GroupLevel = level Then s.GroupAcc = New SummaryAcc
            Next
        End Sub

        Private Sub ResetPageSummaries()
            If mSummaries Is Nothing Then Return
            For Each s In mSummaries
                s.PageAcc = New SummaryAcc
            Next
        End Sub

        ' ---- rendering of bands and controls ----
        Private Function RenderBand(ByVal band As Band) As BandInstance
            If band Is Nothing OrElse Not band.Visible Then Return Nothing
            Dim e As New PrintEventArgs()
            band.RaiseBeforePrint(e)
            If e.Cancel Then Return Nothing
            Dim inst As New BandInstance
            Dim grow As Single = RenderChildren(band.Controls, 0, 0, inst)
            inst.Height = band.HeightF + grow
            Return inst
        End Function

        ''' <summary>Renders controls side by side; those below a control that grew move down by its growth.</summary>
        Private Function RenderChildren(ByVal controls As IEnumerable(Of XRControl), ByVal ox As Single, ByVal oy As Single, ByVal inst As BandInstance) As Single
            Dim parts As New List(Of Tuple(Of XRControl, BandInstance, Single))
            For Each c In controls.ToList()
                Dim part As New BandInstance
                Dim g As Single = RenderControl(c, ox, oy, part)
                parts.Add(Tuple.Create(c, part, g))
            Next
            Dim total As Single = 0
            For Each p In parts
                Dim shift As Single = 0
                For Each q In parts
                    If q IsNot p AndAlso q.Item3 > 0 AndAlso p.Item1.TopF >= q.Item1.TopF + q.Item1.HeightF - 0.5! Then
                        shift = Math.Max(shift, q.Item3)
                    End If
                Next
                inst.Absorb(p.Item2, 0, shift)
                total = Math.Max(total, shift + p.Item3)
            Next
            Return total
        End Function

        Private Function TextItem(ByVal c As XRControl, ByVal r As RectangleF) As DrawItem
            Dim it As New DrawItem With {.Kind = DrawItem.ItemKind.Text, .Rect = r, .Font = c.Font, .ForeColor = c.ForeColor,
                .BackColor = c.BackColor, .Alignment = c.TextAlignment, .Padding = c.Padding.Scaled(), .WordWrap = c.WordWrap,
                .Borders = c.Borders, .BorderColor = c.BorderColor, .BorderWidth = c.BorderWidth, .BorderDash = c.BorderDashStyle}
            Dim s As String = If(c.Text, "")
            If Not c.Multiline Then s = s.Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ")
            it.Text = s
            If TypeOf c Is XRLabel Then it.Angle = CType(c, XRLabel).Angle
            Return it
        End Function

        ''' <summary>Renders one control at (ox, oy) + its location; returns how much taller it became.</summary>
        Private Function RenderControl(ByVal c As XRControl, ByVal ox As Single, ByVal oy As Single, ByVal inst As BandInstance) As Single
            ApplyBindings(c)
            Dim e As New PrintEventArgs()
            c.RaiseBeforePrint(e)
            If e.Cancel OrElse Not c.Visible Then Return 0
            Dim r As New RectangleF(ox + c.LeftF, oy + c.TopF, c.WidthF, c.HeightF)
            Dim grow As Single = 0
            If TypeOf c Is XRSubreport Then
                Dim src As XtraReport = CType(c, XRSubreport).ReportSource
                If src IsNot Nothing Then
                    Dim y As Single = r.Top
                    For Each blk In src.GenerateBlocks()
                        inst.Breaks.Add(y)
                        inst.Absorb(blk, r.Left, y)
                        y += blk.Height
                    Next
                    inst.Breaks.Add(y)
                    grow = Math.Max(0, (y - r.Top) - r.Height)
                End If
            ElseIf TypeOf c Is XRTable Then
                Dim t As XRTable = CType(c, XRTable)
                If t.BackColor.A > 0 Then inst.Items.Add(New DrawItem With {.Kind = DrawItem.ItemKind.Box, .Rect = r, .BackColor = t.BackColor})
                For Each row In t.Rows.ToList()
                    ApplyBindings(row)
                    Dim er As New PrintEventArgs()
                    row.RaiseBeforePrint(er)
                    If er.Cancel OrElse Not row.Visible Then Continue For
                    Dim cells As New List(Of XRControl)
                    For Each cell In row.Cells
                        cells.Add(cell)
                    Next
                    RenderChildren(cells, r.Left + row.LeftF, r.Top + row.TopF, inst)
                Next
            ElseIf TypeOf c Is XRPageBreak Then
                inst.ForcedBreaks.Add(r.Top)
            ElseIf TypeOf c Is XRLine Then
                Dim ln As XRLine = CType(c, XRLine)
                inst.Items.Add(New DrawItem With {.Kind = DrawItem.ItemKind.Line, .Rect = r, .ForeColor = ln.ForeColor,
                    .LineDirection = ln.LineDirection, .LineWidth = ln.LineWidth})
            ElseIf TypeOf c Is XRPictureBox Then
                Dim pb As XRPictureBox = CType(c, XRPictureBox)
                Dim img As Image = pb.Image
                If Not String.IsNullOrEmpty(pb.ImageUrl) Then img = LoadImageUrl(pb.ImageUrl)
                inst.Items.Add(New DrawItem With {.Kind = DrawItem.ItemKind.Picture, .Rect = r, .Image = img, .Sizing = pb.Sizing,
                    .BackColor = pb.BackColor, .Borders = pb.Borders, .BorderColor = pb.BorderColor, .BorderWidth = pb.BorderWidth,
                    .BorderDash = pb.BorderDashStyle})
            ElseIf TypeOf c Is XRPageInfo Then
                Dim pi As XRPageInfo = CType(c, XRPageInfo)
                Dim it As DrawItem = TextItem(c, r)
                Dim kind As PageInfo = pi.PageInfo, fmt As String = pi.Format, start As Integer = pi.StartPageNumber
                it.TextProvider = Function(n As Integer, total As Integer) PageInfoText(kind, fmt, n + start - 1, total + start - 1)
                inst.Items.Add(it)
            ElseIf TypeOf c Is XRPanel Then
                Dim box As New DrawItem With {.Kind = DrawItem.ItemKind.Box, .Rect = r, .BackColor = c.BackColor, .Borders = c.Borders,
                    .BorderColor = c.BorderColor, .BorderWidth = c.BorderWidth, .BorderDash = c.BorderDashStyle}
                inst.Items.Add(box)
                grow = RenderChildren(c.Controls, r.Left, r.Top, inst)
                box.Rect.Height += grow
            Else
                ' A text control never grows to fit its text in this stub, because its rectangle
                ' keeps its design height and overflow is clipped when drawn. In XtraReports, a
                ' label with CanGrow set grows with its content and pushes the controls below it
                ' down.
                Dim it As DrawItem = TextItem(c, r)
                Dim s As SummaryState = FindSummary(c)
                If s IsNot Nothing Then
                    If s.InDetail Then
                        inst.OnPlaced = Sub()
                                            Dim v As String = s.Format(s.CurrentAcc())
                                            If v IsNot Nothing Then it.Text = v
                                        End Sub
                    Else
                        Dim acc As SummaryAcc = s.CurrentAcc()
                        Dim fallback As String = it.Text
                        it.TextProvider = Function(n As Integer, total As Integer)
                                              Dim v As String = s.Format(acc)
                                              Return If(v, fallback)
                                          End Function
                    End If
                End If
                inst.Items.Add(it)
                If c.HasControls Then grow = RenderChildren(c.Controls, r.Left, r.Top, inst)
            End If
            Return grow
        End Function

        Private Shared Function PageInfoText(ByVal kind As PageInfo, ByVal fmt As String, ByVal n As Integer, ByVal total As Integer) As String
            Select Case kind
                Case PageInfo.Number
                    Return String.Format(If(String.IsNullOrEmpty(fmt), "{0}", fmt), n)
                Case PageInfo.NumberOfTotal
                    Return String.Format(If(String.IsNullOrEmpty(fmt), "{0} / {1}", fmt), n, total)
                Case PageInfo.Total
                    Return String.Format(If(String.IsNullOrEmpty(fmt), "{0}", fmt), total)
                Case PageInfo.DateTime
                    Return String.Format(If(String.IsNullOrEmpty(fmt), "{0}", fmt), Date.Now)
                Case PageInfo.UserName
                    Return String.Format(If(String.IsNullOrEmpty(fmt), "{0}", fmt), Environment.UserName)
                Case Else
                    Return ""
            End Select
        End Function

        ' ---- the document: rows, groups and pages ----
        Private mPaginate As Boolean
        Private mBlocks As List(Of BandInstance)
        Private mDocPages As PageList
        Private mPage As Page
        Private mNeedNewPage As Boolean
        Private mY, mContentTop, mBottom As Single

        Private Sub Place(ByVal inst As BandInstance)
            If inst Is Nothing Then Return
            If Not mPaginate Then
                If inst.OnPlaced IsNot Nothing Then inst.OnPlaced()
                mBlocks.Add(inst)
                Return
            End If
            If inst.Height <= 0 AndAlso inst.Items.Count = 0 Then
                If inst.OnPlaced IsNot Nothing Then inst.OnPlaced()
                Return
            End If
            Dim placed As Boolean = False
            Dim offset As Single = 0
            Dim forced As List(Of Single) = inst.ForcedBreaks.Where(Function(f) f > 0).OrderBy(Function(f) f).ToList()
            Do
                EnsurePage()
                Dim avail As Single = mBottom - mY
                Dim atTop As Boolean = Math.Abs(mY - mContentTop) < 0.01!
                Dim fb As Single = -1
                For Each f In forced
                    If f > offset + 0.01! Then fb = f : Exit For
                Next
                Dim endPos As Single = If(fb > 0 AndAlso fb < inst.Height, fb, inst.Height)
                Dim isForced As Boolean = fb > 0 AndAlso endPos = fb
                If endPos - offset > avail + 0.01! Then
                    Dim brk As Single = -1
                    For Each b In inst.Breaks
                        If b > offset + 0.01! AndAlso b - offset <= avail + 0.01! AndAlso b > brk Then brk = b
                    Next
                    If brk > 0 Then
                        endPos = brk : isForced = False
                    ElseIf Not atTop Then
                        FinishPage()
                        Continue Do
                    End If
                End If
                If Not placed Then
                    placed = True
                    If inst.OnPlaced IsNot Nothing Then inst.OnPlaced()
                End If
                Dim x0 As Single = Margins.Left
                For Each it In inst.Items
                    If it.Rect.Top >= offset - 0.01! AndAlso (it.Rect.Top < endPos - 0.01! OrElse (endPos >= inst.Height AndAlso it.Rect.Top <= endPos)) Then
                        mPage.Items.Add(it.Offset(x0, mY - offset))
                    End If
                Next
                mY += endPos - offset
                offset = endPos
                If isForced Then
                    mNeedNewPage = True
                    ' Blank space after the last page break of a band doesn't start a page of its own.
                    Dim rest As Single = offset
                    If offset >= inst.Height - 0.01! OrElse Not inst.Items.Any(Function(it) it.Rect.Top >= rest - 0.01!) Then Exit Do
                ElseIf offset >= inst.Height - 0.01! Then
                    Exit Do
                Else
                    FinishPage()
                End If
            Loop
        End Sub

        Private Sub EnsurePage()
            If mPage IsNot Nothing AndAlso Not mNeedNewPage Then Return
            If mPage IsNot Nothing Then FinishPage()
            mNeedNewPage = False
            mPage = New Page(PageWidth, PageHeight)
            mPage.Owner = mDocPages
            mDocPages.Add(mPage)
            mPage.Number = mDocPages.Count
            ResetPageSummaries()
            Dim tm As BandInstance = RenderBand(Bands.Find(Of TopMarginBand)())
            If tm IsNot Nothing Then
                For Each it In tm.Items
                    mPage.Items.Add(it.Offset(Margins.Left, 0))
                Next
            End If
            mY = Margins.Top
            Dim pf As PageFooterBand = Bands.Find(Of PageFooterBand)()
            mBottom = PageHeight - Margins.Bottom - If(pf IsNot Nothing AndAlso pf.Visible, pf.HeightF, 0)
            mContentTop = mY
            If Not mHoldPageHeader Then PlacePageHeader()
        End Sub

        ' On the first page the report header comes before the page header.
        Private mHoldPageHeader As Boolean

        Private Sub PlacePageHeader()
            Dim ph As BandInstance = RenderBand(Bands.Find(Of PageHeaderBand)())
            If ph IsNot Nothing Then
                If ph.OnPlaced IsNot Nothing Then ph.OnPlaced()
                For Each it In ph.Items
                    mPage.Items.Add(it.Offset(Margins.Left, mY))
                Next
                mY += ph.Height
            End If
            mContentTop = mY
        End Sub

        Private Sub FinishPage()
            If mPage Is Nothing Then Return
            Dim pf As BandInstance = RenderBand(Bands.Find(Of PageFooterBand)())
            If pf IsNot Nothing Then
                If pf.OnPlaced IsNot Nothing Then pf.OnPlaced()
                Dim y As Single = PageHeight - Margins.Bottom - pf.Height
                For Each it In pf.Items
                    mPage.Items.Add(it.Offset(Margins.Left, y))
                Next
            End If
            Dim bm As BandInstance = RenderBand(Bands.Find(Of BottomMarginBand)())
            If bm IsNot Nothing Then
                For Each it In bm.Items
                    mPage.Items.Add(it.Offset(Margins.Left, PageHeight - Margins.Bottom))
                Next
            End If
            mPage = Nothing
            mNeedNewPage = False
        End Sub

        Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object) As Integer
            Dim an As Boolean = a Is Nothing OrElse TypeOf a Is DBNull
            Dim bn As Boolean = b Is Nothing OrElse TypeOf b Is DBNull
            If an AndAlso bn Then Return 0
            If an Then Return -1
            If bn Then Return 1
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return CType(a, IComparable).CompareTo(b)
            If TypeOf a Is String OrElse TypeOf b Is String Then Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture)
            Try
                Return Comparer.Default.Compare(Convert.ToDouble(a), Convert.ToDouble(b))
            Catch ex As Exception
                Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture)
            End Try
        End Function

        Private Function GroupKey(ByVal row As Object, ByVal gh As GroupHeaderBand) As List(Of Object)
            Dim key As New List(Of Object)
            For Each f In gh.GroupFields
                Dim v As Object = ValueOf(row, f.FieldName)
                key.Add(If(TypeOf v Is DBNull, Nothing, v))
            Next
            Return key
        End Function

        Private Shared Function SameKey(ByVal a As List(Of Object), ByVal b As List(Of Object)) As Boolean
            If a.Count <> b.Count Then Return False
            For i As Integer = 0 To a.Count - 1
                If Not Object.Equals(a(i), b(i)) Then Return False
            Next
            Return True
        End Function

        ''' <summary>Prints the report's bands for its rows, into pages or (for a subreport) into blocks.</summary>
        Private Sub RunReport()
            CollectSummaries()
            Dim rows As List(Of Object) = ReadRows()
            Dim noSource As Boolean = rows Is Nothing
            If noSource Then rows = New List(Of Object) From {Nothing}
            Dim groups As List(Of GroupHeaderBand) = Bands.OfType(Of GroupHeaderBand)().OrderByDescending(Function(g) g.Level).ToList()
            Dim footers As List(Of GroupFooterBand) = Bands.OfType(Of GroupFooterBand)().ToList()
            ' Group fields sort the rows, outer group first (a stable sort keeps the source order within a group).
            If Not noSource Then
                Dim sorted As IOrderedEnumerable(Of Object) = Nothing
                For Each gh In groups
                    For Each f In gh.GroupFields
                        If f.SortOrder = XRColumnSortOrder.None Then Continue For
                        Dim name As String = f.FieldName
                        Dim cmp As IComparer(Of Object) = Comparer(Of Object).Create(AddressOf CompareValues)
                        Dim keyOf As Func(Of Object, Object) = Function(r) ValueOf(r, name)
                        If sorted Is Nothing Then
                            sorted = If(f.SortOrder = XRColumnSortOrder.Descending, rows.OrderByDescending(keyOf, cmp), rows.OrderBy(keyOf, cmp))
                        Else
                            sorted = If(f.SortOrder = XRColumnSortOrder.Descending, sorted.ThenByDescending(keyOf, cmp), sorted.ThenBy(keyOf, cmp))
                        End If
                    Next
                Next
                If sorted IsNot Nothing Then rows = sorted.ToList()
            End If
            mRows = If(noSource, Nothing, rows)

            Dim detail As DetailBand = Bands.Find(Of DetailBand)()
            mCurrentRow = If(rows.Count > 0, rows(0), Nothing)
            mHoldPageHeader = mPaginate
            Place(RenderBand(Bands.Find(Of ReportHeaderBand)()))
            mHoldPageHeader = False
            If mPaginate AndAlso mPage IsNot Nothing Then PlacePageHeader()

            Dim prevKeys As List(Of List(Of Object)) = Nothing
            For i As Integer = 0 To rows.Count - 1
                Dim keys As New List(Of List(Of Object))
                For Each gh In groups
                    keys.Add(GroupKey(rows(i), gh))
                Next
                Dim firstChanged As Integer = 0
                If prevKeys IsNot Nothing Then
                    firstChanged = groups.Count
                    For k As Integer = 0 To groups.Count - 1
                        If Not SameKey(keys(k), prevKeys(k)) Then firstChanged = k : Exit For
                    Next
                    If firstChanged < groups.Count Then
                        mCurrentRow = rows(i - 1)
                        For k As Integer = groups.Count - 1 To firstChanged Step -1
                            Dim lv As Integer = groups(k).Level
                            Place(RenderBand(footers.FirstOrDefault(Function(f) f.Level = lv)))
                        Next
                    End If
                End If
                mCurrentRow = rows(i)
                For k As Integer = firstChanged To groups.Count - 1
                    ResetGroupSummaries(groups(k).Level)
                    Place(RenderBand(groups(k)))
                Next
                prevKeys = keys
                Dim inst As BandInstance = RenderBand(detail)
                If inst IsNot Nothing Then
                    Dim placedRow As Action = inst.OnPlaced
                    inst.OnPlaced = Sub()
                                        AccumulateRow()
                                        If placedRow IsNot Nothing Then placedRow()
                                    End Sub
                    Place(inst)
                Else
                    AccumulateRow()
                End If
            Next
            If rows.Count > 0 Then
                For k As Integer = groups.Count - 1 To 0 Step -1
                    Dim lv As Integer = groups(k).Level
                    Place(RenderBand(footers.FirstOrDefault(Function(f) f.Level = lv)))
                Next
                For Each f In footers
                    If Not groups.Any(Function(g) g.Level = f.Level) Then Place(RenderBand(f))
                Next
            End If
            Place(RenderBand(Bands.Find(Of ReportFooterBand)()))
        End Sub

        ''' <summary>The bands of this report printed one after another without pages (a subreport's content).</summary>
        Friend Function GenerateBlocks() As List(Of BandInstance)
            mPaginate = False
            mBlocks = New List(Of BandInstance)
            RunReport()
            Dim result As List(Of BandInstance) = mBlocks
            mBlocks = Nothing
            Return result
        End Function

        ''' <summary>Builds the pages of the report from its current data.</summary>
        Public Sub CreateDocument()
            ' As in XtraReports, the report's own BeforePrint comes first, each time the document is built.
            RaiseBeforePrint(New PrintEventArgs())
            mPaginate = True
            mDocPages = New PageList
            mPage = Nothing
            mNeedNewPage = False
            RunReport()
            If mPage Is Nothing AndAlso (mDocPages.Count = 0 OrElse mNeedNewPage) AndAlso mDocPages.Count = 0 Then EnsurePage()
            FinishPage()
            Pages.Clear()
            Pages.AddRange(mDocPages)
            mDocumentCreated = True
        End Sub

        Public Sub CreateDocument(ByVal buildPagesInBackground As Boolean)
            ' The flag is ignored here, so the pages are always built at once on the calling
            ' thread. In XtraReports, passing true lets the pages be built in the background while
            ' the first ones are shown.
            CreateDocument()
        End Sub

        ''' <summary>A PrintDocument that prints the pages of the document.</summary>
        Friend Function CreatePrintDocument() As PrintDocument
            If Not mDocumentCreated AndAlso Pages.Count = 0 Then CreateDocument()
            Dim doc As New PrintDocument()
            doc.DocumentName = If(String.IsNullOrEmpty(DisplayName), If(String.IsNullOrEmpty(Name), Me.GetType().Name, Name), DisplayName)
            Dim index As Integer = 0
            Dim pageList As List(Of Page) = Pages.ToList()
            AddHandler doc.BeginPrint, Sub(s, e) index = 0
            AddHandler doc.QueryPageSettings,
                Sub(s, e)
                    If index < pageList.Count Then
                        e.PageSettings.PaperSize = New PaperSize("Custom", pageList(index).PageWidth, pageList(index).PageHeight)
                        e.PageSettings.Landscape = False
                        e.PageSettings.Margins = New Margins(0, 0, 0, 0)
                    End If
                End Sub
            AddHandler doc.PrintPage,
                Sub(s, e)
                    If index < pageList.Count Then
                        e.Graphics.PageUnit = GraphicsUnit.Display
                        pageList(index).Draw(e.Graphics)
                    End If
                    index += 1
                    e.HasMorePages = index < pageList.Count
                End Sub
            If pageList.Count > 0 Then
                doc.DefaultPageSettings.PaperSize = New PaperSize("Custom", pageList(0).PageWidth, pageList(0).PageHeight)
                doc.DefaultPageSettings.Landscape = False
                doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
            End If
            Return doc
        End Function

        Public Sub Print()
            Using doc As PrintDocument = CreatePrintDocument()
                doc.Print()
            End Using
        End Sub

        Friend Function CreatePreviewForm() As Form
            Return New ReportPreviewForm(Me)
        End Function
    End Class

    ''' <summary>ShowPreview / ShowPreviewDialog, extension methods of XtraReport as in XtraReports.</summary>
    Public Module XtraReportPreviewExtensions
        <Extension()>
        Public Sub ShowPreview(ByVal report As XtraReport)
            report.CreatePreviewForm().Show()
        End Sub

        <Extension()>
        Public Function ShowPreviewDialog(ByVal report As XtraReport) As DialogResult
            Using f As Form = report.CreatePreviewForm()
                Return f.ShowDialog()
            End Using
        End Function

        <Extension()>
        Public Sub Print(ByVal report As XtraReport, ByVal printerName As String)
            Using doc As PrintDocument = report.CreatePrintDocument()
                If Not String.IsNullOrEmpty(printerName) Then doc.PrinterSettings.PrinterName = printerName
                doc.Print()
            End Using
        End Sub
    End Module

End Namespace
