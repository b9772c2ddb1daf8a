Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Namespace Global.ESSReports
    ''' <summary>
    ''' The exam timetable of the supplementary-knowledge (BSKT) subjects of one major: one row per
    ''' exam room, with subject, credits, exam form, duration, date, time, room, candidates and the
    ''' two invigilators. frmESS_ToChucThi_PhanPhong_BSKT builds one per major and joins their pages.
    ''' The heading takes the round, the exam sitting and the major from the first row.
    ''' </summary>
    Public Class rptQUABETRO_LichThiBSKT
        Inherits XtraReport

        Private ReadOnly Detail As New DetailBand()
        Private ReadOnly ReportHeader As New ReportHeaderBand()
        Private ReadOnly PageHeader As New PageHeaderBand()
        Private ReadOnly ReportFooter As New ReportFooterBand()

        Public Sub New(ByVal dt As DataTable)
            ' The bands must be added and zeroed first, because the headings and rows below grow
            ' them from 0.
            SetupPage(Me, Detail, ReportHeader, PageHeader, ReportFooter)
            AddHeadings(ReportHeader, ReportFooter)
            ' An empty table leaves these three values empty instead of failing. The report still
            ' prints its headings and column row, with no data rows.
            Dim Ten_dot As String = "", Dot_thi As String = "", Chuyen_nganh As String = ""
            If dt.Rows.Count > 0 Then
                Ten_dot = dt.Rows(0)("Ten_dot").ToString
                Dot_thi = dt.Rows(0)("Dot_thi").ToString
                Chuyen_nganh = dt.Rows(0)("Chuyen_nganh").ToString
            End If
            ' The titles start at y 50, below the two heading lines that AddHeadings puts at y 0
            ' and y 20 and that end at 40.
            AddLabel(ReportHeader, "LỊCH THI CÁC MÔN BỔ SUNG KIẾN THỨC", 0, 50, 1089, 26, New Font("Times New Roman", 14.0!, FontStyle.Bold))
            AddLabel(ReportHeader, Ten_dot & " - Đợt thi: " & Dot_thi, 0, 76, 1089, 22, New Font("Times New Roman", 12.0!, FontStyle.Bold))
            AddLabel(ReportHeader, "Chuyên ngành: " & Chuyen_nganh, 0, 98, 1089, 22, New Font("Times New Roman", 12.0!))
            ' The labels grew the header to 120. Setting it to 130 leaves a 10-unit gap before the
            ' column row.
            ReportHeader.HeightF = 130

            Dim headFont As New Font("Times New Roman", 10.0!, FontStyle.Bold)
            ' The column widths add up to 1089, the printable width, so the page header and detail
            ' rows line up edge to edge.
            AddRow(PageHeader, 0, 0, 48, New XRTableCell() {
                NewCell("TT", 35), NewCell("Môn thi", 200), NewCell("Số TC", 45), NewCell("Hình thức thi", 100),
                NewCell("Thời gian làm bài (phút)", 80), NewCell("Ngày thi", 85), NewCell("Giờ thi", 100), NewCell("Phòng thi", 80),
                NewCell("Số thí sinh", 60), NewCell("Cán bộ coi thi 1", 152), NewCell("Cán bộ coi thi 2", 152)}, headFont)

            ' TT has no data binding. The report-wide running RecordNumber numbers the rows 1, 2,
            ' 3… in data order.
            Dim TT As XRTableCell = NewCell("", 35)
            TT.Summary = New XRSummary() With {.Func = SummaryFunc.RecordNumber, .Running = SummaryRunning.Report}
            Dim cells As XRTableCell() = {TT, NewCell("", 200, TextAlignment.MiddleLeft), NewCell("", 45), NewCell("", 100),
                NewCell("", 80), NewCell("", 85), NewCell("", 100), NewCell("", 80), NewCell("", 60),
                NewCell("", 152, TextAlignment.MiddleLeft), NewCell("", 152, TextAlignment.MiddleLeft)}
            ' Detail rows have no top border. The heading row's bottom edge closes the first row,
            ' and each row's bottom edge closes the row after it.
            AddRow(Detail, 0, 0, 28, cells, New Font("Times New Roman", 10.0!), BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom)
            DataSource = dt
            ' cols pairs with cells by index. Index 0 is Nothing for TT, and the loop starts at 1,
            ' so TT is never bound.
            Dim cols As String() = {Nothing, "Ten_mon", "So_tin_chi", "Hinh_thuc_thi", "Thoi_gian_lam_bai", "Ngay_thi", "Gio_thi", "So_phong", "Tong_thi_sinh", "Ho_ten1", "Ho_ten2"}
            For i As Integer = 1 To cols.Length - 1
                If cols(i) = "Ngay_thi" Then
                    ' Ngay_thi prints as day/month/four-digit year. Every other column prints its
                    ' value as it is.
                    cells(i).DataBindings.Add("Text", DataSource, cols(i), "{0:dd/MM/yyyy}")
                Else
                    cells(i).DataBindings.Add("Text", DataSource, cols(i))
                End If
            Next
        End Sub
    End Class
End Namespace
