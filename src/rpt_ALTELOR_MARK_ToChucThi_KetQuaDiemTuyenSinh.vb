' Builds a DevExpress printed report that lists candidates' admission exam results, with fixed
' personal fields and a set of score columns generated from a subject list when the report is
' constructed. The constructor fills the title labels, copies the candidate view into a table that
' serves as the data source, keeps the subject view, and only then calls binding, because binding
' reads both. Binding walks the subject rows twice using the same branch tests, once to make
' header labels and once to make bound cells, so each header sits over its value column. At print
' time the report-level handler resets a counter and the Detail handler writes the next row
' number.
Imports DevExpress.XtraReports.UI

Public Class rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh
    ''' <summary>
    ''' Sequence number of the detail row being printed; it starts each document at 0, so the first
    ''' row shows 1.
    ''' </summary>
    Dim count As Integer = 0
    ''' <summary>
    ''' Subject list that drives the generated columns; binding reads ID_mon, Ten_mon and
    ''' Mon_chuyen_nganh from it and changes its RowFilter. The field holds the caller's DataView
    ''' object rather than a copy, so the caller sees the filter binding leaves behind.
    ''' </summary>
    Dim dvMon As DataView

    Sub New(ByVal dv As DataView, ByVal _dvMon As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", _
                Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", _
                    Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", _
                        Optional ByVal Tieu_de7 As String = "")
        InitializeComponent()
        Me.Tieu_de_ten_bo.Text = mdlCommon.gTieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = mdlCommon.gTieu_de_ten_truong
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de4.Text = Tieu_de4
        Me.Tieu_de_ngay_ky.Text = GetReportDate_Empty()
        ' ToTable copies the view's visible rows, in its sort order, into a new DataTable, so
        ' later filter changes on dv do not alter the printed rows; every binding below refers to
        ' this table.
        Me.DataSource = dv.ToTable
        dvMon = _dvMon
        ' Runs last because it needs DataSource and dvMon already set.
        Me.binding()
    End Sub
    ''' <summary>
    ''' Binds the fixed candidate fields. Then, if a subject list was given, it adds one header
    ''' label and one bound data label per generated column, splitting the HeadLabel and DataRow
    ''' widths evenly.
    ''' </summary>
    Sub binding()
        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.Ngay_sinh_NS.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Dan_toc.DataBindings.Add("Text", Me.DataSource, "Dan_toc")
        Me.SBD.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Me.Ten_doi_tuong.DataBindings.Add("Text", Me.DataSource, "Ten_doi_tuong")
        Me.Ten_doi_tuong_NN.DataBindings.Add("Text", Me.DataSource, "Ten_doi_tuong_NN")
        ' Total is shown with two decimals, for example 17.5 prints as 17.50, with separators
        ' taken from the current culture.
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")
        ' Without a subject list the report keeps only the fixed columns and adds no generated
        ' labels.
        If dvMon Is Nothing Then Exit Sub
        ' The column count is the index of the last generated column. Each subject gets one
        ' column. English (ID_mon 2) when not a specialty subject, and each specialty subject, get
        ' two more, for score, priority and total (the loops test the specialty flag first).
        ' Example: 5 subjects, one of them English and one specialty, gives 4 + 2 + 2 = 8, so 9
        ' columns.
        Dim iColumnCount As Integer = dvMon.Count - 1
        ' Counts only English rows not flagged as specialty, so an English specialty subject is
        ' counted once, by the next filter, and not twice.
        dvMon.RowFilter = "ID_mon=" & 2 & " AND NOT (Mon_chuyen_nganh=1)"
        If dvMon.Count > 0 Then
            iColumnCount += (dvMon.Count * 2) 'hàm thêm môn tiếng anh
        End If
        dvMon.RowFilter = "1=1"
        dvMon.RowFilter = "Mon_chuyen_nganh=1"
        If dvMon.Count > 0 Then
            iColumnCount += (dvMon.Count * 2)
        End If
        ' Clears the filter so both loops below walk every subject row of the underlying table,
        ' whatever filter the caller had set.
        dvMon.RowFilter = "1=1"
        'Tao label tieu de, add vao head label
        Dim _xrLbl As XRLabel
        Dim iColumn As Integer = 0
        ' Columns share the header width evenly; for example, a 900-wide HeadLabel with 9 columns
        ' gives 100 per label.
        Dim cWidthHeadLabel As Double = HeadLabel.WidthF / (iColumnCount + 1)
        ' Branch order matters. The specialty test comes first, so an English subject flagged as
        ' specialty gets the specialty labels, and the data loop below repeats the same tests in
        ' the same order.
        For i As Integer = 0 To dvMon.Count - 1
            ' The flag is converted to Boolean late-bound, so a DBNull value here would fail that
            ' conversion.
            If dvMon.Item(i).Row("Mon_chuyen_nganh") Then
                iColumn += 1
                _xrLbl = New XRLabel
                _xrLbl.Text = "Điểm môn " & dvMon.Item(i).Row("Ten_mon").ToString
                _xrLbl.WidthF = cWidthHeadLabel
                _xrLbl.HeightF = HeadLabel.HeightF
                ' Point holds whole numbers, so the offset is rounded while widths keep their
                ' fractions; for example, width 100.5 at the second column gives 100.5, which
                ' rounds to 100.
                Dim pos As New Point((iColumn - 1) * cWidthHeadLabel, 0)
                _xrLbl.LocationF = pos
                _xrLbl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                Me.HeadLabel.Controls.Add(_xrLbl)
                ' Only the label at index iColumnCount, the final one, loses its right border;
                ' with 9 columns that is iColumn 9, since 9 - 1 = 8 = iColumnCount.
                If (iColumn - 1) = iColumnCount Then
                    _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xrLbl.Angle = 0
                'Tạo label cho môn ưu tiên
                iColumn += 1
                _xrLbl = New XRLabel
                _xrLbl.Text = "Điểm ưu tiên môn " & dvMon.Item(i).Row("Ten_mon").ToString
                _xrLbl.WidthF = cWidthHeadLabel
                _xrLbl.HeightF = HeadLabel.HeightF
                pos = New Point((iColumn - 1) * cWidthHeadLabel, 0)
                _xrLbl.LocationF = pos
                _xrLbl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                Me.HeadLabel.Controls.Add(_xrLbl)
                If (iColumn - 1) = iColumnCount Then
                    _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xrLbl.Angle = 0
                'Tạo label cho Tổng điểm 1 môn
                iColumn += 1
                _xrLbl = New XRLabel
                _xrLbl.Text = "Tổng điểm môn " & dvMon.Item(i).Row("Ten_mon").ToString
                _xrLbl.WidthF = cWidthHeadLabel
                _xrLbl.HeightF = HeadLabel.HeightF
                pos = New Point((iColumn - 1) * cWidthHeadLabel, 0)
                _xrLbl.LocationF = pos
                _xrLbl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                Me.HeadLabel.Controls.Add(_xrLbl)
                If (iColumn - 1) = iColumnCount Then
                    _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xrLbl.Angle = 0
            ElseIf dvMon.Item(i).Row("ID_mon") = 2 Then 'cột tiếng anh
                iColumn += 1
                _xrLbl = New XRLabel
                _xrLbl.Text = "Điểm môn " & dvMon.Item(i).Row("Ten_mon").ToString
                _xrLbl.WidthF = cWidthHeadLabel
                _xrLbl.HeightF = HeadLabel.HeightF
                Dim pos As New Point((iColumn - 1) * cWidthHeadLabel, 0)
                _xrLbl.LocationF = pos
                _xrLbl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                Me.HeadLabel.Controls.Add(_xrLbl)
                If (iColumn - 1) = iColumnCount Then
                    _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xrLbl.Angle = 0
                'Tạo label cho môn ưu tiên
                iColumn += 1
                _xrLbl = New XRLabel
                _xrLbl.Text = "Điểm ưu tiên môn " & dvMon.Item(i).Row("Ten_mon").ToString
                _xrLbl.WidthF = cWidthHeadLabel
                _xrLbl.HeightF = HeadLabel.HeightF
                pos = New Point((iColumn - 1) * cWidthHeadLabel, 0)
                _xrLbl.LocationF = pos
                _xrLbl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                Me.HeadLabel.Controls.Add(_xrLbl)
                If (iColumn - 1) = iColumnCount Then
                    _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xrLbl.Angle = 0
                'Tạo label cho Tổng điểm 1 môn
                iColumn += 1
                _xrLbl = New XRLabel
                _xrLbl.Text = "Tổng điểm môn " & dvMon.Item(i).Row("Ten_mon").ToString
                _xrLbl.WidthF = cWidthHeadLabel
                _xrLbl.HeightF = HeadLabel.HeightF
                pos = New Point((iColumn - 1) * cWidthHeadLabel, 0)
                _xrLbl.LocationF = pos
                _xrLbl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                Me.HeadLabel.Controls.Add(_xrLbl)
                If (iColumn - 1) = iColumnCount Then
                    _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xrLbl.Angle = 0
            Else
                iColumn += 1
                _xrLbl = New XRLabel
                _xrLbl.Text = "Điểm môn " & dvMon.Item(i).Row("Ten_mon").ToString
                _xrLbl.WidthF = cWidthHeadLabel
                _xrLbl.HeightF = HeadLabel.HeightF
                Dim pos As New Point((iColumn - 1) * cWidthHeadLabel, 0)
                _xrLbl.LocationF = pos
                _xrLbl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                Me.HeadLabel.Controls.Add(_xrLbl)
                If (iColumn - 1) = iColumnCount Then
                    _xrLbl.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xrLbl.Angle = 0
            End If
        Next

        ' Data cells use DataRow's own width, so they line up with the headers only while DataRow
        ' and HeadLabel are equally wide.
        Dim cWidthDataRow As Double = DataRow.WidthF / (iColumnCount + 1)
        Dim _xdt As XRLabel
        ' Restarts the running column index so data cells are placed from the left edge, as the
        ' headers were.
        iColumn = 0
        For i As Integer = 0 To dvMon.Count - 1
            If dvMon.Item(i).Row("Mon_chuyen_nganh") Then
                iColumn += 1
                _xdt = New XRLabel
                _xdt.WidthF = cWidthDataRow
                _xdt.HeightF = DataRow.HeightF
                Dim pos As New Point((iColumn - 1) * cWidthDataRow, 0)
                _xdt.LocationF = pos
                _xdt.Borders = DevExpress.XtraPrinting.BorderSide.Right
                If (iColumn - 1) = iColumnCount Then
                    _xdt.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                ' Column names are built from ID_mon; for example, specialty subject 5 binds
                ' Mon_thi5, Mon_thi_cn_ut5 and Mon_thi_cn5, so the candidate table must carry
                ' those columns.
                _xdt.DataBindings.Add("Text", Me.DataSource, "Mon_thi" & dvMon.Item(i).Row("ID_mon"), "{0:n2}")
                _xdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(_xdt)
                iColumn += 1
                _xdt = New XRLabel
                _xdt.WidthF = cWidthDataRow
                _xdt.HeightF = DataRow.HeightF
                pos = New Point((iColumn - 1) * cWidthDataRow, 0)
                _xdt.LocationF = pos
                _xdt.Borders = DevExpress.XtraPrinting.BorderSide.Right
                If (iColumn - 1) = iColumnCount Then
                    _xdt.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xdt.DataBindings.Add("Text", Me.DataSource, "Mon_thi_cn_ut" & dvMon.Item(i).Row("ID_mon"), "{0:n2}")
                _xdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(_xdt)
                iColumn += 1
                _xdt = New XRLabel
                _xdt.WidthF = cWidthDataRow
                _xdt.HeightF = DataRow.HeightF
                pos = New Point((iColumn - 1) * cWidthDataRow, 0)
                _xdt.LocationF = pos
                _xdt.Borders = DevExpress.XtraPrinting.BorderSide.Right
                If (iColumn - 1) = iColumnCount Then
                    _xdt.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xdt.DataBindings.Add("Text", Me.DataSource, "Mon_thi_cn" & dvMon.Item(i).Row("ID_mon"), "{0:n2}")
                _xdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(_xdt)
            ElseIf dvMon.Item(i).Row("ID_mon") = 2 Then 'cột tiếng anh
                iColumn += 1
                _xdt = New XRLabel
                _xdt.WidthF = cWidthDataRow
                _xdt.HeightF = DataRow.HeightF
                Dim pos As New Point((iColumn - 1) * cWidthDataRow, 0)
                _xdt.LocationF = pos
                _xdt.Borders = DevExpress.XtraPrinting.BorderSide.Right
                If (iColumn - 1) = iColumnCount Then

                    _xdt.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                ' English cells use n0, whole numbers with no decimals, so 7.25 shows as 7. ID_mon
                ' 2 binds Mon_thi2, Mon_thi_ta_ut2 and Mon_thi_TA2.
                _xdt.DataBindings.Add("Text", Me.DataSource, "Mon_thi" & dvMon.Item(i).Row("ID_mon"), "{0:n0}")
                _xdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(_xdt)

                iColumn += 1
                _xdt = New XRLabel
                _xdt.WidthF = cWidthDataRow
                _xdt.HeightF = DataRow.HeightF
                pos = New Point((iColumn - 1) * cWidthDataRow, 0)
                _xdt.LocationF = pos
                _xdt.Borders = DevExpress.XtraPrinting.BorderSide.Right
                If (iColumn - 1) = iColumnCount Then
                    _xdt.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xdt.DataBindings.Add("Text", Me.DataSource, "Mon_thi_ta_ut" & dvMon.Item(i).Row("ID_mon"), "{0:n0}")
                _xdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(_xdt)

                iColumn += 1
                _xdt = New XRLabel
                _xdt.WidthF = cWidthDataRow
                _xdt.HeightF = DataRow.HeightF
                pos = New Point((iColumn - 1) * cWidthDataRow, 0)
                _xdt.LocationF = pos
                _xdt.Borders = DevExpress.XtraPrinting.BorderSide.Right
                If (iColumn - 1) = iColumnCount Then

                    _xdt.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                _xdt.DataBindings.Add("Text", Me.DataSource, "Mon_thi_TA" & dvMon.Item(i).Row("ID_mon"), "{0:n0}")
                _xdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(_xdt)
            Else
                iColumn += 1
                _xdt = New XRLabel
                _xdt.WidthF = cWidthDataRow
                _xdt.HeightF = DataRow.HeightF
                Dim pos As New Point((iColumn - 1) * cWidthDataRow, 0)
                _xdt.LocationF = pos
                _xdt.Borders = DevExpress.XtraPrinting.BorderSide.Right
                If (iColumn - 1) = iColumnCount Then
                    _xdt.Borders = DevExpress.XtraPrinting.BorderSide.None
                End If
                ' Ordinary subjects bind a single Mon_thi column; for example, ID_mon 3 binds
                ' Mon_thi3 with two decimals.
                _xdt.DataBindings.Add("Text", Me.DataSource, "Mon_thi" & dvMon.Item(i).Row("ID_mon"), "{0:n2}")
                _xdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(_xdt)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs once per printed detail row, so TT numbers the candidates 1, 2, 3 in print order.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        count += 1
        ' count is a field reset when the report starts printing, so the number rises on every
        ' Detail print within one document.
        Me.TT.Text = count
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Has to run before any Detail print; without it, building the document again on the same
        ' report instance would continue numbering from the previous total.
        count = 0
    End Sub

End Class
