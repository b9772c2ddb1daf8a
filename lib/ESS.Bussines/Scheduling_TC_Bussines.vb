' Stands in for the maker's Scheduling_TC_Bussines: the BSKT classes of one admission round (BSKT_Mon,
' BSKT_Lop, BSKT_Sukiens) with their teachers (PLAN_GiaoVien) and rooms (dmPhongHoc), as far as the
' class-opening screen (frmMoLopVaPhanPhong) calls it.

Namespace ESS.Bussines

    Public Class Scheduling_TC_Bussines

        ''' <summary>The round whose classes LoadLopBSKT reads.</summary>
        Public Property ID_dot_tuyen As Integer = 0

        Public Sub New()
        End Sub

        Public Sub New(ByVal ID_dot_tuyen As Integer)
            Me.ID_dot_tuyen = ID_dot_tuyen
        End Sub

        ''' <summary>The rounds of one admission year (value ID_dot_tuyen, text Ten_dot).</summary>
        Public Function LoadDotTuyen(ByVal Nam_tuyen_sinh As Integer) As DataTable
            Return LibSql.Table("SELECT ID_dot_tuyen, Ten_dot FROM TS_DotTuyenSinh WHERE Nam_tuyen_sinh = @Nam ORDER BY ID_dot_tuyen",
                                LibSql.P("@Nam", Nam_tuyen_sinh, SqlDbType.Int))
        End Function

        ''' <summary>Teachers: ID_cb, Ma_cb, Ho_ten, ID_bm, Bo_mon.</summary>
        Public Function LoadGiaoVien() As DataTable
            Return ESSConnect.Connect.SelectTableSP("PLAN_GiaoVien_SelectAll")
        End Function

        ''' <summary>Rooms: ID_phong, So_phong, Suc_chua, ID_co_so.</summary>
        Public Function LoadPhongHoc() As DataTable
            Return LibSql.Table("SELECT ID_phong, So_phong, Suc_chua, ID_co_so FROM dmPhongHoc ORDER BY ID_co_so, So_phong")
        End Function

        ''' <summary>
        ''' The round's courses (BSKT_Mon) with their classes that are not cancelled: one row per class, or
        ''' one row with no class for a course that has none. Weeks and dates are the span of the class's
        ''' sessions (BSKT_Sukiens).
        ''' </summary>
        Public Function LoadLopBSKT() As DataTable
            Dim sSQL As String =
                "SELECT c.ID_mon_bskt, c.ID_mon, c.ID_chuyen_nganh, d.Ky_hieu, d.Ten_mon, c.So_tin_chi AS So_hoc_trinh, " &
                " d.Ly_thuyet, d.Thuc_hanh, ISNULL(d.Ly_thuyet, 0) + ISNULL(d.Thuc_hanh, 0) AS Tong_tiet, d.ID_bm, " &
                " b.ID_lop_bskt, b.Ten_lop_hp AS Ten_lop_bskt, b.ID_cb, e.Ma_cb, e.Ho_ten, b.ID_phong, f.So_phong AS Ten_phong, b.Si_so, " &
                " s.Tu_tuan, s.Den_tuan, s.Tu_ngay, s.Den_ngay " &
                "FROM BSKT_Mon c JOIN dmMonHoc d ON d.ID_mon = c.ID_mon " &
                " LEFT JOIN BSKT_Lop b ON b.ID_mon_bskt = c.ID_mon_bskt AND (b.Huy_lop IS NULL OR b.Huy_lop = @Huy_lop) " &
                " LEFT JOIN PLAN_GiaoVien e ON e.ID_cb = b.ID_cb " &
                " LEFT JOIN dmPhongHoc f ON f.ID_phong = b.ID_phong " &
                " LEFT JOIN (SELECT ID_lop_bskt, MIN(Tu_tuan) AS Tu_tuan, MAX(Den_tuan) AS Den_tuan, MIN(Tu_ngay) AS Tu_ngay, MAX(Den_ngay) AS Den_ngay " &
                "            FROM BSKT_Sukiens GROUP BY ID_lop_bskt) s ON s.ID_lop_bskt = b.ID_lop_bskt " &
                "WHERE c.ID_dot_tuyen = @ID_dot_tuyen " &
                "ORDER BY d.Ten_mon, c.ID_mon_bskt, b.Ten_lop_hp, b.ID_lop_bskt"
            Return LibSql.Table(sSQL, LibSql.P("@Huy_lop", False, SqlDbType.Bit), LibSql.P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int))
        End Function

        ''' <summary>The next free class name of a course: its code and a two-digit number.</summary>
        Private Function TenLopMoi(ByVal ID_mon_bskt As Integer) As String
            Dim Ky_hieu As String = Mon(ID_mon_bskt)("Ky_hieu").ToString().Trim()
            Dim dtTen As DataTable = LibSql.Table("SELECT Ten_lop_hp FROM BSKT_Lop WHERE ID_mon_bskt = @ID_mon_bskt",
                                                  LibSql.P("@ID_mon_bskt", ID_mon_bskt, SqlDbType.Int))
            Dim daCo As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each r As DataRow In dtTen.Rows
                daCo.Add(r("Ten_lop_hp").ToString().Trim())
            Next
            Dim n As Integer = 1
            While daCo.Contains(Ky_hieu & "-" & n.ToString("00"))
                n += 1
            End While
            Return Ky_hieu & "-" & n.ToString("00")
        End Function

        ''' <summary>The round's course: its code and major.</summary>
        Private Function Mon(ByVal ID_mon_bskt As Integer) As DataRow
            Dim dt As DataTable = LibSql.Table("SELECT d.Ky_hieu, c.ID_chuyen_nganh FROM BSKT_Mon c JOIN dmMonHoc d ON d.ID_mon = c.ID_mon WHERE c.ID_mon_bskt = @ID_mon_bskt",
                                               LibSql.P("@ID_mon_bskt", ID_mon_bskt, SqlDbType.Int))
            If dt.Rows.Count = 0 Then Throw New Exception("Không tìm thấy môn học")
            Return dt.Rows(0)
        End Function

        ''' <summary>Runs an INSERT and returns the identity it made.</summary>
        Private Function ThemVaLayID(ByVal Sql As String, ByVal ParamArray Params() As System.Data.SqlClient.SqlParameter) As Integer
            Return CInt(ESSConnect.Connect.ExecuteScalar(Sql & "; SELECT SCOPE_IDENTITY()", Params))
        End Function

        ''' <summary>Opens a new class for the course, for the course's major; returns its ID.</summary>
        Public Function ThemLop(ByVal ID_mon_bskt As Integer) As Integer
            Dim Ten_lop As String = TenLopMoi(ID_mon_bskt)
            Return ThemVaLayID("INSERT INTO BSKT_Lop (ID_mon_bskt, Ten_lop_hp, ID_chuyen_nganhs, Huy_lop) VALUES (@ID_mon_bskt, @Ten_lop, @ID_chuyen_nganhs, @Huy_lop)",
                        LibSql.P("@ID_mon_bskt", ID_mon_bskt, SqlDbType.Int), LibSql.P("@Ten_lop", Ten_lop, SqlDbType.NVarChar),
                        LibSql.P("@ID_chuyen_nganhs", Mon(ID_mon_bskt)("ID_chuyen_nganh").ToString(), SqlDbType.NVarChar), LibSql.P("@Huy_lop", False, SqlDbType.Bit))
        End Function

        ''' <summary>A new class of the same course with the class's teacher, room, size and sessions; returns its ID.</summary>
        Public Function SaoChepLop(ByVal ID_lop_bskt As Integer) As Integer
            Dim dt As DataTable = LibSql.Table("SELECT ID_mon_bskt FROM BSKT_Lop WHERE ID_lop_bskt = @ID_lop_bskt", LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
            If dt.Rows.Count = 0 Then Throw New Exception("Không tìm thấy lớp")
            Dim ID_mon_bskt As Integer = CInt(dt.Rows(0)("ID_mon_bskt"))
            Dim Ten_lop As String = TenLopMoi(ID_mon_bskt)
            Dim ID_lop_moi As Integer = ThemVaLayID("INSERT INTO BSKT_Lop (ID_mon_bskt, Ten_lop_hp, ID_chuyen_nganhs, Huy_lop, ID_cb, ID_phong, Si_so) " &
                        "SELECT ID_mon_bskt, @Ten_lop, ID_chuyen_nganhs, @Huy_lop, ID_cb, ID_phong, Si_so FROM BSKT_Lop WHERE ID_lop_bskt = @ID_lop_bskt",
                        LibSql.P("@Ten_lop", Ten_lop, SqlDbType.NVarChar), LibSql.P("@Huy_lop", False, SqlDbType.Bit), LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
            LibSql.Exec("INSERT INTO BSKT_Sukiens (ID_lop_bskt, ID_cb, ID_phong, So_tiet, Thu, Tiet, Tu_ngay, Den_ngay, Tu_tuan, Den_tuan) " &
                        "SELECT @ID_lop_moi, ID_cb, ID_phong, So_tiet, Thu, Tiet, Tu_ngay, Den_ngay, Tu_tuan, Den_tuan FROM BSKT_Sukiens WHERE ID_lop_bskt = @ID_lop_bskt",
                        LibSql.P("@ID_lop_moi", ID_lop_moi, SqlDbType.Int), LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
            Return ID_lop_moi
        End Function

        ''' <summary>Deletes the class and its sessions.</summary>
        Public Sub XoaLop(ByVal ID_lop_bskt As Integer)
            LibSql.Exec("DELETE FROM BSKT_Sukiens WHERE ID_lop_bskt = @ID_lop_bskt", LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
            LibSql.Exec("DELETE FROM BSKT_Lop WHERE ID_lop_bskt = @ID_lop_bskt", LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
        End Sub

        ''' <summary>Marks the class cancelled (Huy_lop); it stays in the database with its sessions.</summary>
        Public Sub HuyLop(ByVal ID_lop_bskt As Integer)
            LibSql.Exec("UPDATE BSKT_Lop SET Huy_lop = @Huy_lop WHERE ID_lop_bskt = @ID_lop_bskt", LibSql.P("@Huy_lop", True, SqlDbType.Bit), LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
        End Sub

        ''' <summary>The class's teacher, on the class and on its sessions.</summary>
        Public Sub SetGiaoVien(ByVal ID_lop_bskt As Integer, ByVal ID_cb As Integer)
            LibSql.Exec("UPDATE BSKT_Lop SET ID_cb = @ID_cb WHERE ID_lop_bskt = @ID_lop_bskt", LibSql.P("@ID_cb", ID_cb, SqlDbType.Int), LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
            LibSql.Exec("UPDATE BSKT_Sukiens SET ID_cb = @ID_cb WHERE ID_lop_bskt = @ID_lop_bskt", LibSql.P("@ID_cb", ID_cb, SqlDbType.Int), LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
        End Sub

        ''' <summary>The class's room, on the class and on its sessions.</summary>
        Public Sub SetPhongHoc(ByVal ID_lop_bskt As Integer, ByVal ID_phong As Integer)
            LibSql.Exec("UPDATE BSKT_Lop SET ID_phong = @ID_phong WHERE ID_lop_bskt = @ID_lop_bskt", LibSql.P("@ID_phong", ID_phong, SqlDbType.Int), LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
            LibSql.Exec("UPDATE BSKT_Sukiens SET ID_phong = @ID_phong WHERE ID_lop_bskt = @ID_lop_bskt", LibSql.P("@ID_phong", ID_phong, SqlDbType.Int), LibSql.P("@ID_lop_bskt", ID_lop_bskt, SqlDbType.Int))
        End Sub

        ''' <summary>
        ''' Writes the edited rows of the grid table: the class's name and size, the course's credits.
        ''' Returns the number of rows written.
        ''' </summary>
        Public Function SaveChanges(ByVal dt As DataTable) As Integer
            Dim n As Integer = 0
            For Each r As DataRow In dt.Rows
                If r.RowState <> DataRowState.Modified Then Continue For
                LibSql.Exec("UPDATE BSKT_Mon SET So_tin_chi = @So_tin_chi WHERE ID_mon_bskt = @ID_mon_bskt",
                            LibSql.P("@So_tin_chi", SoHoacNull(r("So_hoc_trinh")), SqlDbType.Int), LibSql.P("@ID_mon_bskt", r("ID_mon_bskt"), SqlDbType.Int))
                If Not IsDBNull(r("ID_lop_bskt")) Then
                    LibSql.Exec("UPDATE BSKT_Lop SET Ten_lop_hp = @Ten_lop, Si_so = @Si_so WHERE ID_lop_bskt = @ID_lop_bskt",
                                LibSql.P("@Ten_lop", r("Ten_lop_bskt"), SqlDbType.NVarChar), LibSql.P("@Si_so", SoHoacNull(r("Si_so")), SqlDbType.Int),
                                LibSql.P("@ID_lop_bskt", r("ID_lop_bskt"), SqlDbType.Int))
                End If
                n += 1
            Next
            dt.AcceptChanges()
            Return n
        End Function

        Private Function SoHoacNull(ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) OrElse v.ToString().Trim() = "" Then Return DBNull.Value
            Return CInt(v)
        End Function
    End Class
End Namespace
