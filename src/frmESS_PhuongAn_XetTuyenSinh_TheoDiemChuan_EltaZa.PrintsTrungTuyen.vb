' Three Click handlers print admission result lists as DevExpress reports, and all of them read
' the year, batch, plan and admission-type combo boxes on the form. Each handler checks that those
' boxes are filled and builds a SQL query from their values. It loads the rows through
' mclsDM.LoadDanhMuc, then reads the decision text from the first matching TS_QuyetDinh_TuyenSinh
' row. It passes the rows, an upper-cased header and that text to a report constructor, and the
' report goes to PrintXtraReport. The third handler also builds a note about talent subjects.
' Every exception is caught and shown through Thongbao, so a failure prints nothing.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports ESS.DataAccess
Imports ESS.Bussines
Imports ESS.Utility

Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocLuc, with rows grouped by major code and
    ''' ranked by Tong_diem from highest to lowest. The handler name differs from the button it
    ''' handles, so search by the Handles clause when wiring changes.
    ''' </summary>
    Private Sub cmdMau3_Click(sender As Object, e As EventArgs) Handles cmdDanhSach_TrungTuyen_HocLuc_Diem.Click
        Try
            ' VB's Or evaluates all four tests. If any box is blank, the handler exits silently
            ' with no message.
            If cmbDot_tuyen.Text.Trim() = "" Or cmbNam_tuyen_sinh.Text.Trim() = "" Or cmbPhuong_An.Text.Trim() = "" Or cmbLoai_Tuyen.Text.Trim() = "" Then Exit Sub
            ' SelectedValue is converted implicitly. A Nothing value becomes 0, which reaches the
            ' Else branch and exits without a message. A non-numeric value throws and lands in the
            ' Catch.
            Dim iID_Kieu_tuyen_sinh As Integer = cmbLoai_Tuyen.SelectedValue
            Dim iID_Dot_tuyen_sinh As Integer = cmbDot_tuyen.SelectedValue

            ' The selected type's display text is upper-cased into the heading. For example, a
            ' type shown as "Xét học bạ" gives "THEO PHƯƠNG THỨC XÉT HỌC BẠ".
            Dim msHeader As String = "THEO PHƯƠNG THỨC " & cmbLoai_Tuyen.Text.ToUpper
            Dim sSQL As String = ""
            ' Types 6 and 7 read profiles from TS_HS_Xettuyenhocba, joined on ID_Register =
            ' Ma_ho_so. Types 4, 5 and 19 read them from TS_HoSoThiSinh. Any other type prints
            ' nothing.
            If iID_Kieu_tuyen_sinh = 6 Or iID_Kieu_tuyen_sinh = 7 Then
                ' So_trung_tuyen shows admitted count over quota, so 45 admitted against a quota
                ' of 50 gives "45/50". Ten_nganh_Group is the band caption, built from
                ' So_thi_sinh_trung. That value counts TS_PhuongAn_TuyenSinh_ChiTiet rows per
                ' ID_chi_tieu with no plan filter. Conduct comes from ID_hanh_kiem_lop_12, and the
                ' school name comes from DBO.Get_Ten_truong with a leading space. The GROUP BY
                ' repeats every selected column, so duplicate rows from the joins collapse into
                ' one.
                sSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh, NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ,N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,' ' +DBO.Get_Ten_truong(Ma_truong_lop_12) Truong_THPT" & _
                    " FROM TS_PhuongAn_TuyenSinh_ChiTiet a" & _
                    " INNER JOIN TS_HS_Xettuyenhocba b ON b.ID_Register=A.Ma_ho_so" & _
                    " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu" & _
                    " INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh" & _
                    " LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID" & _
                    " LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                    " INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh" & _
                    " LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu" & _
                    " LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem_lop_12=u.ID" & _
                    " WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim()) & " AND c.ID_dot_tuyen=" & iID_Dot_tuyen_sinh & " AND c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & _
                    " GROUP BY d.Ma_nganh,Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Hanh_kiem,Ma_truong_lop_12 ORDER BY d.Ma_nganh ASC,Tong_diem DESC"
            ElseIf iID_Kieu_tuyen_sinh = 4 Or iID_Kieu_tuyen_sinh = 5 Or iID_Kieu_tuyen_sinh = 19 Then
                ' This query also requires the quota's batch to equal the profile's
                ' TS_DotTuyenSinh_ID, so a profile filed under another batch drops out. Conduct
                ' comes from ID_hanh_kiem. Unlike the 6/7 query, its rows have no
                ' NamTotNghiep_THPT or Diem_xettotnghiep_THPT columns.
                sSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ,N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,' ' +DBO.Get_Ten_truong(Ma_truong_lop_12) Truong_THPT" & _
                    " FROM TS_PhuongAn_TuyenSinh_ChiTiet a" & _
                    " INNER JOIN TS_HoSoThiSinh b ON b.Ma_ho_so=A.Ma_ho_so INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu AND c.ID_dot_tuyen=b.TS_DotTuyenSinh_ID " & _
                    " INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh" & _
                    " LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID" & _
                    " LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                    " LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem=u.ID" & _
                    " INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh" & _
                    " LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim()) & " AND c.ID_dot_tuyen=" & iID_Dot_tuyen_sinh & " AND c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & _
                    " GROUP BY d.Ma_nganh,Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Ma_truong_lop_12,Hanh_kiem ORDER BY d.Ma_nganh ASC,Tong_diem DESC"
            Else
                ' Types 1, 2 and 3 get a message asking the user to pick a different admission
                ' type for this report. Any other unlisted type exits with no message.
                If iID_Kieu_tuyen_sinh = 1 Then
                    Thongbao("Bạn hãy chọn Loại xét Học bạ lớp 12 để in báo cáo này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ElseIf iID_Kieu_tuyen_sinh = 2 Then
                    Thongbao("Bạn hãy chọn Loại Học bạ 3 học kỳ (lớp 11 và kỳ 1 lớp 12) để in báo cáo này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ElseIf iID_Kieu_tuyen_sinh = 3 Then
                    Thongbao("Bạn hãy chọn Loại Xét tuyển học bạ kết hợp thi NK để in báo cáo này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
                ' Leaving here keeps the empty sSQL from reaching LoadDanhMuc.
                Exit Sub
            End If
            ' The user enters the plan as text; CInt throws on a non-numeric entry. The Catch
            ' below then shows the error and nothing is printed.
            Dim dtsource As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
            ' The decision is looked up by year and batch only, not by plan or type. The year box
            ' goes through CInt, so a non-numeric year also ends in the Catch.
            Dim msSQL As String = "SELECT * FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue
            Dim dtQuyetDinh As DataTable = mclsDM.LoadDanhMuc(msSQL)
            Dim msQuyetDinhsTrungTuyen = ""
            ' Only the first matching decision is used. When none exists, the report gets an empty
            ' string.
            If dtQuyetDinh.Rows.Count > 0 Then
                msQuyetDinhsTrungTuyen = dtQuyetDinh.Rows(0)("Noi_dung_quyet_dinh").ToString
            End If
            ' The report receives the rows, the heading and the decision text through its
            ' constructor.
            Dim rpt As rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocLuc = New rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocLuc(dtsource, msHeader, msQuyetDinhsTrungTuyen)
            PrintXtraReport(rpt, False)
        Catch ex As Exception
            ' Database errors and conversion errors alike end here as an information message, and
            ' no report is shown.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same two queries and applies the same type rules as the handler above, but prints
    ''' rpt_PRITERA_DanhSachThiSinh_XetTuyen_HocLuc. A change to one handler's SQL usually needs the
    ''' same change in the other.
    ''' </summary>
    Private Sub cmdInXetTuyen_HocLuc_Click(sender As Object, e As EventArgs) Handles cmdInXetTuyen_HocLuc.Click
        Try
            If cmbDot_tuyen.Text.Trim() = "" Or cmbNam_tuyen_sinh.Text.Trim() = "" Or cmbPhuong_An.Text.Trim() = "" Or cmbLoai_Tuyen.Text.Trim() = "" Then Exit Sub
            Dim iID_Kieu_tuyen_sinh As Integer = cmbLoai_Tuyen.SelectedValue
            Dim iID_Dot_tuyen_sinh As Integer = cmbDot_tuyen.SelectedValue

            Dim msHeader As String = "THEO PHƯƠNG THỨC " & cmbLoai_Tuyen.Text.ToUpper
            Dim sSQL As String = ""
            ' The branch rules match the first handler: 6 and 7 read TS_HS_Xettuyenhocba, while 4,
            ' 5 and 19 read TS_HoSoThiSinh.
            If iID_Kieu_tuyen_sinh = 6 Or iID_Kieu_tuyen_sinh = 7 Then
                sSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh, NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ,N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,' ' +DBO.Get_Ten_truong(Ma_truong_lop_12) Truong_THPT" & _
                    " FROM TS_PhuongAn_TuyenSinh_ChiTiet a" & _
                    " INNER JOIN TS_HS_Xettuyenhocba b ON b.ID_Register=A.Ma_ho_so" & _
                    " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu " & _
                    " INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh" & _
                    " LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID" & _
                    " LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                    " INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh" & _
                    " LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu" & _
                    " LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem_lop_12=u.ID" & _
                    " WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim()) & " AND c.ID_dot_tuyen=" & iID_Dot_tuyen_sinh & " AND c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & _
                    " GROUP BY d.Ma_nganh,Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Hanh_kiem,Ma_truong_lop_12 ORDER BY d.Ma_nganh ASC,Tong_diem DESC"
            ElseIf iID_Kieu_tuyen_sinh = 4 Or iID_Kieu_tuyen_sinh = 5 Or iID_Kieu_tuyen_sinh = 19 Then
                ' a.Ma_ho_so appears twice in this GROUP BY. Repeating a grouping column does not
                ' change the rows returned.
                sSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ,N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,' ' +DBO.Get_Ten_truong(Ma_truong_lop_12) Truong_THPT" & _
                    " FROM TS_PhuongAn_TuyenSinh_ChiTiet a" & _
                    " INNER JOIN TS_HoSoThiSinh b ON b.Ma_ho_so=A.Ma_ho_so" & _
                    " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu AND c.ID_dot_tuyen=b.TS_DotTuyenSinh_ID" & _
                    " INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh" & _
                    " LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID" & _
                    " LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                    " LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem=u.ID" & _
                    " INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh" & _
                    " LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim()) & " AND c.ID_dot_tuyen=" & iID_Dot_tuyen_sinh & " AND c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & _
                    " GROUP BY d.Ma_nganh,Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,a.Ma_ho_so,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Ma_truong_lop_12,Hanh_kiem ORDER BY d.Ma_nganh ASC,Tong_diem DESC"
            Else
                ' Types 1 to 3 show the prompt, and any other unlisted type exits quietly.
                If iID_Kieu_tuyen_sinh = 1 Then
                    Thongbao("Bạn hãy chọn Loại xét Học bạ lớp 12 để in báo cáo này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ElseIf iID_Kieu_tuyen_sinh = 2 Then
                    Thongbao("Bạn hãy chọn Loại Học bạ 3 học kỳ (lớp 11 và kỳ 1 lớp 12) để in báo cáo này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ElseIf iID_Kieu_tuyen_sinh = 3 Then
                    Thongbao("Bạn hãy chọn Loại Xét tuyển học bạ kết hợp thi NK để in báo cáo này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
                Exit Sub
            End If
            ' The rows keep the sort by major, then descending total score, for the report.
            Dim dtsource As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
            ' This lookup uses the same year and batch as the first handler, and only row 0 is
            ' read below.
            Dim msSQL As String = "SELECT * FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue
            Dim dtQuyetDinh As DataTable = mclsDM.LoadDanhMuc(msSQL)
            Dim msQuyetDinhsTrungTuyen = ""
            If dtQuyetDinh.Rows.Count > 0 Then
                msQuyetDinhsTrungTuyen = dtQuyetDinh.Rows(0)("Noi_dung_quyet_dinh").ToString
            End If
            ' The only difference from the first handler is the report class that receives the
            ' data.
            Dim rpt As rpt_PRITERA_DanhSachThiSinh_XetTuyen_HocLuc = New rpt_PRITERA_DanhSachThiSinh_XetTuyen_HocLuc(dtsource, msHeader, msQuyetDinhsTrungTuyen)
            PrintXtraReport(rpt, False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    ''' <summary>
    ''' Prints rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocBa_ABC. There is no type branch, so every
    ''' selected type uses the TS_HS_Xettuyenhocba query. The report also gets a note on weighted
    ''' talent subjects.
    ''' </summary>
    Private Sub cmdDanhSach_TrungTuyen_HocBa_ABC_Click(sender As Object, e As EventArgs) Handles cmdDanhSach_TrungTuyen_HocBa_ABC.Click
        Try
            ' Only blank boxes stop this handler. Types 1 to 3 get no prompt here.
            If cmbDot_tuyen.Text.Trim() = "" Or cmbNam_tuyen_sinh.Text.Trim() = "" Or cmbPhuong_An.Text.Trim() = "" Or cmbLoai_Tuyen.Text.Trim() = "" Then Exit Sub
            Dim iID_Kieu_tuyen_sinh As Integer = cmbLoai_Tuyen.SelectedValue
            Dim iID_Dot_tuyen_sinh As Integer = cmbDot_tuyen.SelectedValue

            ' The heading comes from the type text, as in the other handlers.
            Dim msHeader As String = "THEO PHƯƠNG THỨC " & cmbLoai_Tuyen.Text.ToUpper
            Dim sSQL As String = ""
            ' This query selects Diem_to_hop instead of the school name. It sorts within each
            ' major by the value dbo.getName returns for Ho_ten, then by the full name, not by
            ' score.
            sSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh, NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ,N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,Diem_to_hop" & _
                " FROM TS_PhuongAn_TuyenSinh_ChiTiet a" & _
                " INNER JOIN TS_HS_Xettuyenhocba b ON b.ID_Register=A.Ma_ho_so" & _
                " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu" & _
                " INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh" & _
                " LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID" & _
                " LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                " INNER JOIN TS_HinhThuc_TuyenSinh h ON c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh" & _
                " LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu" & _
                " LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem_lop_12=u.ID" & _
                " WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim()) & " AND c.ID_dot_tuyen=" & iID_Dot_tuyen_sinh & " AND c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & _
                " GROUP BY d.Ma_nganh,Ten_nganh,ID_Register,Ho_ten,a.Ma_ho_so,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Hanh_kiem,Diem_to_hop ORDER BY d.Ma_nganh ASC,dbo.getName(Ho_ten),Ho_ten"
            ' An empty result still builds and prints the report, with no rows.
            Dim dtsource As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
            ' The decision text uses the same year and batch lookup as the other handlers.
            Dim msSQL As String = "SELECT * FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue
            Dim dtQuyetDinh As DataTable = mclsDM.LoadDanhMuc(msSQL)
            Dim msQuyetDinhsTrungTuyen = ""
            ' Only the first decision row is used, and an empty string is passed when there is
            ' none.
            If dtQuyetDinh.Rows.Count > 0 Then
                msQuyetDinhsTrungTuyen = dtQuyetDinh.Rows(0)("Noi_dung_quyet_dinh").ToString
            End If

            ' This collects the distinct Ghi_chu_Mon_nang_khieu values for the same plan, batch
            ' and type, skipping the value '0'.
            msSQL = "SELECT DISTINCT Ghi_chu_Mon_nang_khieu FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Ghi_chu_Mon_nang_khieu<>'0' AND Phuong_an=" & CInt(cmbPhuong_An.Text.Trim()) & " AND ID_dot_tuyen=" & iID_Dot_tuyen_sinh & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue
            Dim dtMonNangKHieu As DataTable = mclsDM.LoadDanhMuc(msSQL)
            ' The list starts with "0", so the IN clause below is never empty. For example, rows
            ' "12" and "15" give "0,12,15", and no rows give "0". Each value is appended as-is, so
            ' a stored value that is itself comma-separated still fits the list.
            Dim msMonNangKHieu As String = "0"
            ' The Int16 counter overflows beyond 32767 rows. The exception then goes to the Catch
            ' and nothing prints.
            For iInd As Int16 = 0 To dtMonNangKHieu.Rows.Count - 1
                msMonNangKHieu = msMonNangKHieu & "," & dtMonNangKHieu.Rows(iInd)("Ghi_chu_Mon_nang_khieu").ToString
            Next
            ' Only subjects flagged isMonNK = 1 with a coefficient above 1 reach the note.
            ' Subjects with a coefficient of 1 are left out.
            msSQL = "SELECT Ten_mon,He_so FROM TS_DH_MonhocTHPT WHERE isMonNK=1 AND He_so>1 AND ID IN (" & msMonNangKHieu & ")"
            Dim dtghichu As DataTable = mclsDM.LoadDanhMuc(msSQL)
            ' The note stays empty when no subject qualifies, and the report then gets an empty
            ' string.
            Dim msGhiChu As String = ""
            For iInd As Integer = 0 To dtghichu.Rows.Count - 1
                ' The first subject adds the "Ghi chú: " prefix, and later ones are joined with ";
                ' ". Two subjects A and B with coefficient 2 give "Ghi chú: A (hệ số 2); B (hệ số
                ' 2)".
                If msGhiChu.Trim() = "" Then
                    msGhiChu = "Ghi chú: " & dtghichu.Rows(iInd)("Ten_mon").ToString & " (hệ số " & dtghichu.Rows(iInd)("He_so").ToString & ")"
                Else
                    msGhiChu = msGhiChu & "; " & dtghichu.Rows(iInd)("Ten_mon").ToString & " (hệ số " & dtghichu.Rows(iInd)("He_so").ToString & ")"
                End If
            Next
            ' This report's constructor takes the note as a fourth argument after the rows,
            ' heading and decision text.
            Dim rpt As rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocBa_ABC = New rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocBa_ABC(dtsource, msHeader, msQuyetDinhsTrungTuyen, msGhiChu)
            PrintXtraReport(rpt, False)
        Catch ex As Exception
            ' Any failure in the three lookups or the report build is reported here, and no report
            ' is printed.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
