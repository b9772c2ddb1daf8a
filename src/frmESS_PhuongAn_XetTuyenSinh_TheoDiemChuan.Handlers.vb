Imports System.Data.SqlClient

''' <summary>
''' The handlers of frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan that no first-commit file holds: saving
''' the cutoffs, enrolment confirmation and its carry-over, the lists printed from the "In Báo cáo
''' tuyển sinh" menu and the CheckIn button, candidates also in the national-exam data, and the sheet
''' load of the ministry-major import.
''' </summary>
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan

    Private Function ChuaChonPhuongAn() As Boolean
        Return cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" OrElse Not IsNumeric(cmbNam_tuyen_sinh.Text.Trim) OrElse Not IsNumeric(cmbPhuong_An.Text.Trim)
    End Function

    ''' <summary>Year, plan, round and basis (Hoc_ba) of the plan the screen shows, as the queries below take them.</summary>
    Private Function ThamSoPhuongAn(Optional ByVal Phuong_an As Integer = 0) As SqlParameter()
        If Phuong_an = 0 Then Phuong_an = CInt(cmbPhuong_An.Text.Trim)
        Return New SqlParameter() {New SqlParameter("@Nam_tuyen_sinh", CInt(cmbNam_tuyen_sinh.Text.Trim)),
                                   New SqlParameter("@Phuong_an", Phuong_an),
                                   New SqlParameter("@ID_dot_tuyen", CInt(cmbDot_tuyen.SelectedValue)),
                                   New SqlParameter("@Hoc_ba", Not optXetTheo_TrungHocPTQG.Checked)}
    End Function

    Private Const DieuKienPhuongAn As String = " c.Nam_tuyen_sinh=@Nam_tuyen_sinh AND c.Phuong_an=@Phuong_an AND c.ID_dot_tuyen=@ID_dot_tuyen AND c.Hoc_ba=@Hoc_ba"

    ''' <summary>
    ''' "Cập nhật Điểm chuẩn": writes the cutoff typed for each unlocked major, creating the major's
    ''' plan row (quota and count 0, unlocked) where it has none yet.
    ''' </summary>
    Private Sub btnLuuDiemChuan_Click(sender As Object, e As EventArgs) Handles btnLuuDiemChuan.Click
        Try
            If ChuaChonPhuongAn() Then
                Thongbao("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            grvNganh_PhuongAn.CloseEditor()
            grvNganh_PhuongAn.UpdateCurrentRow()
            Dim dv As DataView = grvNganh_PhuongAn.DataSource
            For i As Integer = 0 To dv.Count - 1
                If dv(i)("Lock").ToString.Trim <> "" AndAlso CBool(dv(i)("Lock")) Then Continue For
                Dim Diem_chuan As Object = DBNull.Value
                If dv(i)("Diem_chuan").ToString.Trim <> "" Then Diem_chuan = CDbl(dv(i)("Diem_chuan"))
                Dim p As New List(Of SqlParameter)(ThamSoPhuongAn())
                p.Add(New SqlParameter("@Ma_nganh", dv(i)("Ma_nganh").ToString.Trim))
                Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh c WHERE c.Ma_nganh=@Ma_nganh AND" & DieuKienPhuongAn, p.ToArray())
                If dt.Rows.Count > 0 Then
                    ESSConnect.Connect.Execute("UPDATE TS_PhuongAnTuyenSinh SET Diem_chuan=@Diem_chuan WHERE ID_chi_tieu=@ID_chi_tieu",
                                               New SqlParameter("@Diem_chuan", Diem_chuan), New SqlParameter("@ID_chi_tieu", dt.Rows(0)("ID_chi_tieu")))
                ElseIf Not IsDBNull(Diem_chuan) Then
                    p = New List(Of SqlParameter)(ThamSoPhuongAn())
                    p.Add(New SqlParameter("@Ma_nganh", dv(i)("Ma_nganh").ToString.Trim))
                    p.Add(New SqlParameter("@Diem_chuan", Diem_chuan))
                    ESSConnect.Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh (Nam_tuyen_sinh,Phuong_an,ID_dot_tuyen,Hoc_ba,Ma_nganh,Diem_chuan,Chi_tieu,So_thi_sinh_trung_tuyen,Lock) VALUES (@Nam_tuyen_sinh,@Phuong_an,@ID_dot_tuyen,@Hoc_ba,@Ma_nganh,@Diem_chuan,0,0,0)", p.ToArray())
                End If
            Next
            cmbDot_tuyen_SelectedIndexChanged(sender, e)
            Thongbao("Cập nhật thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Sets Da_nhap_hoc of the ticked candidates of the lower grid and shows the grid again.</summary>
    Private Sub CapNhatNhapHoc(ByVal Da_nhap_hoc As Boolean, ByVal sender As Object)
        XacNhanNhapHoc(grvDanhSachChonThiSinh.DataSource, Da_nhap_hoc, "Bạn tích chọn thí sinh cần cập nhật!", Sub() grvNganh_PhuongAn_SelectionChanged(sender, New DevExpress.Data.SelectionChangedEventArgs()))
    End Sub

    Private Sub cmdXacNhanDenNhapHoc_Click(sender As Object, e As EventArgs) Handles cmdXacNhanDenNhapHoc.Click
        CapNhatNhapHoc(True, sender)
    End Sub

    Private Sub cmdNhapHoc_Click(sender As Object, e As EventArgs) Handles cmdNhapHoc.Click
        CapNhatNhapHoc(True, sender)
    End Sub

    Private Sub cmdBoXacNhanDenNhapHoc_Click(sender As Object, e As EventArgs) Handles cmdBoXacNhanDenNhapHoc.Click
        CapNhatNhapHoc(False, sender)
    End Sub

    ''' <summary>
    ''' "Kế thừa checkin từ phương án trước": a candidate confirmed for enrolment in the previous plan
    ''' (plan number - 1, same year, round and basis) is confirmed in this plan too.
    ''' </summary>
    Private Sub cmdKeThua_CheckIn_Click(sender As Object, e As EventArgs) Handles cmdKeThua_CheckIn.Click
        Try
            If ChuaChonPhuongAn() Then
                Thongbao("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim p As New List(Of SqlParameter)(ThamSoPhuongAn())
            p.Add(New SqlParameter("@Phuong_an_truoc", CInt(cmbPhuong_An.Text.Trim) - 1))
            ESSConnect.Connect.Execute("UPDATE TS_PhuongAn_TuyenSinh_ChiTiet SET Da_nhap_hoc=1 WHERE ID_chi_tieu IN (SELECT c.ID_chi_tieu FROM TS_PhuongAnTuyenSinh c WHERE" & DieuKienPhuongAn & ")" &
                                       " AND ID_thi_sinh IN (SELECT x.ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet x INNER JOIN TS_PhuongAnTuyenSinh y ON x.ID_chi_tieu=y.ID_chi_tieu" &
                                       " WHERE x.Da_nhap_hoc=1 AND y.Nam_tuyen_sinh=@Nam_tuyen_sinh AND y.Phuong_an=@Phuong_an_truoc AND y.ID_dot_tuyen=@ID_dot_tuyen AND y.Hoc_ba=@Hoc_ba)", p.ToArray())
            grvNganh_PhuongAn_SelectionChanged(sender, New DevExpress.Data.SelectionChangedEventArgs())
            Thongbao("Cập nhật thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>The admitted candidates of the plan (with an extra condition on the result row a), by major and total.</summary>
    Private Function DanhSachTrungTuyen(ByVal DieuKien As String) As DataView
        Dim SQL As String = "SELECT NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem" &
                            " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID INNER JOIN TS_PhuongAnTuyenSinh c ON a.ID_chi_tieu=c.ID_chi_tieu" &
                            " INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" &
                            " WHERE" & DieuKienPhuongAn & DieuKien & " ORDER BY d.Ma_nganh,Tong_diem DESC"
        Return ESSConnect.Connect.SelectTable(SQL, ThamSoPhuongAn()).DefaultView
    End Function

    ''' <summary>"In danh sách chưa xác nhận nhập học": admitted candidates not (yet) confirmed for enrolment.</summary>
    Private Sub printChuaXacNhan_NhapHoc_Click(sender As Object, e As EventArgs) Handles printChuaXacNhan_NhapHoc.Click
        InBaoCao(ChuaChonPhuongAn(), Function() New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full(DanhSachTrungTuyen(" AND isnull(a.Da_nhap_hoc,0)=0"), TieuDePhuongAn(cmbPhuong_An.Text, cmbNam_tuyen_sinh.Text)))
    End Sub

    ''' <summary>"CheckIn": admitted candidates confirmed for enrolment.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        InBaoCao(ChuaChonPhuongAn(), Function() New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full(DanhSachTrungTuyen(" AND isnull(a.Da_nhap_hoc,0)=1"), TieuDePhuongAn(cmbPhuong_An.Text, cmbNam_tuyen_sinh.Text)))
    End Sub

    ''' <summary>"In danh sách theo Ngành tuyển sinh": the admitted candidates grouped by major.</summary>
    Private Sub btnPrint_DanhSachTheoNganh_Click(sender As Object, e As EventArgs) Handles btnPrint_DanhSachTheoNganh.Click
        InBaoCao(ChuaChonPhuongAn(), Function() New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa(DanhSachTrungTuyen(""), TieuDePhuongAn(cmbPhuong_An.Text, cmbNam_tuyen_sinh.Text)))
    End Sub

    ''' <summary>"In báo cáo Tuyển sinh - Mẫu BGD": the admitted candidates in the ministry's layout; the ministry major is Nganh_BGD.</summary>
    Private Sub cmdMauTuyenSinh_BGD_Click(sender As Object, e As EventArgs) Handles cmdMauTuyenSinh_BGD.Click
        InBaoCao(ChuaChonPhuongAn(), Function()
            Dim SQL As String = "SELECT dt.Ten_dot,CASE WHEN c.Hoc_ba=1 THEN N'Xét học bạ' ELSE N'Xét điểm thi THPT Quốc gia' END Phuong_thuc_xet,b.Ngay_sinh,t.So_bao_danh SBD,b.CMND,b.Ho_ten," &
                                "CASE b.ID_gioi_tinh WHEN 0 THEN N'Nam' ELSE N'Nữ' END Gioi_tinh,dtoc.Dan_toc,b.Email,t.Ma_tinh_tt Ma_tinh,t.Ma_huyen_tt Ma_huyen,kv.Ten_kv,ut.Ten_doi_tuong Ten_dt,b.Ma_truong_lop_12 Ma_truong," &
                                "c.Ma_nganh Ma_chuyen_nganh,d.Ten_nganh Chuyen_nganh,a.Nganh_BGD Ma_nganh_chuan,th.ID_tohopmon Ma_To_hop,th.To_hop_mon,a.Tong_diem,c.Diem_chuan,NULL Muc_tieu_chi_phu,NULL Thang_diem," &
                                "b.NamTotNghiep_THPT,NULL Diem_nang_khieu1,NULL Diem_nang_khieu2,l.Hoc_luc,hk.Hanh_kiem,NULL Ngay_nhap_hoc,he.Ten_he,NULL Ma_sv,NULL Ten_lop" &
                                " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID INNER JOIN TS_PhuongAnTuyenSinh c ON a.ID_chi_tieu=c.ID_chi_tieu" &
                                " INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh INNER JOIN TS_DotTuyenSinh dt ON c.ID_dot_tuyen=dt.ID_dot_tuyen LEFT JOIN dmHe he ON dt.ID_he=he.ID_he" &
                                " LEFT JOIN TS_HoSoThiSinh t ON t.Ma_ho_so=b.ID_Register LEFT JOIN STU_DanToc dtoc ON b.ID_dan_toc=dtoc.ID_dan_toc LEFT JOIN STU_KhuVuc kv ON b.ID_khu_vuc=kv.ID_kv" &
                                " LEFT JOIN TS_DH_DoiTuongUuTien ut ON b.TS_DoiTuongUuTien_ID=ut.ID LEFT JOIN TS_DH_Tohopmon th ON a.ID_to_hop_mon=th.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" &
                                " LEFT JOIN TS_DH_xeploaihanhkiem hk ON b.ID_hanh_kiem_lop_12=hk.ID" &
                                " WHERE" & DieuKienPhuongAn & " ORDER BY c.Ma_nganh,b.Ho_ten"
            Return New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_TheoMau_BGD(ESSConnect.Connect.SelectTable(SQL, ThamSoPhuongAn()).DefaultView, TieuDePhuongAn(cmbPhuong_An.Text, cmbNam_tuyen_sinh.Text))
        End Function)
    End Sub

    ''' <summary>"Trùng data THPT": the admitted candidates of the plan whose ID-card number is also in the national-exam (THPT) files.</summary>
    Private Sub cmdTrung_THPTQG_Click(sender As Object, e As EventArgs) Handles cmdTrung_THPTQG.Click
        Try
            If ChuaChonPhuongAn() Then Exit Sub
            Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT a.ID_chi_tieu,a.ID_thi_sinh,Da_nhap_hoc,b.ID,ID_Register Ma_ho_so,b.Ho_ten,b.Ngay_sinh,b.CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_chenh_to_hop,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,Nganh_BGD" &
                                                                " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID INNER JOIN TS_PhuongAnTuyenSinh c ON a.ID_chi_tieu=c.ID_chi_tieu LEFT JOIN TS_DH_Tohopmon h ON a.ID_to_hop_mon=h.ID" &
                                                                " WHERE" & DieuKienPhuongAn & " AND EXISTS (SELECT 1 FROM TS_HoSoThiSinh t WHERE t.Theo_THPT=1 AND t.CMND=b.CMND) ORDER BY Tong_diem DESC", ThamSoPhuongAn())
            HienDanhSachChon(dt, grcDanhSachChonThiSinh, True)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Loads the chosen sheet of the file picked with "..." and lists its columns for the ID-number column.</summary>
    Private Sub cmbChonFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChonFile.SelectedIndexChanged
        ChonSheet(Me, Loader, xlsFileName, cmbChonFile, dt_Excel, cmbCot_CMTND)
    End Sub

End Class
