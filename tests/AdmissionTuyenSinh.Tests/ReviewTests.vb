' The admission review screen frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa, with the
' decision-text dialog frmESS_QuyetDinh and the priority-subject dialog
' frmESS_TuyenSinh_ThietLapMonUuTien: one test per job through the form as the main window opens it,
' then the rules the jobs rest on. Each test has a fresh database holding round 1 of 2024 (types 5, 6,
' 7 and 18), majors QTKD and CNTT, and these candidates:
'   school records (type 6), area bonus KV1 0.75 / KV2 0.25 / KV3 0:
'     HB001 An    NV1 QTKD 23.5 + 0.75 = 24.25, NV2 CNTT 23.5          Toán 8.5
'     HB002 Bình  NV1 QTKD 22,  NV2 CNTT 22.5                           Toán 7
'     HB003 Cường NV1 QTKD 20,  NV2 CNTT 20, NV3 CNTT (D01) 21          Toán 6.5
'     HB004 Dung  NV1 CNTT 23 + 0.25 = 23.25                            Toán 8
'     HB005 Em    NV1 QTKD 24.5, NV2 CNTT 22.5                          Toán 7
'   grade 12 "Khá" (type 5, weighted A00 subjects, bonus x 4/3): NK001 8+7+6 = 21 + 1.0, NK002 5+5+5
'   non-regular (type 7, source 3): PC001 mark 7.5, PC002 4-point mark 3.0, PC003 6.0 / 2.2
Imports System.IO
Imports System.Reflection
Imports ESSConnect
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

