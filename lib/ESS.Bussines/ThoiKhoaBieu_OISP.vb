' Stands in for the maker's ThoiKhoaBieu_OISP: the timetable (sessions, BSKT_Sukiens) of the BSKT classes of
' one admission round, with only the members the program calls. Session edits are kept until SaveChanges.
Namespace ESS.Bussines

    Public Class ThoiKhoaBieu_OISP
        Private mID_dot_tuyen As Integer
        Private mTuan_thu As Integer
        Private mSuKien As New Dictionary(Of Integer, Object())

        Public Property Ngay_bat_dau_tuan As Date
        Public Property Ngay_ket_thuc_tuan As Date

        ''' <summary>The timetable of round ID_dot_tuyen for week Tuan_thu (0: every week).</summary>
        Public Sub New(ByVal ID_dot_tuyen As Integer, ByVal Tuan_thu As Integer)
            mID_dot_tuyen = ID_dot_tuyen
            mTuan_thu = Tuan_thu
        End Sub

        ''' <summary>The timetable of round ID_dot_tuyen over every week (the list scheduler picks its week).</summary>
        Public Sub New(ByVal ID_dot_tuyen As Integer, ByVal TatCaTuan As Boolean)
            mID_dot_tuyen = ID_dot_tuyen
            mTuan_thu = 0
        End Sub

        Public ReadOnly Property ID_dot_tuyen As Integer
            Get
                Return mID_dot_tuyen
            End Get
        End Property

        ''' <summary>
        ''' The round's sessions of classes not cancelled, for week Tuan_thu (0: every week) and the majors in
        ''' ID_chuyen_nganhs ("0": every major). Thu and Tiet are -1 for a session not yet placed.
        ''' </summary>
        Public Function LoadSuKien(ByVal Tuan_thu As Integer, ByVal ID_chuyen_nganhs As String) As DataTable
            Dim ID_cn As Integer = If(IsNumeric(ID_chuyen_nganhs), CInt(ID_chuyen_nganhs), 0)
            Return LibSql.Table(
                "SELECT a.ID, a.ID_lop_bskt, b.Ten_lop_hp AS Ten_lop_bskt, d.Ky_hieu, d.Ten_mon, c.So_tin_chi, b.ID_chuyen_nganhs, " &
                " a.Tu_tuan, a.Den_tuan, a.Tu_ngay, a.Den_ngay, ISNULL(a.Thu, -1) AS Thu, ISNULL(a.Tiet, -1) AS Tiet, ISNULL(a.So_tiet, 0) AS So_tiet, " &
                " a.ID_phong, f.So_phong, a.ID_cb, e.Ho_ten " &
                "FROM BSKT_Sukiens a JOIN BSKT_Lop b ON b.ID_lop_bskt = a.ID_lop_bskt " &
                " JOIN BSKT_Mon c ON c.ID_mon_bskt = b.ID_mon_bskt JOIN dmMonHoc d ON d.ID_mon = c.ID_mon " &
                " LEFT JOIN PLAN_GiaoVien e ON e.ID_cb = a.ID_cb LEFT JOIN dmPhongHoc f ON f.ID_phong = a.ID_phong " &
                "WHERE c.ID_dot_tuyen = @ID_dot_tuyen AND b.Huy_lop = 0 " &
                " AND (@Tuan_thu = 0 OR (a.Tu_tuan <= @Tuan_thu AND a.Den_tuan >= @Tuan_thu)) " &
                " AND (@ID_cn = 0 OR ',' + b.ID_chuyen_nganhs + ',' LIKE '%,' + CAST(@ID_cn AS VARCHAR(20)) + ',%') " &
                "ORDER BY d.Ten_mon, b.Ten_lop_hp, a.ID_lop_bskt, a.Tu_ngay, a.Thu, a.Tiet",
                LibSql.P("@ID_dot_tuyen", mID_dot_tuyen), LibSql.P("@Tuan_thu", Tuan_thu), LibSql.P("@ID_cn", ID_cn))
        End Function

        ''' <summary>
        ''' The timetable list: one row per session with the class's running number STT, its dates, day,
        ''' periods, room and teacher as text.
        ''' </summary>
        Public Function LoadThoiKhoaBieu_List(ByVal ID_chuyen_nganhs As String) As DataTable
            Dim dt As DataTable = LoadSuKien(mTuan_thu, ID_chuyen_nganhs)
            dt.Columns.Add("STT", GetType(Integer))
            dt.Columns.Add("Thoi_gian", GetType(String))
            dt.Columns.Add("Ngay_hoc", GetType(String))
            dt.Columns.Add("Tiet_hoc", GetType(String))
            dt.Columns.Add("Phong", GetType(String))
            Dim stt As Integer = 0
            Dim ID_lop As Integer = 0
            For Each dr As DataRow In dt.Rows
                If stt = 0 OrElse CInt(dr("ID_lop_bskt")) <> ID_lop Then
                    stt += 1
                    ID_lop = dr("ID_lop_bskt")
                End If
                dr("STT") = stt
                dr("Thoi_gian") = NgayText(dr("Tu_ngay")) & " - " & NgayText(dr("Den_ngay"))
                dr("Ngay_hoc") = ThuText(CInt(dr("Thu")))
                Dim tiet As Integer = dr("Tiet"), soTiet As Integer = dr("So_tiet")
                dr("Tiet_hoc") = If(tiet < 0, "", If(soTiet > 1, (tiet + 1) & " - " & (tiet + soTiet), (tiet + 1).ToString()))
                dr("Phong") = dr("So_phong").ToString()
            Next
            ' The list shows day and periods as text under the names the grid's columns read.
            dt.Columns.Remove("Thu") : dt.Columns("Ngay_hoc").ColumnName = "Thu"
            dt.Columns("Tiet").ColumnName = "Tiet_so" : dt.Columns("Tiet_hoc").ColumnName = "Tiet"
            dt.AcceptChanges()
            Return dt
        End Function

        ''' <summary>Keeps a session's day, first period (0-based), room and teacher for SaveChanges.</summary>
        Public Sub SetSuKien(ByVal ID As Integer, ByVal Thu As Integer, ByVal Tiet As Integer, ByVal ID_phong As Object, ByVal ID_cb As Object)
            mSuKien(ID) = New Object() {Thu, Tiet, If(ID_phong, DBNull.Value), If(ID_cb, DBNull.Value)}
        End Sub

        Public ReadOnly Property CoThayDoi As Boolean
            Get
                Return mSuKien.Count > 0
            End Get
        End Property

        ''' <summary>Writes the kept session changes (Nam_hoc is the year the screen shows; sessions are keyed by their ID).</summary>
        Public Sub SaveChanges(ByVal Nam_hoc As String)
            For Each kv In mSuKien
                LibSql.Exec("UPDATE BSKT_Sukiens SET Thu = @Thu, Tiet = @Tiet, ID_phong = @ID_phong, ID_cb = @ID_cb WHERE ID = @ID",
                                LibSql.P("@Thu", kv.Value(0)), LibSql.P("@Tiet", kv.Value(1)), LibSql.P("@ID_phong", kv.Value(2), SqlDbType.Int), LibSql.P("@ID_cb", kv.Value(3), SqlDbType.Int), LibSql.P("@ID", kv.Key))
            Next
            mSuKien.Clear()
        End Sub

        ''' <summary>Day 0..6 as the timetable names it (0 is Monday), "" for a session not placed.</summary>
        Public Shared Function ThuText(ByVal Thu As Integer) As String
            If Thu < 0 OrElse Thu > 6 Then Return ""
            If Thu = 6 Then Return "Chủ nhật"
            Return "Thứ " & (Thu + 2)
        End Function

        Private Shared Function NgayText(ByVal o As Object) As String
            If o Is Nothing OrElse IsDBNull(o) Then Return ""
            Return CDate(o).ToString("dd/MM/yyyy")
        End Function
    End Class

End Namespace
