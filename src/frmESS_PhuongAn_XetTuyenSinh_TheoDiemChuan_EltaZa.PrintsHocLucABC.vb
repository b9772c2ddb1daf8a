' Prints the list of candidates admitted under a chosen plan, admission round and admission
' method. A click handler checks the four combo boxes and builds one of two SQL queries, chosen by
' the method ID. It loads the rows through mclsDM and looks up the decision text for the selected
' year and round. The rows, a title and that text go to
' rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocLuc_ABC, which mdlCommon.PrintXtraReport prints.
Imports ESS.Bussines
Imports ESS.Utility
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs the year, round, plan and method combo boxes filled before clicking. Any conversion,
    ''' query or printing error is reported through the Catch block.
    ''' </summary>
    Private Sub cmdDanhSach_TrungTuyen_HocLuc_ABC_Click(sender As Object, e As EventArgs) Handles cmdDanhSach_TrungTuyen_HocLuc_ABC.Click
        Try
            ' Quietly does nothing, with no message, when any of the four boxes is blank.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub

            ' Despite the str prefix, both values are integers. CInt throws if SelectedValue
            ' cannot be converted, and the Catch block shows that error.
            Dim strHinh_thuc_TS_ID = CInt(cmbLoai_Tuyen.SelectedValue)
            Dim strDot_tuyen_ID = CInt(cmbDot_tuyen.SelectedValue)
            ' The report title is the method's display text in upper case after a fixed prefix.
            ' For example, "Học bạ" gives "THEO PHƯƠNG THỨC HỌC BẠ".
            Dim stTitle As String = "THEO " & "PHƯƠNG THỨC " + cmbLoai_Tuyen.Text.ToUpper()
            Dim strSQL As String = ""

            ' Methods 6 and 7 take candidate data from TS_HS_Xettuyenhocba, joined by ID_Register
            ' to Ma_ho_so. This branch adds the graduation year and graduation score columns and
            ' reads conduct from the grade-12 conduct ID.
            If strHinh_thuc_TS_ID = 6 Or strHinh_thuc_TS_ID = 7 Then
                ' Filter values are joined straight into the SQL text. CLng throws on a
                ' non-numeric plan. So_trung_tuyen has the form admitted/quota, for example
                ' "45/50". Ten_nganh_Group holds a per-major heading text with the row count for
                ' that quota. GROUP BY lists every selected column, so duplicate rows from the
                ' joins collapse into one. Rows sort by major code, then dbo.getName(Ho_ten), then
                ' full name.
                strSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh, " &
                         "NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen," &
                         "Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ," &
                         "N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,' ' +DBO.Get_Ten_truong(Ma_truong_lop_12) Truong_THPT" &
                         " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b " &
                         "ON b.ID_Register=A.Ma_ho_so INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c " &
                         "ON a.ID_chi_tieu=c.ID_chi_tieu INNER JOIN TS_DH_Nganhxettuyen d " &
                         "ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T " &
                         "ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID " &
                         "INNER JOIN TS_HinhThuc_TuyenSinh h ON " &
                         "c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh " &
                         "LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet " &
                         "GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu " &
                         "LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem_lop_12=u.ID " &
                         "WHERE Phuong_an=" & CLng(cmbPhuong_An.Text.Trim) & " AND c.ID_dot_tuyen=" & strDot_tuyen_ID & " AND c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue &
                         " GROUP BY d.Ma_nganh,Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem," &
                         "NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Hanh_kiem,Ma_truong_lop_12" &
                         " ORDER BY d.Ma_nganh ASC,dbo.getName(Ho_ten),Ho_ten"
            ElseIf strHinh_thuc_TS_ID = 4 Or strHinh_thuc_TS_ID = 5 Or strHinh_thuc_TS_ID = 19 Then
                ' Methods 4, 5 and 19 read from TS_HoSoThiSinh by Ma_ho_so. Here the candidate's
                ' own round must also match the quota's round. There are no graduation columns,
                ' and conduct comes from ID_hanh_kiem.
                strSQL = "Select d.Ma_nganh,Case ID_gioi_tinh when 0 then 'Nam' ELSE N'Nữ' END Gioi_tinh,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),c.Chi_tieu) AS So_trung_tuyen," &
                         "Email,Dia_chi_bao_tin,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,' ' + Ho_ten AS Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem ," &
                         "N'Ấn định danh sách ngành ' + Ten_nganh + ' có: '+ convert(nvarchar(5),So_thi_sinh_trung)+ N' thí sinh' AS Ten_nganh_Group,Hanh_kiem,' ' +DBO.Get_Ten_truong(Ma_truong_lop_12) Truong_THPT" &
                         " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HoSoThiSinh b" &
                         " ON b.Ma_ho_so=A.Ma_ho_so INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c" &
                         " ON a.ID_chi_tieu=c.ID_chi_tieu AND c.ID_dot_tuyen=b.TS_DotTuyenSinh_ID " &
                         " INNER JOIN TS_DH_Nganhxettuyen d" &
                         " ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T" &
                         " ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID LEFT JOIN TS_DH_xeploaihanhkiem u ON b.ID_hanh_kiem=u.ID" &
                         " INNER JOIN TS_HinhThuc_TuyenSinh h ON" &
                         " c.ID_hinh_thuc_tuyen_sinh=h.ID_hinh_thuc_tuyen_sinh" &
                         " LEFT JOIN (SELECT Count(*) AS So_thi_sinh_trung,ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet" &
                         " GROUP BY ID_chi_tieu) i ON a.ID_chi_tieu=i.ID_chi_tieu" &
                         " WHERE Phuong_an=" & CLng(cmbPhuong_An.Text.Trim) &
                         " AND c.ID_dot_tuyen=" & strDot_tuyen_ID & " AND c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue &
                         " GROUP BY d.Ma_nganh,Ten_nganh,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem," &
                         "Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,c.Chi_tieu,So_thi_sinh_trung_tuyen,ID_gioi_tinh,So_thi_sinh_trung,Ma_truong_lop_12,Hanh_kiem" &
                         " ORDER BY d.Ma_nganh ASC,dbo.getName(Ho_ten),Ho_ten"
            Else
                ' Methods 1, 2 and 3 get a message naming another report type. Any other unlisted
                ' ID exits without a message.
                If strHinh_thuc_TS_ID = 1 Then
                    mdlMsg.Thongbao("Bạn hãy chọn Loại xét Học bạ lớp 12 để in báo cáo này!", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                ElseIf strHinh_thuc_TS_ID = 2 Then
                    mdlMsg.Thongbao("Bạn hãy chọn Loại Học bạ 3 học kỳ (lớp 11 và kỳ 1 lớp 12) để in báo cáo này!", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                ElseIf strHinh_thuc_TS_ID = 3 Then
                    mdlMsg.Thongbao("Bạn hãy chọn Loại Xét tuyển học bạ kết hợp thi NK để in báo cáo này!", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                End If
                Exit Sub
            End If
            ' The report receives the default view of the loaded table.
            Dim dtView As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView

            ' The decision lookup uses the year parsed from the year box's text and the selected
            ' round.
            Dim strNoiDungQuyetDinh As String = "SELECT * FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue
            Dim dtThongTinQuyetDinh As DataTable = mclsDM.LoadDanhMuc(strNoiDungQuyetDinh)
            Dim strThongTinQuyetDinh As String = ""
            ' With no matching decision the text stays empty. With several, only the first row is
            ' used.
            If dtThongTinQuyetDinh.Rows.Count > 0 Then
                strThongTinQuyetDinh = dtThongTinQuyetDinh.Rows(0)!Noi_dung_quyet_dinh.ToString
            End If
            ' Receives the candidate rows, the title and the decision text.
            Dim rptTemp As New rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocLuc_ABC(dtView, stTitle, strThongTinQuyetDinh)
            mdlCommon.PrintXtraReport(rptTemp, False)

        Catch ex As Exception
            ' Any exception thrown in the handler ends up here as an information message box
            ' instead of reaching the caller.
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

End Class
