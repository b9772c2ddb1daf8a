' Builds a DevExpress report of per-person rows whose score columns are generated at run time from
' a subject list. The constructor fills the title labels, copies the row view into a table used as
' the data source, and then calls binding. binding binds the fixed fields and, from the subject
' view, adds a header label, a column-number label and a detail cell for each score column. The
' header and detail passes walk the subjects in the same order with the same branches, so each
' header sits above its cell. The two BeforePrint handlers share the count field to number the
' printed rows.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Public Class rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet
    Dim count As Integer = 0
    ''' <summary>
    ''' Subject list that drives the generated score columns. It holds the same DataView object the
    ''' caller passed, so the RowFilter changes made in binding are also seen by the caller.
    ''' </summary>
    Dim dvMon As DataView
    ''' <summary>
    ''' dv supplies the per-person rows and _dvMon the subject list. Passing Nothing for _dvMon
    ''' gives a report with only the fixed fields.
    ''' </summary>
    Public Sub New(ByVal dv As DataView, _dvMon As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "")
        InitializeComponent()
        ' The first two titles come from the globals gTieu_de_ten_bo and gTieu_de_ten_truong
        ' rather than from the arguments.
        Tieu_de_ten_bo.Text = gTieu_de_ten_bo
        Tieu_de_ten_truong.Text = gTieu_de_ten_truong

        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de4.Text = Tieu_de4
        Tieu_de_ngay_ky.Text = GetReportDate_Empty()

        ' ToTable copies the view's visible rows, in its current sort order, into a new DataTable,
        ' so later filtering of dv does not change the report's rows. binding must run after this
        ' line because every DataBindings.Add call uses this table.
        Me.DataSource = dv.ToTable
        dvMon = _dvMon
        binding()
    End Sub
    ''' <summary>
    ''' Binds the fixed fields, then generates the header and detail score columns from dvMon. Each
    ''' call adds another set of labels to the bands.
    ''' </summary>
    Sub binding()
        Dim i As Integer
        Ho_dem.DataBindings.Add("Text", DataSource, "Ho_dem")
        Ten.DataBindings.Add("Text", DataSource, "Ten")
        Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        ' Birth dates print as a two-digit day, a two-digit month and a four-digit year, separated
        ' by slashes.
        Ngay_sinh_NS.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Dan_toc.DataBindings.Add("Text", DataSource, "Dan_toc")
        Ten_doi_tuong.DataBindings.Add("Text", DataSource, "Ten_doi_tuong")
        Ten_doi_tuong_NN.DataBindings.Add("Text", DataSource, "Ten_doi_tuong_NN")
        ' n2 gives two decimals with culture group separators, so 23.5 prints as 23.50.
        Tong_diem.DataBindings.Add("Text", DataSource, "Tong_diem", "{0:n2}")
        Ten_tinh.DataBindings.Add("Text", DataSource, "Ten_tinh")
        Ten_co_so_dao_tao.DataBindings.Add("Text", DataSource, "Ten_co_so_dao_tao")
        Nam_tot_nghiep.DataBindings.Add("Text", DataSource, "Nam_tot_nghiep")
        Chuyen_nganh_tot_nghiep.DataBindings.Add("Text", DataSource, "Chuyen_nganh_tot_nghiep")
        Xep_loai_TN.DataBindings.Add("Text", DataSource, "Ten_trinh_do")

        ' Without a subject view only the fixed fields are bound. No score columns are added and
        ' STT_Tong_diem keeps its designed text.
        If dvMon Is Nothing Then Exit Sub

        ' n ends as the number of score columns minus one. Each ordinary subject gets one column,
        ' and the foreign-language subject (ID_mon 2) when not specialised, and every specialised
        ' subject, get three each (the loops test the specialised flag first). Example: four
        ' subjects, one with ID_mon 2 and one specialised, gives n = 3 + 2 + 2 = 7, so eight
        ' columns.
        Dim n As Integer = dvMon.Count - 1
        'lay mon ngoai ngu
        dvMon.RowFilter = "ID_mon=2 AND NOT (Mon_chuyen_nganh=1)"
        If dvMon.Count > 0 Then
            n += 2
        End If
        ' 1=1 matches every row, which clears the filter before the next one is applied.
        dvMon.RowFilter = "1=1"
        'dem mon chuyen nganh
        dvMon.RowFilter = "Mon_chuyen_nganh=1"
        If dvMon.Count > 0 Then
            n += dvMon.Count * 2
        End If
        ' The view is left with the match-all filter, which replaces any filter the caller had
        ' set. The loops below and their Count therefore see every subject row.
        dvMon.RowFilter = "1=1"

        'sua dong head
        Dim stt As Integer = 14
        ' j counts the generated columns. Column j starts j - 1 widths from the left edge of its
        ' container.
        Dim j As Integer = 0
        ' All columns share the header width equally. Example: a width of 560 with n = 7 gives w =
        ' 70, so the third column starts at 140.
        Dim w As Double = Me.HeadLabel.WidthF / (n + 1)
        ' The branch order here, specialised flag first and then ID_mon 2, must match both the n
        ' calculation and the detail loop, or headers and cells drift out of line. CBool throws on
        ' a DBNull flag, so every subject row needs a value.
        For i = 0 To dvMon.Count - 1
            If CBool(dvMon(i).Row("Mon_chuyen_nganh")) = True Then
                'tao ra 1 label moi
                j = j + 1
                Dim lb As New XRLabel()
                lb.Text = "Điểm môn " & dvMon(i).Row("Ten_mon").ToString()
                lb.WidthF = w
                lb.HeightF = Me.HeadLabel.HeightF
                ' Point takes integers, so the Double offset is rounded. With w = 62.5 the second
                ' column starts at 62, while its width stays 62.5.
                Dim p As New Point((j - 1) * (w), 0)
                lb.LocationF = p
                lb.TextAlignment = TextAlignment.MiddleCenter
                lb.Borders = BorderSide.Left
                Me.HeadLabel.Controls.Add(lb)
                ' Only the column with j - 1 = n, the last one, loses its left border. The check
                ' can come after Controls.Add because it changes the same label object.
                If j - 1 = n Then lb.Borders = BorderSide.None
                lb.Angle = 0
                'dong 2
                stt = stt + 1
                Dim lb1 As New XRLabel()
                lb1.Text = stt.ToString
                lb1.WidthF = w
                lb1.HeightF = HeadNumber.HeightF
                Dim p1 As New Point((j - 1) * (w), 0)
                lb1.LocationF = p1
                lb1.TextAlignment = TextAlignment.MiddleCenter
                lb1.Borders = BorderSide.Left
                Me.HeadNumber.Controls.Add(lb1)
                If j - 1 = n Then lb1.Borders = BorderSide.None
                lb1.Angle = 0

                'diem uu tien
                j = j + 1
                Dim lb2 As New XRLabel()
                lb2.Text = "Điểm ưu tiên môn " & dvMon(i).Row("Ten_mon").ToString()
                lb2.WidthF = w
                lb2.HeightF = Me.HeadLabel.HeightF
                Dim p2 As New Point((j - 1) * (w), 0)
                lb2.LocationF = p2
                lb2.TextAlignment = TextAlignment.MiddleCenter
                lb2.Borders = BorderSide.Left
                Me.HeadLabel.Controls.Add(lb2)
                If j - 1 = n Then lb2.Borders = BorderSide.None
                lb2.Angle = 0
                'dong 2
                stt = stt + 1
                Dim lb3 As New XRLabel()
                lb3.Text = stt.ToString
                lb3.WidthF = w
                lb3.HeightF = HeadNumber.HeightF
                Dim p3 As New Point((j - 1) * (w), 0)
                lb3.LocationF = p3
                lb3.TextAlignment = TextAlignment.MiddleCenter
                lb3.Borders = BorderSide.Left
                Me.HeadNumber.Controls.Add(lb3)
                If j - 1 = n Then lb3.Borders = BorderSide.None
                lb3.Angle = 0

                'tinh tong diem
                j = j + 1
                Dim lb11 As New XRLabel()
                lb11.Text = "Tổng điểm môn " & dvMon(i).Row("Ten_mon").ToString() & " (đã cộng điểm ƯT)"
                lb11.WidthF = w
                lb11.HeightF = Me.HeadLabel.HeightF
                Dim p11 As New Point((j - 1) * (w), 0)
                lb11.LocationF = p11
                lb11.TextAlignment = TextAlignment.MiddleCenter
                lb11.Borders = BorderSide.Left
                Me.HeadLabel.Controls.Add(lb11)
                If j - 1 = n Then lb11.Borders = BorderSide.None
                lb11.Angle = 0

                'dong 2
                stt = stt + 1
                Dim lb13 As New XRLabel()
                lb13.Text = stt.ToString
                lb13.WidthF = w
                lb13.HeightF = HeadNumber.HeightF
                Dim p13 As New Point((j - 1) * (w), 0)
                lb13.LocationF = p13
                lb13.TextAlignment = TextAlignment.MiddleCenter
                lb13.Borders = BorderSide.Left
                Me.HeadNumber.Controls.Add(lb13)
                If j - 1 = n Then lb13.Borders = BorderSide.None
                lb13.Angle = 0
            Else
                ' The row value is compared with 2 late-bound as an Object. This ID selects the
                ' three-column layout whose detail cells use the _ta_ut and _TA fields.
                If dvMon(i).Row("ID_mon") = 2 Then
                    'tao ra 1 label moi
                    j = j + 1
                    Dim lb As New XRLabel()
                    lb.Text = "Điểm môn " & dvMon(i).Row("Ten_mon").ToString()
                    lb.WidthF = w
                    lb.HeightF = Me.HeadLabel.HeightF
                    Dim p As New Point((j - 1) * (w), 0)
                    lb.LocationF = p
                    lb.TextAlignment = TextAlignment.MiddleCenter
                    lb.Borders = BorderSide.Left
                    Me.HeadLabel.Controls.Add(lb)
                    If j - 1 = n Then lb.Borders = BorderSide.None
                    lb.Angle = 0
                    'dong 2
                    stt = stt + 1
                    Dim lb1 As New XRLabel()
                    lb1.Text = stt.ToString
                    lb1.WidthF = w
                    lb1.HeightF = HeadNumber.HeightF
                    Dim p1 As New Point((j - 1) * (w), 0)
                    lb1.LocationF = p1
                    lb1.TextAlignment = TextAlignment.MiddleCenter
                    lb1.Borders = BorderSide.Left
                    Me.HeadNumber.Controls.Add(lb1)
                    If j - 1 = n Then lb1.Borders = BorderSide.None
                    lb1.Angle = 0

                    'diem uu tien
                    j = j + 1
                    Dim lb2 As New XRLabel()
                    lb2.Text = "Điểm ưu tiên môn " & dvMon(i).Row("Ten_mon").ToString()
                    lb2.WidthF = w
                    lb2.HeightF = Me.HeadLabel.HeightF
                    Dim p2 As New Point((j - 1) * (w), 0)
                    lb2.LocationF = p2
                    lb2.TextAlignment = TextAlignment.MiddleCenter
                    lb2.Borders = BorderSide.Left
                    Me.HeadLabel.Controls.Add(lb2)
                    If j - 1 = n Then lb2.Borders = BorderSide.None
                    lb2.Angle = 0
                    'dong 2
                    stt = stt + 1
                    Dim lb3 As New XRLabel()
                    lb3.Text = stt.ToString
                    lb3.WidthF = w
                    lb3.HeightF = HeadNumber.HeightF
                    Dim p3 As New Point((j - 1) * (w), 0)
                    lb3.LocationF = p3
                    lb3.TextAlignment = TextAlignment.MiddleCenter
                    lb3.Borders = BorderSide.Left
                    Me.HeadNumber.Controls.Add(lb3)
                    If j - 1 = n Then lb3.Borders = BorderSide.None
                    lb3.Angle = 0

                    'tinh tong diem
                    j = j + 1
                    Dim lb11 As New XRLabel()
                    lb11.Text = "Tổng điểm môn " & dvMon(i).Row("Ten_mon").ToString() & " (Đã cộng điểm ƯT)"
                    lb11.WidthF = w
                    lb11.HeightF = Me.HeadLabel.HeightF
                    Dim p11 As New Point((j - 1) * (w), 0)
                    lb11.LocationF = p11
                    lb11.TextAlignment = TextAlignment.MiddleCenter
                    lb11.Borders = BorderSide.Left
                    Me.HeadLabel.Controls.Add(lb11)
                    If j - 1 = n Then lb11.Borders = BorderSide.None
                    lb11.Angle = 0

                    'dong 2
                    stt = stt + 1
                    Dim lb13 As New XRLabel()
                    lb13.Text = stt.ToString
                    lb13.WidthF = w
                    lb13.HeightF = HeadNumber.HeightF
                    Dim p13 As New Point((j - 1) * (w), 0)
                    lb13.LocationF = p13
                    lb13.TextAlignment = TextAlignment.MiddleCenter
                    lb13.Borders = BorderSide.Left
                    Me.HeadNumber.Controls.Add(lb13)
                    If j - 1 = n Then lb13.Borders = BorderSide.None
                    lb13.Angle = 0

                Else
                    ' Any other subject not flagged specialised gets a single score column and one
                    ' number.
                    j = j + 1
                    Dim lb As New XRLabel()
                    lb.Text = "Điểm môn " & dvMon(i).Row("Ten_mon").ToString()
                    lb.WidthF = w
                    lb.HeightF = Me.HeadLabel.HeightF
                    Dim p As New Point((j - 1) * (w), 0)
                    lb.LocationF = p
                    lb.TextAlignment = TextAlignment.MiddleCenter
                    lb.Borders = BorderSide.Left
                    HeadLabel.Controls.Add(lb)
                    If j - 1 = n Then lb.Borders = BorderSide.None
                    lb.Angle = 0

                    'dong 2
                    stt = stt + 1
                    Dim lb1 As New XRLabel()
                    lb1.Text = stt.ToString
                    lb1.WidthF = w
                    lb1.HeightF = HeadNumber.HeightF
                    Dim p1 As New Point((j - 1) * (w), 0)
                    lb1.LocationF = p1
                    lb1.TextAlignment = TextAlignment.MiddleCenter
                    lb1.Borders = BorderSide.Left
                    Me.HeadNumber.Controls.Add(lb1)
                    If j - 1 = n Then lb1.Borders = BorderSide.None
                    lb1.Angle = 0
                End If

            End If

        Next
        ' The total-score column number continues after the last generated one. Example: eight
        ' generated columns take 15 to 22, so STT_Tong_diem shows 23.
        Me.STT_Tong_diem.Text = stt + 1

        'sua dong detail
        Dim w_data As Double = Me.DataRow.WidthF / (n + 1)
        ' j restarts at zero so the detail cells take the same positions as the header pass.
        j = 0
        For i = 0 To dvMon.Count - 1
            If CBool(dvMon(i).Row("Mon_chuyen_nganh")) = True Then
                'điểm thi
                j = j + 1
                Dim cs_mon As New XRLabel()
                cs_mon.WidthF = w_data
                cs_mon.HeightF = DataRow.HeightF
                Dim p1 As New Point((j - 1) * (w_data), 0)
                cs_mon.LocationF = p1
                cs_mon.Borders = BorderSide.Left
                If j - 1 = n Then cs_mon.Borders = BorderSide.None
                ' The bound column name is built from the subject ID, for example Mon_thi5 for
                ' ID_mon 5. For a specialised subject the data table must also contain
                ' Mon_thi_cn_ut5 and Mon_thi_cn5.
                cs_mon.DataBindings.Add("Text", DataSource, "Mon_thi" & dvMon(i).Row("ID_mon"), "{0:n2}")
                cs_mon.TextAlignment = TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(cs_mon)

                'điểm thi ưu tiên (điểm cộng)
                j = j + 1
                Dim cs_mon_cn_ut As New XRLabel()
                cs_mon_cn_ut.WidthF = w_data
                cs_mon_cn_ut.HeightF = DataRow.HeightF
                Dim p2 As New Point((j - 1) * (w_data), 0)
                cs_mon_cn_ut.LocationF = p2
                cs_mon_cn_ut.Borders = BorderSide.Left
                If j - 1 = n Then cs_mon_cn_ut.Borders = BorderSide.None
                cs_mon_cn_ut.DataBindings.Add("Text", DataSource, "Mon_thi_cn_ut" & dvMon(i).Row("ID_mon"), "{0:n2}")
                cs_mon_cn_ut.TextAlignment = TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(cs_mon_cn_ut)

                'mon thi sau cong diem uu tien
                j = j + 1
                Dim cs_mon_cn As New XRLabel()
                cs_mon_cn.WidthF = w_data
                cs_mon_cn.HeightF = DataRow.HeightF
                Dim p3 As New Point((j - 1) * (w_data), 0)
                cs_mon_cn.LocationF = p3
                cs_mon_cn.Borders = BorderSide.Left
                If j - 1 = n Then cs_mon_cn.Borders = BorderSide.None
                cs_mon_cn.DataBindings.Add("Text", DataSource, "Mon_thi_cn" & dvMon(i).Row("ID_mon"), "{0:n2}")
                cs_mon_cn.TextAlignment = TextAlignment.MiddleCenter
                Me.DataRow.Controls.Add(cs_mon_cn)

            Else
                If dvMon(i).Row("ID_mon") = 2 Then
                    'điểm thi ngoại ngữ
                    j = j + 1
                    Dim cs_mon As New XRLabel()
                    cs_mon.WidthF = w_data
                    cs_mon.HeightF = DataRow.HeightF
                    Dim p1 As New Point((j - 1) * (w_data), 0)
                    cs_mon.LocationF = p1
                    cs_mon.Borders = BorderSide.Left
                    If j - 1 = n Then cs_mon.Borders = BorderSide.None
                    ' Foreign-language scores use n0, whole numbers with no decimals, so 7.25
                    ' prints as 7. Other subjects use n2.
                    cs_mon.DataBindings.Add("Text", DataSource, "Mon_thi" & dvMon(i).Row("ID_mon"), "{0:n0}")
                    cs_mon.TextAlignment = TextAlignment.MiddleCenter
                    Me.DataRow.Controls.Add(cs_mon)

                    'ta có uu tiên
                    j = j + 1
                    Dim cs_mon_cn_ut As New XRLabel()
                    cs_mon_cn_ut.WidthF = w_data
                    cs_mon_cn_ut.HeightF = DataRow.HeightF
                    Dim p2 As New Point((j - 1) * (w_data), 0)
                    cs_mon_cn_ut.LocationF = p2
                    cs_mon_cn_ut.Borders = BorderSide.Left
                    If j - 1 = n Then cs_mon_cn_ut.Borders = BorderSide.None
                    cs_mon_cn_ut.DataBindings.Add("Text", DataSource, "Mon_thi_ta_ut" & dvMon(i).Row("ID_mon"), "{0:n0}")
                    cs_mon_cn_ut.TextAlignment = TextAlignment.MiddleCenter
                    Me.DataRow.Controls.Add(cs_mon_cn_ut)

                    'Mon_thi_TA
                    j = j + 1
                    Dim cs_mon_cn As New XRLabel()
                    cs_mon_cn.WidthF = w_data
                    cs_mon_cn.HeightF = DataRow.HeightF
                    Dim p3 As New Point((j - 1) * (w_data), 0)
                    cs_mon_cn.LocationF = p3
                    cs_mon_cn.Borders = BorderSide.Left
                    If j - 1 = n Then cs_mon_cn.Borders = BorderSide.None
                    cs_mon_cn.DataBindings.Add("Text", DataSource, "Mon_thi_TA" & dvMon(i).Row("ID_mon"), "{0:n0}")
                    cs_mon_cn.TextAlignment = TextAlignment.MiddleCenter
                    Me.DataRow.Controls.Add(cs_mon_cn)

                Else
                    ' An ordinary subject gets one cell, bound to Mon_thi followed by its ID.
                    j = j + 1
                    Dim cs_mon As New XRLabel()
                    cs_mon.WidthF = w_data
                    cs_mon.HeightF = DataRow.HeightF
                    Dim p1 As New Point((j - 1) * (w_data), 0)
                    cs_mon.LocationF = p1
                    cs_mon.Borders = BorderSide.Left
                    If j - 1 = n Then cs_mon.Borders = BorderSide.None
                    cs_mon.DataBindings.Add("Text", DataSource, "Mon_thi" & dvMon(i).Row("ID_mon"), "{0:n2}")
                    cs_mon.TextAlignment = TextAlignment.MiddleCenter
                    Me.DataRow.Controls.Add(cs_mon)
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' count is kept on the report instance and reset each time the report builds its document.
    ''' The number in TT therefore rises across the detail bands of one document.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' Runs once per detail band, so the first printed row shows 1.
        count += 1
        Me.TT.Text = count
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Without this reset, building the document again from the same instance would continue
        ' numbering from the previous run's last value.
        count = 0
    End Sub
End Class
