' Stands in for the maker's DanhMuc_Bussines members beyond its core (LoadDanhMuc, Execute,
' DanhMuc_Load are in DanhMuc_Bussines.vb): student records made from admitted candidates, and the
' subject combinations of a major.
Namespace ESS.Bussines
    Partial Public Class DanhMuc_Bussines

        ''' <summary>
        ''' Makes the student record (STU_HoSoSinhVien) of a candidate admitted from the school-record
        ''' applications (TS_HS_Xettuyenhocba, Ma_ho_so = ID_Register) in the given plan, round and
        ''' admission type: code, plan, year, round, type, admitted major, priority group, area,
        ''' total and identity. The caller copies the other personal fields afterwards.
        ''' </summary>
        Public Sub ThemMoi_TS_PhuongAn_STU_HoSoSinhVien(ByVal Phuong_an As Integer, ByVal Nam_tuyen_sinh As String, ByVal ID_dot_tuyen As Integer, ByVal ID_hinh_thuc_tuyen_sinh As Integer, ByVal Ma_ho_so As String)
            LibSql.Exec("INSERT INTO STU_HoSoSinhVien (Ma_ho_so, Phuong_an, Nam_tuyen_sinh, ID_dot_tuyen_sinh, ID_hinh_thuc_tuyen_sinh, ID_chuyen_nganh_ts, ID_doi_tuong_TS, ID_khu_vuc_TS, Tong_diem, Ho_ten, CMND, Ngay_sinh, ID_gioi_tinh)" &
                 " SELECT a.ID_Register, c.Phuong_an, @Nam, c.ID_dot_tuyen, c.ID_hinh_thuc_tuyen_sinh, d.ID_chuyen_nganh, a.TS_DoiTuongUuTien_ID, a.ID_khu_vuc, b.Tong_diem, a.Ho_ten, a.CMND, a.Ngay_sinh, a.ID_gioi_tinh" &
                 " FROM TS_HS_Xettuyenhocba a" &
                 " INNER JOIN TS_PhuongAn_TuyenSinh_ChiTiet b ON a.ID_Register = b.Ma_ho_so" &
                 " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON b.ID_chi_tieu = c.ID_chi_tieu AND a.ID_dot_tuyensinh = c.ID_dot_tuyen" &
                 " INNER JOIN dmChuyenNganh d ON c.Ma_nganh = d.Ma_chuyen_nganh" &
                 " WHERE c.Phuong_an = @Phuong_an AND c.ID_dot_tuyen = @ID_dot_tuyen AND c.ID_hinh_thuc_tuyen_sinh = @ID_hinh_thuc AND a.ID_Register = @Ma_ho_so",
                 LibSql.P("@Nam", CInt(Nam_tuyen_sinh), SqlDbType.Int), LibSql.P("@Phuong_an", Phuong_an, SqlDbType.Int), LibSql.P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int),
                 LibSql.P("@ID_hinh_thuc", ID_hinh_thuc_tuyen_sinh, SqlDbType.Int), LibSql.P("@Ma_ho_so", Ma_ho_so, SqlDbType.NVarChar))
        End Sub

        ''' <summary>
        ''' As ThemMoi_TS_PhuongAn_STU_HoSoSinhVien, for a candidate admitted by national exam
        ''' results (TS_HoSoThiSinh, found by identity card number).
        ''' </summary>
        Public Sub ThemMoi_TS_PhuongAn_STU_HoSoSinhVien_THPT(ByVal Phuong_an As Integer, ByVal Nam_tuyen_sinh As String, ByVal ID_dot_tuyen As Integer, ByVal ID_hinh_thuc_tuyen_sinh As Integer, ByVal CMND As String)
            LibSql.Exec("INSERT INTO STU_HoSoSinhVien (Ma_ho_so, Phuong_an, Nam_tuyen_sinh, ID_dot_tuyen_sinh, ID_hinh_thuc_tuyen_sinh, ID_chuyen_nganh_ts, ID_doi_tuong_TS, ID_khu_vuc_TS, Tong_diem, Ho_ten, CMND, Ngay_sinh, ID_gioi_tinh)" &
                 " SELECT a.Ma_ho_so, c.Phuong_an, @Nam, c.ID_dot_tuyen, c.ID_hinh_thuc_tuyen_sinh, d.ID_chuyen_nganh, a.TS_DoiTuongUuTien_ID, a.ID_khu_vuc, b.Tong_diem, a.Ho_ten, a.CMND, a.Ngay_sinh, a.ID_gioi_tinh" &
                 " FROM TS_HoSoThiSinh a" &
                 " INNER JOIN TS_PhuongAn_TuyenSinh_ChiTiet b ON a.ID_thi_sinh = b.ID_thi_sinh_PA" &
                 " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON b.ID_chi_tieu = c.ID_chi_tieu" &
                 " INNER JOIN dmChuyenNganh d ON c.Ma_nganh = d.Ma_chuyen_nganh" &
                 " WHERE c.Phuong_an = @Phuong_an AND c.ID_dot_tuyen = @ID_dot_tuyen AND c.ID_hinh_thuc_tuyen_sinh = @ID_hinh_thuc AND a.CMND = @CMND",
                 LibSql.P("@Nam", CInt(Nam_tuyen_sinh), SqlDbType.Int), LibSql.P("@Phuong_an", Phuong_an, SqlDbType.Int), LibSql.P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int),
                 LibSql.P("@ID_hinh_thuc", ID_hinh_thuc_tuyen_sinh, SqlDbType.Int), LibSql.P("@CMND", CMND, SqlDbType.NVarChar))
        End Sub

        ''' <summary>
        ''' As ThemMoi_TS_PhuongAn_STU_HoSoSinhVien, for a candidate admitted by aptitude exam
        ''' (TS_HoSoThiSinh of the round, found by record code).
        ''' </summary>
        Public Sub ThemMoi_TS_PhuongAn_STU_HoSoSinhVien_NangKhieu(ByVal Phuong_an As Integer, ByVal Nam_tuyen_sinh As String, ByVal ID_dot_tuyen As Integer, ByVal ID_hinh_thuc_tuyen_sinh As Integer, ByVal Ma_ho_so As String)
            LibSql.Exec("INSERT INTO STU_HoSoSinhVien (Ma_ho_so, Phuong_an, Nam_tuyen_sinh, ID_dot_tuyen_sinh, ID_hinh_thuc_tuyen_sinh, ID_chuyen_nganh_ts, ID_doi_tuong_TS, ID_khu_vuc_TS, Tong_diem, Ho_ten, CMND, Ngay_sinh, ID_gioi_tinh)" &
                 " SELECT a.Ma_ho_so, c.Phuong_an, @Nam, c.ID_dot_tuyen, c.ID_hinh_thuc_tuyen_sinh, d.ID_chuyen_nganh, a.TS_DoiTuongUuTien_ID, a.ID_khu_vuc, b.Tong_diem, a.Ho_ten, a.CMND, a.Ngay_sinh, a.ID_gioi_tinh" &
                 " FROM TS_HoSoThiSinh a" &
                 " INNER JOIN TS_PhuongAn_TuyenSinh_ChiTiet b ON a.Ma_ho_so = b.Ma_ho_so" &
                 " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON b.ID_chi_tieu = c.ID_chi_tieu AND a.TS_DotTuyenSinh_ID = c.ID_dot_tuyen" &
                 " INNER JOIN dmChuyenNganh d ON c.Ma_nganh = d.Ma_chuyen_nganh" &
                 " WHERE c.Phuong_an = @Phuong_an AND c.ID_dot_tuyen = @ID_dot_tuyen AND c.ID_hinh_thuc_tuyen_sinh = @ID_hinh_thuc AND a.Ma_ho_so = @Ma_ho_so",
                 LibSql.P("@Nam", CInt(Nam_tuyen_sinh), SqlDbType.Int), LibSql.P("@Phuong_an", Phuong_an, SqlDbType.Int), LibSql.P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int),
                 LibSql.P("@ID_hinh_thuc", ID_hinh_thuc_tuyen_sinh, SqlDbType.Int), LibSql.P("@Ma_ho_so", Ma_ho_so, SqlDbType.NVarChar))
        End Sub

        ''' <summary>
        ''' The subject combinations of a major's combination group, with their priority subjects:
        ''' ID, ID_tohopmon, Ma_to_hop (the code), Mon_to_hop (its subject IDs), To_hop_mon (its subjects'
        ''' names), IdMonChinh, Mon_uu_tien1, IdMonChinh2, Mon_uu_tien2.
        ''' </summary>
        Public Function Load_ToHopMon_BLL(ByVal Ma_nganh As String) As DataTable
            Return TenToHop(LibSql.Table("SELECT g.ID, g.ID_tohopmon, t.To_hop_mon AS Ma_to_hop, t.ID_tohopmon AS Mon_to_hop, g.IdMonChinh, m1.Ten_mon AS Mon_uu_tien1, g.IdMonChinh2, m2.Ten_mon AS Mon_uu_tien2" &
                         " FROM TS_DH_Nganhxettuyen n" &
                         " INNER JOIN TS_DH_GroupTohopmon g ON g.Group_tohopmon = n.Group_tohopmon" &
                         " INNER JOIN TS_DH_Tohopmon t ON t.ID = g.ID_tohopmon" &
                         " LEFT JOIN TS_DH_MonhocTHPT m1 ON m1.ID = g.IdMonChinh" &
                         " LEFT JOIN TS_DH_MonhocTHPT m2 ON m2.ID = g.IdMonChinh2" &
                         " WHERE n.Ma_nganh = @Ma_nganh ORDER BY t.To_hop_mon, g.ID",
                         LibSql.P("@Ma_nganh", Ma_nganh, SqlDbType.NVarChar)))
        End Function

        ''' <summary>
        ''' As Load_ToHopMon_BLL, with the minimum marks of the priority subjects
        ''' (Diem_Mon_UuTien1, Diem_Mon_UuTien2) and the major's code (Ma_nganh).
        ''' </summary>
        Public Function Load_ToHopMon_DiemUuTien_BLL(ByVal Ma_nganh As String) As DataTable
            Return TenToHop(LibSql.Table("SELECT g.ID, n.Ma_nganh, g.ID_tohopmon, t.To_hop_mon AS Ma_to_hop, t.ID_tohopmon AS Mon_to_hop, g.IdMonChinh, m1.Ten_mon AS Mon_uu_tien1, g.Diem_Mon_UuTien1," &
                         " g.IdMonChinh2, m2.Ten_mon AS Mon_uu_tien2, g.Diem_Mon_UuTien2" &
                         " FROM TS_DH_Nganhxettuyen n" &
                         " INNER JOIN TS_DH_GroupTohopmon g ON g.Group_tohopmon = n.Group_tohopmon" &
                         " INNER JOIN TS_DH_Tohopmon t ON t.ID = g.ID_tohopmon" &
                         " LEFT JOIN TS_DH_MonhocTHPT m1 ON m1.ID = g.IdMonChinh" &
                         " LEFT JOIN TS_DH_MonhocTHPT m2 ON m2.ID = g.IdMonChinh2" &
                         " WHERE n.Ma_nganh = @Ma_nganh ORDER BY t.To_hop_mon, g.ID",
                         LibSql.P("@Ma_nganh", Ma_nganh, SqlDbType.NVarChar)))
        End Function

        ''' <summary>
        ''' Adds To_hop_mon, a combination's subjects by name ("Toán, Vật lý, Hóa học"), from its
        ''' list of subject IDs (Mon_to_hop, e.g. "1,2,3").
        ''' </summary>
        Private Function TenToHop(ByVal dt As DataTable) As DataTable
            Dim dtMon As DataTable = LibSql.Table("SELECT ID, Ten_mon FROM TS_DH_MonhocTHPT")
            dt.Columns.Add("To_hop_mon", GetType(String))
            For Each dr As DataRow In dt.Rows
                Dim lst As New List(Of String)
                For Each s As String In dr("Mon_to_hop").ToString.Split(","c)
                    Dim ID As Integer
                    If Integer.TryParse(s.Trim, ID) Then
                        Dim r() As DataRow = dtMon.Select("ID = " & ID)
                        lst.Add(If(r.Length > 0, r(0)("Ten_mon").ToString, s.Trim))
                    End If
                Next
                dr("To_hop_mon") = String.Join(", ", lst)
            Next
            Return dt
        End Function
    End Class
End Namespace