''' <summary>
''' Each test starts from the rows the constructor writes from Seed. mForm holds the screen that
''' OpenScreen opened, and ChooseType, Majors, Major, SaveCutoffs and OpenWorkbook all act on it, so
''' each of them needs OpenScreen first. Admitted and Count read the database rather than the form,
''' so assertions check what a run stored for plan 1 of round 1.
''' </summary>
Public Class ReviewTests
    Inherits FormTest

    ''' <summary>
    ''' Major codes as stored in Ma_nganh and in dmChuyenNganh.Ma_chuyen_nganh. QTKD maps to
    ''' ID_chuyen_nganh 1 and CNTT to 2, which the enrolment tests rely on.
    ''' </summary>
    Private Const QTKD As String = "7340101"
    Private Const CNTT As String = "7480201"

    ''' <summary>
    ''' Replaced on every OpenScreen call and Nothing until then, so the form helpers throw a null
    ''' reference if they are used first.
    ''' </summary>
    Private mForm As frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa

    ''' <summary>
    ''' One script with explicit keys. The closing setval calls move each serial sequence past the
    ''' seeded IDs (to 10 or 100), so rows the screen inserts without an ID cannot collide with
    ''' them. ID_khu_vuc 1, 3 and 4 carry the 0.75, 0.25 and 0 area bonuses. Only group row 1 (A00)
    ''' has subject weights, and no Diem_Mon_UuTien1 is seeded, so a Toán minimum exists only where
    ''' a test sets one.
    ''' </summary>
    Private Const Seed As String = "set search_path = dbo;
insert into TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, Ten_dot, Type, ID_he) values (1, 2024, 'Đợt 1 - 2024', 1, 1);
insert into TS_HinhThuc_TuyenSinh (ID_hinh_thuc_tuyen_sinh, Ten_hinh_thuc) values
 (5, 'Xét học lực lớp 12 loại Khá'), (6, 'Xét học bạ lớp 12'), (7, 'Phi chính quy'), (18, 'Xét điểm thi THPT QG');
insert into TS_HinhThuc_TuyenSinh_DotTuyen (ID_dot_tuyen, ID_hinh_thuc_tuyen_sinh) values (1, 5), (1, 6), (1, 7), (1, 18);
insert into TS_DH_Nganhxettuyen (Ma_nganh, Group_tohopmon, Ten_nganh) values ('7340101', 1, 'Quản trị kinh doanh'), ('7480201', 1, 'Công nghệ thông tin');
insert into TS_NganhXetTuyen_TheoLoaiXet (ID_hinh_thuc_tuyen_sinh, Ma_nganh) values
 (5, '7340101'), (5, '7480201'), (6, '7340101'), (6, '7480201'), (7, '7340101'), (7, '7480201'), (18, '7340101'), (18, '7480201');
insert into dmChuyenNganh (ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh) values (1, 'Quản trị kinh doanh', '7340101'), (2, 'Công nghệ thông tin', '7480201');
insert into TS_DH_MonhocTHPT (ID, Ten_mon, isMonNK, He_so) values (1, 'Toán', false, 1), (2, 'Vật lý', false, 1), (3, 'Hóa học', false, 1), (4, 'Ngữ văn', false, 1), (5, 'Tiếng Anh', false, 1);
insert into TS_DH_Tohopmon (ID, ID_tohopmon, To_hop_mon) values (1, '1,2,3', 'A00'), (2, '1,4,5', 'D01');
insert into TS_DH_GroupTohopmon (ID, Group_tohopmon, ID_tohopmon, IdMonChinh, IdMonChinh2) values (1, 1, 1, 1, null), (2, 1, 2, 5, null);
insert into TS_DH_GroupTohopmon_HeSoMon (ID_he_so_mon, TS_DH_GroupToHopMon_ID, ID_mon, He_so) values (1, 1, 1, 1), (2, 1, 2, 1), (3, 1, 3, 1);
insert into TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, Ngay_sinh, CMND, ID_gioi_tinh, TS_DotTuyenSinh_ID, Theo_THPT, ID_khu_vuc) values
 (1, 'HB001', 'Nguyễn Văn An', '2006-01-15', '001206000001', 0, 1, false, 1),
 (2, 'HB002', 'Trần Thị Bình', '2006-02-20', '001206000002', 1, 1, false, 4),
 (3, 'HB003', 'Lê Văn Cường', '2006-03-25', '001206000003', 0, 1, false, 4),
 (4, 'HB004', 'Phạm Thị Dung', '2006-04-30', '001206000004', 1, 1, false, 3),
 (5, 'HB005', 'Hoàng Văn Em', '2006-05-05', '001206000005', 0, 1, false, 4),
 (6, 'NK001', 'Đỗ Thị Giang', '2006-06-06', '001206000006', 1, 1, false, 1),
 (7, 'NK002', 'Vũ Văn Hải', '2006-07-07', '001206000007', 0, 1, false, 4),
 (8, 'PC001', 'Bùi Thị Hoa', '2000-08-08', '001200000008', 1, 1, false, 4),
 (9, 'PC002', 'Ngô Văn Khánh', '2000-09-09', '001200000009', 0, 1, false, 4),
 (10, 'PC003', 'Đặng Thị Lan', '2000-10-10', '001200000010', 1, 1, false, 4);
insert into TS_HS_Xettuyenhocba (ID, ID_Register, Ho_ten, Ngay_sinh, CMND, ID_gioi_tinh, ID_dot_tuyensinh, IDLoaiXetTuyenHocBa, issubmit, ID_nguon_du_lieu, ID_khu_vuc, TS_DoiTuongUuTien_ID, ID_hoc_luc, ID_hanh_kiem_lop_12, NamTotNghiep_THPT, Diem_xettotnghiep_THPT, Email, Dien_thoai_di_dong, Dia_chi_bao_tin, Diem_TN, Diem_TNHe4) values
 (1, 'HB001', 'Nguyễn Văn An', '2006-01-15', '001206000001', 0, 1, 6, true, 2, 1, null, 1, 1, 2024, 8.1, 'an@mail.vn', '0901000001', 'Hà Nội', null, null),
 (2, 'HB002', 'Trần Thị Bình', '2006-02-20', '001206000002', 1, 1, 6, true, 2, 4, null, 2, 1, 2024, 7.5, 'binh@mail.vn', '0901000002', 'Hải Phòng', null, null),
 (3, 'HB003', 'Lê Văn Cường', '2006-03-25', '001206000003', 0, 1, 6, true, 2, 4, null, 3, 2, 2024, 6.8, 'cuong@mail.vn', '0901000003', 'Nam Định', null, null),
 (4, 'HB004', 'Phạm Thị Dung', '2006-04-30', '001206000004', 1, 1, 6, true, 2, 3, null, 1, 1, 2024, 8.0, 'dung@mail.vn', '0901000004', 'Thái Bình', null, null),
 (5, 'HB005', 'Hoàng Văn Em', '2006-05-05', '001206000005', 0, 1, 6, true, 2, 4, null, 1, 1, 2024, 8.3, 'em@mail.vn', '0901000005', 'Hà Nam', null, null),
 (8, 'PC001', 'Bùi Thị Hoa', '2000-08-08', '001200000008', 1, 1, 7, true, 3, 4, null, 2, 1, 2018, null, null, null, null, 7.5, null),
 (9, 'PC002', 'Ngô Văn Khánh', '2000-09-09', '001200000009', 0, 1, 7, true, 3, 4, null, 2, 1, 2018, null, null, null, null, null, 3.0),
 (10, 'PC003', 'Đặng Thị Lan', '2000-10-10', '001200000010', 1, 1, 7, true, 3, 4, null, 2, 1, 2018, null, null, null, null, 6.0, 2.2);
insert into TS_DH_Dangky_nguyenvong (ID_HSXT_HocBa, ID_thi_sinh, Nguyen_vong_1, Ma_nganh_1, To_hop_mon_1, Diem_1, Nguyen_vong_2, Ma_nganh_2, To_hop_mon_2, Diem_2, Nguyen_vong_3, Ma_nganh_3, To_hop_mon_3, Diem_3, Dang_ky_hoc_luc_lop_12_Kha) values
 ('HB001', 1, true, '7340101', 1, 23.5, true, '7480201', 1, 23.5, false, null, null, null, false),
 ('HB002', 2, true, '7340101', 1, 22.0, true, '7480201', 1, 22.5, false, null, null, null, false),
 ('HB003', 3, true, '7340101', 1, 20.0, true, '7480201', 1, 20.0, true, '7480201', 2, 21.0, false),
 ('HB004', 4, true, '7480201', 1, 23.0, false, null, null, null, false, null, null, null, false),
 ('HB005', 5, true, '7340101', 1, 24.5, true, '7480201', 1, 22.5, false, null, null, null, false),
 ('NK001', 6, true, '7340101', 1, null, false, null, null, null, false, null, null, null, true),
 ('NK002', 7, true, '7340101', 1, null, false, null, null, null, false, null, null, null, true),
 ('PC001', 8, true, '7340101', 1, null, false, null, null, null, false, null, null, null, false),
 ('PC002', 9, true, '7340101', 1, null, false, null, null, null, false, null, null, null, false),
 ('PC003', 10, true, '7340101', 1, null, false, null, null, null, false, null, null, null, false);
insert into TS_DH_Diemthanhphan_monhoc (ID_HSXT_HocBa, ID_thi_sinh, ID_mon, TBCM) values
 ('HB001', 1, 1, 8.5), ('HB001', 1, 2, 7.5), ('HB001', 1, 3, 7.5),
 ('HB002', 2, 1, 7.0), ('HB002', 2, 2, 7.5), ('HB002', 2, 3, 8.0),
 ('HB003', 3, 1, 6.5), ('HB003', 3, 2, 6.5), ('HB003', 3, 3, 7.0),
 ('HB004', 4, 1, 8.0), ('HB004', 4, 2, 7.5), ('HB004', 4, 3, 7.5),
 ('HB005', 5, 1, 7.0), ('HB005', 5, 2, 9.0), ('HB005', 5, 3, 8.5),
 ('NK001', 6, 1, 8.0), ('NK001', 6, 2, 7.0), ('NK001', 6, 3, 6.0),
 ('NK002', 7, 1, 5.0), ('NK002', 7, 2, 5.0), ('NK002', 7, 3, 5.0);
select setval(pg_get_serial_sequence('dbo.ts_dottuyensinh', 'id_dot_tuyen'), 10),
       setval(pg_get_serial_sequence('dbo.ts_hosothisinh', 'id_thi_sinh'), 100),
       setval(pg_get_serial_sequence('dbo.ts_hs_xettuyenhocba', 'id'), 100),
       setval(pg_get_serial_sequence('dbo.ts_dh_grouptohopmon', 'id'), 10),
       setval(pg_get_serial_sequence('dbo.ts_dh_tohopmon', 'id'), 10),
       setval(pg_get_serial_sequence('dbo.ts_dh_monhocthpt', 'id'), 10);"

    ''' <summary>
    ''' Runs the whole Seed as one command on a connection opened and disposed here, so the data is
    ''' in place before any form opens.
    ''' </summary>
    Public Sub New()
        Using conn As New Npgsql.NpgsqlConnection(mDb.ConnectionString)
            conn.Open()
            Using cmd As New Npgsql.NpgsqlCommand(Seed, conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' gobjUser is global. The import refuses other user names (see
        ' Import_ByAnotherUser_IsRefused), so every test starts as the admin account and only that
        ' test swaps it.
        gobjUser = New NguoiDung With {.UserID = 1, .UserName = "admin", .FullName = "Quản trị hệ thống"}
    End Sub

    ' ------------------------------------------------------------------ helpers

    ''' <summary>Opens the screen as the main window does and chooses 2024, round 1, plan 1 and the admission type.</summary>
    Private Function OpenScreen(ID_hinh_thuc As Integer) As frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
        ' Year, round, plan and type are set in that order, with DoEvents after each. Each combo's
        ' list depends on the choice before it, so every selection is made only after the earlier
        ' one has been processed.
        mForm = Open(New frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa())
        mForm.cmbNam_tuyen_sinh.SelectedValue = 2024
        Application.DoEvents()
        mForm.cmbDot_tuyen.SelectedValue = 1
        Application.DoEvents()
        ' Index 0 is plan 1, the Phuong_an that Admitted and Count filter on.
        mForm.cmbPhuong_An.SelectedIndex = 0
        Application.DoEvents()
        ChooseType(ID_hinh_thuc)
        Return mForm
    End Function

    ''' <summary>
    ''' Re-selecting the same type is used throughout to reload the majors grid, with its Lock, Chon
    ''' and cutoff columns, from the database after a run or a direct SQL change.
    ''' </summary>
    Private Sub ChooseType(ID_hinh_thuc As Integer)
        mForm.cmbLoai_Tuyen.SelectedValue = ID_hinh_thuc
        Application.DoEvents()
    End Sub

    Private ReadOnly Property Majors As DataView
        Get
            ' The bound DataView. Rows edited through it are what the save button reads.
            Return CType(mForm.grcNganh_PhuongAn.DataSource, DataView)
        End Get
    End Property

    Private Function Major(Ma_nganh As String) As DataRowView
        ' Single throws when the code matches no row or several, so a major missing from the
        ' chosen type fails the test at once.
        Return Majors.Cast(Of DataRowView).Single(Function(r) r("Ma_nganh").ToString = Ma_nganh)
    End Function

    ''' <summary>Types cutoffs into the majors grid and clicks "Cập nhật Điểm chuẩn".</summary>
    Private Sub SaveCutoffs(ParamArray cutoffs() As Object)
        ' Arguments come in groups of four: major code, cutoff, 4-point cutoff and
        ' priority-subject flag. SaveCutoffs(QTKD, 24.0, Nothing, True, CNTT, 22.0, Nothing,
        ' False) runs with i = 0 and i = 4. A count not divisible by four throws on the missing
        ' indexes.
        For i As Integer = 0 To cutoffs.Length - 1 Step 4
            Dim r = Major(CStr(cutoffs(i)))
            ' Nothing becomes DBNull, so the cutoff is cleared rather than set to 0; Job2 reads it
            ' back as NULL.
            r("Diem_chuan") = If(cutoffs(i + 1), DBNull.Value)
            r("Diem_chuan_thang4") = If(cutoffs(i + 2), DBNull.Value)
            r("Fix_MonUuTien") = cutoffs(i + 3)
            ' Commits the pending row edit so the save sees the new values.
            r.EndEdit()
        Next
        mForm.btnLuuDiemChuan.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>The admitted candidates of the plan for a type: "Ma_ho_so/Ma_nganh/Nguyen_vong/Tong_diem".</summary>
    Private Shared Function Admitted(ID_hinh_thuc As Integer) As List(Of String)
        ' Rows are sorted by Ma_ho_so, and the total is printed with the invariant culture, so
        ' 24.25 reads "24.25" and the expected strings also hold under vi-VN. A NULL Tong_diem
        ' makes CDbl throw. Plans other than 1 are left out, which keeps the plan-2 row in
        ' ConfirmEnrolment_WritesTheChosenPlansAdmittedOnly from being counted.
        Return Q("SELECT a.Ma_ho_so, b.Ma_nganh, a.Nguyen_vong, a.Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu = b.ID_chi_tieu" &
                 " WHERE b.Phuong_an = 1 AND b.ID_dot_tuyen = 1 AND b.ID_hinh_thuc_tuyen_sinh = @t ORDER BY a.Ma_ho_so", P("@t", ID_hinh_thuc)).Rows.Cast(Of DataRow).
               Select(Function(r) r("Ma_ho_so").ToString & "/" & r("Ma_nganh").ToString & "/" & r("Nguyen_vong").ToString & "/" & CDbl(r("Tong_diem")).ToString(Globalization.CultureInfo.InvariantCulture)).ToList()
    End Function

    Private Shared Function Count(Ma_nganh As String, ID_hinh_thuc As Integer) As Integer
        ' Rows(0) throws when the major and type have no quota row, so this is only called after
        ' the cutoffs were saved.
        Return CInt(Q("SELECT So_thi_sinh_trung_tuyen FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh = @m AND Phuong_an = 1 AND ID_dot_tuyen = 1 AND ID_hinh_thuc_tuyen_sinh = @t",
                         P("@m", Ma_nganh), P("@t", ID_hinh_thuc)).Rows(0)(0))
    End Function

    ''' <summary>The cutoffs of the type-6 plan used by the runs: QTKD 24 with the priority subject (Toán at least 8 in A00), CNTT 22.</summary>
    Private Sub CutoffsType6()
        ' The minimum is written before OpenScreen so the screen loads it. With QTKD's priority
        ' flag on, HB005 (24.5 on QTKD but Toán 7 < 8) is refused there, while HB001 (24.25, Toán
        ' 8.5) passes.
        Connect.Execute("UPDATE TS_DH_GroupTohopmon SET Diem_Mon_UuTien1 = 8 WHERE ID = 1")
        OpenScreen(6)
        SaveCutoffs(QTKD, 24.0, Nothing, True, CNTT, 22.0, Nothing, False)
    End Sub

    ' ------------------------------------------------------------------ one test per job

    <Fact>
    Public Sub Job1_ChooseYearRoundPlanAndType_FillsTheMajors()
        OpenScreen(6)
        Assert.Equal("Đợt 1 - 2024", mForm.cmbDot_tuyen.Text)
        ' All four types are linked to round 1. The IDs are sorted because the combo's own order
        ' is not what is checked.
        Assert.Equal(New Integer() {5, 6, 7, 18}, CType(mForm.cmbLoai_Tuyen.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) CInt(r("ID_hinh_thuc_tuyen_sinh"))).OrderBy(Function(i) i).ToArray())
        Assert.Equal(2, Majors.Count)
        Assert.Equal("Quản trị kinh doanh", Major(QTKD)("Ten_nganh"))
        ' no quota row yet: ID_chi_tieu 0, nothing ticked
        Assert.Equal(0, CInt(Major(QTKD)("ID_chi_tieu")))
        Assert.False(CBool(Major(CNTT)("Chon")))
        ' another type chosen: its majors (and their quota rows) show
        Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (Ma_nganh, Phuong_an, ID_dot_tuyen, ID_hinh_thuc_tuyen_sinh, Chi_tieu, So_thi_sinh_trung_tuyen, Diem_chuan, Lock) VALUES ('7340101', 1, 1, 5, 0, 0, 20, false)")
        ChooseType(5)
        Assert.Equal(20.0, CDbl(Major(QTKD)("Diem_chuan")))
    End Sub

    <Fact>
    Public Sub Job2_SaveCutoffs_WritesTheQuotaRows()
        OpenScreen(6)
        ' The first save inserts both quota rows, since the grid showed ID_chi_tieu 0 for each.
        SaveCutoffs(QTKD, 24.0, 3.2, True, CNTT, 22.0, Nothing, False)
        Assert.Contains("Cập nhật thành công!", mMessages)
        Dim dt = Q("SELECT Ma_nganh, Diem_chuan, Diem_chuan_thang4, Fix_MonUuTien, Lock, So_thi_sinh_trung_tuyen FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an = 1 AND ID_dot_tuyen = 1 AND ID_hinh_thuc_tuyen_sinh = 6 ORDER BY Ma_nganh")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(24.0, CDbl(dt.Rows(0)("Diem_chuan")))
        Assert.Equal(3.2, CDbl(dt.Rows(0)("Diem_chuan_thang4")))
        Assert.True(CBool(dt.Rows(0)("Fix_MonUuTien")))
        ' A fresh quota row starts unlocked.
        Assert.False(CBool(dt.Rows(0)("Lock")))
        Assert.Equal(22.0, CDbl(dt.Rows(1)("Diem_chuan")))
        Assert.True(IsDBNull(dt.Rows(1)("Diem_chuan_thang4")))
        ' the grid shows the saved rows; a second save changes them in place
        Assert.NotEqual(0, CInt(Major(QTKD)("ID_chi_tieu")))
        SaveCutoffs(QTKD, 23.0, 3.2, False, CNTT, 22.0, Nothing, False)
        Assert.Equal(23.0, CDbl(Q("SELECT Diem_chuan FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh = '7340101' AND ID_hinh_thuc_tuyen_sinh = 6").Rows(0)(0)))
        ' Still two rows: the second save updated the rows it had loaded instead of inserting new
        ' ones.
        Assert.Equal(2, CInt(Q("SELECT count(*) FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE ID_hinh_thuc_tuyen_sinh = 6").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Job3a_CutoffRun_AdmitsOnTheEarliestChoiceAtOrAboveTheCutoff()
        CutoffsType6()
        ' The completion message and the stored rows are read only after DoEvents has let the
        ' click's work finish.
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        Assert.Contains("Bạn đã xét tuyển theo Điểm chuẩn xong!", mMessages)
        ' HB001 on choice 1; HB005 reaches QTKD's cutoff but not its Toán minimum, so choice 2;
        ' HB002 misses QTKD and takes CNTT on choice 2; HB003 misses every choice
        Assert.Equal(New String() {"HB001/7340101/1/24.25", "HB002/7480201/2/22.5", "HB004/7480201/1/23.25", "HB005/7480201/2/22.5"}, Admitted(6).ToArray())
        ' QTKD holds HB001 only. CNTT holds HB002 (22.5 ≥ 22), HB004 (23 + 0.25 = 23.25) and HB005
        ' (22.5). HB003's 20, 20 and 21 are all under the cutoffs of their majors.
        Assert.Equal(1, Count(QTKD, 6))
        Assert.Equal(3, Count(CNTT, 6))
        Dim ct = Q("SELECT Diem_chi_tiet, ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE Ma_ho_so = 'HB001'").Rows(0)
        ' HB001's three A00 marks from TS_DH_Diemthanhphan_monhoc, two decimals each, joined by "
        ' | ".
        Assert.Equal("8.50 | 7.50 | 7.50", ct("Diem_chi_tiet"))
        ' The seeded ID_thi_sinh of HB001.
        Assert.Equal(1, CInt(ct("ID_thi_sinh_PA")))
    End Sub

    <Fact>
    Public Sub Job3b_NonRegularRun_Compares10PointAnd4PointMarks()
        ' Type 7 admits on either the 10-point or the 4-point mark. PC001 has 7.5 ≥ 7. PC002 has
        ' only 3.0 ≥ 2.8 and is stored with a total of 0. PC003's 6.0 and 2.2 are both under.
        OpenScreen(7)
        SaveCutoffs(QTKD, 7.0, 2.8, False)
        Click(mForm.cmdXetPhiChinhQuy)
        Assert.Contains("Bạn đã xét tuyển theo Điểm chuẩn xong!", mMessages)
        Assert.Equal(New String() {"PC001/7340101/1/7.5", "PC002/7340101/1/0"}, Admitted(7).ToArray())
        Assert.Equal(2, Count(QTKD, 7))
    End Sub

    <Fact>
    Public Sub Job3c_PerMethodRun_Type5_InsertsTheWeightedTotal()
        ' NK001 and NK002 are the only registrations with Dang_ky_hoc_luc_lop_12_Kha true, and no
        ' HB candidate appears in the type-5 result. NK002 has 5 + 5 + 5 = 15 with no area bonus,
        ' under 20.
        OpenScreen(5)
        SaveCutoffs(QTKD, 20.0, Nothing, False)
        Click(mForm.cmdCheck_Diem)
        ' NK001: 8 + 7 + 6 = 21 plus KV1 0.75 x 4/3 = 22; NK002 15 stays out
        Assert.Equal(New String() {"NK001/7340101/1/22"}, Admitted(5).ToArray())
        Assert.Equal(1, Count(QTKD, 5))
        Assert.Equal("8.00 | 7.00 | 6.00", Q("SELECT Diem_chi_tiet FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE Ma_ho_so = 'NK001'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Job3_OnAMachineWithADecimalComma_EachRunAdmitsTheSame()
        ' Under vi-VN the decimal separator is a comma. The expected strings of Job3a, Job3b and
        ' Job3c are checked after the block, so each run must read cutoffs and marks the same way
        ' under either separator. Each OpenScreen inside the block replaces mForm.
        UnderCulture("vi-VN", Sub()
                                  CutoffsType6()
                                  mForm.btnXetTuyen.PerformClick()
                                  OpenScreen(7)
                                  SaveCutoffs(QTKD, 7.0, 2.8, False)
                                  Click(mForm.cmdXetPhiChinhQuy)
                                  OpenScreen(5)
                                  SaveCutoffs(QTKD, 20.0, Nothing, False)
                                  Click(mForm.cmdCheck_Diem)
                              End Sub)
        Assert.Equal(New String() {"HB001/7340101/1/24.25", "HB002/7480201/2/22.5", "HB004/7480201/1/23.25", "HB005/7480201/2/22.5"}, Admitted(6).ToArray())
        Assert.Equal(New String() {"PC001/7340101/1/7.5", "PC002/7340101/1/0"}, Admitted(7).ToArray())
        Assert.Equal(New String() {"NK001/7340101/1/22"}, Admitted(5).ToArray())
    End Sub

    <Fact>
    Public Sub Job4_LockTicked_DeletePlan_DeleteYear()
        ' The first run leaves four results, and ChooseType(6) reloads the grid so the QTKD row
        ' can be ticked for locking.
        CutoffsType6()
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        ChooseType(6)
        ' lock QTKD: a new run keeps its result and re-admits only under CNTT
        Major(QTKD)("Chon") = True
        mForm.btnKhoaPhuongAn.PerformClick()
        Application.DoEvents()
        Assert.Contains("Khóa thành công!", mMessages)
        Assert.True(CBool(Q("SELECT Lock FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh = '7340101' AND ID_hinh_thuc_tuyen_sinh = 6").Rows(0)(0)))
        Assert.True(CBool(Major(QTKD)("Lock")))
        ChooseType(6)
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        ' Still four: the locked HB001 result on QTKD survives the rerun, and CNTT is admitted
        ' again.
        Assert.Equal(4, Admitted(6).Count)
        ' delete the plan's results (locked ones too), answered No then Yes
        ChooseType(6)
        ' The answer the confirmation prompt receives, set before the click. No keeps all four
        ' rows.
        mAnswer = MsgBoxResult.No
        mForm.btnXoaPhuongAn.PerformClick()
        Application.DoEvents()
        Assert.Equal(4, Admitted(6).Count)
        mAnswer = MsgBoxResult.Yes
        mForm.btnXoaPhuongAn.PerformClick()
        Application.DoEvents()
        ' Yes removes every row, the locked QTKD result included, and CNTT's admitted count drops
        ' to 0.
        Assert.Empty(Admitted(6))
        Assert.Equal(0, Count(CNTT, 6))
        ' "Xóa hết kết quả đã xét trong năm" clears what a new run made
        Connect.Execute("UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Lock = false")
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        ChooseType(6)
        Assert.Equal(4, Admitted(6).Count)
        ' Clears the four results the new run just made.
        Click(mForm.cmdXoa_KQ)
        Assert.Contains("Xóa thành công!", mMessages)
        Assert.Empty(Admitted(6))
    End Sub

    <Fact>
    Public Sub Job5_ConfirmEnrolment_MakesStudentRecords_AndUndoClearsTheTick()
        ' Each admitted result becomes one STU_HoSoSinhVien row with the major id from
        ' dmChuyenNganh (QTKD 1, CNTT 2). Email, phone and graduation year match the seeded
        ' school-record row. Rows sort as HB001, HB002, HB004 and HB005, so row 1 is HB002 on
        ' CNTT.
        CutoffsType6()
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        ChooseType(6)
        Click(mForm.cmdXacNhanDenNhapHoc)
        Assert.Contains("Cập nhật dữ liệu sang Hồ sơ nhập học thành công!", mMessages)
        Dim sv = Q("SELECT Ma_ho_so, ID_chuyen_nganh_ts, Tong_diem, Ho_ten, Email, Dienthoai_canhan, Nam_tot_nghiep, Phuong_an FROM STU_HoSoSinhVien ORDER BY Ma_ho_so")
        Assert.Equal(New String() {"HB001", "HB002", "HB004", "HB005"}, sv.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        Assert.Equal(1, CInt(sv.Rows(0)("ID_chuyen_nganh_ts")))
        Assert.Equal(24.25, CDbl(sv.Rows(0)("Tong_diem")))
        Assert.Equal("an@mail.vn", sv.Rows(0)("Email"))
        Assert.Equal("0901000001", sv.Rows(0)("Dienthoai_canhan"))
        Assert.Equal(2024, CInt(sv.Rows(0)("Nam_tot_nghiep")))
        Assert.Equal(2, CInt(sv.Rows(1)("ID_chuyen_nganh_ts")))
        ' run again: the records are updated, not repeated
        Click(mForm.cmdXacNhanDenNhapHoc)
        ' A second confirmation leaves four rows, one per admitted candidate.
        Assert.Equal(4, CInt(Q("SELECT count(*) FROM STU_HoSoSinhVien").Rows(0)(0)))
        ' undo for a ticked candidate of the focused major
        Connect.Execute("UPDATE TS_PhuongAn_TuyenSinh_ChiTiet SET Da_nhap_hoc = true")
        ChooseType(6)
        Dim grv = mForm.grvNganh_PhuongAn
        grv.FocusedRowHandle = Majors.Cast(Of DataRowView).ToList().FindIndex(Function(r) r("Ma_nganh").ToString = CNTT)
        Application.DoEvents()
        Dim cand = CType(mForm.grcDanhSachChonThiSinh.DataSource, DataView)
        ' HB004's 23.25 is the highest of the three; HB002 and HB005 have 22.5.
        Assert.Equal("HB004", cand(0)("Ma_ho_so"))
        Assert.Equal("Phạm Thị Dung", cand(0)("Ho_ten"))
        Assert.Equal(New String() {"HB002", "HB004", "HB005"}, cand.Cast(Of DataRowView).Select(Function(r) r("Ma_ho_so").ToString).OrderBy(Function(m) m).ToArray())
        ' Only HB002 is ticked, so the undo must clear Da_nhap_hoc on that row alone, both in the
        ' database and in the reloaded grid.
        cand.Cast(Of DataRowView).Single(Function(r) r("Ma_ho_so").ToString = "HB002")("Chon") = True
        Click(mForm.cmdBoXacNhanDenNhapHoc)
        Assert.Equal(New String() {"HB002"}, Q("SELECT Ma_ho_so FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE NOT Da_nhap_hoc").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        Assert.False(CBool(CType(mForm.grcDanhSachChonThiSinh.DataSource, DataView).Cast(Of DataRowView).Single(Function(r) r("Ma_ho_so").ToString = "HB002")("Da_nhap_hoc")))
    End Sub

    ''' <summary>An exam-results workbook with the columns the import reads.</summary>
    Private Function ExamFile(ParamArray rows()() As Object) As String
        ' The header row the import reads. Each row passed in must hold 27 values in this order,
        ' or the indexing below throws.
        Dim cols = {"CMND", "Ma_ho_so", "Ho_ten", "Ngay_sinh", "Gioi_tinh", "So_bao_danh", "Dan_toc", "Ten_tinh_TT", "Ten_tinh_NS", "Email", "Ten_huyen", "Dia_chi", "Ten_Tinh_lop12", "Ma_truong_lop12",
                    "Khu_vuc", "Hoc_luc", "Hanh_kiem", "Nam_tot_nghiep_12", "Diem_TK_Lop12", "Ma_nganh", "Ma_to_hop", "Tong_diem_xet", "TD", "DM1", "DM2", "DM3", "Doi_tuong"}
        ' An .xls workbook. The empty second sheet "Trong" gives the sheet combo two names to
        ' list.
        Dim wb As New HSSFWorkbook()
        Dim ws = wb.CreateSheet("KetQua")
        wb.CreateSheet("Trong")
        Dim h = ws.CreateRow(0)
        For c As Integer = 0 To cols.Length - 1
            h.CreateCell(c).SetCellValue(cols(c))
        Next
        For i As Integer = 0 To rows.Length - 1
            Dim r = ws.CreateRow(i + 1)
            For c As Integer = 0 To cols.Length - 1
                Dim v = rows(i)(c)
                ' Double values become numeric cells and everything else becomes text, so totals
                ' and subject marks are numbers while dates, the year and Diem_TK_Lop12 stay
                ' strings.
                If TypeOf v Is Double Then r.CreateCell(c).SetCellValue(CDbl(v)) Else r.CreateCell(c).SetCellValue(CStr(v))
            Next
        Next
        ' Always the same name under Folder, so a second call overwrites the previous file.
        Dim fileName = Path.Combine(Folder, "ketqua.xls")
        Using fs As New FileStream(fileName, FileMode.Create)
            wb.Write(fs)
        End Using
        Return fileName
    End Function

    ''' <summary>
    ''' KV3, QTKD, A00, total 25.75 and no priority group. Job6 expects ID_gioi_tinh 1 and
    ''' ID_khu_vuc 4 for this row.
    ''' </summary>
    Private Shared ReadOnly ThiSinh1 As Object() = {"038206000111", "TH001", "Lý Thị Mai", "2006-05-01", "Nữ", "01000111", "Kinh", "Hà Nội", "Hà Nội", "mai@mail.vn", "Ba Đình", "Số 1 Kim Mã", "Hà Nội", "01001",
                                                    "KV3", "Giỏi", "Tốt", "2024", "8.5", "7340101", "A00", 25.75, 25.0, 8.5, 8.25, 8.25, ""}
    ''' <summary>
    ''' KV2-NT, CNTT, total 21.5 and group "06". Job6 expects an area bonus of 0.5 and a group bonus
    ''' of 1.0 on its result.
    ''' </summary>
    Private Shared ReadOnly ThiSinh2 As Object() = {"038206000222", "TH002", "Mai Văn Nam", "2006-06-02", "Nam", "01000222", "Kinh", "Nam Định", "Nam Định", "nam@mail.vn", "Giao Thủy", "Xóm 2", "Nam Định", "25001",
                                                    "KV2-NT", "Khá", "Tốt", "2024", "7.5", "7480201", "A00", 21.5, 21.0, 7.0, 7.0, 7.0, "06"}

    ''' <summary>Opens the workbook as "..." does once the file is chosen in its dialog, and picks the sheet.</summary>
    Private Sub OpenWorkbook(fileName As String, sheet As String)
        ' Writes the form's private fields through reflection. The names must match the form
        ' exactly, because GetField returns Nothing otherwise and the call on it throws. The file
        ' is loaded into the form's own workbook object, and the sheet names are listed from that
        ' object before one is selected.
        Dim t = mForm.GetType()
        t.GetField("xlsFileName", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(mForm, fileName)
        CType(t.GetField("workbook", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(mForm), Spire.Xls.Workbook).LoadFromFile(fileName)
        Dim wb = CType(t.GetField("workbook", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(mForm), Spire.Xls.Workbook)
        mForm.cmbChonFile1.Items.Clear()
        For i As Integer = 0 To wb.Worksheets.Count - 1
            mForm.cmbChonFile1.Items.Add(wb.Worksheets(i).Name)
        Next
        ' Selecting the sheet and pumping messages lets the form react to the chosen sheet before
        ' the import button is clicked.
        mForm.cmbChonFile1.SelectedItem = sheet
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Job6_ImportExamResults_MakesApplicantsPreferencesAndResults()
        OpenScreen(18)
        ' Both majors need a type-18 quota row, or the import stops at the first major without one
        ' (see Import_OfAMajorWithoutQuotaRow_StopsWithItsCode).
        SaveCutoffs(QTKD, 20.0, Nothing, False, CNTT, 20.0, Nothing, False)
        OpenWorkbook(ExamFile(ThiSinh1, ThiSinh2), "KetQua")
        Assert.Equal(New String() {"KetQua", "Trong"}, mForm.cmbChonFile1.Items.Cast(Of String).ToArray())
        ' not ticked as a national-exam import: nothing happens
        Click(mForm.cmdCapNhatExell)
        Assert.Contains("Bạn hãy tích chọn đây là Import dữ liệu cho THPT QG", mMessages)
        ' The import runs only once this option is ticked; the click above produced only the
        ' reminder.
        mForm.optXetTheo_TrungHocPTQG.Checked = True
        Click(mForm.cmdCapNhatExell)
        Assert.Contains("Cập nhật thành công hồ sơ tuyển sinh!", mMessages)
        Dim hs = Q("SELECT Ma_ho_so, Ho_ten, Theo_THPT, ID_gioi_tinh, ID_khu_vuc, TS_DotTuyenSinh_ID FROM TS_HoSoThiSinh WHERE CMND IN ('038206000111', '038206000222') ORDER BY Ma_ho_so")
        Assert.Equal(2, hs.Rows.Count)
        Assert.True(CBool(hs.Rows(0)("Theo_THPT")))
        Assert.Equal(1, CInt(hs.Rows(0)("ID_gioi_tinh")))
        Assert.Equal(4, CInt(hs.Rows(0)("ID_khu_vuc")))
        ' Both totals reach the 20 cutoffs, each on choice 1 of the major named in the file.
        Assert.Equal(New String() {"TH001/7340101/1/25.75", "TH002/7480201/1/21.5"}, Admitted(18).ToArray())
        Assert.Equal(1, Count(QTKD, 18))
        Dim r2 = Q("SELECT Diem_Uu_tien_khuvuc, Diem_Uu_tien_doituong, Diem_chi_tiet, ID_to_hop_mon FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE Ma_ho_so = 'TH002'").Rows(0)
        Assert.Equal(0.5, CDbl(r2("Diem_Uu_tien_khuvuc")))
        Assert.Equal(1.0, CDbl(r2("Diem_Uu_tien_doituong")))
        Assert.Equal(1, CInt(r2("ID_to_hop_mon")))
        Assert.Equal(1, CInt(Q("SELECT count(*) FROM TS_DH_Dangky_nguyenvong WHERE ID_HSXT_HocBa = 'TH002' AND Ma_nganh_1 = '7480201' AND Nguyen_vong_1").Rows(0)(0)))
        ' a second import of the same file keeps one applicant and one result each
        Click(mForm.cmdCapNhatExell)
        Assert.Equal(2, Admitted(18).Count)
        Assert.Equal(2, CInt(Q("SELECT count(*) FROM TS_HoSoThiSinh WHERE CMND IN ('038206000111', '038206000222')").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Job7_EachPrint_PreviewsItsList()
        ' One type-6 run leaves four admitted, HB003 failed, and the three non-regular candidates
        ' with no type-6 result. A decision text for the round is inserted before printing.
        CutoffsType6()
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        ChooseType(6)
        Connect.Execute("INSERT INTO TS_QuyetDinh_TuyenSinh (Nam_tuyen_sinh, ID_dot_tuyen, Noi_dung_quyet_dinh) VALUES (2024, 1, 'Quyết định số 12/QĐ-ĐH')")
        Previews()
        Dim expected As New Dictionary(Of ToolStripItem, Integer) From {
            {mForm.btnTKBTuan, 8},                              ' full list: every school-record candidate
            {mForm.printDanhSachDo, 4},                         ' admitted
            {mForm.printThiSinhTruot, 4},                       ' failed: HB003 and the three non-regular ones
            {mForm.btnPrint_DanhSachTheoNganh, 4},              ' by major
            {mForm.cmdDanhSach_TrungTuyen_HocLuc_Diem, 4},      ' admitted by grade
            {mForm.cmdInXetTuyen_HocLuc, 4},                    ' considered by grade
            {mForm.cmdDanhSach_TrungTuyen_HocBa_ABC, 4},        ' admitted transcript ABC
            {mForm.cmdDanhSach_TrungTuyen_HocLuc_ABC, 4},       ' admitted grade ABC
            {mForm.cmdIn_theo_nganh_TS, 4},                     ' by total score
            {mForm.cmdXetTuyen_HocBa, 4},                       ' considered transcript
            {mForm.cmdDanhSach_TrungTuyen_HocBa_Diem, 4}}       ' admitted transcript
        ' Mismatches are collected rather than asserted one by one, so a failing run names every
        ' wrong button at once.
        Dim wrong As New List(Of String)
        For Each kv In expected
            Click(kv.Key)
            Dim rpts = Previews()
            If rpts.Count <> 1 Then
                wrong.Add(kv.Key.Name & " previews " & rpts.Count & " reports")
            ElseIf ReportRows(rpts(0)).Rows.Count <> kv.Value Then
                wrong.Add(kv.Key.Name & " lists " & ReportRows(rpts(0)).Rows.Count)
            End If
        Next
        Assert.Empty(wrong)
    End Sub

    <Fact>
    Public Sub Job8_DecisionText_LoadsAndSavesPerYearAndRound()
        OpenScreen(6)
        ' The handler is registered before the click that shows the dialog; it types the text,
        ' saves and closes.
        OnDialog(Of frmESS_QuyetDinh)(Sub(dlg)
                                            dlg.txtNoi_dung_quyet_dinh.Text = "Quyết định số 34/QĐ-ĐH ngày 01/8/2024"
                                            dlg.cmdCheck_Diem.PerformClick()
                                            dlg.btnThoat.PerformClick()
                                        End Sub)
        mForm.cmdQuyetDinh.PerformClick()
        Application.DoEvents()
        Assert.Equal("Quyết định số 34/QĐ-ĐH ngày 01/8/2024", Q("SELECT Noi_dung_quyet_dinh FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh = 2024 AND ID_dot_tuyen = 1").Rows(0)(0))
        ' opened again it shows the saved text; saving changes the one row
        Dim shown As String = Nothing
        OnDialog(Of frmESS_QuyetDinh)(Sub(dlg)
                                            shown = dlg.txtNoi_dung_quyet_dinh.Text
                                            dlg.txtNoi_dung_quyet_dinh.Text = "Quyết định số 35"
                                            dlg.cmdCheck_Diem.PerformClick()
                                            dlg.Close()
                                        End Sub)
        mForm.cmdQuyetDinh.PerformClick()
        Application.DoEvents()
        ' The text read when the dialog opened is the one saved before. The second save updated
        ' that row, so only one row remains.
        Assert.Equal("Quyết định số 34/QĐ-ĐH ngày 01/8/2024", shown)
        Dim dt = Q("SELECT Noi_dung_quyet_dinh FROM TS_QuyetDinh_TuyenSinh")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Quyết định số 35", dt.Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Job9_PriorityMinimums_OfTheFocusedMajor()
        OpenScreen(6)
        ' Focuses QTKD by its DataView position. Its group 1 offers A00 and D01, whose main
        ' subjects are IdMonChinh 1 (Toán) and 5 (Tiếng Anh).
        mForm.grvNganh_PhuongAn.FocusedRowHandle = Majors.Cast(Of DataRowView).ToList().FindIndex(Function(r) r("Ma_nganh").ToString = QTKD)
        Application.DoEvents()
        Dim rows As DataView = Nothing
        OnDialog(Of frmESS_TuyenSinh_ThietLapMonUuTien)(Sub(dlg)
                                                              rows = CType(dlg.grcToHopMon.DataSource, DataView)
                                                              ' rows is captured inside the handler and checked
                                                              ' after the dialog closes. Rows 0 and 1 are A00 and
                                                              ' D01, saved to TS_DH_GroupTohopmon IDs 1 and 2.
                                                              rows(0)("Diem_Mon_UuTien1") = 8.5
                                                              rows(1)("Diem_Mon_UuTien1") = 7.0
                                                              dlg.cmdCapNhat.PerformClick()
                                                              dlg.btnThoat.PerformClick()
                                                          End Sub)
        mForm.cmdDiemMonUuTien.PerformClick()
        Application.DoEvents()
        Assert.Equal(New String() {"A00", "D01"}, rows.Cast(Of DataRowView).Select(Function(r) r("Ma_to_hop").ToString).ToArray())
        Assert.Equal("Toán", rows(0)("Mon_uu_tien1"))
        Assert.Equal("Tiếng Anh", rows(1)("Mon_uu_tien1"))
        Assert.Contains("Cập nhật thành công!", mMessages)
        Dim dt = Q("SELECT ID, Diem_Mon_UuTien1 FROM TS_DH_GroupTohopmon ORDER BY ID")
        Assert.Equal(8.5, CDbl(dt.Rows(0)(1)))
        Assert.Equal(7.0, CDbl(dt.Rows(1)(1)))
    End Sub

    ' ------------------------------------------------------------------ rules, branches, error paths

    <Fact>
    Public Sub CutoffRun_WithoutAType_ChangesNothing()
        CutoffsType6()
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        ' The four type-6 results, kept to compare after the run without a type.
        Dim before = Admitted(6)
        Assert.Equal(4, before.Count)
        mMessages.Clear()
        ' a bound combo takes -1 at the second setting
        mForm.cmbLoai_Tuyen.SelectedIndex = -1
        mForm.cmbLoai_Tuyen.SelectedIndex = -1
        Assert.Equal("", mForm.cmbLoai_Tuyen.Text)
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        ' The same list and no completion message: the run changed nothing.
        Assert.Equal(before, Admitted(6))
        Assert.DoesNotContain("Bạn đã xét tuyển theo Điểm chuẩn xong!", mMessages)
    End Sub

    <Fact>
    Public Sub CutoffRun_WithoutPriorityRule_AdmitsTheCandidateBelowTheMinimumOnChoice1()
        Connect.Execute("UPDATE TS_DH_GroupTohopmon SET Diem_Mon_UuTien1 = 8 WHERE ID = 1")
        OpenScreen(6)
        ' The same cutoffs as CutoffsType6 but with QTKD's priority flag off, so the Toán minimum
        ' of 8 set above is not applied.
        SaveCutoffs(QTKD, 24.0, Nothing, False, CNTT, 22.0, Nothing, False)
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        Assert.Contains("HB005/7340101/1/24.5", Admitted(6))
        ' HB001 and HB005 both on QTKD.
        Assert.Equal(2, Count(QTKD, 6))
    End Sub

    <Fact>
    Public Sub RunsAndImport_KeepTheQuotaOfEachMajor()
        CutoffsType6()
        ChooseType(7)
        SaveCutoffs(QTKD, 7.0, 2.8, False)
        ChooseType(5)
        SaveCutoffs(QTKD, 20.0, Nothing, False)
        ChooseType(18)
        SaveCutoffs(QTKD, 20.0, Nothing, False, CNTT, 20.0, Nothing, False)
        ' the quotas as the quota screen saves them on the same plan rows
        Connect.Execute("UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Chi_tieu = 5")
        ChooseType(6)
        Click(mForm.btnXetTuyen)
        ChooseType(7)
        Click(mForm.cmdXetPhiChinhQuy)
        ChooseType(5)
        Click(mForm.cmdCheck_Diem)
        ChooseType(18)
        OpenWorkbook(ExamFile(ThiSinh1, ThiSinh2), "KetQua")
        mForm.optXetTheo_TrungHocPTQG.Checked = True
        Click(mForm.cmdCapNhatExell)
        ' Every type must have results, and after all four runs and the import Chi_tieu is still 5
        ' on every row, so none of them rewrote the quota.
        Assert.All({6, 7, 5, 18}, Sub(t) Assert.NotEmpty(Admitted(t)))
        Assert.Equal({5}, Q("SELECT DISTINCT Chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub Runs_ThatFail_ShowTheErrorInsteadOfCompleting()
        ' a quota row saved on the quota screen: a cutoff, no priority-subject flag
        Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (ID_hinh_thuc_tuyen_sinh, Phuong_an, Ma_nganh, Chi_tieu, Diem_chuan, Lock, ID_dot_tuyen) VALUES (6, 1, '7480201', 3, 22, false, 1)")
        ' The inserted row left Fix_MonUuTien and Diem_chuan_thang4 unset. The run must end in an
        ' error message, not the completion one.
        OpenScreen(6)
        Click(mForm.btnXetTuyen)
        Assert.DoesNotContain("Bạn đã xét tuyển theo Điểm chuẩn xong!", mMessages)
        Assert.NotEmpty(mMessages)
        ' a subject weight left empty stops the per-method run with its error
        Connect.Execute("UPDATE TS_DH_GroupTohopmon_HeSoMon SET He_so = NULL WHERE ID_he_so_mon = 2")
        ChooseType(5)
        SaveCutoffs(QTKD, 20.0, Nothing, False)
        ' Cleared so the check below sees only messages from the per-method run.
        mMessages.Clear()
        Click(mForm.cmdCheck_Diem)
        Assert.NotEmpty(mMessages)
    End Sub

    <Fact>
    Public Sub SaveCutoffs_LeavesLockedRowsAsTheyAre()
        OpenScreen(6)
        SaveCutoffs(QTKD, 24.0, Nothing, False)
        ' Locked by SQL. ChooseType(5) and then (6) reload the grid so it holds the lock before
        ' the save.
        Connect.Execute("UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Lock = true WHERE Ma_nganh = '7340101'")
        ChooseType(5)
        ChooseType(6)
        SaveCutoffs(QTKD, 18.0, Nothing, False)
        ' The 18 was not written over the locked row.
        Assert.Equal(24.0, CDbl(Q("SELECT Diem_chuan FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh = '7340101' AND ID_hinh_thuc_tuyen_sinh = 6").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Lock_WithNothingTicked_SaysWhatToTick()
        ' Right after opening, no major row is ticked.
        OpenScreen(6)
        mForm.btnKhoaPhuongAn.PerformClick()
        Application.DoEvents()
        Assert.Contains("Bạn tích chọn Mã ngành tuyển sinh cần khóa!", mMessages)
    End Sub

    <Fact>
    Public Sub Import_ByAnotherUser_IsRefused()
        OpenScreen(18)
        ' Replaced after the screen opened. No workbook is loaded here, and the only outcomes
        ' checked are the refusal and an empty type-18 result.
        gobjUser = New NguoiDung With {.UserName = "nhanvien"}
        mForm.optXetTheo_TrungHocPTQG.Checked = True
        Click(mForm.cmdCapNhatExell)
        Assert.Contains("Liên hệ với bộ phận Quản trị để cập nhật dữ liệu!", mMessages)
        Assert.Empty(Admitted(18))
    End Sub

    <Fact>
    Public Sub Import_OfAMajorWithoutQuotaRow_StopsWithItsCode()
        OpenScreen(18)
        ' Only QTKD gets a type-18 quota row, so TH002's CNTT row has none, while TH001's result
        ' is kept.
        SaveCutoffs(QTKD, 20.0, Nothing, False)
        OpenWorkbook(ExamFile(ThiSinh1, ThiSinh2), "KetQua")
        mForm.optXetTheo_TrungHocPTQG.Checked = True
        Click(mForm.cmdCapNhatExell)
        Assert.Contains("Mã ngành N'7480201' không tồn tại hoặc chưa được cập nhật chỉ tiêu!", mMessages)
        Assert.Equal(New String() {"TH001/7340101/1/25.75"}, Admitted(18).ToArray())
    End Sub

    <Fact>
    Public Sub PrintFailedList_NamesOnlyTheCandidatesWithoutResult()
        CutoffsType6()
        mForm.btnXetTuyen.PerformClick()
        Application.DoEvents()
        ChooseType(6)
        Previews()
        ' HB003 is the only type-6 failure. PC001 to PC003 appear because they have no type-6
        ' result at all.
        Click(mForm.printThiSinhTruot)
        Dim dt = ReportRows(Previews().Single())
        Assert.Equal(New String() {"HB003", "PC001", "PC002", "PC003"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).OrderBy(Function(s) s).ToArray())
        ' the choices' cutoffs show: QTKD for choice 1, CNTT for choices 2 and 3
        Dim hb3 = dt.Rows.Cast(Of DataRow).Single(Function(r) r("Ma_ho_so").ToString = "HB003")
        ' HB003 chose QTKD first and CNTT twice, so its cutoffs read 24, 22 and 22.
        Assert.Equal(24.0, CDbl(hb3("Diem_chuan_NV1")))
        Assert.Equal(22.0, CDbl(hb3("Diem_chuan_NV2")))
        Assert.Equal(22.0, CDbl(hb3("Diem_chuan_NV3")))
    End Sub

    <Fact>
    Public Sub ConfirmEnrolment_WritesTheChosenPlansAdmittedOnly()
        CutoffsType6()
        mForm.btnXetTuyen.PerformClick()
        ' Plan 2 gets its own quota row, id 90, for CNTT, with HB003 as its only result.
        Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (ID_chi_tieu, Ma_nganh, Phuong_an, ID_dot_tuyen, ID_hinh_thuc_tuyen_sinh) VALUES (90, '7480201', 2, 1, 6);" &
                        " INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu, Ma_ho_so, Nguyen_vong, Tong_diem) VALUES (90, 'HB003', 3, 21)")
        ' The plan items are strings, so plan 2 is picked by the text "2"; ChooseType then reloads
        ' for that plan.
        mForm.cmbPhuong_An.SelectedItem = "2"
        ChooseType(6)
        Click(mForm.cmdXacNhanDenNhapHoc)
        ' Only the plan-2 result is written, HB003 with plan 2 and major id 2; the four plan-1
        ' results are not.
        Assert.Equal({"HB003/2/2/cuong@mail.vn"}, Q("SELECT Ma_ho_so, Phuong_an, ID_chuyen_nganh_ts, Email FROM STU_HoSoSinhVien").Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r.ItemArray)))
    End Sub

End Class
