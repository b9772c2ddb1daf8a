' Stands in for the maker's Lop_Bussines, which the program names both TELVILIO.Bussines.Lop_Bussines
' and ESS.Bussines.Lop_Bussines (one class, written here; ESS.Bussines.Lop_Bussines inherits it, the
' pattern lib/TELVILIO.Bussines/DanhMuc_Bussines.vb describes): the lists the admission tree controls
' are built from. Each list comes sorted by system, year and round, because the trees group adjacent
' rows only.
Namespace TELVILIO.Bussines
    Partial Public Class Lop_Bussines
        Inherits ESS.Bussines.LibSql

        ''' <summary>
        ''' The admission rounds, one row per round: ID_he, Ten_he, Nam_tuyen_sinh, Dot_thi,
        ''' Dia_diem_TS, ID_dot_tuyen, Ten_dot. Every user sees every round (the user table holds no
        ''' per-system rights).
        ''' </summary>
        Public Function Load_Treeview_DanhSachDotTuyenSinh(ByVal UserID As Integer) As DataTable
            Return Table("SELECT d.ID_he, h.Ten_he, d.Nam_tuyen_sinh, d.Dot_thi, d.Dia_diem_TS, d.ID_dot_tuyen, d.Ten_dot" &
                         " FROM TS_DotTuyenSinh d INNER JOIN dmHe h ON h.ID_he = d.ID_he" &
                         " ORDER BY d.ID_he, d.Nam_tuyen_sinh, d.Dot_thi, d.ID_dot_tuyen")
        End Function

        ''' <summary>The rounds for the supplementary-knowledge screens, shown by name.</summary>
        Public Function Load_Treeview_DanhSachDotTuyenSinh_BSKT(ByVal UserID As Integer) As DataTable
            Return Table("SELECT d.ID_he, h.Ten_he, d.Nam_tuyen_sinh, d.Ten_dot, d.ID_dot_tuyen, d.Dot_thi, d.Dia_diem_TS" &
                         " FROM TS_DotTuyenSinh d INNER JOIN dmHe h ON h.ID_he = d.ID_he" &
                         " ORDER BY d.ID_he, d.Nam_tuyen_sinh, d.ID_dot_tuyen")
        End Function

        ''' <summary>
        ''' The exam subjects of each round's sittings (TS_MonThi_DotTuyenSinh_DotThi), one row per
        ''' round, sitting and subject.
        ''' </summary>
        Public Function Load_Treeview_DanhSachDotTuyenSinh_MonThi(ByVal UserID As Integer) As DataTable
            Return Table("SELECT DISTINCT d.ID_he, h.Ten_he, b.Nam_tuyen_sinh, b.Dot_thi, b.ID_dot_tuyen, d.Dia_diem_TS, m.ID AS ID_mon, m.Ten_mon, m.Ky_hieu" &
                         " FROM TS_MonThi_DotTuyenSinh_DotThi b" &
                         " INNER JOIN TS_DotTuyenSinh d ON d.ID_dot_tuyen = b.ID_dot_tuyen" &
                         " INNER JOIN dmHe h ON h.ID_he = d.ID_he" &
                         " INNER JOIN TS_MonThi m ON m.ID = b.ID_mon_thi" &
                         " ORDER BY d.ID_he, b.Nam_tuyen_sinh, b.Dot_thi, b.ID_dot_tuyen, m.ID")
        End Function

        ''' <summary>
        ''' The exam rooms and packets of each subject exam (TS_ToChucThi) of each round's sittings:
        ''' one row per room and packet of the candidates placed there, with ID_phong_thi, Ten_phong
        ''' and Tui_so (0 while the room's papers are not packed). The room tree shows a leaf per room;
        ''' the packet tree a leaf per row, so a packet made from two rooms shows twice.
        ''' </summary>
        Public Function Load_Treeview_DanhSachDotTuyenSinh_PhongThi(ByVal UserID As Integer) As DataTable
            Return Table("SELECT DISTINCT d.ID_he, h.Ten_he, b.Nam_tuyen_sinh, b.Dot_thi, b.ID_dot_tuyen, d.Dia_diem_TS, m.ID AS ID_mon, m.Ten_mon, m.Ky_hieu," &
                         " p.ID_phong_thi, p.Ten_phong, COALESCE(g.Tui_so, 0) AS Tui_so" &
                         " FROM TS_MonThi_DotTuyenSinh_DotThi b" &
                         " INNER JOIN TS_DotTuyenSinh d ON d.ID_dot_tuyen = b.ID_dot_tuyen" &
                         " INNER JOIN dmHe h ON h.ID_he = d.ID_he" &
                         " INNER JOIN TS_MonThi m ON m.ID = b.ID_mon_thi" &
                         " INNER JOIN TS_ToChucThi c ON c.ID_mon = b.ID_mon_thi AND c.Dot_thi = b.Dot_thi AND c.Nam_tuyen_sinh = b.Nam_tuyen_sinh AND c.ID_he = d.ID_he" &
                         " INNER JOIN TS_ToChucThiChiTiet_GanPhong g ON g.ID_thi_TS = c.ID_thi_TS" &
                         " INNER JOIN TS_ToChucThi_PhongThi p ON p.ID_phong_thi = g.ID_phong_thi" &
                         " ORDER BY d.ID_he, b.Nam_tuyen_sinh, b.Dot_thi, b.ID_dot_tuyen, m.ID, Tui_so, p.Ten_phong, p.ID_phong_thi")
        End Function
    End Class
End Namespace
