Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Namespace Global.ESSReports
    ''' <summary>
    ''' The timetable of the supplementary-knowledge (BSKT) classes: one row per scheduled session
    ''' (class number TT, subject, class, credits, students, lecturer, dates, weeks) with the
    ''' periods and the room under the weekday of the session (columns T0_Tiet/T0_Phong ..
    ''' T6_Tiet/T6_Phong, Monday to Sunday), as frmXepThoiKhoaBieu fills them. Title is printed as
    ''' given, one line per line break.
    ''' </summary>
    Public Class rptThoiKhoaBieuTheoLopBKST
        Inherits XtraReport

        Private ReadOnly Detail As New DetailBand()
        Private ReadOnly ReportHeader As New ReportHeaderBand()
        Private ReadOnly PageHeader As New PageHeaderBand()
        Private ReadOnly ReportFooter As New ReportFooterBand()

        Public Sub New(ByVal dtSource As DataTable, ByVal Title As String)
            SetupPage(Me, Detail, ReportHeader, PageHeader, ReportFooter)
            AddHeadings(ReportHeader, ReportFooter)
            ' vbCrLf is listed before vbLf, so a CR LF pair counts as one break. For example, "A"
            ' & vbCrLf & "B" gives 2 lines, which makes a label 22*2+4 = 48 high.
            Dim lines As Integer = Title.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None).Length
            AddLabel(ReportHeader, Title, 0, 50, 1089, 22 * lines + 4, New Font("Times New Roman", 13.0!, FontStyle.Bold))
            ' The label grew the header to 50 plus its height. Adding 10 leaves a gap before the
            ' column rows.
            ReportHeader.HeightF += 10

            Dim fixedCols As String() = {"TT", "Ten_mon", "Ten_lop_hp", "So_tin_chi", "So_sv", "Ho_ten", "Thoi_gian", "So_tuan"}
            Dim fixedHead As String() = {"TT", "Môn học", "Lớp học phần", "Số TC", "Số SV", "Giảng viên", "Thời gian", "Số tuần"}
            ' The fixed columns total 625, and the seven day columns take 7×66 = 462, making 1087
            ' in all, within the 1089 printable width.
            Dim fixedWidth As Single() = {30, 150, 110, 35, 35, 110, 120, 35}
            Dim days As String() = {"Thứ 2", "Thứ 3", "Thứ 4", "Thứ 5", "Thứ 6", "Thứ 7", "Chủ nhật"}
            Const wTiet As Single = 36, wPhong As Single = 30

            Dim headFont As New Font("Times New Roman", 9.0!, FontStyle.Bold)
            Dim top As New List(Of XRTableCell), bottom As New List(Of XRTableCell)
            For i As Integer = 0 To fixedCols.Length - 1
                Dim c As XRTableCell = NewCell(fixedHead(i), fixedWidth(i))
                ' Each fixed column is two stacked cells. The top cell has no bottom border and
                ' the bottom cell has no top border, so the pair reads as one tall cell with its
                ' caption in the upper half.
                c.Borders = BorderSide.Left Or BorderSide.Top Or BorderSide.Right
                top.Add(c)
                Dim b As XRTableCell = NewCell("", fixedWidth(i))
                b.Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                bottom.Add(b)
            Next
            For d As Integer = 0 To 6
                ' Each day cell is 66 wide, spanning the Tiết (36) and Phòng (30) cells under it
                ' in the second row.
                top.Add(NewCell(days(d), wTiet + wPhong))
                bottom.Add(NewCell("Tiết", wTiet))
                bottom.Add(NewCell("Phòng", wPhong))
            Next
            AddRow(PageHeader, 0, 0, 22, top.ToArray(), headFont)
            ' The second heading row sits at y 22, which grows the page header to 44. Both rows
            ' repeat on every page.
            AddRow(PageHeader, 0, 22, 22, bottom.ToArray(), headFont)

            DataSource = dtSource
            Dim cells As New List(Of XRTableCell)
            Dim members As New List(Of String)
            For i As Integer = 0 To fixedCols.Length - 1
                ' Indexes 1, 2 and 5 (Ten_mon, Ten_lop_hp, Ho_ten) are left-aligned, and the other
                ' columns are centred.
                Dim align As TextAlignment = If(i = 1 OrElse i = 2 OrElse i = 5, TextAlignment.MiddleLeft, TextAlignment.MiddleCenter)
                cells.Add(NewCell("", fixedWidth(i), align))
                members.Add(fixedCols(i))
            Next
            For d As Integer = 0 To 6
                cells.Add(NewCell("", wTiet))
                ' The member names are built from d, so d = 0 gives T0_Tiet and T0_Phong under
                ' days(0), "Thứ 2".
                members.Add("T" & d & "_Tiet")
                cells.Add(NewCell("", wPhong))
                members.Add("T" & d & "_Phong")
            Next
            AddRow(Detail, 0, 0, 32, cells.ToArray(), New Font("Times New Roman", 9.0!), BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom)
            ' cells and members are filled in the same order, so index i pairs them. Every cell is
            ' bound, TT included, which here comes from the data column "TT" and not from a
            ' running number.
            For i As Integer = 0 To cells.Count - 1
                cells(i).DataBindings.Add("Text", DataSource, members(i))
            Next
        End Sub
    End Class
End Namespace
