Imports System.Data.SqlClient

''' <summary>
''' The handlers of frmESS_PhuongAn_XetTuyenSinh that no first-commit file holds: the selectors (year,
''' round, plan), the admitted candidates of the focused major, the lists printed from the hidden
''' buttons, enrolment confirmation, candidates also in the national-exam data, and the sheet load of
''' the ministry-major import.
''' </summary>
Partial Public Class frmESS_PhuongAn_XetTuyenSinh

    Private Sub frmESS_PhuongAn_XetTuyenSinh_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim dt As DataTable = mclsDM.LoadDanhMuc("SELECT DISTINCT Nam_tuyen_sinh FROM TS_DotTuyenSinh ORDER BY Nam_tuyen_sinh DESC")
            FillCombo(cmbNam_tuyen_sinh, dt)
            Loader = True
            ' The year shown first gets its rounds, as if the user had picked it.
            cmbNam_tuyen_sinh_SelectedIndexChanged(sender, e)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The rounds of the chosen year.</summary>
    Private Sub cmbNam_tuyen_sinh_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNam_tuyen_sinh.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            If cmbNam_tuyen_sinh.Text.Trim = "" Then Exit Sub
            Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT ID_dot_tuyen,Ten_dot FROM TS_DotTuyenSinh WHERE Nam_tuyen_sinh=@Nam_tuyen_sinh ORDER BY ID_dot_tuyen",
                                                                New SqlParameter("@Nam_tuyen_sinh", CInt(cmbNam_tuyen_sinh.Text.Trim)))
            FillCombo(cmbDot_tuyen, dt)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The admission types of the chosen round; choosing one loads the majors grid.</summary>
    Private Sub cmbDot_tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDot_tuyen.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            If cmbDot_tuyen.Text.Trim = "" OrElse cmbDot_tuyen.SelectedValue Is Nothing Then Exit Sub
            Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT a.ID_hinh_thuc_tuyen_sinh,Ten_hinh_thuc FROM TS_HinhThuc_TuyenSinh a INNER JOIN TS_HinhThuc_TuyenSinh_DotTuyen b ON a.ID_hinh_thuc_tuyen_sinh=b.ID_hinh_thuc_tuyen_sinh WHERE b.ID_dot_tuyen=@ID_dot_tuyen ORDER BY a.ID_hinh_thuc_tuyen_sinh",
                                                                New SqlParameter("@ID_dot_tuyen", CInt(cmbDot_tuyen.SelectedValue)))
            FillCombo(cmbLoai_Tuyen, dt)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbPhuong_An_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPhuong_An.SelectedIndexChanged
        cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>Reloads the majors grid for the chosen round, plan and type (the handlers call it after each change).</summary>
    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(sender As Object, e As EventArgs)
        If cmbLoai_Tuyen.SelectedValue Is Nothing Then Exit Sub
        cmbLoai_Tuyen_SelectedIndexChanged(sender, e)
        grvNganh_PhuongAn_SelectionChanged(sender, New DevExpress.Data.SelectionChangedEventArgs())
    End Sub

    ''' <summary>The candidates admitted to the focused major, highest total first.</summary>
    Private Sub grvNganh_PhuongAn_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles grvNganh_PhuongAn.SelectionChanged
        Try
            If Loader = False Then Exit Sub
            If grvNganh_PhuongAn.GetFocusedDataRow Is Nothing Then Exit Sub
            Dim ID_chi_tieu As Integer = grvNganh_PhuongAn.GetFocusedDataRow.Item("ID_chi_tieu")
            Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT ID_chi_tieu,ID_thi_sinh,Da_nhap_hoc,b.ID,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_chenh_to_hop,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,Nganh_BGD" &
                                                                " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID LEFT JOIN TS_DH_Tohopmon c ON a.ID_to_hop_mon=c.ID" &
                                                                " WHERE ID_chi_tieu=@ID_chi_tieu ORDER BY Tong_diem DESC",
                                                                New SqlParameter("@ID_chi_tieu", ID_chi_tieu))
            HienDanhSachChon(dt, grcDanhSachChonThiSinh)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The plan, type and round as the queries below take them.</summary>
    Private Function ThamSoPhuongAn() As SqlParameter()
        Return New SqlParameter() {New SqlParameter("@Phuong_an", CInt(cmbPhuong_An.Text.Trim)),
                                   New SqlParameter("@ID_hinh_thuc_tuyen_sinh", CInt(cmbLoai_Tuyen.SelectedValue)),
                                   New SqlParameter("@ID_dot_tuyen", CInt(cmbDot_tuyen.SelectedValue))}
    End Function

    Private Function ChuaChonPhuongAn() As Boolean
        Return cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" OrElse Not IsNumeric(cmbPhuong_An.Text.Trim)
    End Function

    ''' <summary>"In data Đỗ": every admitted candidate of the plan, by major.</summary>
    Private Sub cmdPrint_Full_Click(sender As Object, e As EventArgs) Handles cmdPrint_Full.Click
        InBaoCao(ChuaChonPhuongAn(), Function()
            Dim SQL As String = "SELECT NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem " &
                 "FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu " &
                 "INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID " &
                 "WHERE c.Phuong_an=@Phuong_an AND c.ID_dot_tuyen=@ID_dot_tuyen AND c.ID_hinh_thuc_tuyen_sinh=@ID_hinh_thuc_tuyen_sinh ORDER BY d.Ma_nganh,Tong_diem DESC"
            Return New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full(ESSConnect.Connect.SelectTable(SQL, ThamSoPhuongAn()).DefaultView, TieuDePhuongAn(cmbPhuong_An.Text, cmbNam_tuyen_sinh.Text))
        End Function)
    End Sub

    ''' <summary>
    ''' Every candidate of the round with preferences 1 to 6: major, total and the plan's cutoff for
    ''' each; the failed list keeps only those admitted nowhere in the plan.
    ''' </summary>
    Private Function DanhSachDayDu(ByVal ChiThiSinhTruot As Boolean) As DataView
        Dim SQL As String = "SELECT DISTINCT b.ID,b.ID_Register Ma_ho_so,b.Ho_ten,b.Ngay_sinh,b.CMND,Hoc_luc,b.Diem_xettotnghiep_THPT,b.Dien_thoai_di_dong,b.Email,n.Ten_nganh"
        Dim Tu As String = " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv" &
                           " LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID LEFT JOIN TS_DH_Nganhxettuyen n ON a.Ma_nganh_1=n.Ma_nganh"
        For k As Integer = 1 To 6
            SQL &= ",Ma_nganh_" & k & ",CASE WHEN isnull(P" & k & ".Diem_chuan,0)=0 THEN null ELSE isnull(Diem_" & k & ",0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV" & k & ",P" & k & ".Diem_chuan Diem_chuan_NV" & k
            Tu &= " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P" & k & " ON Nguyen_vong_" & k & "=1 AND P" & k & ".Ma_nganh=a.Ma_nganh_" & k & " AND P" & k & ".Phuong_an=@Phuong_an AND P" & k & ".ID_dot_tuyen=@ID_dot_tuyen AND P" & k & ".ID_hinh_thuc_tuyen_sinh=@ID_hinh_thuc_tuyen_sinh"
        Next
        SQL &= Tu & " WHERE b.ID_dot_tuyensinh=@ID_dot_tuyen"
        If ChiThiSinhTruot Then
            SQL &= " AND b.ID NOT IN (SELECT x.ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet x INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen y ON x.ID_chi_tieu=y.ID_chi_tieu" &
                   " WHERE x.ID_thi_sinh IS NOT NULL AND y.Phuong_an=@Phuong_an AND y.ID_dot_tuyen=@ID_dot_tuyen AND y.ID_hinh_thuc_tuyen_sinh=@ID_hinh_thuc_tuyen_sinh)"
        End If
        SQL &= " ORDER BY n.Ten_nganh,b.Ho_ten"
        Return ESSConnect.Connect.SelectTable(SQL, ThamSoPhuongAn()).DefaultView
    End Function

    ''' <summary>"In Full data": every candidate of the round, admitted or not.</summary>
    Private Sub cmdFull_Click(sender As Object, e As EventArgs) Handles cmdFull.Click
        InBaoCao(ChuaChonPhuongAn(), Function() New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full_CaDoTruot(DanhSachDayDu(False), "DANH SÁCH THÍ SINH ĐẦY ĐỦ CHO XÉT TUYỂN THEO HỌC BẠ", TieuDePhuongAn(cmbPhuong_An.Text, cmbNam_tuyen_sinh.Text)))
    End Sub

    ''' <summary>"In data Trượt": the candidates of the round admitted nowhere in the plan.</summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        InBaoCao(ChuaChonPhuongAn(), Function() New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full_CaDoTruot(DanhSachDayDu(True), "DANH SÁCH THÍ SINH TRƯỢT XÉT TUYỂN THEO HỌC BẠ", TieuDePhuongAn(cmbPhuong_An.Text, cmbNam_tuyen_sinh.Text)))
    End Sub

    ''' <summary>"Trùng data THPT": the admitted candidates of the plan whose ID-card number is also in the national-exam (THPT) files.</summary>
    Private Sub cmdTrung_THPTQG_Click(sender As Object, e As EventArgs) Handles cmdTrung_THPTQG.Click
        Try
            If ChuaChonPhuongAn() Then Exit Sub
            Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT a.ID_chi_tieu,a.ID_thi_sinh,Da_nhap_hoc,b.ID,ID_Register Ma_ho_so,b.Ho_ten,b.Ngay_sinh,b.CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_chenh_to_hop,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,Nganh_BGD" &
                                                                " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen p ON a.ID_chi_tieu=p.ID_chi_tieu LEFT JOIN TS_DH_Tohopmon c ON a.ID_to_hop_mon=c.ID" &
                                                                " WHERE p.Phuong_an=@Phuong_an AND p.ID_dot_tuyen=@ID_dot_tuyen AND p.ID_hinh_thuc_tuyen_sinh=@ID_hinh_thuc_tuyen_sinh" &
                                                                " AND EXISTS (SELECT 1 FROM TS_HoSoThiSinh t WHERE t.Theo_THPT=1 AND t.CMND=b.CMND) ORDER BY Tong_diem DESC", ThamSoPhuongAn())
            HienDanhSachChon(dt, grcDanhSachChonThiSinh, True)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>"Xác nhận nhập học": marks the ticked candidates as enrolled (the CheckIn column).</summary>
    Private Sub cmdNhapHoc_Click(sender As Object, e As EventArgs) Handles cmdNhapHoc.Click
        XacNhanNhapHoc(grvDanhSachChonThiSinh.DataSource, True, "Bạn tích chọn thí sinh cần xác nhận nhập học!", Sub() grvNganh_PhuongAn_SelectionChanged(sender, New DevExpress.Data.SelectionChangedEventArgs()))
    End Sub

    ''' <summary>Loads the chosen sheet of the file picked with "..." and lists its columns for the ID-number column.</summary>
    Private Sub cmbChonFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChonFile.SelectedIndexChanged
        ChonSheet(Me, Loader, xlsFileName, cmbChonFile, dt_Excel, cmbCot_CMTND)
    End Sub

End Class
