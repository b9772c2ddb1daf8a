' Stands in for the maker's KehoachMonChiTiet_BLL: the detailed per-week plan of the BSKT courses of one
' admission round (BSKT_KeHoachMon, BSKT_KeHoachMonChiTiet), with only the members the program calls.
' Edits are kept until LuuKeHoach writes them.
Imports System.Data.SqlClient

Namespace ESS.Bussines

    Public Class KehoachMonChiTiet_BLL
        Private mID_dot_tuyen As Integer = 0
        ''' <summary>
        ''' The round's plan, 0 when the round has none; Khoa reads 0 as unlocked and refuses to set
        ''' a lock on it.
        ''' </summary>
        Private mID_kh As Integer = 0
        ' Pending edits: per (ID_kh_mon, ID_kh_tuan) the periods, or Nothing for a removed week.
        Private mTuan As New Dictionary(Of String, Integer())
        ''' <summary>
        ''' Pending teacher per ID_kh_mon: an Integer ID_cb, or DBNull when the ID given was not
        ''' numeric, which clears the teacher on save.
        ''' </summary>
        Private mGiaoVien As New Dictionary(Of Integer, Object)
        ''' <summary>
        ''' Pending room per ID_kh_mon, written by LuuKeHoach.
        ''' </summary>
        Private mPhong As New Dictionary(Of Integer, Object)
        ''' <summary>
        ''' Pending total periods per course as {theory, practice}; ThongTinKeHoachMon shows these
        ''' over the stored totals, so the dialog reflects edits not yet saved.
        ''' </summary>
        Private mSoTiet As New Dictionary(Of Integer, Integer())

        Public Sub New()
        End Sub

        Public Sub New(ByVal ID_dot_tuyen As Integer)
            mID_dot_tuyen = ID_dot_tuyen
            ' MAX picks the highest ID_kh when the round has several plans; when it has none the
            ' query yields DBNull, so mID_kh stays 0.
            Dim o = LibSql.Scalar("SELECT MAX(ID_kh) FROM BSKT_KeHoachNam WHERE ID_dot_tuyen = @ID_dot_tuyen", LibSql.P("@ID_dot_tuyen", ID_dot_tuyen))
            If o IsNot Nothing AndAlso Not IsDBNull(o) Then mID_kh = CInt(o)
        End Sub

        Public ReadOnly Property ID_kh As Integer
            Get
                Return mID_kh
            End Get
        End Property

        ''' <summary>The round's plan is locked: its changes cannot be saved.</summary>
        Public Property Khoa As Boolean
            Get
                If mID_kh = 0 Then Return False
                ' Read from the database on every call rather than cached, so a lock set after
                ' this object was made is seen at the next edit or save.
                Dim o = LibSql.Scalar("SELECT Khoa FROM BSKT_KeHoachNam WHERE ID_kh = @ID_kh", LibSql.P("@ID_kh", mID_kh))
                Return o IsNot Nothing AndAlso Not IsDBNull(o) AndAlso CBool(o)
            End Get
            Set(ByVal value As Boolean)
                If mID_kh = 0 Then Throw New Exception("Chưa có kế hoạch cho đợt tuyển sinh này")
                LibSql.Exec("UPDATE BSKT_KeHoachNam SET Khoa = @Khoa WHERE ID_kh = @ID_kh", LibSql.P("@Khoa", value), LibSql.P("@ID_kh", mID_kh))
            End Set
        End Property

        ''' <summary>
        ''' Called first by the week edits and by LuuKeHoach, so once the plan is locked nothing
        ''' more is kept or written; SetGiaoVien and SetPhongHoc do not call it.
        ''' </summary>
        Private Sub KiemTraKhoa()
            If Khoa Then Throw New Exception("Kế hoạch đã khóa, không thể thay đổi")
        End Sub

        ''' <summary>
        ''' The plan's courses per major, one row per BSKT_KeHoachMon, with a column "T.&lt;ID_kh_tuan&gt;" per
        ''' week holding the periods "LT" or "LT/TH".
        ''' </summary>
        Public Function Baocao_KehoachMon_Chitiet_new2(ByVal ID_kh As Integer) As DataTable
            ' Si_so counts the round's candidates enrolled in the course (BSKT_ThiSinhMonHoc)
            ' whose major row matches the course's major.
            Dim dt As DataTable = LibSql.Table(
                "SELECT a.ID_kh_mon, a.ID_mon, m.Ky_hieu, m.Ten_mon, m.So_hoc_trinh, m.Ly_thuyet, m.Thuc_hanh, m.ID_bm AS ID_bo_mon, " &
                " a.ID_he, a.ID_chuyen_nganh, cn.Chuyen_nganh, a.ID_cb, gv.Ma_cb, gv.Ho_ten, a.ID_phong AS ID_phong_hoc, p.So_phong, " &
                " a.So_lop_LT, a.So_top, " &
                " (SELECT COUNT(*) FROM BSKT_ThiSinhMonHoc t JOIN TS_HoSoThiSinh h ON h.ID_thi_sinh = t.ID_thi_sinh " &
                "   JOIN TS_HoSoThiSinh_ChuyenNganh c ON c.ID_thi_sinh = t.ID_thi_sinh " &
                "   WHERE t.ID_mon = a.ID_mon AND c.ID_chuyen_nganh = a.ID_chuyen_nganh AND h.TS_DotTuyenSinh_ID = a.ID_dot_tuyen) AS Si_so " &
                "FROM BSKT_KeHoachMon a JOIN dmMonHoc m ON m.ID_mon = a.ID_mon " &
                " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = a.ID_chuyen_nganh " &
                " LEFT JOIN PLAN_GiaoVien gv ON gv.ID_cb = a.ID_cb " &
                " LEFT JOIN dmPhongHoc p ON p.ID_phong = a.ID_phong " &
                "WHERE a.ID_kh = @ID_kh ORDER BY cn.Chuyen_nganh, m.Ten_mon", LibSql.P("@ID_kh", ID_kh))
            ' The columns are added after the rows are loaded, so the loaded rows hold DBNull
            ' until the loop sets False; DefaultValue covers rows added later.
            dt.Columns.Add("Changed", GetType(Boolean)).DefaultValue = False
            dt.Columns.Add("isCheckGen", GetType(Boolean)).DefaultValue = False
            For Each dr As DataRow In dt.Rows
                dr("Changed") = False
                dr("isCheckGen") = False
            Next
            ' One string column per week, named "T." plus ID_kh_tuan, added in Tuan_thu order, so
            ' the grid's week columns follow the plan's weeks.
            Dim khTuan As New KeHoachTuan_BLL(ID_kh)
            For i As Integer = 0 To khTuan.Count - 1
                dt.Columns.Add("T." & khTuan.KeHoachTuan(i).ID_kh_tuan, GetType(String))
            Next
            Dim dtCT As DataTable = LibSql.Table(
                "SELECT b.ID_kh_mon, b.ID_kh_tuan, b.So_tiet_ly_thuyet, b.So_tiet_thuc_hanh FROM BSKT_KeHoachMonChiTiet b " &
                " JOIN BSKT_KeHoachMon a ON a.ID_kh_mon = b.ID_kh_mon WHERE a.ID_kh = @ID_kh", LibSql.P("@ID_kh", ID_kh))
            ' Detail rows for a week that is not a column of this plan are skipped; a kept one
            ' fills every row of its course, e.g. 4 theory and 2 practice periods give "4/2", 3
            ' and 0 give "3".
            For Each drCT As DataRow In dtCT.Rows
                Dim col As String = "T." & drCT("ID_kh_tuan")
                If Not dt.Columns.Contains(col) Then Continue For
                For Each dr As DataRow In dt.Select("ID_kh_mon = " & CInt(drCT("ID_kh_mon")))
                    dr(col) = ChuoiTiet(NzInt(drCT("So_tiet_ly_thuyet")), NzInt(drCT("So_tiet_thuc_hanh")))
                Next
            Next
            ' Marks every row Unchanged, so the filled cells do not look like user edits.
            dt.AcceptChanges()
            Return dt
        End Function

        ''' <summary>The chosen courses with their totals and their periods per week, for the periods dialog.</summary>
        Public Function ThongTinKeHoachMon(ByVal arrID_kh_mon As ArrayList) As DataTable
            ' Each ID goes through CInt, so a non-integer entry throws; the IDs are joined with
            ' commas, e.g. "12,15", and sent as one parameter.
            Dim ids As New List(Of String)
            For Each o In arrID_kh_mon
                ids.Add(CInt(o).ToString())
            Next
            Dim dt As DataTable = LibSql.Table(
                "SELECT a.ID_kh_mon, m.Ten_mon, ISNULL(m.Ly_thuyet, 0) AS Tong_so_ly_thuyet, ISNULL(m.Thuc_hanh, 0) AS Tong_so_thuc_hanh, " &
                " ISNULL(a.So_tiet_ly_thuyet, 0) AS So_tiet_ly_thuyet, ISNULL(a.So_tiet_thuc_hanh, 0) AS So_tiet_thuc_hanh " &
                "FROM BSKT_KeHoachMon a JOIN dmMonHoc m ON m.ID_mon = a.ID_mon " &
                "WHERE a.ID_kh_mon IN (SELECT ID_ FROM dbo.SplitString(@ID_kh_mons, ',')) ORDER BY m.Ten_mon", LibSql.P("@ID_kh_mons", String.Join(",", ids)))
            Dim dtKQ As New DataTable
            dtKQ.Columns.Add("STT_mon", GetType(Integer))
            dtKQ.Columns.Add("ID_kh_mon", GetType(Integer))
            dtKQ.Columns.Add("Ten_mon", GetType(String))
            dtKQ.Columns.Add("Tong_so_ly_thuyet", GetType(Integer))
            dtKQ.Columns.Add("Tong_so_thuc_hanh", GetType(Integer))
            dtKQ.Columns.Add("So_tiet_ly_thuyet", GetType(Integer))
            dtKQ.Columns.Add("So_tiet_thuc_hanh", GetType(Integer))
            ' STT_mon numbers the courses from 1 in Ten_mon order.
            Dim stt As Integer = 0
            For Each dr As DataRow In dt.Rows
                stt += 1
                Dim ID As Integer = dr("ID_kh_mon")
                Dim lt As Integer = NzInt(dr("So_tiet_ly_thuyet")), th As Integer = NzInt(dr("So_tiet_thuc_hanh"))
                ' A pending total from mSoTiet replaces the stored one.
                If mSoTiet.ContainsKey(ID) Then lt = mSoTiet(ID)(0) : th = mSoTiet(ID)(1)
                dtKQ.Rows.Add(stt, ID, dr("Ten_mon"), NzInt(dr("Tong_so_ly_thuyet")), NzInt(dr("Tong_so_thuc_hanh")), lt, th)
            Next
            Return dtKQ
        End Function

        ''' <summary>
        ''' Puts the periods of drKH (a row of the dialog's table) into week ID_kh_tuan of its course in the
        ''' grid's table, and keeps the change for LuuKeHoach.
        ''' </summary>
        Public Sub XepKeHoachThuCong_New(ByVal grc As DataTable, ByVal drKH As DataRow, ByVal ID_kh_tuan As Integer)
            KiemTraKhoa()
            Dim ID_kh_mon As Integer = drKH("ID_kh_mon")
            Dim lt As Integer = NzInt(drKH("So_tiet_ly_thuyet"))
            Dim th As Integer = NzInt(drKH("So_tiet_thuc_hanh"))
            Dim col As String = "T." & ID_kh_tuan
            ' The totals are kept even when both are zero.
            mSoTiet(ID_kh_mon) = New Integer() {lt, th}
            ' Zero theory and zero practice means the week is removed: XoaKeHoach_New records
            ' Nothing for it and clears the cell.
            If lt = 0 AndAlso th = 0 Then
                XoaKeHoach_New(grc, ID_kh_mon, ID_kh_tuan)
                Exit Sub
            End If
            ' Key "ID_kh_mon.ID_kh_tuan", e.g. course 12 in week 7 gives "12.7", which LuuKeHoach
            ' splits on the dot; a later edit of the same cell replaces the earlier one, so only
            ' the last is saved.
            mTuan(ID_kh_mon & "." & ID_kh_tuan) = New Integer() {lt, th}
            ' The grid may be Nothing or lack the week's column; the change is still kept for
            ' saving.
            If grc IsNot Nothing AndAlso grc.Columns.Contains(col) Then
                For Each dr As DataRow In grc.Select("ID_kh_mon = " & ID_kh_mon)
                    dr(col) = ChuoiTiet(lt, th)
                Next
            End If
        End Sub

        ''' <summary>Removes week ID_kh_tuan from course ID_kh_mon, in the grid's table and (on save) in the database.</summary>
        Public Sub XoaKeHoach_New(ByVal dt As DataTable, ByVal ID_kh_mon As Integer, ByVal ID_kh_tuan As Integer)
            KiemTraKhoa()
            ' Nothing makes LuuKeHoach delete the week's detail row without inserting a new one.
            mTuan(ID_kh_mon & "." & ID_kh_tuan) = Nothing
            Dim col As String = "T." & ID_kh_tuan
            If dt IsNot Nothing AndAlso dt.Columns.Contains(col) Then
                For Each dr As DataRow In dt.Select("ID_kh_mon = " & ID_kh_mon)
                    dr(col) = DBNull.Value
                Next
            End If
        End Sub

        Public Sub SetGiaoVien(ByVal ID_kh_mon As Integer, ByVal ID_cb As String, ByVal Ho_ten As String)
            ' A non-numeric ID_cb, such as an empty string, stores DBNull.
            mGiaoVien(ID_kh_mon) = If(IsNumeric(ID_cb), CObj(CInt(ID_cb)), DBNull.Value)
        End Sub

        Public Sub SetPhongHoc(ByVal ID_kh_mon As Integer, ByVal ID_phong_hoc As Integer, ByVal So_phong As String)
            mPhong(ID_kh_mon) = ID_phong_hoc
        End Sub

        ''' <summary>Writes every kept change of the plan; refused when the plan is locked.</summary>
        Public Sub LuuKeHoach()
            ' A locked plan throws here before any write, and the pending edits stay kept.
            KiemTraKhoa()
            ' Each kept week is deleted and then reinserted only when it has periods, so saving
            ' again cannot duplicate a course's week.
            For Each kv In mTuan
                Dim parts = kv.Key.Split("."c)
                Dim idMon As Integer = CInt(parts(0)), idTuan As Integer = CInt(parts(1))
                LibSql.Exec("DELETE FROM BSKT_KeHoachMonChiTiet WHERE ID_kh_mon = @ID_kh_mon AND ID_kh_tuan = @ID_kh_tuan",
                                LibSql.P("@ID_kh_mon", idMon), LibSql.P("@ID_kh_tuan", idTuan))
                If kv.Value IsNot Nothing Then
                    LibSql.Exec("INSERT INTO BSKT_KeHoachMonChiTiet (ID_kh_mon, ID_kh_tuan, So_tiet_ly_thuyet, So_tiet_thuc_hanh) VALUES (@ID_kh_mon, @ID_kh_tuan, @LT, @TH)",
                                    LibSql.P("@ID_kh_mon", idMon), LibSql.P("@ID_kh_tuan", idTuan), LibSql.P("@LT", kv.Value(0)), LibSql.P("@TH", kv.Value(1)))
                End If
            Next
            For Each kv In mSoTiet
                LibSql.Exec("UPDATE BSKT_KeHoachMon SET So_tiet_ly_thuyet = @LT, So_tiet_thuc_hanh = @TH WHERE ID_kh_mon = @ID_kh_mon",
                                LibSql.P("@LT", kv.Value(0)), LibSql.P("@TH", kv.Value(1)), LibSql.P("@ID_kh_mon", kv.Key))
            Next
            ' Teacher and room updates come after the totals; each course's value is its last Set
            ' call.
            For Each kv In mGiaoVien
                LibSql.Exec("UPDATE BSKT_KeHoachMon SET ID_cb = @ID_cb WHERE ID_kh_mon = @ID_kh_mon", LibSql.P("@ID_cb", kv.Value, SqlDbType.Int), LibSql.P("@ID_kh_mon", kv.Key))
            Next
            For Each kv In mPhong
                LibSql.Exec("UPDATE BSKT_KeHoachMon SET ID_phong = @ID_phong WHERE ID_kh_mon = @ID_kh_mon", LibSql.P("@ID_phong", kv.Value, SqlDbType.Int), LibSql.P("@ID_kh_mon", kv.Key))
            Next
            ' Reached only when every write succeeded; if one throws, the edits stay pending,
            ' including those already written.
            mTuan.Clear() : mSoTiet.Clear() : mGiaoVien.Clear() : mPhong.Clear()
        End Sub

        ''' <summary>
        ''' Opens So_lop classes (BSKT_Lop) for plan course ID_kh_mon, each with one session (BSKT_Sukiens) per
        ''' stage of its plan (weeks Tu_tuan..Den_tuan with So_tiet periods a week), not yet placed (Thu, Tiet = -1),
        ''' with the teacher and room the screen shows for the course.
        ''' Returns the number of classes opened.
        ''' </summary>
        Public Function TaoLopBSKT(ByVal ID_kh_mon As Integer, ByVal So_lop As Integer, ByVal ID_cb As Object, ByVal ID_phong As Object, ByVal Tu_tuan() As Integer, ByVal Den_tuan() As Integer, ByVal So_tiet() As Integer) As Integer
            Dim dtMon As DataTable = LibSql.Table(
                "SELECT a.ID_kh, a.ID_dot_tuyen, a.ID_mon, a.ID_chuyen_nganh, m.Ky_hieu, m.So_hoc_trinh, cn.Ma_chuyen_nganh " &
                "FROM BSKT_KeHoachMon a JOIN dmMonHoc m ON m.ID_mon = a.ID_mon LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = a.ID_chuyen_nganh " &
                "WHERE a.ID_kh_mon = @ID_kh_mon", LibSql.P("@ID_kh_mon", ID_kh_mon))
            ' An unknown course opens no class and returns 0.
            If dtMon.Rows.Count = 0 Then Return 0
            Dim drMon As DataRow = dtMon.Rows(0)
            ' A missing or non-numeric teacher or room is stored as DBNull on the class and on its
            ' sessions.
            If ID_cb Is Nothing OrElse Not IsNumeric(ID_cb) Then ID_cb = DBNull.Value
            If ID_phong Is Nothing OrElse Not IsNumeric(ID_phong) Then ID_phong = DBNull.Value
            ' The course of the round for this major (BSKT_Mon), made when the round has none yet.
            Dim pMon() As SqlParameter = {LibSql.P("@ID_dot_tuyen", drMon("ID_dot_tuyen")), LibSql.P("@ID_mon", drMon("ID_mon")), LibSql.P("@ID_chuyen_nganh", drMon("ID_chuyen_nganh"), SqlDbType.Int)}
            ' MIN takes the oldest matching round course when there are several.
            Dim oMon = LibSql.Scalar("SELECT MIN(ID_mon_bskt) FROM BSKT_Mon WHERE ID_dot_tuyen = @ID_dot_tuyen AND ID_mon = @ID_mon AND ID_chuyen_nganh = @ID_chuyen_nganh", pMon)
            If oMon Is Nothing OrElse IsDBNull(oMon) Then
                ' The new round course takes So_tin_chi from the subject's So_hoc_trinh, with
                ' Ky_dang_ky 0.
                oMon = LibSql.Scalar("INSERT INTO BSKT_Mon (ID_dot_tuyen, ID_mon, ID_chuyen_nganh, So_tin_chi, Ky_dang_ky) VALUES (@ID_dot_tuyen, @ID_mon, @ID_chuyen_nganh, @So_tin_chi, 0); SELECT SCOPE_IDENTITY()",
                                      LibSql.P("@ID_dot_tuyen", drMon("ID_dot_tuyen")), LibSql.P("@ID_mon", drMon("ID_mon")), LibSql.P("@ID_chuyen_nganh", drMon("ID_chuyen_nganh"), SqlDbType.Int), LibSql.P("@So_tin_chi", drMon("So_hoc_trinh")))
            End If
            Dim khTuan As New KeHoachTuan_BLL(CInt(drMon("ID_kh")))
            ' Counting the existing classes makes the numbering continue: with 2 classes already
            ' and So_lop 3, the new names end in -03, -04 and -05.
            Dim soCo As Integer = CInt(LibSql.Scalar("SELECT COUNT(*) FROM BSKT_Lop WHERE ID_mon_bskt = @ID_mon_bskt", LibSql.P("@ID_mon_bskt", oMon)))
            For n As Integer = 1 To So_lop
                ' The name is Ky_hieu, the major's code and the two-digit number, e.g.
                ' "Ky_hieu-Ma-03"; a major with no code leaves an empty middle part.
                Dim Ten_lop As String = drMon("Ky_hieu").ToString() & "-" & drMon("Ma_chuyen_nganh").ToString() & "-" & (soCo + n).ToString("00")
                Dim oLop = LibSql.Scalar("INSERT INTO BSKT_Lop (ID_mon_bskt, Ten_lop_hp, ID_chuyen_nganhs, ID_cb, ID_phong, Huy_lop) VALUES (@ID_mon_bskt, @Ten_lop_hp, @ID_chuyen_nganhs, @ID_cb, @ID_phong, @Huy_lop); SELECT SCOPE_IDENTITY()",
                                          LibSql.P("@ID_mon_bskt", oMon), LibSql.P("@Ten_lop_hp", Ten_lop), LibSql.P("@ID_chuyen_nganhs", drMon("ID_chuyen_nganh").ToString()),
                                          LibSql.P("@ID_cb", ID_cb, SqlDbType.Int), LibSql.P("@ID_phong", ID_phong, SqlDbType.Int), LibSql.P("@Huy_lop", False))
                ' Tu_tuan, Den_tuan and So_tiet are read in parallel by index g, one stage each,
                ' so Den_tuan and So_tiet need at least as many entries as Tu_tuan.
                For g As Integer = 0 To Tu_tuan.Length - 1
                    Dim Tu_ngay As Object = DBNull.Value, Den_ngay As Object = DBNull.Value
                    ' Week numbers become dates: the start of the Tu_tuan week and the end of the
                    ' Den_tuan week; a number matching no week of the plan leaves DBNull.
                    For i As Integer = 0 To khTuan.Count - 1
                        If khTuan.KeHoachTuan(i).Tuan_thu = Tu_tuan(g) Then Tu_ngay = khTuan.KeHoachTuan(i).Tu_ngay
                        If khTuan.KeHoachTuan(i).Tuan_thu = Den_tuan(g) Then Den_ngay = khTuan.KeHoachTuan(i).Den_ngay
                    Next
                    ' Thu and Tiet are -1, marking a session not yet placed in the timetable.
                    LibSql.Exec("INSERT INTO BSKT_Sukiens (ID_lop_bskt, Tu_tuan, Den_tuan, Tu_ngay, Den_ngay, Thu, Tiet, So_tiet, ID_cb, ID_phong) VALUES (@ID_lop_bskt, @Tu_tuan, @Den_tuan, @Tu_ngay, @Den_ngay, -1, -1, @So_tiet, @ID_cb, @ID_phong)",
                                    LibSql.P("@ID_lop_bskt", oLop), LibSql.P("@Tu_tuan", Tu_tuan(g)), LibSql.P("@Den_tuan", Den_tuan(g)), LibSql.P("@Tu_ngay", Tu_ngay, SqlDbType.DateTime), LibSql.P("@Den_ngay", Den_ngay, SqlDbType.DateTime),
                                    LibSql.P("@So_tiet", So_tiet(g)), LibSql.P("@ID_cb", ID_cb, SqlDbType.Int), LibSql.P("@ID_phong", ID_phong, SqlDbType.Int))
                Next
            Next
            ' Returns So_lop as passed; a value of 0 or less opens no class and returns that
            ' value.
            Return So_lop
        End Function

        ''' <summary>
        ''' Text of a week's cell: theory alone when practice is 0, otherwise "theory/practice".
        ''' </summary>
        Private Shared Function ChuoiTiet(ByVal lt As Integer, ByVal th As Integer) As String
            If th > 0 Then Return lt & "/" & th
            Return lt.ToString()
        End Function

        ''' <summary>
        ''' Nothing, DBNull and non-numeric values count as 0, so blank period cells add nothing.
        ''' </summary>
        Private Shared Function NzInt(ByVal o As Object) As Integer
            If o Is Nothing OrElse IsDBNull(o) OrElse Not IsNumeric(o) Then Return 0
            Return CInt(o)
        End Function
    End Class

End Namespace
