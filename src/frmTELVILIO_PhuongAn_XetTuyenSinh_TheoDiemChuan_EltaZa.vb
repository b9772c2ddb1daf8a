' Prints admission candidate lists for the plan, admission round, year and admission method picked
' in four combo boxes. Each button handler exits quietly if any combo is blank. It then builds SQL
' by splicing the selected values into the text, loads the rows through mclsDM.LoadDanhMuc, and
' passes a DataView of them to a report class sent to mdlCommon.PrintXtraReport. The two
' transcript-review handlers also fetch the decision text for the year and round, and build a note
' naming weighted aptitude subjects. Any exception ends a handler with no report and no message.
Imports TELVILIO.Bussines
Imports TELVILIO.DataAccess
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the ranked candidate list for the chosen plan. Its source tables and filters depend
    ''' on the admission method id.
    ''' </summary>
    Private Sub cmdIn_theo_nganh_TS_Click(sender As Object, e As EventArgs) Handles cmdIn_theo_nganh_TS.Click
        Try
            ' All four selections are needed to build the title and the WHERE clauses, so a blank
            ' one skips printing with no prompt.
            If ((cmbDot_tuyen.Text.Trim = "") Or (cmbNam_tuyen_sinh.Text.Trim = "") Or (cmbPhuong_An.Text.Trim = "") Or (cmbLoai_Tuyen.Text.Trim = "")) Then
                Exit Sub
            End If
            Dim ID_loaiTS, ID_Dot As Integer
            ' SelectedValue is converted to Integer implicitly. A value that will not convert
            ' throws, and the empty Catch swallows it.
            ID_loaiTS = cmbLoai_Tuyen.SelectedValue
            ID_Dot = cmbDot_tuyen.SelectedValue
            Dim TieuDe, STRSQL As String
            ' The title combines the plan's display text and the year text, for example plan "2"
            ' and year "2024" give "PHƯƠNG ÁN TUYỂN SINH 2  NĂM 2024".
            TieuDe = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            STRSQL = ""
            ' Method ids 1, 2, 6 and 7 read from TS_HS_Xettuyenhocba joined on ID_Register, and
            ' filter on both round and method. Any other id, for example 3, takes the Else branch.
            If ((ID_loaiTS = 1 Or ID_loaiTS = 2) Or (ID_loaiTS = 6 Or ID_loaiTS = 7)) Then
                ' So_trung_tuyen renders "admitted/quota", so 45 admitted against a quota of 50
                ' prints "45/50". CInt on the plan text throws if it is not numeric. Rows come
                ' back highest Tong_diem first.
                STRSQL = "Select NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem" & " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON b.ID_Register=A.Ma_ho_so INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID" & " LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & " INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND ID_dot_tuyen=" & ID_Dot & " AND c.ID_hinh_thuc_tuyen_sinh=" & ID_loaiTS & " GROUP BY d.Ma_nganh,Ten_nganh,ID_Register,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen ORDER BY Tong_diem DESC"
            Else
                ' This branch reads TS_HoSoThiSinh joined on Ma_ho_so and filters the round
                ' through b.TS_DotTuyenSinh_ID, with no condition on the method. Nam_tot_nghiep
                ' and Diem_tot_nghiep_THPT are aliased to the first branch's column names so one
                ' report class can bind either result.
                STRSQL = "SELECT Nam_tot_nghiep NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen, Email,Dia_chi_bao_tin,Diem_tot_nghiep_THPT Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,b.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon, Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem " _
                        & " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HoSoThiSinh b ON b.Ma_ho_so=A.Ma_ho_so " _
                        & " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu" _
                        & " INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh" _
                        & " LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID " _
                        & " INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh" _
                        & " LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" _
                        & " WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND b.TS_DotTuyenSinh_ID =" & ID_Dot _
                        & " GROUP BY d.Ma_nganh,Ten_nganh,b.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc, Diem_Uu_tien_doituong,Tong_diem,Diem,Nam_tot_nghiep,Diem_tot_nghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen ORDER BY  Tong_diem DESC"
            End If
            ' LoadDanhMuc returns a DataTable, and only its default view goes to the report,
            ' keeping the SQL ORDER BY.
            Dim _view As DataView = mclsDM.LoadDanhMuc(STRSQL).DefaultView
            Dim _rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_CacLoaiXet(_view, TieuDe)
            mdlCommon.PrintXtraReport(_rpt, False)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prints the transcript-review list for the chosen method. Unlike the first handler it always
    ''' reads TS_HS_Xettuyenhocba, whatever the method id.
    ''' </summary>
    Private Sub cmdMau1_Click(sender As Object, e As EventArgs) Handles cmdXetTuyen_HocBa.Click
        Try
            If ((cmbDot_tuyen.Text.Trim = "") Or (cmbNam_tuyen_sinh.Text.Trim = "") Or (cmbPhuong_An.Text.Trim = "") Or (cmbLoai_Tuyen.Text.Trim = "")) Then
                Exit Sub
            End If
            Dim ID_loaiTS, ID_Dot As Integer
            ID_loaiTS = cmbLoai_Tuyen.SelectedValue
            ID_Dot = cmbDot_tuyen.SelectedValue
            Dim TieuDe, STRSQL As String
            ' The title here comes only from the method's display text, upper-cased.
            TieuDe = "THEO PHƯƠNG THỨC " & cmbLoai_Tuyen.Text.ToUpper
            STRSQL = ""

            ' Gender maps 0 to "Nam", and any other value, NULL included, to "Nữ". Ten_nganh_Group
            ' heads each major with a count from a subquery. That subquery counts every detail row
            ' sharing the ID_chi_tieu, with no plan or round filter. Sorting by Ma_nganh, then
            ' Tong_diem descending, keeps each major's candidates together and ranked.
            STRSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh, NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ,N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,Diem_to_hop" & " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON b.ID_Register=A.Ma_ho_so INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem_lop_12=u.ID WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND c.ID_dot_tuyen=" & ID_Dot & " AND c.ID_hinh_thuc_tuyen_sinh=" & ID_loaiTS & " GROUP BY d.Ma_nganh,Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_to_hop,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Hanh_kiem ORDER BY d.Ma_nganh ASC,Tong_diem DESC"

            Dim _view As DataView = mclsDM.LoadDanhMuc(STRSQL).DefaultView
            Dim ngay_quyet_dinh As String
            Dim strSQLQuyetdinh As String
            ' The decision is looked up by year and round only. Only the first row's
            ' Noi_dung_quyet_dinh is used, and an empty string is passed when none exists.
            strSQLQuyetdinh = "SELECT * FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " AND ID_dot_tuyen=" & ID_Dot
            Dim dt_qd As DataTable = mclsDM.LoadDanhMuc(strSQLQuyetdinh)
            ngay_quyet_dinh = ""
            If dt_qd.Rows.Count > 0 Then
                ngay_quyet_dinh = dt_qd.Rows(0).Item("Noi_dung_quyet_dinh").ToString
            End If
            ' Collects the distinct aptitude-subject notes stored for this plan, round and method,
            ' skipping rows whose note is '0'.
            Dim STRsql_MonNK As String = "SELECT DISTINCT Ghi_chu_Mon_nang_khieu FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Ghi_chu_Mon_nang_khieu<>'0' AND Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND ID_dot_tuyen=" & ID_Dot & " AND ID_hinh_thuc_tuyen_sinh=" & ID_loaiTS
            Dim dt_ghichu As DataTable = mclsDM.LoadDanhMuc(STRsql_MonNK)
            Dim STRchitiet, STRQuery As String
            Dim dtMonChitiet As DataTable
            ' Seeding with "0" keeps the IN list valid when no notes are found, giving "ID IN
            ' (0)". Notes "5" and "8" give "0,5,8". Each stored note goes into the SQL unchanged,
            ' so it must already be a valid list fragment.
            STRchitiet = "0"
            For i_ct As Int16 = 0 To dt_ghichu.Rows.Count - 1
                STRchitiet = STRchitiet & "," & dt_ghichu.Rows(i_ct).Item("Ghi_chu_Mon_nang_khieu").ToString
            Next
            ' Only aptitude subjects (isMonNK=1) with a coefficient above 1 are named in the note.
            STRQuery = "SELECT Ten_mon,He_so FROM TS_DH_MonhocTHPT WHERE isMonNK=1 AND He_so>1 AND ID IN (" & STRchitiet & ")"
            dtMonChitiet = mclsDM.LoadDanhMuc(STRQuery)
            ' The list is reused for the printed note. The first subject gets the "Ghi chú: "
            ' prefix and later ones are joined with "; ", for example "Ghi chú: Vẽ (hệ số 2); Hát
            ' (hệ số 2)". No matching subject leaves an empty note.
            STRchitiet = ""
            For i_ct As Integer = 0 To dtMonChitiet.Rows.Count - 1
                If STRchitiet.Trim = "" Then
                    STRchitiet = "Ghi chú: " & dtMonChitiet.Rows(i_ct).Item("Ten_mon").ToString & " (hệ số " & dtMonChitiet.Rows(i_ct).Item("He_so").ToString & ")"
                Else
                    STRchitiet = STRchitiet & "; " & dtMonChitiet.Rows(i_ct).Item("Ten_mon").ToString & " (hệ số " & dtMonChitiet.Rows(i_ct).Item("He_so").ToString & ")"
                End If
            Next
            ' The report takes the candidate rows, the title, the decision text and the subject
            ' note, in that order.
            Dim _rpt As New rpt_PRITERA_DanhSachThiSinh_XetTuyen_HocBa(_view, TieuDe, ngay_quyet_dinh, STRchitiet)
            mdlCommon.PrintXtraReport(_rpt, False)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prints the admitted list for transcript review. Its title, queries and note match the
    ''' previous handler, and only the report class it fills differs.
    ''' </summary>
    Private Sub cmdMau2_Click(sender As Object, e As EventArgs) Handles cmdDanhSach_TrungTuyen_HocBa_Diem.Click
        Try
            If ((cmbDot_tuyen.Text.Trim = "") Or (cmbNam_tuyen_sinh.Text.Trim = "") Or (cmbPhuong_An.Text.Trim = "") Or (cmbLoai_Tuyen.Text.Trim = "")) Then
                Exit Sub
            End If
            Dim ID_loaiTS, ID_Dot As Integer
            ID_loaiTS = cmbLoai_Tuyen.SelectedValue
            ID_Dot = cmbDot_tuyen.SelectedValue
            Dim TieuDe, STRSQL As String
            TieuDe = "THEO PHƯƠNG THỨC " & cmbLoai_Tuyen.Text.ToUpper
            STRSQL = ""

            ' Same selection, joins, filters and ordering as the transcript-review list above.
            ' Only the order of the GROUP BY columns differs, which does not change the rows.
            STRSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh, NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ,N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,Diem_to_hop" & " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON b.ID_Register=A.Ma_ho_so INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem_lop_12=u.ID WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND c.ID_dot_tuyen=" & ID_Dot & " AND c.ID_hinh_thuc_tuyen_sinh=" & ID_loaiTS & " GROUP BY d.Ma_nganh,Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Hanh_kiem,Diem_to_hop ORDER BY d.Ma_nganh ASC,Tong_diem DESC"

            Dim _view As DataView = mclsDM.LoadDanhMuc(STRSQL).DefaultView
            Dim ngay_quyet_dinh As String
            Dim strSQLQuyetdinh As String
            ' Same year-and-round decision lookup as above. Only the first matching row supplies
            ' the text.
            strSQLQuyetdinh = "SELECT * FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " AND ID_dot_tuyen=" & ID_Dot
            Dim dt_qd As DataTable = mclsDM.LoadDanhMuc(strSQLQuyetdinh)
            ngay_quyet_dinh = ""
            If dt_qd.Rows.Count > 0 Then
                ngay_quyet_dinh = dt_qd.Rows(0).Item("Noi_dung_quyet_dinh").ToString
            End If
            Dim STRsql_MonNK As String = "SELECT DISTINCT Ghi_chu_Mon_nang_khieu FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Ghi_chu_Mon_nang_khieu<>'0' AND Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND ID_dot_tuyen=" & ID_Dot & " AND ID_hinh_thuc_tuyen_sinh=" & ID_loaiTS
            Dim dt_ghichu As DataTable = mclsDM.LoadDanhMuc(STRsql_MonNK)
            Dim STRchitiet, STRQuery As String
            Dim dtMonChitiet As DataTable
            ' The "0" seed again keeps the IN list well-formed when no aptitude notes exist.
            STRchitiet = "0"
            For i_ct As Int16 = 0 To dt_ghichu.Rows.Count - 1
                STRchitiet = STRchitiet & "," & dt_ghichu.Rows(i_ct).Item("Ghi_chu_Mon_nang_khieu").ToString
            Next
            STRQuery = "SELECT Ten_mon,He_so FROM TS_DH_MonhocTHPT WHERE isMonNK=1 AND He_so>1 AND ID IN (" & STRchitiet & ")"
            dtMonChitiet = mclsDM.LoadDanhMuc(STRQuery)
            STRchitiet = ""
            For i_ct As Integer = 0 To dtMonChitiet.Rows.Count - 1
                If STRchitiet.Trim = "" Then
                    STRchitiet = "Ghi chú: " & dtMonChitiet.Rows(i_ct).Item("Ten_mon").ToString & " (hệ số " & dtMonChitiet.Rows(i_ct).Item("He_so").ToString & ")"
                Else
                    STRchitiet = STRchitiet & "; " & dtMonChitiet.Rows(i_ct).Item("Ten_mon").ToString & " (hệ số " & dtMonChitiet.Rows(i_ct).Item("He_so").ToString & ")"
                End If
            Next
            ' The admitted-list report takes the same four arguments as the transcript-review
            ' report.
            Dim _rpt As New rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocBa(_view, TieuDe, ngay_quyet_dinh, STRchitiet)
            mdlCommon.PrintXtraReport(_rpt, False)
        Catch ex As Exception
        End Try
    End Sub
End Class
