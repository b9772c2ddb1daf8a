' Stands in for the maker's DanhSachThiSinh_Bussines: the candidates of a round or of an exam
' sitting, and their exam scores. The exam-organising members are in DanhSachThiSinh_Bussines.Exam.vb.
Namespace ESS.Bussines
    Partial Public Class DanhSachThiSinh_Bussines
        Inherits LibSql
        Protected mID_dot_tuyen As Integer
        Protected mNam_tuyen_sinh As Integer
        Protected mID_he As Integer
        Protected mDot_thi As Integer

        Public Sub New()
        End Sub

        ''' <summary>The candidates of one admission round.</summary>
        Public Sub New(ByVal ID_dot_tuyen As Integer)
            mID_dot_tuyen = ID_dot_tuyen
        End Sub

        ''' <summary>The candidates of one exam sitting (year, system, sitting number).</summary>
        Public Sub New(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal LoadNow As Boolean)
            mNam_tuyen_sinh = Nam_tuyen_sinh
            mID_he = ID_he
            mDot_thi = Dot_thi
        End Sub

        ''' <summary>
        ''' The round's candidates who may sit the exams (their major row is not marked
        ''' KhongDu_DKDT): Chon, ID_thi_sinh, Ma_ho_so, Ho_ten, Ngay_sinh, ID_chuyen_nganh,
        ''' Chuyen_nganh (the major applied for), Thuoc_nganh (how the
        ''' graduation major relates to it: Đúng ngành, Ngành gần, Ngành khác) and
        ''' Chuyen_nganh_tot_nghiep (the major the candidate graduated in).
        ''' </summary>
        Public ReadOnly Property DanhSachThiSinh_DuDieuKienDuThi_TheoDotTuyen() As DataTable
            Get
                Return Table("SELECT DISTINCT @Chon AS Chon, a.ID_thi_sinh, a.Ma_ho_so, a.Ho_ten, a.Ngay_sinh, c.ID_chuyen_nganh, cn.Chuyen_nganh," &
                             " CASE WHEN a.IdChuyenNganhTotNghiep = c.ID_chuyen_nganh THEN N'Đúng ngành' WHEN COALESCE(a.TenChuyenNganhKhac, '') <> '' THEN N'Ngành khác' WHEN a.IdChuyenNganhTotNghiep IS NOT NULL THEN N'Ngành gần' END AS Thuoc_nganh, COALESCE(tn.Chuyen_nganh, a.TenChuyenNganhKhac) AS Chuyen_nganh_tot_nghiep" &
                             " FROM TS_HoSoThiSinh a" &
                             " INNER JOIN TS_HoSoThiSinh_ChuyenNganh c ON c.ID_thi_sinh = a.ID_thi_sinh" &
                             " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = c.ID_chuyen_nganh" &
                             " LEFT JOIN dmChuyenNganh tn ON tn.ID_chuyen_nganh = a.IdChuyenNganhTotNghiep" &
                             " WHERE a.TS_DotTuyenSinh_ID = @ID_dot_tuyen AND (c.KhongDu_DKDT IS NULL OR c.KhongDu_DKDT = @KhongDu)" &
                             " ORDER BY a.Ma_ho_so",
                             P("@Chon", False, SqlDbType.Bit), P("@ID_dot_tuyen", mID_dot_tuyen, SqlDbType.Int), P("@KhongDu", False, SqlDbType.Bit))
            End Get
        End Property

        ''' <summary>
        ''' The candidates placed for one subject's exam of a sitting, with their scores:
        ''' ID_thi_TS_Gan_Phong (the placement the score belongs to), Ma_ho_so, Ho_ten, Ngay_sinh,
        ''' CMND, Chuyen_nganh, So_bao_danh, Diem_thi, Mien_thi, Ghi_chu_thi.
        ''' </summary>
        Public Function Load_DanhSachThiSinh_DuThi_DotThi_TheoMon(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer) As DataTable
            Return Table("SELECT g.ID_thi_TS_Gan_Phong, g.ID_thi_TS, g.ID_thi_TS_chi_tiet, ct.ID_thi_sinh, h.Ma_ho_so, h.Ho_ten, h.Ngay_sinh, h.CMND," &
                         " cn.Chuyen_nganh, ct.So_bao_danh, g.Diem_thi, COALESCE(g.Mien_thi, @MienThi) AS Mien_thi, g.Ghi_chu_thi" &
                         " FROM TS_ToChucThi t" &
                         " INNER JOIN TS_ToChucThiChiTiet_GanPhong g ON g.ID_thi_TS = t.ID_thi_TS" &
                         " INNER JOIN TS_ToChucThiChiTiet ct ON ct.ID_thi_TS_chi_tiet = g.ID_thi_TS_chi_tiet" &
                         " INNER JOIN TS_HoSoThiSinh h ON h.ID_thi_sinh = ct.ID_thi_sinh" &
                         " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = ct.ID_chuyen_nganh" &
                         " WHERE t.Nam_tuyen_sinh = @Nam AND t.ID_he = @ID_he AND t.Dot_thi = @Dot_thi AND t.ID_mon = @ID_mon" &
                         " ORDER BY ct.So_bao_danh, h.Ho_ten",
                         P("@MienThi", False, SqlDbType.Bit), P("@Nam", Nam_tuyen_sinh, SqlDbType.Int), P("@ID_he", ID_he, SqlDbType.Int),
                         P("@Dot_thi", Dot_thi, SqlDbType.Int), P("@ID_mon", ID_mon, SqlDbType.Int))
        End Function

        ''' <summary>Stores one placement's score (a Double or DBNull), exemption and note.</summary>
        Public Sub Update_TS_ToChucThi_GanPhong_DiemThi(ByVal ID_thi_TS_Gan_Phong As Integer, ByVal Diem_thi As Object, ByVal Mien_thi As Boolean, ByVal Ghi_chu_thi As String)
            Exec("UPDATE TS_ToChucThiChiTiet_GanPhong SET Diem_thi = @Diem_thi, Mien_thi = @Mien_thi, Ghi_chu_thi = @Ghi_chu_thi WHERE ID_thi_TS_Gan_Phong = @ID",
                 P("@Diem_thi", Diem_thi, SqlDbType.Float), P("@Mien_thi", Mien_thi, SqlDbType.Bit), P("@Ghi_chu_thi", Ghi_chu_thi, SqlDbType.NVarChar),
                 P("@ID", ID_thi_TS_Gan_Phong, SqlDbType.Int))
        End Sub

        ''' <summary>
        ''' One subject's scores for every candidate of a sitting (Dot_thi 0: every sitting of the
        ''' year and system), with the candidate's record details the ranking screen prints.
        ''' </summary>
        Public Function TongHop_DanhSachThiSinh_DuThi_DotThi_DiemMonThiTuyenSinh(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Object) As DataTable
            Dim dt As DataTable = Table("SELECT h.ID_thi_sinh, h.Khoi_thi, h.Nhom_nganh, h.Ma_ho_so, ct.So_bao_danh, h.Ho_ten, h.Ngay_sinh," &
                         " CASE h.ID_gioi_tinh WHEN 0 THEN N'Nam' WHEN 1 THEN N'Nữ' END AS Gioi_tinh, h.Dia_chi_bao_tin, h.Noi_sinh AS Ngay_sinh_noi_sinh," &
                         " h.Co_quan_cong_tac, h.Dia_chi_co_quan, h.Dia_chi_tt, h.Email, h.Ten_co_so_dao_tao, tn.Chuyen_nganh AS Chuyen_nganh_tot_nghiep," &
                         " h.Nam_tot_nghiep, h.Ten_trinh_do, dt.Dan_toc, h.Ho_khau, kv.Ten_kv AS Khu_vuc, h.CMND, h.Dien_thoai_di_dong, h.Noi_sinh AS Dia_chi_noi_sinh," &
                         " ct.ID_chuyen_nganh, cn.Chuyen_nganh, cn.Chuyen_nganh AS Ten_chuyen_nganh, cn.Sort_TT, tinh.Ten_tinh, huyen.Ten_huyen, h.Chuc_vu," &
                         " ut.Ten_doi_tuong, h.Ten_doi_tuong_NN, d.Dia_diem_TS AS Ten_dia_diem_thi," &
                         " CASE WHEN COALESCE(ut.Diem_uu_tien, 0) > 0 THEN @Co ELSE @Khong END AS isDoiTuongUuTien," &
                         " CASE WHEN EXISTS (SELECT 1 FROM TS_ToChucThiChiTiet_GanPhong g2 INNER JOIN TS_ToChucThi t2 ON t2.ID_thi_TS = g2.ID_thi_TS" &
                         "   WHERE g2.ID_thi_TS_chi_tiet = ct.ID_thi_TS_chi_tiet AND t2.ID_mon = @ID_mon_NN AND g2.Mien_thi = @Co) THEN @Co ELSE @Khong END AS isMienThiNN," &
                         " g.Diem_thi, COALESCE(ut.Diem_uu_tien, 0) AS Diem_uu_tien" &
                         " FROM TS_ToChucThi t" &
                         " INNER JOIN TS_ToChucThiChiTiet_GanPhong g ON g.ID_thi_TS = t.ID_thi_TS" &
                         " INNER JOIN TS_ToChucThiChiTiet ct ON ct.ID_thi_TS_chi_tiet = g.ID_thi_TS_chi_tiet" &
                         " INNER JOIN TS_HoSoThiSinh h ON h.ID_thi_sinh = ct.ID_thi_sinh" &
                         " LEFT JOIN TS_DotTuyenSinh d ON d.ID_dot_tuyen = h.TS_DotTuyenSinh_ID" &
                         " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = ct.ID_chuyen_nganh" &
                         " LEFT JOIN dmChuyenNganh tn ON tn.ID_chuyen_nganh = h.IdChuyenNganhTotNghiep" &
                         " LEFT JOIN STU_DanToc dt ON dt.ID_dan_toc = h.ID_dan_toc" &
                         " LEFT JOIN STU_KhuVuc kv ON kv.ID_kv = h.ID_khu_vuc" &
                         " LEFT JOIN DM_Tinh tinh ON tinh.Ma_tinh = h.Ma_tinh_tt" &
                         " LEFT JOIN DM_Huyen huyen ON huyen.Ma_huyen = h.Ma_huyen_tt" &
                         " LEFT JOIN TS_DH_DoiTuongUuTien ut ON ut.ID = h.TS_DoiTuongUuTien_ID" &
                         " WHERE t.Nam_tuyen_sinh = @Nam AND t.ID_he = @ID_he AND (@Dot_thi = 0 OR t.Dot_thi = @Dot_thi) AND t.ID_mon = @ID_mon" &
                         " ORDER BY ct.So_bao_danh, h.Ho_ten",
                         P("@Co", True, SqlDbType.Bit), P("@Khong", False, SqlDbType.Bit), P("@ID_mon_NN", 2, SqlDbType.Int),
                         P("@Nam", Nam_tuyen_sinh, SqlDbType.Int), P("@ID_he", ID_he, SqlDbType.Int), P("@Dot_thi", Dot_thi, SqlDbType.Int),
                         P("@ID_mon", CInt(ID_mon), SqlDbType.Int))
            AddHoDemTen(dt)
            Return dt
        End Function
    End Class
End Namespace
