' Stands in for the maker's DanhSachLop_Bussines: the candidates registered in one
' supplementary-knowledge (BSKT) class.
Namespace ESS.Bussines
    ''' <summary>
    ''' Each instance reads the list of one supplementary-knowledge class, fixed when it is built.
    ''' </summary>
    Public Class DanhSachLop_Bussines
        Inherits LibSql
        Private mID_lop_bskt As Integer

        Public Sub New(ByVal ID_lop_bskt As Integer)
            mID_lop_bskt = ID_lop_bskt
        End Sub

        ''' <summary>
        ''' The class's candidates whose registration is not cancelled: STT, Chon, ID_thi_sinh,
        ''' Ma_ho_so, Ho_ten, Ho_dem, Ten, Ngay_sinh, Noi_sinh, ID_chuyen_nganh, Chuyen_nganh,
        ''' Thuoc_nganh, Chuyen_nganh_tot_nghiep, ID_lop_bskt.
        ''' </summary>
        Public Function Danh_sach_sinh_vien() As DataTable
            ' A NULL Huy_dang_ky counts as not cancelled. Chon starts False on every row. A
            ' candidate with several rows in TS_HoSoThiSinh_ChuyenNganh appears once per major,
            ' despite DISTINCT. Thuoc_nganh is 'Đúng ngành' when the graduation major equals that
            ' major. Otherwise it is 'Ngành khác' when another major's name is filled in, then
            ' 'Ngành gần' when a graduation major is set, else NULL.
            Dim dt As DataTable = Table("SELECT DISTINCT @Chon AS Chon, a.ID_thi_sinh, a.Ma_ho_so, a.Ho_ten, a.Ngay_sinh, a.Noi_sinh, c.ID_chuyen_nganh, cn.Chuyen_nganh," &
                         " CASE WHEN a.IdChuyenNganhTotNghiep = c.ID_chuyen_nganh THEN N'Đúng ngành' WHEN COALESCE(a.TenChuyenNganhKhac, '') <> '' THEN N'Ngành khác' WHEN a.IdChuyenNganhTotNghiep IS NOT NULL THEN N'Ngành gần' END AS Thuoc_nganh, COALESCE(tn.Chuyen_nganh, a.TenChuyenNganhKhac) AS Chuyen_nganh_tot_nghiep, dl.ID_lop_bskt" &
                         " FROM BSKT_DanhSachLop dl" &
                         " INNER JOIN TS_HoSoThiSinh a ON a.ID_thi_sinh = dl.ID_thi_sinh" &
                         " LEFT JOIN TS_HoSoThiSinh_ChuyenNganh c ON c.ID_thi_sinh = a.ID_thi_sinh" &
                         " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = c.ID_chuyen_nganh" &
                         " LEFT JOIN dmChuyenNganh tn ON tn.ID_chuyen_nganh = a.IdChuyenNganhTotNghiep" &
                         " WHERE dl.ID_lop_bskt = @ID_lop_bskt AND (dl.Huy_dang_ky IS NULL OR dl.Huy_dang_ky = @Khong)" &
                         " ORDER BY a.Ma_ho_so",
                         P("@Chon", False, SqlDbType.Bit), P("@ID_lop_bskt", mID_lop_bskt, SqlDbType.Int), P("@Khong", False, SqlDbType.Bit))
            ' The query selects no Ho_dem or Ten, so they are added here.
            AddHoDemTen(dt)
            ' STT is added on rows already in Ma_ho_so order.
            AddSTT(dt)
            Return dt
        End Function
    End Class
End Namespace
