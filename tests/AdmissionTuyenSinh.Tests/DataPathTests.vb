' The data path: first-commit T-SQL texts -> lib (ESSConnect.Connect, DanhMuc_Bussines) -> the T-SQL
' stand-in (stubs/SqlServer) -> Npgsql -> PostgreSQL, one test per rule the jobs rest on.
' The texts are built as the screens build them (file:line names the screen); the rows are made here.
Imports ESSConnect

Public Class DataPathDatabase
    Implements IDisposable
    Public ReadOnly Db As New TestDatabase()
    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub
End Class

Public Class DataPathTests
    Implements IClassFixture(Of DataPathDatabase)

    Private ReadOnly mclsDM As New ESS.Bussines.DanhMuc_Bussines

    Public Sub New(fixture As DataPathDatabase)
        Connect.ConnectionString = fixture.Db.ConnectionString
    End Sub

    ' ------------------------------------------------------------------ texts from the screens

    <Fact>
    Public Sub SelectWithIsnullAndJoins_GivesZeroForMissingBonus()
        ' frmESS_PhuongAn_XetTuyenSinh.2.vb:57
        Connect.Execute("INSERT INTO TS_HS_Xettuyenhocba (ID, ID_Register, Ho_ten, ID_khu_vuc, TS_DoiTuongUuTien_ID) VALUES (101, N'HS101', N'Lê Văn A', 1, NULL)")
        Connect.Execute("INSERT INTO TS_DH_Dangky_nguyenvong (ID_HSXT_HocBa, ID_thi_sinh, Ma_nganh_1, Diem_1) VALUES (N'HS101', 101, N'7480201', 24.5)")
        Dim sSQL = "SELECT a.*,b.ID AS ID_thi_sinh,isnull(Diem_khu_vuc,0) Diem_khu_vuc,isnull(Diem_uu_tien,0) Diem_uu_tien FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_HocBa=b.ID_Register LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID  WHERE b.ID=" & 101
        Dim dt = mclsDM.LoadDanhMuc(sSQL)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(0.75, CDbl(dt.Rows(0)("Diem_khu_vuc")))
        Assert.Equal(0.0, CDbl(dt.Rows(0)("Diem_uu_tien")))
        Assert.Equal(101, CInt(dt.Rows(0)("ID_thi_sinh")))
        Assert.Equal("7480201", dt.Rows(0)("Ma_nganh_1"))
    End Sub

    <Fact>
    Public Sub IfNotExistsBeginInsertEnd_InsertsOnce()
        ' frmESS_GanMonHocThiSinh_BSKT.vb:55
        Dim strSQL As String = String.Format("IF NOT EXISTS (SELECT * FROM BSKT_ThiSinhMonHoc WHERE ID_mon = {0} AND ID_thi_sinh = {1})", 7, 201) & vbNewLine &
               "BEGIN" & vbNewLine &
               String.Format("INSERT INTO BSKT_ThiSinhMonHoc (ID_thi_sinh, ID_mon, So_tin_chi, Ly_thuyet, Thuc_hanh, UserCreate) VALUES ({0},{1},{2},{3},{4},N'{5}')", 201, 7, 3, 2, 1, "admin") & vbNewLine &
               "END"
        Assert.Equal(1, Connect.Execute(strSQL))
        Assert.Equal(0, Connect.Execute(strSQL))
        Assert.Equal(1, Q("SELECT * FROM BSKT_ThiSinhMonHoc WHERE ID_thi_sinh = 201").Rows.Count)
    End Sub

    <Fact>
    Public Sub IfNotExistsInsertElseUpdate_InsertsThenUpdates()
        ' frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa.10.vb:80 (INSERT without INTO, '' into a float column)
        Dim upsert = Function(maNganh As String, diem As String) " IF not EXISTS(SELECT ID FROM TS_DH_Dangky_nguyenvong WHERE ID_thi_sinh=" & 301 & ")  " _
                    & " BEGIN" _
                    & "     INSERT TS_DH_Dangky_nguyenvong (ID_HSXT_HocBa,Nguyen_vong_1,Ma_nganh_1,To_hop_mon_1,Diem_1,ID_thi_sinh) VALUES ('" & "HS301" & "',1,'" & maNganh & "',isnull(DBO.Get_ID_ToHop('" & "A00" & "'),0),'" & diem & "'," & 301 & ")" _
                    & "    END " _
                    & " ELSE" _
                    & "    BEGIN" _
                    & "     UPDATE TS_DH_Dangky_nguyenvong Set ID_HSXT_HocBa='" & "HS301" & "',Ma_nganh_1='" & maNganh & "',To_hop_mon_1=isnull(DBO.Get_ID_ToHop('" & "A00" & "'),0),Diem_1='" & diem & "' WHERE ID_thi_sinh=" & 301 & "" _
                    & "   END"
        Connect.Execute("INSERT INTO TS_DH_Tohopmon (ID, ID_tohopmon, To_hop_mon) VALUES (31, N'1,2,3', N'A00')")
        mclsDM.Execute(upsert("7340101", "25.5"))
        mclsDM.Execute(upsert("7480201", ""))
        Dim dt = Q("SELECT Ma_nganh_1, To_hop_mon_1, Diem_1, Nguyen_vong_1 FROM TS_DH_Dangky_nguyenvong WHERE ID_thi_sinh = 301")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("7480201", dt.Rows(0)("Ma_nganh_1"))
        Assert.Equal(31, CInt(dt.Rows(0)("To_hop_mon_1")))
        Assert.Equal(0.0, CDbl(dt.Rows(0)("Diem_1")))
        Assert.True(CBool(dt.Rows(0)("Nguyen_vong_1")))
    End Sub

    <Fact>
    Public Sub DeleteWithoutFrom_DeletesTheRow()
        ' frmESS_PhuongAn_XetTuyenSinh.2.vb:38
        Connect.Execute("INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu, ID_thi_sinh, Nguyen_vong) VALUES (41, 401, 1), (41, 402, 1)")
        Dim sSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & 41 & " AND ID_thi_sinh=" & 401
        Assert.Equal(1, mclsDM.Execute(sSQL))
        Dim dt = Q("SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu = 41")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(402, CInt(dt.Rows(0)("ID_thi_sinh")))
    End Sub

    <Fact>
    Public Sub SplitStringNumberedWithRowNumber_KeepsTheListOrder()
        ' frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa.3.vb:196: the subjects in the combination's order (3,1,2), not by ID
        Connect.Execute("INSERT INTO TS_DH_Tohopmon (ID, ID_tohopmon, To_hop_mon) VALUES (51, N'53,51,52', N'D51')")
        Connect.Execute("INSERT INTO TS_DH_MonhocTHPT (ID, Ten_mon, isMonNK) VALUES (51, N'Toán', 0), (52, N'Văn', 0), (53, N'Anh', 0)")
        Connect.Execute("INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, TS_DotTuyenSinh_ID) VALUES (501, N'HS501', N'Trần Thị B', 5)")
        Connect.Execute("INSERT INTO TS_DH_Nganhxettuyen (Ma_nganh, Ten_nganh) VALUES (N'7220201', N'Ngôn ngữ Anh')")
        Connect.Execute("INSERT INTO TS_DH_Dangky_nguyenvong (ID_thi_sinh, ID_HSXT_HocBa, Ma_nganh_1, To_hop_mon_1) VALUES (501, N'HS501', N'7220201', 51)")
        Connect.Execute("INSERT INTO TS_DH_Diemthanhphan_monhoc (ID_thi_sinh, ID_HSXT_HocBa, ID_mon, TBCM) VALUES (501, N'HS501', 51, 8.5), (501, N'HS501', 52, 7), (501, N'HS501', 53, NULL)")
        Dim maNganh = "7220201", dot = 5, idThiSinh = 501
        Dim strSQL = "" _
            & "select  a.* from " _
            & "(select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon from TS_DH_Dangky_nguyenvong a " _
            & "join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so " _
            & "join TS_DH_Nganhxettuyen c on a.Ma_nganh_1 = c.Ma_nganh " _
            & "join TS_DH_Tohopmon e on a.To_hop_mon_1 = e.ID " _
            & "join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') ) and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so " _
            & "join TS_DH_MonhocTHPT i on i.ID = f.ID_mon " _
            & "where Ma_nganh_1= N'" & maNganh & "' " _
            & "AND TS_DotTuyenSinh_ID = " & dot & " and b.ID_thi_sinh = " & idThiSinh & " ) as a " _
            & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
            & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_1=f.ID " _
            & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
            & "where TS_DotTuyenSinh_ID = " & dot & " AND Ma_nganh_1= N'" & maNganh & "' AND e.ID_thi_sinh = " & idThiSinh & "), ',')) g on g.ID_ = a.ID_mon order by g.STT"
        Dim dt = mclsDM.LoadDanhMuc(strSQL)
        Assert.Equal({53, 51, 52}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ID_mon"))).ToArray())
        Assert.Equal({0.0, 8.5, 7.0}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r("TBCM"))).ToArray())
        Assert.Equal("TBCM", dt.Columns(2).ColumnName)
    End Sub

    <Fact>
    Public Sub InsertSelectThenSelectIdentity_ReturnsTheNewKey()
        ' frmESS_ToChucThi_PhanPhong_BSKT.2.vb:247 and :254
        Connect.Execute("INSERT INTO BSKT_DotThi_DuKienMoPhong (ID_dot_tuyen, Dot_thi, ID_mon, [Group], ID_hinh_thuc_thi) VALUES (6, 1, 61, 2, 1)")
        Connect.Execute("INSERT INTO BSKT_DotThi_Mon (ID_dot_tuyen, Dot_thi, ID_mon, [Group], So_tin_chi) VALUES (6, 1, 61, 2, 3)")
        Connect.Execute("INSERT INTO BSKT_DotThi_Phong (ID_dot_tuyen, Dot_thi, ID_mon, [Group], ID_phong, Si_so, Ten_phong) VALUES (6, 1, 61, 2, 1, 30, N'P 101')")
        Dim ID_dot_tuyen = 6, Dot_thi = 1, ID_mon = 61, Group = 2
        Dim sSQLInsert As String = "INSERT INTO dbo.BSKT_ToChucThi ( ID_dot_tuyen, Dot_thi, ID_mon, So_tin_chi , ID_hinh_thuc_thi ) 
