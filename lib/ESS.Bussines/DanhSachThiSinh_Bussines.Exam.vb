' Stands in for the maker's DanhSachThiSinh_Bussines, exam-organising part: the rooms and candidates
' of a sitting, a subject's exam (TS_ToChucThi), the candidates placed in it by room
' (TS_ToChucThiChiTiet_GanPhong) and their packets and answer-sheet codes. Tables: src/Database/50_exam.sql.
Namespace ESS.Bussines
    Partial Public Class DanhSachThiSinh_Bussines

        ' The candidate columns the exam screens show and the exam papers print. The language
        ' exemption is the Mien_thi of the candidate's placement in the foreign-language subject (ID 2)
        ' of the same sitting.
        Private Const SelectThiSinh As String =
            "SELECT @Chon AS Chon, ct.ID_thi_TS_chi_tiet, ct.ID_thi_sinh, ct.ID_phong_thi, p.Ten_phong AS Ten_phong_thi, p.Dia_diem_thi," &
            " ct.So_bao_danh, h.Ma_ho_so, h.Ho_ten, h.Ngay_sinh, CASE h.ID_gioi_tinh WHEN 0 THEN N'Nam' WHEN 1 THEN N'Nữ' END AS Gioi_tinh," &
            " h.CMND, tinh.Ten_tinh, h.Ho_khau, ct.ID_chuyen_nganh, cn.Chuyen_nganh, cn.Ma_chuyen_nganh, he.Ten_he," &
            " ut.Ky_hieu AS Uu_tien, kv.Ma_kv, h.Ten_co_so_dao_tao, COALESCE(tn.Chuyen_nganh, h.TenChuyenNganhKhac) AS Chuyen_nganh_tot_nghiep," &
            " h.Ma_truong_lop_12, h.Ma_truong_lop_12 AS Ma_truong12, dbo.Get_Ten_truong(h.Ma_truong_lop_12) AS Ten_truong12," &
            " h.Khoi_thi, h.Nhom_nganh, h.Url," &
            " CASE WHEN EXISTS (SELECT 1 FROM TS_ToChucThiChiTiet_GanPhong g2 INNER JOIN TS_ToChucThi t2 ON t2.ID_thi_TS = g2.ID_thi_TS" &
            "   WHERE g2.ID_thi_TS_chi_tiet = ct.ID_thi_TS_chi_tiet AND t2.ID_mon = @ID_mon_NN AND g2.Mien_thi = @Co) THEN @Co ELSE @Khong END AS isMienThiNN"

        Private Const FromThiSinh As String =
            " INNER JOIN TS_HoSoThiSinh h ON h.ID_thi_sinh = ct.ID_thi_sinh" &
            " LEFT JOIN TS_ToChucThi_PhongThi p ON p.ID_phong_thi = ct.ID_phong_thi" &
            " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = ct.ID_chuyen_nganh" &
            " LEFT JOIN dmChuyenNganh tn ON tn.ID_chuyen_nganh = h.IdChuyenNganhTotNghiep" &
            " LEFT JOIN dmHe he ON he.ID_he = ct.ID_he" &
            " LEFT JOIN DM_Tinh tinh ON tinh.Ma_tinh = h.Ma_tinh_tt" &
            " LEFT JOIN STU_KhuVuc kv ON kv.ID_kv = h.ID_khu_vuc" &
            " LEFT JOIN TS_DH_DoiTuongUuTien ut ON ut.ID = h.TS_DoiTuongUuTien_ID"

        ' The placement columns of a candidate in a subject's exam.
        Private Const SelectGanPhong As String =
            ", g.ID_thi_TS_Gan_Phong, g.ID_thi_TS, g.Tui_so, g.Tui_so_sua, g.So_phach, g.So_phach_sua, g.Not_dong_tui, g.Ghi_chu_thi, g.Ghi_chu_thi AS Ghi_chu"

        Private Const FromGanPhong As String =
            " FROM TS_ToChucThi t" &
            " INNER JOIN TS_ToChucThiChiTiet_GanPhong g ON g.ID_thi_TS = t.ID_thi_TS" &
            " INNER JOIN TS_ToChucThiChiTiet ct ON ct.ID_thi_TS_chi_tiet = g.ID_thi_TS_chi_tiet"

        Private Const WhereMonThi As String =
            " WHERE t.Nam_tuyen_sinh = @Nam AND t.ID_he = @ID_he AND t.Dot_thi = @Dot_thi AND t.ID_mon = @ID_mon"

        Private Shared Function ThamSoThiSinh() As List(Of SqlClient.SqlParameter)
            Return New List(Of SqlClient.SqlParameter) From {
                P("@Chon", False, SqlDbType.Bit), P("@Co", True, SqlDbType.Bit), P("@Khong", False, SqlDbType.Bit), P("@ID_mon_NN", 2, SqlDbType.Int)}
        End Function

        Private Shared Function ThamSoMonThi(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer) As List(Of SqlClient.SqlParameter)
            Dim prms As List(Of SqlClient.SqlParameter) = ThamSoThiSinh()
            prms.Add(P("@Nam", Nam_tuyen_sinh, SqlDbType.Int))
            prms.Add(P("@ID_he", ID_he, SqlDbType.Int))
            prms.Add(P("@Dot_thi", Dot_thi, SqlDbType.Int))
            prms.Add(P("@ID_mon", ID_mon, SqlDbType.Int))
            Return prms
        End Function

