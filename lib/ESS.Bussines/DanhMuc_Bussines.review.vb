' Stands in for the maker's DanhMuc_Bussines members that the admission review screen
' (frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa) and its priority-subject dialog
' (frmESS_TuyenSinh_ThietLapMonUuTien) call: the cutoffs of a plan's quota rows, the candidates
' admitted on a quota row, and the priority-subject minimums of a subject combination.
Namespace ESS.Bussines
    Partial Public Class DanhMuc_Bussines

        ''' <summary>
        ''' Saves a major's cutoffs (10-point and 4-point) and its priority-subject flag in the plan's
        ''' quota row (TS_PhuongAnTuyenSinh_LoaiTuyen). A major with no quota row yet for this plan,
        ''' round and admission type (ID_chi_tieu 0) gets one, unlocked, with no one admitted, when
        ''' a cutoff or the flag is set. A locked row keeps its cutoffs.
        ''' </summary>
        Public Sub CapNhat_DiemChuan_LoaiTuyen(ByVal ID_chi_tieu As Integer, ByVal Ma_nganh As String, ByVal Phuong_an As Integer, ByVal ID_dot_tuyen As Integer, ByVal ID_hinh_thuc_tuyen_sinh As Integer,
                                               ByVal Diem_chuan As Object, ByVal Diem_chuan_thang4 As Object, ByVal Fix_MonUuTien As Boolean)
            If IsDBNull(Diem_chuan) OrElse Diem_chuan Is Nothing OrElse Diem_chuan.ToString.Trim = "" Then Diem_chuan = DBNull.Value
            If IsDBNull(Diem_chuan_thang4) OrElse Diem_chuan_thang4 Is Nothing OrElse Diem_chuan_thang4.ToString.Trim = "" Then Diem_chuan_thang4 = DBNull.Value
            If ID_chi_tieu > 0 Then
                LibSql.Exec("UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Diem_chuan = @Diem_chuan, Diem_chuan_thang4 = @Diem_chuan_thang4, Fix_MonUuTien = @Fix_MonUuTien" &
                            " WHERE ID_chi_tieu = @ID_chi_tieu AND isnull(Lock, 0) = 0",
                            LibSql.P("@Diem_chuan", Diem_chuan, SqlDbType.Float), LibSql.P("@Diem_chuan_thang4", Diem_chuan_thang4, SqlDbType.Float),
                            LibSql.P("@Fix_MonUuTien", Fix_MonUuTien, SqlDbType.Bit), LibSql.P("@ID_chi_tieu", ID_chi_tieu, SqlDbType.Int))
            ElseIf Not IsDBNull(Diem_chuan) OrElse Not IsDBNull(Diem_chuan_thang4) OrElse Fix_MonUuTien Then
                LibSql.Exec("INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (Ma_nganh, Phuong_an, ID_dot_tuyen, ID_hinh_thuc_tuyen_sinh, Chi_tieu, So_thi_sinh_trung_tuyen, Diem_chuan, Diem_chuan_thang4, Lock, Fix_MonUuTien)" &
                            " VALUES (@Ma_nganh, @Phuong_an, @ID_dot_tuyen, @ID_hinh_thuc, 0, 0, @Diem_chuan, @Diem_chuan_thang4, 0, @Fix_MonUuTien)",
                            LibSql.P("@Ma_nganh", Ma_nganh, SqlDbType.NVarChar), LibSql.P("@Phuong_an", Phuong_an, SqlDbType.Int),
                            LibSql.P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int), LibSql.P("@ID_hinh_thuc", ID_hinh_thuc_tuyen_sinh, SqlDbType.Int),
                            LibSql.P("@Diem_chuan", Diem_chuan, SqlDbType.Float), LibSql.P("@Diem_chuan_thang4", Diem_chuan_thang4, SqlDbType.Float),
                            LibSql.P("@Fix_MonUuTien", Fix_MonUuTien, SqlDbType.Bit))
            End If
        End Sub

        ''' <summary>
        ''' The candidates admitted on a quota row, highest total first, with what the review
        ''' screen's candidate grid shows: ID_chi_tieu, ID_thi_sinh (the applicant file), Da_nhap_hoc,
        ''' Ma_ho_so, Ho_ten, Ngay_sinh, CMND, Nguyen_vong, To_hop_mon, Diem_chi_tiet, Diem,
        ''' Diem_Uu_tien_khuvuc, Diem_Uu_tien_doituong, Tong_diem, Nganh_BGD. The name comes from the
        ''' applicant file of the round (TS_HoSoThiSinh), else from the school-record application
        ''' (TS_HS_Xettuyenhocba), as the runs write either code into Ma_ho_so.
        ''' </summary>
        Public Function Load_ThiSinh_TrungTuyen_ChiTieu(ByVal ID_chi_tieu As Integer) As DataTable
            Return LibSql.Table("SELECT a.ID_chi_tieu, a.ID_thi_sinh_PA AS ID_thi_sinh, a.Da_nhap_hoc, a.Ma_ho_so," &
                                " isnull(t.Ho_ten, h.Ho_ten) AS Ho_ten, isnull(t.Ngay_sinh, h.Ngay_sinh) AS Ngay_sinh, isnull(t.CMND, h.CMND) AS CMND," &
                                " a.Nguyen_vong, e.To_hop_mon, a.Diem_chi_tiet, a.Diem, a.Diem_Uu_tien_khuvuc, a.Diem_Uu_tien_doituong, a.Tong_diem, a.Nganh_BGD" &
                                " FROM TS_PhuongAn_TuyenSinh_ChiTiet a" &
                                " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu = c.ID_chi_tieu" &
                                " LEFT JOIN TS_HoSoThiSinh t ON t.Ma_ho_so = a.Ma_ho_so AND t.TS_DotTuyenSinh_ID = c.ID_dot_tuyen" &
                                " LEFT JOIN TS_HS_Xettuyenhocba h ON h.ID_Register = a.Ma_ho_so AND h.ID_dot_tuyensinh = c.ID_dot_tuyen" &
                                " LEFT JOIN TS_DH_Tohopmon e ON a.ID_to_hop_mon = e.ID" &
                                " WHERE a.ID_chi_tieu = @ID_chi_tieu ORDER BY a.Tong_diem DESC",
                                LibSql.P("@ID_chi_tieu", ID_chi_tieu, SqlDbType.Int))
        End Function

        ''' <summary>
        ''' Saves the minimum marks a candidate needs in the two priority subjects of a subject
        ''' combination of a major's group (TS_DH_GroupTohopmon.ID); an empty mark clears it.
        ''' </summary>
        Public Sub CapNhat_DiemMonUuTien(ByVal ID As Integer, ByVal Diem_Mon_UuTien1 As Object, ByVal Diem_Mon_UuTien2 As Object)
            If IsDBNull(Diem_Mon_UuTien1) OrElse Diem_Mon_UuTien1 Is Nothing OrElse Diem_Mon_UuTien1.ToString.Trim = "" Then Diem_Mon_UuTien1 = DBNull.Value
            If IsDBNull(Diem_Mon_UuTien2) OrElse Diem_Mon_UuTien2 Is Nothing OrElse Diem_Mon_UuTien2.ToString.Trim = "" Then Diem_Mon_UuTien2 = DBNull.Value
            LibSql.Exec("UPDATE TS_DH_GroupTohopmon SET Diem_Mon_UuTien1 = @Diem1, Diem_Mon_UuTien2 = @Diem2 WHERE ID = @ID",
                        LibSql.P("@Diem1", Diem_Mon_UuTien1, SqlDbType.Float), LibSql.P("@Diem2", Diem_Mon_UuTien2, SqlDbType.Float), LibSql.P("@ID", ID, SqlDbType.Int))
        End Sub
    End Class
End Namespace