SELECT a.ID_dot_tuyen, a.Dot_thi, a.ID_mon, b.So_tin_chi, a.ID_hinh_thuc_thi  FROM BSKT_DotThi_DuKienMoPhong a 
JOIN BSKT_DotThi_Mon b ON a.ID_dot_tuyen = b.ID_dot_tuyen AND a.Dot_thi = b.Dot_thi AND a.ID_mon = b.ID_mon AND a.[Group] = b.[Group]
WHERE a.ID_dot_tuyen = " & ID_dot_tuyen & " And a.Dot_thi = " & Dot_thi & " And a.ID_mon = '" & ID_mon & "' AND a.[Group] = " & Group & "
 Select @@IDENTITY"
        Dim ID_thi As Integer = Connect.ExecuteScalar(sSQLInsert)
        Dim dt = Q("SELECT ID_thi, So_tin_chi FROM BSKT_ToChucThi WHERE ID_mon = 61")
        Assert.Equal(CInt(dt.Rows(0)("ID_thi")), ID_thi)
        Assert.Equal(3, CInt(dt.Rows(0)("So_tin_chi")))
        Dim idPhong = Q("SELECT ID_dot_thi_phong FROM BSKT_DotThi_Phong WHERE ID_mon = 61").Rows(0)(0)
        sSQLInsert = "INSERT INTO dbo.BSKT_ToChucThi_PhongThi (ID_phong,So_thi_sinh,Ten_phong,ID_thi,ID_dot_thi_phong, Ngay_thi, Gio_bat_dau_code, Gio_ket_thuc_code, ID_can_bo_coi_thi1, ID_can_bo_coi_thi2 ) 
