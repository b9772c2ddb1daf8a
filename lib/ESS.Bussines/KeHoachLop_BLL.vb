' Stands in for the maker's KeHoachLop_BLL: the yearly BSKT plans of the admission rounds
' (BSKT_KeHoachNam with its weeks and courses), with only the members the program calls.
Namespace ESS.Bussines

    Public Class KeHoachLop_BLL

        Public Sub New()
        End Sub

        ''' <summary>The admission years that have rounds, newest first.</summary>
        Public Function LoadNam() As DataTable
            Return LibSql.Table("SELECT DISTINCT Nam_tuyen_sinh FROM TS_DotTuyenSinh ORDER BY Nam_tuyen_sinh DESC")
        End Function

        ''' <summary>The rounds of an admission year, with the plan each has (ID_kh 0 when none).</summary>
        Public Function LoadDotTuyen(ByVal Nam_tuyen_sinh As Integer) As DataTable
            Return LibSql.Table("SELECT a.ID_dot_tuyen, a.Ten_dot, a.ID_he, a.Tu_ngay, a.Den_ngay, a.Nam_tuyen_sinh, " &
                                 " ISNULL((SELECT MAX(b.ID_kh) FROM BSKT_KeHoachNam b WHERE b.ID_dot_tuyen = a.ID_dot_tuyen), 0) AS ID_kh " &
                                 "FROM TS_DotTuyenSinh a WHERE a.Nam_tuyen_sinh = @Nam ORDER BY a.ID_dot_tuyen", LibSql.P("@Nam", Nam_tuyen_sinh))
        End Function

        ''' <summary>The plans of an admission year with their rounds.</summary>
        Public Function LoadKeHoachNam(ByVal Nam_tuyen_sinh As Integer) As DataTable
            Return LibSql.Table("SELECT b.ID_kh, b.Nam_hoc, b.Tu_ngay, b.Den_ngay, a.ID_dot_tuyen, a.Ten_dot, a.ID_he " &
                                 "FROM BSKT_KeHoachNam b JOIN TS_DotTuyenSinh a ON a.ID_dot_tuyen = b.ID_dot_tuyen " &
                                 "WHERE a.Nam_tuyen_sinh = @Nam ORDER BY a.ID_dot_tuyen", LibSql.P("@Nam", Nam_tuyen_sinh))
        End Function

        ''' <summary>The majors of a plan's courses, with a first row (0) for every major.</summary>
        Public Function LoadChuyenNganh(ByVal ID_kh As Integer) As DataTable
            Dim dt As DataTable = LibSql.Table("SELECT DISTINCT a.ID_chuyen_nganh, b.Chuyen_nganh FROM BSKT_KeHoachMon a JOIN dmChuyenNganh b ON b.ID_chuyen_nganh = a.ID_chuyen_nganh " &
                                                "WHERE a.ID_kh = @ID_kh ORDER BY b.Chuyen_nganh", LibSql.P("@ID_kh", ID_kh))
            Dim dr As DataRow = dt.NewRow()
            dr("ID_chuyen_nganh") = 0
            dr("Chuyen_nganh") = "(Tất cả chuyên ngành)"
            dt.Rows.InsertAt(dr, 0)
            Return dt
        End Function

        ''' <summary>
        ''' Makes the plan of a round: So_tuan weeks of seven days from Tu_ngay, and one plan course per
        ''' course and major of the round (BSKT_Mon). Returns the new plan's ID_kh.
        ''' </summary>
        Public Function TaoKeHoachNam(ByVal ID_dot_tuyen As Integer, ByVal Nam_hoc As String, ByVal Tu_ngay As Date, ByVal So_tuan As Integer) As Integer
            If So_tuan <= 0 Then Throw New Exception("Số tuần phải lớn hơn 0")
            Dim co = LibSql.Scalar("SELECT COUNT(*) FROM BSKT_KeHoachNam WHERE ID_dot_tuyen = @ID_dot_tuyen", LibSql.P("@ID_dot_tuyen", ID_dot_tuyen))
            If CInt(co) > 0 Then Throw New Exception("Đợt tuyển sinh này đã có kế hoạch")
            Tu_ngay = Tu_ngay.Date
            Dim Den_ngay As Date = Tu_ngay.AddDays(7 * So_tuan - 1)
            Dim ID_kh As Integer = CInt(LibSql.Scalar("INSERT INTO BSKT_KeHoachNam (ID_dot_tuyen, Nam_hoc, Tu_ngay, Den_ngay, Khoa) VALUES (@ID_dot_tuyen, @Nam_hoc, @Tu_ngay, @Den_ngay, @Khoa); SELECT SCOPE_IDENTITY()",
                                                       LibSql.P("@ID_dot_tuyen", ID_dot_tuyen), LibSql.P("@Nam_hoc", Nam_hoc), LibSql.P("@Tu_ngay", Tu_ngay), LibSql.P("@Den_ngay", Den_ngay), LibSql.P("@Khoa", False)))
            For w As Integer = 1 To So_tuan
                LibSql.Exec("INSERT INTO BSKT_KeHoachTuan (ID_kh, Tuan_thu, Tu_ngay, Den_ngay) VALUES (@ID_kh, @Tuan_thu, @Tu_ngay, @Den_ngay)",
                                LibSql.P("@ID_kh", ID_kh), LibSql.P("@Tuan_thu", w), LibSql.P("@Tu_ngay", Tu_ngay.AddDays(7 * (w - 1))), LibSql.P("@Den_ngay", Tu_ngay.AddDays(7 * w - 1)))
            Next
            Dim dtMon As DataTable = LibSql.Table("SELECT DISTINCT m.ID_mon, m.ID_chuyen_nganh, d.ID_he FROM BSKT_Mon m JOIN TS_DotTuyenSinh d ON d.ID_dot_tuyen = m.ID_dot_tuyen WHERE m.ID_dot_tuyen = @ID_dot_tuyen",
                                                   LibSql.P("@ID_dot_tuyen", ID_dot_tuyen))
            For Each dr As DataRow In dtMon.Rows
                LibSql.Exec("INSERT INTO BSKT_KeHoachMon (ID_kh, ID_dot_tuyen, Nam_hoc, ID_mon, ID_he, ID_chuyen_nganh, So_lop_LT, So_top, So_tiet_ly_thuyet, So_tiet_thuc_hanh) " &
                                "VALUES (@ID_kh, @ID_dot_tuyen, @Nam_hoc, @ID_mon, @ID_he, @ID_chuyen_nganh, 1, 0, 0, 0)",
                                LibSql.P("@ID_kh", ID_kh), LibSql.P("@ID_dot_tuyen", ID_dot_tuyen), LibSql.P("@Nam_hoc", Nam_hoc),
                                LibSql.P("@ID_mon", dr("ID_mon"), SqlDbType.Int), LibSql.P("@ID_he", dr("ID_he"), SqlDbType.Int), LibSql.P("@ID_chuyen_nganh", dr("ID_chuyen_nganh"), SqlDbType.Int))
            Next
            Return ID_kh
        End Function
    End Class

End Namespace