#Region "Rooms and candidates of a sitting"
        ''' <summary>
        ''' The exam rooms of a sitting with the number of its candidates: Chon, ID_phong_thi,
        ''' Ten_phong (= Ten_phong_thi), Dia_diem_thi, So_giam_thi, So_thi_sinh.
        ''' </summary>
        Public Function Load_DanhSachPhongThi_DotThi(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer) As DataTable
            Return Table("SELECT @Chon AS Chon, p.ID_phong_thi, p.Ten_phong, p.Ten_phong AS Ten_phong_thi, p.Dia_diem_thi, p.So_giam_thi," &
                         " (SELECT COUNT(*) FROM TS_ToChucThiChiTiet ct WHERE ct.ID_phong_thi = p.ID_phong_thi) AS So_thi_sinh" &
                         " FROM TS_ToChucThi_PhongThi p" &
                         " WHERE p.Nam_tuyen_sinh = @Nam AND p.ID_he = @ID_he AND p.Dot_thi = @Dot_thi ORDER BY p.Ten_phong, p.ID_phong_thi",
                         P("@Chon", False, SqlDbType.Bit), P("@Nam", Nam_tuyen_sinh, SqlDbType.Int), P("@ID_he", ID_he, SqlDbType.Int), P("@Dot_thi", Dot_thi, SqlDbType.Int))
        End Function

        ''' <summary>The candidates of a sitting with their room and candidate number.</summary>
        Public Function Load_DanhSachThiSinh_DuThi_DotThi(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer) As DataTable
            Dim prms As List(Of SqlClient.SqlParameter) = ThamSoThiSinh()
            prms.Add(P("@Nam", Nam_tuyen_sinh, SqlDbType.Int))
            prms.Add(P("@ID_he", ID_he, SqlDbType.Int))
            prms.Add(P("@Dot_thi", Dot_thi, SqlDbType.Int))
            Return AddHoDemTen(Table(SelectThiSinh & " FROM TS_ToChucThiChiTiet ct" & FromThiSinh &
                                   " WHERE ct.Nam_tuyen_sinh = @Nam AND ct.ID_he = @ID_he AND ct.Dot_thi = @Dot_thi" &
                                   " ORDER BY p.Ten_phong, ct.So_bao_danh", prms.ToArray))
        End Function
#End Region

#Region "A subject's exam"
        ''' <summary>The subject's exam of a sitting (none while it is not organised): ID_thi_ts and its details.</summary>
        Public Function Load_DanhSachToChucThi_DotThi_MonThi(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer) As DataTable
            Return Table("SELECT t.ID_thi_TS AS ID_thi_ts, t.Nam_tuyen_sinh, t.ID_he, t.Dot_thi, t.ID_mon, t.Ngay_thi, t.Thoi_gian_thi_mon, t.ID_hinh_thuc_thi," &
                         " t.Thoi_gian_thi, t.Cum_thi, t.Ngay_du_thi, t.Dia_diem_thi FROM TS_ToChucThi t" & WhereMonThi & " ORDER BY t.ID_thi_TS",
                         P("@Nam", Nam_tuyen_sinh, SqlDbType.Int), P("@ID_he", ID_he, SqlDbType.Int), P("@Dot_thi", Dot_thi, SqlDbType.Int), P("@ID_mon", ID_mon, SqlDbType.Int))
        End Function

        ''' <summary>Organises a subject's exam of a sitting; returns its ID_thi_TS.</summary>
        Public Function Insert_TS_ToChucThi(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer,
                                            ByVal Ngay_thi As Date, ByVal Thoi_gian_thi_mon As Integer, ByVal ID_hinh_thuc_thi As Object,
                                            ByVal Thoi_gian_thi As String, ByVal Cum_thi As String, ByVal Ngay_du_thi As String, ByVal Dia_diem_thi As String) As Integer
            Dim dt As DataTable = Table("INSERT INTO TS_ToChucThi (Nam_tuyen_sinh, ID_he, Dot_thi, ID_mon, Ngay_thi, Thoi_gian_thi_mon, ID_hinh_thuc_thi, Thoi_gian_thi, Cum_thi, Ngay_du_thi, Dia_diem_thi)" &
                                        " VALUES (@Nam, @ID_he, @Dot_thi, @ID_mon, @Ngay_thi, @Thoi_gian_thi_mon, @ID_hinh_thuc_thi, @Thoi_gian_thi, @Cum_thi, @Ngay_du_thi, @Dia_diem_thi)" &
                                        " RETURNING ID_thi_TS",
                                        P("@Nam", Nam_tuyen_sinh, SqlDbType.Int), P("@ID_he", ID_he, SqlDbType.Int), P("@Dot_thi", Dot_thi, SqlDbType.Int), P("@ID_mon", ID_mon, SqlDbType.Int),
                                        P("@Ngay_thi", Ngay_thi, SqlDbType.DateTime), P("@Thoi_gian_thi_mon", Thoi_gian_thi_mon, SqlDbType.Int), P("@ID_hinh_thuc_thi", ID_hinh_thuc_thi, SqlDbType.Int),
                                        P("@Thoi_gian_thi", Thoi_gian_thi, SqlDbType.NVarChar), P("@Cum_thi", Cum_thi, SqlDbType.NVarChar),
                                        P("@Ngay_du_thi", Ngay_du_thi, SqlDbType.NVarChar), P("@Dia_diem_thi", Dia_diem_thi, SqlDbType.NVarChar))
            Return CInt(dt.Rows(0)(0))
        End Function

        ''' <summary>Stores a subject exam's date, duration, form and the texts its papers print.</summary>
        Public Sub Update_TS_ToChucThi(ByVal ID_thi_TS As Integer, ByVal Ngay_thi As Date, ByVal Thoi_gian_thi_mon As Integer, ByVal ID_hinh_thuc_thi As Object,
                                       ByVal Thoi_gian_thi As String, ByVal Cum_thi As String, ByVal Ngay_du_thi As String, ByVal Dia_diem_thi As String)
            Exec("UPDATE TS_ToChucThi SET Ngay_thi = @Ngay_thi, Thoi_gian_thi_mon = @Thoi_gian_thi_mon, ID_hinh_thuc_thi = @ID_hinh_thuc_thi, Thoi_gian_thi = @Thoi_gian_thi," &
                 " Cum_thi = @Cum_thi, Ngay_du_thi = @Ngay_du_thi, Dia_diem_thi = @Dia_diem_thi WHERE ID_thi_TS = @ID_thi_TS",
                 P("@Ngay_thi", Ngay_thi, SqlDbType.DateTime), P("@Thoi_gian_thi_mon", Thoi_gian_thi_mon, SqlDbType.Int), P("@ID_hinh_thuc_thi", ID_hinh_thuc_thi, SqlDbType.Int),
                 P("@Thoi_gian_thi", Thoi_gian_thi, SqlDbType.NVarChar), P("@Cum_thi", Cum_thi, SqlDbType.NVarChar),
                 P("@Ngay_du_thi", Ngay_du_thi, SqlDbType.NVarChar), P("@Dia_diem_thi", Dia_diem_thi, SqlDbType.NVarChar), P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int))
        End Sub

        ''' <summary>Removes a subject's exam with every candidate placed in it.</summary>
        Public Sub Delete_TS_ToChucThi(ByVal ID_thi_TS As Integer)
            Exec("DELETE FROM TS_ToChucThiChiTiet_GanPhong WHERE ID_thi_TS = @ID_thi_TS", P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int))
            Exec("DELETE FROM TS_ToChucThi WHERE ID_thi_TS = @ID_thi_TS", P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int))
        End Sub

        ''' <summary>
        ''' Places in a subject's exam the sitting's candidates of one room who are not placed yet;
        ''' returns how many were placed.
        ''' </summary>
        Public Function Insert_TS_ToChucThi_GanPhong_TheoPhong(ByVal ID_thi_TS As Integer, ByVal ID_phong_thi As Integer) As Integer
            Return Table("INSERT INTO TS_ToChucThiChiTiet_GanPhong (ID_thi_TS, ID_thi_TS_chi_tiet, ID_phong_thi)" &
                         " SELECT @ID_thi_TS, ct.ID_thi_TS_chi_tiet, ct.ID_phong_thi FROM TS_ToChucThiChiTiet ct" &
                         " WHERE ct.ID_phong_thi = @ID_phong_thi AND NOT EXISTS (SELECT 1 FROM TS_ToChucThiChiTiet_GanPhong g" &
                         "   WHERE g.ID_thi_TS = @ID_thi_TS AND g.ID_thi_TS_chi_tiet = ct.ID_thi_TS_chi_tiet)" &
                         " RETURNING ID_thi_TS_Gan_Phong",
                         P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int), P("@ID_phong_thi", ID_phong_thi, SqlDbType.Int)).Rows.Count
        End Function

        ''' <summary>
        ''' Places in a subject's exam the candidates added to its rooms after it was organised (the
        ''' sitting's candidates of those rooms not placed yet); returns how many were placed.
        ''' </summary>
        Public Function Insert_TS_ToChucThi_GanPhong_BoSung(ByVal ID_thi_TS As Integer) As Integer
            Return Table("INSERT INTO TS_ToChucThiChiTiet_GanPhong (ID_thi_TS, ID_thi_TS_chi_tiet, ID_phong_thi)" &
                         " SELECT @ID_thi_TS, ct.ID_thi_TS_chi_tiet, ct.ID_phong_thi FROM TS_ToChucThiChiTiet ct" &
                         " WHERE ct.ID_phong_thi IN (SELECT g.ID_phong_thi FROM TS_ToChucThiChiTiet_GanPhong g WHERE g.ID_thi_TS = @ID_thi_TS)" &
                         " AND NOT EXISTS (SELECT 1 FROM TS_ToChucThiChiTiet_GanPhong g WHERE g.ID_thi_TS = @ID_thi_TS AND g.ID_thi_TS_chi_tiet = ct.ID_thi_TS_chi_tiet)" &
                         " RETURNING ID_thi_TS_Gan_Phong",
                         P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int)).Rows.Count
        End Function

        ''' <summary>Takes one room, with its candidates, out of a subject's exam.</summary>
        Public Sub Delete_TS_ToChucThi_GanPhong_TheoPhong(ByVal ID_thi_TS As Integer, ByVal ID_phong_thi As Integer)
            Exec("DELETE FROM TS_ToChucThiChiTiet_GanPhong WHERE ID_thi_TS = @ID_thi_TS AND ID_phong_thi = @ID_phong_thi",
                 P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int), P("@ID_phong_thi", ID_phong_thi, SqlDbType.Int))
        End Sub

        ''' <summary>Stores where an exam room is.</summary>
        Public Sub Update_TS_ToChucThi_PhongThi_DiaDiem(ByVal ID_phong_thi As Integer, ByVal Dia_diem_thi As String)
            Exec("UPDATE TS_ToChucThi_PhongThi SET Dia_diem_thi = @Dia_diem_thi WHERE ID_phong_thi = @ID_phong_thi",
                 P("@Dia_diem_thi", Dia_diem_thi, SqlDbType.NVarChar), P("@ID_phong_thi", ID_phong_thi, SqlDbType.Int))
        End Sub

        ''' <summary>
        ''' Stores whether a candidate of a sitting is exempt from the foreign-language subject (ID 2):
        ''' the Mien_thi of the candidate's placement in that subject's exam.
        ''' </summary>
        Public Sub Update_TS_ToChucThi_MienThiNN(ByVal ID_thi_TS_chi_tiet As Integer, ByVal isMienThiNN As Boolean)
            Exec("UPDATE TS_ToChucThiChiTiet_GanPhong SET Mien_thi = @Mien_thi WHERE ID_thi_TS_chi_tiet = @ID_ct" &
                 " AND ID_thi_TS IN (SELECT t.ID_thi_TS FROM TS_ToChucThi t INNER JOIN TS_ToChucThiChiTiet ct ON ct.Nam_tuyen_sinh = t.Nam_tuyen_sinh" &
                 "   AND ct.ID_he = t.ID_he AND ct.Dot_thi = t.Dot_thi WHERE ct.ID_thi_TS_chi_tiet = @ID_ct AND t.ID_mon = @ID_mon_NN)",
                 P("@Mien_thi", isMienThiNN, SqlDbType.Bit), P("@ID_ct", ID_thi_TS_chi_tiet, SqlDbType.Int), P("@ID_mon_NN", 2, SqlDbType.Int))
        End Sub
#End Region

#Region "Rooms and candidates of a subject's exam"
        ''' <summary>
        ''' The rooms of a subject's exam with the number of candidates placed in each: Chon,
        ''' ID_phong_thi, Ten_phong (= Ten_phong_thi), Dia_diem_thi, So_giam_thi, So_thi_sinh.
        ''' </summary>
        Public Function Load_DanhSachPhongThi_DotThi_TheoMonThi(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer) As DataTable
            Return Table("SELECT @Chon AS Chon, p.ID_phong_thi, p.Ten_phong, p.Ten_phong AS Ten_phong_thi, p.Dia_diem_thi, p.So_giam_thi, COUNT(*) AS So_thi_sinh" &
                         " FROM TS_ToChucThi t INNER JOIN TS_ToChucThiChiTiet_GanPhong g ON g.ID_thi_TS = t.ID_thi_TS" &
                         " INNER JOIN TS_ToChucThi_PhongThi p ON p.ID_phong_thi = g.ID_phong_thi" & WhereMonThi &
                         " GROUP BY p.ID_phong_thi, p.Ten_phong, p.Dia_diem_thi, p.So_giam_thi ORDER BY p.Ten_phong, p.ID_phong_thi",
                         P("@Chon", False, SqlDbType.Bit), P("@Nam", Nam_tuyen_sinh, SqlDbType.Int), P("@ID_he", ID_he, SqlDbType.Int),
                         P("@Dot_thi", Dot_thi, SqlDbType.Int), P("@ID_mon", ID_mon, SqlDbType.Int))
        End Function

        ''' <summary>The candidates placed in a subject's exam, with their rooms, packets and codes.</summary>
        Public Function Load_DanhSachThiSinh_DuThi_DotThi_TheoMonThi(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer) As DataTable
            Return AddHoDemTen(Table(SelectThiSinh & SelectGanPhong & FromGanPhong & FromThiSinh & WhereMonThi &
                                   " ORDER BY p.Ten_phong, ct.So_bao_danh", ThamSoMonThi(Nam_tuyen_sinh, ID_he, Dot_thi, ID_mon).ToArray))
        End Function

        ''' <summary>
        ''' The packets of a subject's exam: Chon, Tui_so, Tui_so_sort, Tui_so_sua and the number of
        ''' papers in each (So_thi_sinh).
        ''' </summary>
        Public Function Load_DanhSachTuiThi_DotThi_TheoMonThi(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer) As DataTable
            Return Table("SELECT @Chon AS Chon, g.Tui_so, g.Tui_so AS Tui_so_sort, MAX(g.Tui_so_sua) AS Tui_so_sua, COUNT(*) AS So_thi_sinh" &
                         " FROM TS_ToChucThi t INNER JOIN TS_ToChucThiChiTiet_GanPhong g ON g.ID_thi_TS = t.ID_thi_TS" & WhereMonThi &
                         " AND g.Tui_so > 0 GROUP BY g.Tui_so ORDER BY g.Tui_so",
                         P("@Chon", False, SqlDbType.Bit), P("@Nam", Nam_tuyen_sinh, SqlDbType.Int), P("@ID_he", ID_he, SqlDbType.Int),
                         P("@Dot_thi", Dot_thi, SqlDbType.Int), P("@ID_mon", ID_mon, SqlDbType.Int))
        End Function

        ''' <summary>
        ''' The candidates of a subject's exam not yet in a packet (Tui_so 0), of one room or of every
        ''' room (ID_phong_thi 0), in room and candidate-number order.
        ''' </summary>
        Public Function Load_DanhSachThiSinh_DuThi_DotThi_ChuaDongTuiThi_TheoMon(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer, ByVal ID_phong_thi As Integer) As DataTable
            Dim prms As List(Of SqlClient.SqlParameter) = ThamSoMonThi(Nam_tuyen_sinh, ID_he, Dot_thi, ID_mon)
            prms.Add(P("@ID_phong_thi", ID_phong_thi, SqlDbType.Int))
            Return Table(SelectThiSinh & SelectGanPhong & FromGanPhong & FromThiSinh & WhereMonThi &
                         " AND g.Tui_so = 0 AND (@ID_phong_thi = 0 OR g.ID_phong_thi = @ID_phong_thi) ORDER BY p.Ten_phong, ct.So_bao_danh", prms.ToArray)
        End Function

        ''' <summary>The candidates in one packet of a subject's exam, in code order.</summary>
        Public Function Load_DanhSachThiSinh_DuThi_DotThi_TuiThi_TheoMon(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer, ByVal Tui_so As Integer) As DataTable
            Dim prms As List(Of SqlClient.SqlParameter) = ThamSoMonThi(Nam_tuyen_sinh, ID_he, Dot_thi, ID_mon)
            prms.Add(P("@Tui_so", Tui_so, SqlDbType.Int))
            Return Table(SelectThiSinh & SelectGanPhong & FromGanPhong & FromThiSinh & WhereMonThi &
                         " AND g.Tui_so = @Tui_so ORDER BY g.So_phach, ct.So_bao_danh", prms.ToArray)
        End Function

        ''' <summary>Every candidate in a packet of a subject's exam, by packet and code.</summary>
        Public Function Load_DanhSachThiSinh_DuThi_DotThi_DaDongTui_TheoMon(ByVal Nam_tuyen_sinh As Integer, ByVal ID_he As Integer, ByVal Dot_thi As Integer, ByVal ID_mon As Integer) As DataTable
            Return Table(SelectThiSinh & SelectGanPhong & FromGanPhong & FromThiSinh & WhereMonThi &
                         " AND g.Tui_so > 0 ORDER BY g.Tui_so, g.So_phach, ct.So_bao_danh", ThamSoMonThi(Nam_tuyen_sinh, ID_he, Dot_thi, ID_mon).ToArray)
        End Function
