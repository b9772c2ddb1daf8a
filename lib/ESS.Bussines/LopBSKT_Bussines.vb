' Stands in for the maker's LopBSKT_Bussines: the supplementary-knowledge (BSKT) classes of a round.
Namespace ESS.Bussines
    Public Class LopBSKT_Bussines
        Inherits LibSql
        ''' <summary>
        ''' Candidates of the round who take the subject (BSKT_ThiSinhMonHoc) and are in no class
        ''' of it yet (a cancelled class or registration does not count): STT, Chon, ID_thi_sinh,
        ''' Ma_ho_so, Ho_ten, Ho_dem, Ten, Ngay_sinh, Noi_sinh, ID_chuyen_nganh, Chuyen_nganh,
        ''' Thuoc_nganh, Chuyen_nganh_tot_nghiep.
        ''' </summary>
        Public Function HienThi_DanhSach_ChuaHoc(ByVal ID_dot_tuyen As Integer, ByVal ID_mon As Integer) As DataTable
            Dim dt As DataTable = Table("SELECT DISTINCT @Chon AS Chon, a.ID_thi_sinh, a.Ma_ho_so, a.Ho_ten, a.Ngay_sinh, a.Noi_sinh, c.ID_chuyen_nganh, cn.Chuyen_nganh," &
                         " CASE WHEN a.IdChuyenNganhTotNghiep = c.ID_chuyen_nganh THEN N'Đúng ngành' WHEN COALESCE(a.TenChuyenNganhKhac, '') <> '' THEN N'Ngành khác' WHEN a.IdChuyenNganhTotNghiep IS NOT NULL THEN N'Ngành gần' END AS Thuoc_nganh, COALESCE(tn.Chuyen_nganh, a.TenChuyenNganhKhac) AS Chuyen_nganh_tot_nghiep" &
                         " FROM BSKT_ThiSinhMonHoc s" &
                         " INNER JOIN TS_HoSoThiSinh a ON a.ID_thi_sinh = s.ID_thi_sinh" &
                         " LEFT JOIN TS_HoSoThiSinh_ChuyenNganh c ON c.ID_thi_sinh = a.ID_thi_sinh" &
                         " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = c.ID_chuyen_nganh" &
                         " LEFT JOIN dmChuyenNganh tn ON tn.ID_chuyen_nganh = a.IdChuyenNganhTotNghiep" &
                         " WHERE s.ID_mon = @ID_mon AND a.TS_DotTuyenSinh_ID = @ID_dot_tuyen" &
                         " AND NOT EXISTS (SELECT 1 FROM BSKT_DanhSachLop dl" &
                         "   INNER JOIN BSKT_Lop l ON l.ID_lop_bskt = dl.ID_lop_bskt" &
                         "   INNER JOIN BSKT_Mon m ON m.ID_mon_bskt = l.ID_mon_bskt" &
                         "   WHERE dl.ID_thi_sinh = a.ID_thi_sinh AND m.ID_mon = @ID_mon AND m.ID_dot_tuyen = @ID_dot_tuyen" &
                         "   AND (l.Huy_lop IS NULL OR l.Huy_lop = @Khong) AND (dl.Huy_dang_ky IS NULL OR dl.Huy_dang_ky = @Khong))" &
                         " ORDER BY a.Ma_ho_so",
                         P("@Chon", False, SqlDbType.Bit), P("@ID_mon", ID_mon, SqlDbType.Int), P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int),
                         P("@Khong", False, SqlDbType.Bit))
            AddHoDemTen(dt)
            AddSTT(dt)
            Return dt
        End Function

        ''' <summary>The admission rounds, newest first, for the class tree's round box.</summary>
        Public Function Load_DotTuyenSinh() As DataTable
            Return Table("SELECT ID_dot_tuyen, Ten_dot, Nam_tuyen_sinh FROM TS_DotTuyenSinh ORDER BY Nam_tuyen_sinh DESC, ID_dot_tuyen DESC")
        End Function

        ''' <summary>
        ''' The round's classes that are not cancelled, by subject: ID_mon_bskt, ID_mon, Ten_mon,
        ''' ID_chuyen_nganh, ID_lop_bskt, Ten_lop_hp.
        ''' </summary>
        Public Function Load_Treeview_LopBSKT(ByVal ID_dot_tuyen As Integer) As DataTable
            Return Table("SELECT m.ID_mon_bskt, m.ID_mon, d.Ten_mon, m.ID_chuyen_nganh, l.ID_lop_bskt, l.Ten_lop_hp" &
                         " FROM BSKT_Mon m" &
                         " INNER JOIN dmMonHoc d ON d.ID_mon = m.ID_mon" &
                         " INNER JOIN BSKT_Lop l ON l.ID_mon_bskt = m.ID_mon_bskt" &
                         " WHERE m.ID_dot_tuyen = @ID_dot_tuyen AND (l.Huy_lop IS NULL OR l.Huy_lop = @Khong)" &
                         " ORDER BY d.Ten_mon, m.ID_mon, m.ID_mon_bskt, l.Ten_lop_hp, l.ID_lop_bskt",
                         P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int), P("@Khong", False, SqlDbType.Bit))
        End Function
    End Class
End Namespace