SELECT ID_phong, Si_so, Ten_phong, " & ID_thi & ",ID_dot_thi_phong, Ngay_thi, Gio_bat_dau_code, Gio_ket_thuc_code, ID_can_bo_coi_thi1, ID_can_bo_coi_thi2 FROM dbo.BSKT_DotThi_Phong WHERE ID_dot_thi_phong =" & idPhong & vbCrLf & "SELECT @@IDENTITY"
        Dim ID_phongthi As Integer = Connect.ExecuteScalar(sSQLInsert)
        Assert.Equal(CInt(Q("SELECT ID_phong_thi FROM BSKT_ToChucThi_PhongThi WHERE ID_thi = " & ID_thi).Rows(0)(0)), ID_phongthi)
    End Sub

    <Fact>
    Public Sub ConvertBitZeroChon_IsABooleanColumnSpelledAsTheQuery()
        ' frmESS_ChonChuyenNganh.vb:39
        Connect.Execute("INSERT INTO dmChuyenNganh (ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh) VALUES (71, N'Kế toán', N'KT'), (72, N'Công nghệ thông tin', N'CNTT')")
        Dim sSQL = "Select Convert(BIT,0) Chon, ID_chuyen_nganh,Chuyen_nganh , Ma_chuyen_nganh " &
            "FROM dmChuyenNganh ORDER BY Ma_chuyen_nganh"
        Dim dt = mclsDM.LoadDanhMuc(sSQL)
        Assert.Equal({"Chon", "ID_chuyen_nganh", "Chuyen_nganh", "Ma_chuyen_nganh"}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
        Assert.Equal(GetType(Boolean), dt.Columns("Chon").DataType)
        Assert.False(CBool(dt.Rows(0)("Chon")))
        Assert.Equal("CNTT", dt.Rows(0)("Ma_chuyen_nganh"))
    End Sub

    <Fact>
    Public Sub IfExistsSelectOneElseSelectZero_GivesTheBranchRow()
        ' frmESS_ToChucThi_PhanPhong_BSKT.2.vb:147
        Connect.Execute("INSERT INTO BSKT_DotThi_ThiSinh (ID_dot_thi_phong, ID_thi_sinh, SBD) VALUES (81, 1, N'BS001')")
        Dim check = Function(sbd As String) Connect.SelectTable(" IF EXISTS(SELECT ID FROM BSKT_DotThi_ThiSinh WHERE SBD = N'" & sbd & "' AND ID_dot_thi_phong IN (" & "81,82" & ") AND ID_dot_thi_phong NOT IN (" & "82" & ")) 
      BEGIN 
          SELECT 1 
      END 
      ELSE 
      BEGIN 
          SELECT 0 
      END").Rows(0)(0)
        Assert.Equal(1, CInt(check("bs001")))
        Assert.Equal(0, CInt(check("BS002")))
    End Sub

    <Fact>
    Public Sub IfExpressionBeginTwoUpdatesEnd_RunsBothOrNone()
        ' frmKeHoachMonChiTiet.vb:35: two statements with no ';' between them, under IF <number> > 0
        Connect.Execute("INSERT INTO BSKT_Lop (ID_lop_bskt, Ten_lop_hp) VALUES (181, N'L181')")
        Connect.Execute("INSERT INTO BSKT_Sukiens (ID, ID_lop_bskt) VALUES (181, 181), (182, 181)")
        Dim assign = Function(_id_gv As Integer, _id_lop_bskt As Integer) Connect.Execute(" IF " & _id_gv & " > 0 " _
                                & " BEGIN " _
                                & "     UPDATE BSKT_Sukiens SET ID_cb = " & _id_gv & " WHERE ID_lop_bskt = " & _id_lop_bskt _
                                & "     UPDATE BSKT_Lop SET ID_cb = " & _id_gv & " WHERE ID_lop_bskt = " & _id_lop_bskt _
                                & " END ")
        Assert.Equal(3, assign(5, 181))
        Assert.Equal(0, assign(0, 181))
        Assert.Equal(5, CInt(Q("SELECT ID_cb FROM BSKT_Lop WHERE ID_lop_bskt = 181").Rows(0)(0)))
        Assert.Equal(2, Q("SELECT * FROM BSKT_Sukiens WHERE ID_cb = 5 AND ID_lop_bskt = 181").Rows.Count)
    End Sub

    ' ------------------------------------------------------------------ rules

    <Fact>
    Public Sub TopAndOrderBy_NullsSortLowest()
        ' frmESS_TraLog.vb:26 (TOP n); SQL Server puts NULLs lowest: last in DESC, first in ASC
        Connect.Execute("INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu, ID_thi_sinh, Tong_diem) VALUES (91, 1, 20), (91, 2, NULL), (91, 3, 25)")
        Dim desc = Q("SELECT TOP 3 ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu = 91 ORDER BY Tong_Diem DESC")
        Assert.Equal({3, 1, 2}, desc.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
        Dim asc = Q("SELECT TOP 2 ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu = 91 ORDER BY Tong_diem")
        Assert.Equal({2, 1}, asc.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub TextComparesWithoutRegardToCase()
        Connect.Execute("INSERT INTO TS_DH_Nganhxettuyen (Ma_nganh, Ten_nganh) VALUES (N'QTKD01', N'Quản trị kinh doanh')")
        Assert.Equal(1, Q("SELECT * FROM TS_DH_Nganhxettuyen WHERE Ma_nganh = N'qtkd01'").Rows.Count)
        Assert.Equal(1, Q("SELECT * FROM TS_DH_Nganhxettuyen WHERE Ten_nganh LIKE N'%KINH DOANH%'").Rows.Count)
    End Sub

    <Fact>
    Public Sub SelectStar_GivesTheSchemaSpellingAndBracketedGroup()
        Connect.Execute("INSERT INTO BSKT_DotThi_Phong (ID_dot_tuyen, Dot_thi, ID_mon, [Group], Ten_phong) VALUES (10, 1, 101, 3, N'P 1')")
        Dim dt = Connect.SelectTable("SELECT * FROM BSKT_DotThi_Phong WHERE ID_dot_tuyen = " & 10 & " AND Dot_thi = " & 1 & " And ID_mon = '" & 101 & "' AND [Group] = " & 3)
        Assert.Equal(1, dt.Rows.Count)
        Assert.True(dt.Columns.Cast(Of DataColumn).Any(Function(c) c.ColumnName = "ID_dot_thi_phong"))
        Assert.True(dt.Columns.Cast(Of DataColumn).Any(Function(c) c.ColumnName = "Group"))
        Assert.Equal(3, CInt(dt.Rows(0)("Group")))
    End Sub

    <Fact>
    Public Sub BitColumnsComparedAndSetWithZeroOne_ReadBackBoolean()
        ' frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan.3.vb:26 style: Lock=0 / SET Lock=1 / VALUES (..,0,..)
        Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (ID_chi_tieu, Ma_nganh, Chi_tieu, Lock, Fix_MonUuTien) VALUES (111, N'X', 10, 0, NULL)")
        Assert.Equal(1, Connect.Execute("UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Lock=1 WHERE Lock=0 AND ID_chi_tieu=111"))
        Dim dt = Q("SELECT Lock, isnuLL(Fix_MonUuTien,0) Fix_MonUuTien FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE ID_chi_tieu=111 AND isnull(Fix_MonUuTien,0)=0")
        Assert.Equal(GetType(Boolean), dt.Columns("Lock").DataType)
        Assert.True(CBool(dt.Rows(0)("Lock")))
        Assert.False(CBool(dt.Rows(0)("Fix_MonUuTien")))
    End Sub

    <Fact>
    Public Sub PlusJoinsTextAndConvertNvarchar()
        ' frmESS_PhuongAn_XetTuyenSinh.3.vb:150 style; NULL + text is NULL as in SQL Server
        Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (ID_chi_tieu, Ma_nganh, Chi_tieu, So_thi_sinh_trung_tuyen) VALUES (121, N'Y', 50, 12), (122, NULL, 5, 1)")
        Dim dt = Q("SELECT ID_chi_tieu, convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS Ty_le, Ma_nganh + N' ngành' AS Ten FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE ID_chi_tieu IN (121,122) ORDER BY ID_chi_tieu")
        Assert.Equal("12/50", dt.Rows(0)("Ty_le"))
        Assert.Equal("Y ngành", dt.Rows(0)("Ten"))
        Assert.Equal(DBNull.Value, dt.Rows(1)("Ten"))
    End Sub

    <Fact>
    Public Sub UpdateFromJoin_UpdatesTheTargetRows()
        ' frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa.7.vb:44, less its "AND b.Phuong_an=" term (the schema keeps Phuong_an out of the applicant tables)
        Connect.Execute("INSERT INTO DM_Tinh (ID_tinh, Ma_tinh, Ten_tinh) VALUES (131, N'13', N'Tỉnh Mười Ba')")
        Connect.Execute("INSERT INTO DM_TruongTHPT (Ma_truong, Ten_truong) VALUES (N'013', N'THPT Số 13')")
        Connect.Execute("INSERT INTO STU_HoSoSinhVien (ID_sv, Ma_ho_so, ID_dot_tuyen_sinh, ID_hinh_thuc_tuyen_sinh, Ma_tinh_HKTT) VALUES (131, N'HS131', 13, 2, N'13')")
        Connect.Execute("INSERT INTO TS_HS_Xettuyenhocba (ID, ID_Register, ID_dot_tuyensinh, Ho_ten, CMND, Ma_truong_lop_12, NamTotNghiep_THPT) VALUES (131, N'HS131', 13, N'Phạm Văn C', N'0123', N'013', 2024)")
        Dim strSQL = "UPDATE STU_HoSoSinhVien SET STU_HoSoSinhVien.ID_tinh_ns = DBO.Get_ID_Tinh(Ma_tinh_HKTT) ,STU_HoSoSinhVien.TruongTHPT = DBO.Get_Ten_truong(Ma_truong_lop_12) ,STU_HoSoSinhVien.ID_tinh_tt = b.ID_tinh_thuongtru ,STU_HoSoSinhVien.ID_huyen_tt =  b.ID_huyen_thuongtru," _
            & "STU_HoSoSinhVien.ID_gioi_tinh = b.ID_gioi_tinh ,STU_HoSoSinhVien.ID_dan_toc = b.ID_dan_toc,STU_HoSoSinhVien.CMND = b.CMND, STU_HoSoSinhVien.Dienthoai_canhan = b.Dien_thoai_di_dong ,STU_HoSoSinhVien.Ho_ten = b.Ho_ten ,STU_HoSoSinhVien.Ngay_sinh = b.Ngay_sinh " _
            & ",STU_HoSoSinhVien.Email = b.Email,STU_HoSoSinhVien.Dia_chi_tt = b.Dia_chi_thuong_tru, STU_HoSoSinhVien.Dia_chi_bao_tin = b.Dia_chi_bao_tin, STU_HoSoSinhVien.ID_khu_vuc_TS = b.ID_khu_vuc, STU_HoSoSinhVien.Nam_tot_nghiep = b.Namtotnghiep_THPT " _
            & "From STU_HoSoSinhVien a JOIN TS_HS_Xettuyenhocba b ON a.Ma_ho_so = b.ID_Register AND a.ID_dot_tuyen_sinh=b.ID_dot_tuyensinh AND ID_hinh_thuc_tuyen_sinh=" & 2 & "  AND b.ID_Register =N'" & "HS131" & "' AND ID_dot_tuyen_sinh=" & 13
        Assert.Equal(1, mclsDM.Execute(strSQL))
        Dim dt = Q("SELECT Ho_ten, CMND, ID_tinh_ns, TruongTHPT, Nam_tot_nghiep FROM STU_HoSoSinhVien WHERE ID_sv = 131")
        Assert.Equal("Phạm Văn C", dt.Rows(0)("Ho_ten"))
        Assert.Equal(131, CInt(dt.Rows(0)("ID_tinh_ns")))
        Assert.Equal("THPT Số 13", dt.Rows(0)("TruongTHPT"))
        Assert.Equal(2024, CInt(dt.Rows(0)("Nam_tot_nghiep")))
    End Sub

    <Fact>
    Public Sub IifDatediffAndTimeCodes()
        ' frmESS_ToChucThi_PhanPhong_BSKT.3.vb:94-95
        Connect.Execute("INSERT INTO BSKT_DotThi_Phong (ID_dot_thi_phong, ID_dot_tuyen, ID_mon, Gio_bat_dau_code, Gio_ket_thuc_code) VALUES (141, 14, 141, N'073000', N'090000')")
        Dim dt = Q("SELECT IIF(a.ID_mon > 0, a.ID_mon, 0) So, DATEDIFF(MINUTE,dbo.ConvertToTimeSpan(Gio_bat_dau_code) , dbo.ConvertToTimeSpan(Gio_ket_thuc_code)) Thoi_gian_lam_bai, " &
                   "CONCAT(dbo.FormatTimeSpanString(Gio_bat_dau_code),' - ',dbo.FormatTimeSpanString(Gio_ket_thuc_code)) Gio_thi, dbo.ConvertToTimeSpan(a.Gio_bat_dau_code) Gio_bat_dau_code FROM dbo.BSKT_DotThi_Phong a WHERE a.ID_dot_thi_phong = 141")
        Assert.Equal(141, CInt(dt.Rows(0)("So")))
        Assert.Equal(90, CInt(dt.Rows(0)("Thoi_gian_lam_bai")))
        Assert.Equal("07:30 - 09:00", dt.Rows(0)("Gio_thi"))
        Assert.Equal(New TimeSpan(7, 30, 0), dt.Rows(0)("Gio_bat_dau_code"))
    End Sub

    <Fact>
    Public Sub ConvertDateStyle103_GivesDayMonthYear()
        ' frmXepThoiKhoaBieu.vb:132
        Connect.Execute("INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, Ten_dot, Tu_ngay, Den_ngay) VALUES (151, N'Đợt 1', '2024-07-05', '2024-08-20')")
        Dim dt = Q("SELECT CONCAT(N'Đợt:', a.Ten_dot, N' Ngày:', CONVERT(NVARCHAR(10), a.Tu_ngay, 103), ' - ', CONVERT(NVARCHAR(10), a.Den_ngay, 103)) AS Hien_thi FROM TS_DotTuyenSinh a WHERE ID_dot_tuyen = 151")
        Assert.Equal("Đợt:Đợt 1 Ngày:05/07/2024 - 20/08/2024", dt.Rows(0)("Hien_thi"))
    End Sub

    <Fact>
    Public Sub EmptyStringWrittenIntoANumber_IsZero()
        Connect.Execute("INSERT INTO BSKT_DotThi_ThiSinh (ID_dot_thi_phong, ID_thi_sinh, SBD) VALUES (161,'','S161')")
        Connect.Execute("UPDATE BSKT_DotThi_ThiSinh SET ID_thi_sinh = '' WHERE ID_dot_thi_phong = 161")
        Assert.Equal(0, CInt(Q("SELECT ID_thi_sinh FROM BSKT_DotThi_ThiSinh WHERE ID_dot_thi_phong = 161").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub IsnullOfTextLookupWithZero_GivesTextZero()
        ' frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa.10.vb:62
        Connect.Execute("INSERT INTO DM_Tinh (Ma_tinh, Ten_tinh) VALUES (N'01', N'Hà Nội')")
        Dim dt = Q("SELECT isnull(DBO.Get_Ma_Tinh(N'hà nội'),0) A, isnull(DBO.Get_Ma_Tinh(N'Không có'),0) B, isnull(DBO.GET_ID_KV_TuMaKhuVuc(N'kv2-nt'),0) C, isnull(DBO.GET_Diem_DoiTuong_TuKyHieu(N'06'),0) D")
        Assert.Equal("01", dt.Rows(0)("A"))
        Assert.Equal("0", dt.Rows(0)("B"))
        Assert.Equal(2, CInt(dt.Rows(0)("C")))
        Assert.Equal(1.0, CDbl(dt.Rows(0)("D")))
    End Sub

    <Fact>
    Public Sub StoredProceduresThroughSelectTableSP()
        ' frmKeHoachMonChiTietList_New.2.vb:53 and :92-94
        Connect.Execute("INSERT INTO PLAN_GiaoVien (ID_cb, Ma_cb, Ho_ten, ID_bm) VALUES (171, N'GV171', N'Đỗ Văn D', 3)")
        Connect.Execute("INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, ID_he, Ten_dot) VALUES (172, 1, N'Đợt BSKT')")
        Connect.Execute("INSERT INTO BSKT_Mon (ID_mon_bskt, ID_dot_tuyen, ID_mon, ID_chuyen_nganh) VALUES (173, 172, 17, 71)")
        Connect.Execute("INSERT INTO BSKT_Lop (ID_lop_bskt, ID_mon_bskt, Ten_lop_hp, ID_chuyen_nganhs) VALUES (174, 173, N'Lớp 1', N'71,72')")
        Dim gv = Connect.SelectTableSP("PLAN_GiaoVien_SelectAll")
        Assert.Equal("Đỗ Văn D", gv.Select("ID_cb = 171")(0)("Ho_ten"))
        Assert.True(gv.Columns.Contains("ID_bm"))
        Dim mParam(0) As SqlClient.SqlParameter
        mParam(0) = New SqlClient.SqlParameter("@ID_dot_tuyen", 172)
        Dim lop = Connect.SelectTableSP("BSKT_Lop_Load_TongHop_ByDot", mParam)
        Dim arr = lop.Select("ID_mon=17 AND ID_he = 1 AND ID_chuyen_nganhs LIKE '%71%'")
        Assert.Equal(1, arr.Length)
        Assert.Equal("Lớp 1", arr(0)("Ten_lop_bskt"))
    End Sub

    <Fact>
    Public Sub ParameterisedSelect_LoadsTheSignedInUser()
        Dim dt = Connect.SelectTable("SELECT UserID, UserName, FullName, ID_dv FROM SYS_NguoiDung WHERE UserName = @UserName",
                                     New SqlClient.SqlParameter("@UserName", "admin"))
        Assert.Equal("Quản trị hệ thống", dt.Rows(0)("FullName"))
        Dim quyen = Connect.SelectTable("SELECT Them, Sua, Xoa FROM SYS_NguoiDung_Quyen WHERE UserID = @UserID AND ID_chuc_nang = 0",
                                        New SqlClient.SqlParameter("@UserID", dt.Rows(0)("UserID")))
        Assert.True(CBool(quyen.Rows(0)("Them")) AndAlso CBool(quyen.Rows(0)("Sua")) AndAlso CBool(quyen.Rows(0)("Xoa")))
    End Sub

    <Fact>
    Public Sub TelvilioNameHoldsTheEssClass()
        ' frmTS_ToChucThiTheoMonThi_DongTui_ThuCong.vb:99 types it TELVILIO, .2.vb makes it with the ESS name
        Dim clsDM As TELVILIO.Bussines.DanhMuc_Bussines = New ESS.Bussines.DanhMuc_Bussines
        Assert.Equal(4, clsDM.DanhMuc_Load("SELECT * FROM STU_KhuVuc").Rows.Count)
        Assert.Equal(4, New TELVILIO.Bussines.DanhMuc_Bussines().LoadDanhMuc("SELECT * FROM STU_KhuVuc").Rows.Count)
    End Sub
End Class