#End Region

#Region "Packets and answer-sheet codes"
        ''' <summary>Puts a candidate of a subject's exam in a packet with an answer-sheet code.</summary>
        Public Sub Update_TS_ToChucThi_GanPhong_SoPhach(ByVal ID_thi_TS As Object, ByVal ID_thi_TS_chi_tiet As Object, ByVal Tui_so As Object, ByVal So_phach As String)
            Exec("UPDATE TS_ToChucThiChiTiet_GanPhong SET Tui_so = @Tui_so, So_phach = @So_phach WHERE ID_thi_TS = @ID_thi_TS AND ID_thi_TS_chi_tiet = @ID_ct",
                 P("@Tui_so", CInt(Tui_so), SqlDbType.Int), P("@So_phach", So_phach, SqlDbType.NVarChar),
                 P("@ID_thi_TS", CInt(ID_thi_TS), SqlDbType.Int), P("@ID_ct", CInt(ID_thi_TS_chi_tiet), SqlDbType.Int))
        End Sub

        ''' <summary>Takes a candidate of a subject's exam out of its packet: no packet, no code.</summary>
        Public Sub Delete_TS_ToChucThi_GanPhong_SoPhach(ByVal ID_thi_TS As Integer, ByVal ID_thi_TS_chi_tiet As Integer)
            Exec("UPDATE TS_ToChucThiChiTiet_GanPhong SET Tui_so = 0, So_phach = NULL, Tui_so_sua = NULL, So_phach_sua = NULL WHERE ID_thi_TS = @ID_thi_TS AND ID_thi_TS_chi_tiet = @ID_ct",
                 P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int), P("@ID_ct", ID_thi_TS_chi_tiet, SqlDbType.Int))
        End Sub

        ''' <summary>Empties one packet of a subject's exam: its candidates lose packet and code.</summary>
        Public Sub Delete_TS_ToChucThi_TuiThi(ByVal ID_thi_TS As Integer, ByVal Tui_so As Integer)
            Exec("UPDATE TS_ToChucThiChiTiet_GanPhong SET Tui_so = 0, So_phach = NULL, Tui_so_sua = NULL, So_phach_sua = NULL WHERE ID_thi_TS = @ID_thi_TS AND Tui_so = @Tui_so",
                 P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int), P("@Tui_so", Tui_so, SqlDbType.Int))
        End Sub

        ''' <summary>Clears the corrected codes of a subject's exam.</summary>
        Public Sub Delete_TS_ToChucThi_SoPhachSua(ByVal ID_thi_TS As Integer)
            Exec("UPDATE TS_ToChucThiChiTiet_GanPhong SET So_phach_sua = NULL WHERE ID_thi_TS = @ID_thi_TS", P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int))
        End Sub

        ''' <summary>The answer-sheet codes a subject's exam has given out.</summary>
        Public Function Load_DanhSachSoPhach_TheoMon(ByVal ID_thi_TS As Integer) As DataTable
            Return Table("SELECT Tui_so, So_phach FROM TS_ToChucThiChiTiet_GanPhong WHERE ID_thi_TS = @ID_thi_TS AND So_phach IS NOT NULL",
                         P("@ID_thi_TS", ID_thi_TS, SqlDbType.Int))
        End Function
#End Region

    End Class
End Namespace
