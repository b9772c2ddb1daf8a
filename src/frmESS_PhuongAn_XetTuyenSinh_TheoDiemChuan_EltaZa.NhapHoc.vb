Imports ESS.Bussines
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

#Region "Xét"

    ''' <summary>
    ''' Removes the admission results for the selected plan, round and admission type, then sets the
    ''' admitted counts back to 0. The subquery has no Lock filter, so rows under locked quota rows
    ''' are deleted as well.
    ''' </summary>
    Private Sub cmdXoa_KQ_Click(sender As System.Object, e As System.EventArgs) Handles cmdXoa_KQ.Click
        Try
            ' The year must be filled in, although neither statement below uses it.
            If cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Or cmbDot_tuyen.Text.Trim = "" Then Exit Sub
            Dim strSQL As String
            Dim intDot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            ' Plan text that is not a number raises here. The Catch reports it before the prompt,
            ' so nothing is deleted.
            Dim intPhuong_An As Integer = CType(cmbPhuong_An.Text.Trim, Integer)
            Dim intMsg As MsgBoxResult
            intMsg = Thongbao("Bạn có muốn xóa các kết quả đã xét của các phương án trong năm tuyển sinh không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter)
            ' Answering No leaves both tables untouched. The delete and the reset run only after
            ' Yes.
            If intMsg = MsgBoxResult.No Then Exit Sub
            ' The subquery collects every ID_chi_tieu of the selected plan, round and type, and
            ' all detail rows pointing at those quota rows are removed.
            strSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu in (SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & intDot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & ")"
            mclsDM.Execute(strSQL)

            ' This runs after the delete, so a re-run of the admission starts each counter at 0.
            ' If the delete throws, the Catch skips this reset.
            strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen set So_thi_sinh_trung_tuyen=0 WHERE Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & intDot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue
            mclsDM.Execute(strSQL)
            Thongbao("Xóa thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            ' The two statements are executed separately. A failure in the second leaves the
            ' detail rows deleted but the old counts in place.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Copies each admitted applicant of the selected plan, round and type into STU_HOSOSINHVIEN.
    ''' For each applicant it updates a matching student record or calls a ThemMoi method, then runs
    ''' a join UPDATE that copies personal details from the applicant table.
    ''' </summary>
    Private Sub cmdXacNhanDenNhapHoc_Click(sender As System.Object, e As System.EventArgs) Handles cmdXacNhanDenNhapHoc.Click
        Try
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub
            Dim strSQL As String
            Dim intLoai_tuyen As Integer = cmbLoai_Tuyen.SelectedValue
            Dim intDot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim intPhuong_An As Integer = CType(cmbPhuong_An.Text.Trim, Integer)
            ' Types 1, 2, 6 and 7 read TS_HS_Xettuyenhocba keyed by ID_register. Type 18 reads
            ' TS_HoSoThiSinh matched by CMND. Every other type reads TS_HoSoThiSinh matched by
            ' Ma_ho_so.
            If intLoai_tuyen = 1 Or intLoai_tuyen = 2 Or intLoai_tuyen = 6 Or intLoai_tuyen = 7 Then
                ' Detail rows are joined to their quota row and to dmChuyenNganh through Ma_nganh,
                ' which supplies ID_chuyen_nganh. The applicant's round must also equal the quota
                ' row's round.
                strSQL = "SELECT ID_register Ma_ho_so,TS_DoiTuongUuTien_ID,ID_khu_vuc,Tong_diem,ID_chuyen_nganh FROM TS_HS_Xettuyenhocba a INNER JOIN TS_PhuongAn_TuyenSinh_ChiTiet b ON a.ID_register=b.Ma_ho_so INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON b.ID_chi_tieu=c.ID_chi_tieu AND a.ID_dot_tuyensinh=c.ID_dot_tuyen INNER JOIN dmChuyenNganh d ON c.Ma_nganh=d.Ma_chuyen_nganh   WHERE Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & intDot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue
                Dim tblDanhSach As DataTable = mclsDM.LoadDanhMuc(strSQL)
                ' An empty result skips the loop, and the success message is still shown.
                For I As Integer = 0 To tblDanhSach.Rows.Count - 1
                    ' Finds an existing student record for this plan, round, type and file code.
                    ' Single quotes in the code are doubled to keep the literal intact.
                    strSQL = "SELECT ID_sv FROM STU_HOSOSINHVIEN WHERE Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen_sinh=" & intDot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND Ma_ho_so=N'" & tblDanhSach.Rows(I)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "'"
                    Dim tbl_SV As DataTable = mclsDM.LoadDanhMuc(strSQL)
                    ' If several records match, only the first row's ID_sv is updated.
                    If tbl_SV.Rows.Count > 0 Then
                        ' ConvertNumberSQL turns each copied value into SQL text. This sets the
                        ' major, the priority group, the area and the total score.
                        strSQL = "UPDATE STU_HOSOSINHVIEN SET ID_dot_tuyen_sinh=" & cmbDot_tuyen.SelectedValue & ", ID_chuyen_nganh_ts=" & ConvertNumberSQL(tblDanhSach.Rows(I)("ID_chuyen_nganh")) & ",ID_doi_tuong_TS=" & ConvertNumberSQL(tblDanhSach.Rows(I)("TS_DoiTuongUuTien_ID")) & ", ID_khu_vuc_TS=" & ConvertNumberSQL(tblDanhSach.Rows(I)("ID_khu_vuc")) & ",Tong_diem=" & ConvertNumberSQL(tblDanhSach.Rows(I)("Tong_diem")) & " WHERE ID_sv=" & tbl_SV.Rows(0)("ID_sv")
                        mclsDM.Execute(strSQL)
                    Else
                        ' With no matching record, the school-record variant is called with the
                        ' plan, the year text, the round, the type and the file code.
                        mclsDM.ThemMoi_TS_PhuongAn_STU_HoSoSinhVien(CType(cmbPhuong_An.Text.Trim, Integer), cmbNam_tuyen_sinh.Text.Trim, intDot_tuyen, cmbLoai_Tuyen.SelectedValue, tblDanhSach.Rows(I)("Ma_ho_so").ToString.Trim)
                    End If
                    ' This runs after either branch. It joins the student record to the applicant
                    ' row by file code, round, type and plan. The birth province comes from
                    ' Get_ID_Tinh and the school name from Get_Ten_truong.
                    strSQL = "UPDATE STU_HoSoSinhVien SET STU_HoSoSinhVien.ID_tinh_ns = DBO.Get_ID_Tinh(Ma_tinh_HKTT) ,STU_HoSoSinhVien.TruongTHPT = DBO.Get_Ten_truong(Ma_truong_lop_12) ,STU_HoSoSinhVien.ID_tinh_tt = b.ID_tinh_thuongtru ,STU_HoSoSinhVien.ID_huyen_tt =  b.ID_huyen_thuongtru," _
                    & "STU_HoSoSinhVien.ID_gioi_tinh = b.ID_gioi_tinh ,STU_HoSoSinhVien.ID_dan_toc = b.ID_dan_toc,STU_HoSoSinhVien.CMND = b.CMND, STU_HoSoSinhVien.Dienthoai_canhan = b.Dien_thoai_di_dong ,STU_HoSoSinhVien.Ho_ten = b.Ho_ten ,STU_HoSoSinhVien.Ngay_sinh = b.Ngay_sinh " _
                    & ",STU_HoSoSinhVien.Email = b.Email,STU_HoSoSinhVien.Dia_chi_tt = b.Dia_chi_thuong_tru, STU_HoSoSinhVien.Dia_chi_bao_tin = b.Dia_chi_bao_tin, STU_HoSoSinhVien.ID_khu_vuc_TS = b.ID_khu_vuc, STU_HoSoSinhVien.Nam_tot_nghiep = b.Namtotnghiep_THPT " _
                    & "From STU_HoSoSinhVien a JOIN TS_HS_Xettuyenhocba b ON a.Ma_ho_so = b.ID_Register AND a.ID_dot_tuyen_sinh=b.ID_dot_tuyensinh AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND a.Phuong_an=" & cmbPhuong_An.Text & "  AND b.ID_Register =N'" & tblDanhSach.Rows(I)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "' AND ID_dot_tuyen_sinh=" & cmbDot_tuyen.SelectedValue
                    mclsDM.Execute(strSQL)
                Next
            ElseIf intLoai_tuyen = 18 Then
                ' For type 18, detail rows are linked through ID_thi_sinh_PA, and the applicant's
                ' round is not compared with the quota row's round. CMND is selected for the
                ' lookups below.
                strSQL = "SELECT a.Ma_ho_so,CMND,TS_DoiTuongUuTien_ID,ID_khu_vuc,Tong_diem,ID_chuyen_nganh FROM TS_HoSoThiSinh a INNER JOIN TS_PhuongAn_TuyenSinh_ChiTiet b ON a.ID_thi_sinh=b.ID_thi_sinh_PA INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON b.ID_chi_tieu=c.ID_chi_tieu  INNER JOIN dmChuyenNganh d ON c.Ma_nganh=d.Ma_chuyen_nganh   WHERE Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & intDot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue
                Dim tblDanhSach As DataTable = mclsDM.LoadDanhMuc(strSQL)
                For I As Integer = 0 To tblDanhSach.Rows.Count - 1
                    ' Existing records are matched by CMND instead of the file code.
                    strSQL = "SELECT ID_sv FROM STU_HOSOSINHVIEN WHERE Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen_sinh=" & intDot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND CMND=N'" & tblDanhSach.Rows(I)("CMND").ToString.Trim.Replace("'", "''") & "'"
                    Dim tbl_SV As DataTable = mclsDM.LoadDanhMuc(strSQL)
                    If tbl_SV.Rows.Count > 0 Then
                        strSQL = "UPDATE STU_HOSOSINHVIEN SET  ID_dot_tuyen_sinh=" & cmbDot_tuyen.SelectedValue & ", ID_chuyen_nganh_ts=" & ConvertNumberSQL(tblDanhSach.Rows(I)("ID_chuyen_nganh")) & ",ID_doi_tuong_TS=" & ConvertNumberSQL(tblDanhSach.Rows(I)("TS_DoiTuongUuTien_ID")) & ", ID_khu_vuc_TS=" & ConvertNumberSQL(tblDanhSach.Rows(I)("ID_khu_vuc")) & ",Tong_diem=" & ConvertNumberSQL(tblDanhSach.Rows(I)("Tong_diem")) & " WHERE ID_sv=" & tbl_SV.Rows(0)("ID_sv")
                        mclsDM.Execute(strSQL)
                    Else
                        ' The THPT variant receives CMND where the other branches pass the file
                        ' code.
                        mclsDM.ThemMoi_TS_PhuongAn_STU_HoSoSinhVien_THPT(CType(cmbPhuong_An.Text.Trim, Integer), cmbNam_tuyen_sinh.Text.Trim, intDot_tuyen, cmbLoai_Tuyen.SelectedValue, tblDanhSach.Rows(I)("CMND").ToString.Trim)
                    End If

                    ' The join uses CMND, and the contact address comes from Thon_xom_lien_he
                    ' instead of Dia_chi_thuong_tru.
                    strSQL = "UPDATE STU_HoSoSinhVien SET STU_HoSoSinhVien.ID_tinh_ns = DBO.Get_ID_Tinh(Ma_tinh_HKTT) ,STU_HoSoSinhVien.TruongTHPT = DBO.Get_Ten_truong(Ma_truong_lop_12) ,STU_HoSoSinhVien.ID_tinh_tt = b.Ma_tinh_tt ,STU_HoSoSinhVien.ID_huyen_tt =  b.Ma_huyen_tt," _
                    & "STU_HoSoSinhVien.ID_gioi_tinh = b.ID_gioi_tinh ,STU_HoSoSinhVien.ID_dan_toc = b.ID_dan_toc,STU_HoSoSinhVien.CMND = b.CMND, STU_HoSoSinhVien.Dienthoai_canhan = b.Dien_thoai_di_dong ,STU_HoSoSinhVien.Ho_ten = b.Ho_ten ,STU_HoSoSinhVien.Ngay_sinh = b.Ngay_sinh " _
                    & ",STU_HoSoSinhVien.Email = b.Email,STU_HoSoSinhVien.Dia_chi_tt = b.Thon_xom_lien_he, STU_HoSoSinhVien.Dia_chi_bao_tin = b.Dia_chi_bao_tin, STU_HoSoSinhVien.ID_khu_vuc_TS = b.ID_khu_vuc, STU_HoSoSinhVien.Nam_tot_nghiep = b.Nam_tot_nghiep_THPT " _
                    & "From STU_HoSoSinhVien a JOIN TS_HoSoThiSinh b ON a.CMND = b.CMND AND a.ID_dot_tuyen_sinh=b.ID_dot_tuyen_sinh AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND a.Phuong_an=" & cmbPhuong_An.Text & " AND b.CMND =N'" & tblDanhSach.Rows(I)("CMND").ToString.Trim.Replace("'", "''") & "' AND a.ID_dot_tuyen_sinh=" & cmbDot_tuyen.SelectedValue
                    mclsDM.Execute(strSQL)
                Next
            Else
                ' For the remaining types, detail rows are linked by Ma_ho_so, and the applicant's
                ' round TS_DotTuyenSinh_ID must match the quota round.
                strSQL = "SELECT a.Ma_ho_so,TS_DoiTuongUuTien_ID,ID_khu_vuc,Tong_diem,ID_chuyen_nganh FROM TS_HoSoThiSinh a INNER JOIN TS_PhuongAn_TuyenSinh_ChiTiet b ON a.Ma_ho_so=b.Ma_ho_so INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON b.ID_chi_tieu=c.ID_chi_tieu  AND a.TS_DotTuyenSinh_ID=c.ID_dot_tuyen INNER JOIN dmChuyenNganh d ON c.Ma_nganh=d.Ma_chuyen_nganh   WHERE Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & intDot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue
                Dim tblDanhSach As DataTable = mclsDM.LoadDanhMuc(strSQL)
                For I As Integer = 0 To tblDanhSach.Rows.Count - 1
                    strSQL = "SELECT ID_sv FROM STU_HOSOSINHVIEN WHERE Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen_sinh=" & intDot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND Ma_ho_so=N'" & tblDanhSach.Rows(I)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "'"
                    Dim tbl_SV As DataTable = mclsDM.LoadDanhMuc(strSQL)
                    If tbl_SV.Rows.Count > 0 Then
                        strSQL = "UPDATE STU_HOSOSINHVIEN SET  ID_dot_tuyen_sinh=" & cmbDot_tuyen.SelectedValue & ", ID_chuyen_nganh_ts=" & ConvertNumberSQL(tblDanhSach.Rows(I)("ID_chuyen_nganh")) & ",ID_doi_tuong_TS=" & ConvertNumberSQL(tblDanhSach.Rows(I)("TS_DoiTuongUuTien_ID")) & ", ID_khu_vuc_TS=" & ConvertNumberSQL(tblDanhSach.Rows(I)("ID_khu_vuc")) & ",Tong_diem=" & ConvertNumberSQL(tblDanhSach.Rows(I)("Tong_diem")) & " WHERE ID_sv=" & tbl_SV.Rows(0)("ID_sv")
                        mclsDM.Execute(strSQL)
                    Else
                        ' The NangKhieu variant is called with the file code.
                        mclsDM.ThemMoi_TS_PhuongAn_STU_HoSoSinhVien_NangKhieu(CType(cmbPhuong_An.Text.Trim, Integer), cmbNam_tuyen_sinh.Text.Trim, intDot_tuyen, cmbLoai_Tuyen.SelectedValue, tblDanhSach.Rows(I)("Ma_ho_so").ToString.Trim)
                    End If

                    ' The join pairs records by CMND but keeps only the applicant whose Ma_ho_so
                    ' is the current one.
                    strSQL = "UPDATE STU_HoSoSinhVien SET STU_HoSoSinhVien.ID_tinh_ns = DBO.Get_ID_Tinh(Ma_tinh_HKTT) ,STU_HoSoSinhVien.TruongTHPT = DBO.Get_Ten_truong(Ma_truong_lop_12) ,STU_HoSoSinhVien.ID_tinh_tt = b.Ma_tinh_tt ,STU_HoSoSinhVien.ID_huyen_tt =  b.Ma_huyen_tt," _
                    & "STU_HoSoSinhVien.ID_gioi_tinh = b.ID_gioi_tinh ,STU_HoSoSinhVien.ID_dan_toc = b.ID_dan_toc,STU_HoSoSinhVien.CMND = b.CMND, STU_HoSoSinhVien.Dienthoai_canhan = b.Dien_thoai_di_dong ,STU_HoSoSinhVien.Ho_ten = b.Ho_ten ,STU_HoSoSinhVien.Ngay_sinh = b.Ngay_sinh " _
                    & ",STU_HoSoSinhVien.Email = b.Email,STU_HoSoSinhVien.Dia_chi_tt = b.Thon_xom_lien_he, STU_HoSoSinhVien.Dia_chi_bao_tin = b.Dia_chi_bao_tin, STU_HoSoSinhVien.ID_khu_vuc_TS = b.ID_khu_vuc, STU_HoSoSinhVien.Nam_tot_nghiep = b.Nam_tot_nghiep_THPT " _
                    & "From STU_HoSoSinhVien a JOIN TS_HoSoThiSinh b ON a.CMND = b.CMND AND a.ID_dot_tuyen_sinh=b.ID_dot_tuyen_sinh AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND a.Phuong_an=" & cmbPhuong_An.Text & " AND b.Ma_ho_so =N'" & tblDanhSach.Rows(I)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "' AND a.ID_dot_tuyen_sinh=" & cmbDot_tuyen.SelectedValue
                    mclsDM.Execute(strSQL)
                Next
            End If
            ' Shown only when every row has been processed. An exception stops the loop part-way,
            ' and the rows already written stay written.
            Thongbao("Cập nhật dữ liệu sang Hồ sơ nhập học thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the Da_nhap_hoc flag on the detail rows ticked in the applicant grid.
    ''' </summary>
    Private Sub cmdBoXacNhanDenNhapHoc_Click(sender As System.Object, e As System.EventArgs) Handles cmdBoXacNhanDenNhapHoc.Click
        Try
            Dim strSQL As String
            ' The grid's DataSource is cast to a DataView. Any other source type raises, and the
            ' Catch reports it.
            Dim dviewDanhSach As DataView = grcDanhSachChonThiSinh.DataSource
            For i As Integer = 0 To dviewDanhSach.Count - 1
                ' The Chon column is read as a Boolean. Only ticked rows are changed.
                If dviewDanhSach(i)("Chon") Then
                    strSQL = ""
                    ' Each detail row is identified by its quota row ID_chi_tieu together with the
                    ' file code.
                    strSQL = "UPDATE TS_PhuongAn_TuyenSinh_ChiTiet SET Da_nhap_hoc=0 WHERE ID_chi_tieu=" & dviewDanhSach(i)("ID_chi_tieu") & " AND Ma_ho_so=N'" & dviewDanhSach(i)("Ma_ho_so").ToString.Replace("'", "''") & "'"
                    mclsDM.Execute(strSQL)
                End If
            Next
            ' Reruns the major-selection handler so the grid is rebuilt from the updated data.
            grvNganh_PhuongAn_SelectionChanged(sender, e)
        Catch ex As Exception
            ' An error stops the loop, and the rows already cleared stay cleared.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region
End Class
