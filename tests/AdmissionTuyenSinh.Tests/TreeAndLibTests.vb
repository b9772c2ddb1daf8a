' Tests of the admission tree controls (through a host form the test makes, as no screen hosts three
' of them) and of the lib classes' lists and writes, on a database of their own with rows made here.
Imports Npgsql

Public Class TreeAndLibDatabase
    Implements IDisposable

    Public ReadOnly Db As New TestDatabase()

    Public Sub New()
        Using conn As New NpgsqlConnection(Db.ConnectionString)
            conn.Open()
            Using cmd As New NpgsqlCommand(Seed, conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Rounds 11, 12 (system 2, 2024, sittings 1 and 2) and 13 (system 1, 2023); subjects Toán (1),
    ' Tiếng Anh (2) of round 11's sitting 1; candidates 101 and 102 placed in rooms P101 and P102.
    Private Const Seed As String = "set search_path = dbo;
insert into TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, ID_he, Ten_dot, Dot_thi, Dia_diem_TS, isActive) values
 (11, 2024, 2, 'Đợt 1 - 2024', 1, 'Hà Nội', true), (12, 2024, 2, 'Đợt 2 - 2024', 2, '', true), (13, 2023, 1, 'Đợt ĐH 2023', 1, null, true);
insert into TS_MonThi (ID, Ten_mon, Ky_hieu, Mon_thi_quoc_gia, Mon_chuyen_nganh) values (1, 'Toán', 'T', false, false), (2, 'Tiếng Anh', 'TA', false, false), (3, 'Cơ sở ngành', 'CS', false, true);
insert into TS_MonThi_DotTuyenSinh_DotThi (Nam_tuyen_sinh, ID_dot_tuyen, Dot_thi, ID_mon_thi) values (2024, 11, 1, 1), (2024, 11, 1, 2), (2024, 12, 2, 3);
insert into dmChuyenNganh (ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh, Sort_TT) values (1, 'Kinh tế', 'KT', 1), (2, 'Luật', 'L', 2);
insert into TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, Ngay_sinh, CMND, ID_gioi_tinh, TS_DotTuyenSinh_ID, IdChuyenNganhTotNghiep, TenChuyenNganhKhac) values
 (101, 'HS001', 'Nguyễn Văn An', '2000-01-02', '001', 0, 11, 2, null),
 (102, 'HS002', 'Trần Thị Bình', '2001-03-04', '002', 1, 11, null, 'Quản trị'),
 (103, 'HS003', 'Lê Cường', '1999-05-06', '003', 0, 11, 2, null);
insert into TS_HoSoThiSinh_ChuyenNganh (ID_thi_sinh, ID_chuyen_nganh, KhongDu_DKDT) values (101, 1, false), (102, 1, null), (103, 2, true);
insert into TS_ToChucThi (ID_thi_TS, Nam_tuyen_sinh, ID_he, Dot_thi, ID_mon) values (21, 2024, 2, 1, 1), (22, 2024, 2, 1, 2);
insert into TS_ToChucThi_PhongThi (ID_phong_thi, Nam_tuyen_sinh, ID_he, Dot_thi, Ten_phong) values (31, 2024, 2, 1, 'P101'), (32, 2024, 2, 1, 'P102');
insert into TS_ToChucThiChiTiet (ID_thi_TS_chi_tiet, ID_thi_sinh, Nam_tuyen_sinh, ID_he, Dot_thi, ID_chuyen_nganh, So_bao_danh, ID_phong_thi) values
 (41, 101, 2024, 2, 1, 1, 'SBD01', 31), (42, 102, 2024, 2, 1, 1, 'SBD02', 32);
insert into TS_ToChucThiChiTiet_GanPhong (ID_thi_TS, ID_thi_TS_chi_tiet, ID_phong_thi, Tui_so, Diem_thi, Mien_thi) values
 (21, 41, 31, 1, 7.5, false), (21, 42, 32, 2, null, false), (22, 41, 31, 1, 60, false), (22, 42, 32, 1, null, true);
insert into dmMonHoc (ID_mon, Ten_mon, Ky_hieu) values (51, 'Kinh tế vi mô', 'KTVM'), (52, 'Luật dân sự', 'LDS');
insert into BSKT_Mon (ID_mon_bskt, ID_dot_tuyen, ID_mon, ID_chuyen_nganh) values (61, 11, 51, 1), (62, 11, 52, 2);
insert into BSKT_Lop (ID_lop_bskt, ID_mon_bskt, Ten_lop_hp, Huy_lop) values (71, 61, 'KTVM-01', false), (72, 61, 'KTVM-02', true), (73, 62, 'LDS-01', null);
insert into BSKT_ThiSinhMonHoc (ID_thi_sinh, ID_mon) values (101, 51), (102, 51), (103, 51);
insert into BSKT_DanhSachLop (ID_lop_bskt, ID_thi_sinh, Huy_dang_ky) values (71, 101, false), (72, 102, false), (71, 103, true);
insert into TS_DH_MonhocTHPT (ID, Ten_mon) values (1, 'Toán'), (2, 'Vật lý'), (3, 'Hóa học');
insert into TS_DH_Tohopmon (ID, ID_tohopmon, To_hop_mon) values (1, '1,2,3', 'A00'), (2, '1,3', 'X01');
insert into TS_DH_Nganhxettuyen (Ma_nganh, Group_tohopmon, Ten_nganh) values ('7340101', 5, 'QTKD');
insert into TS_DH_GroupTohopmon (Group_tohopmon, ID_tohopmon, IdMonChinh, IdMonChinh2, Diem_Mon_UuTien1) values (5, 1, 1, 2, 6.5), (5, 2, 3, null, null);
insert into TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, ID_he, Ten_dot) values (14, 2025, 2, 'Đợt mới');
insert into TS_HS_Xettuyenhocba (ID_Register, Ho_ten, CMND, ID_dot_tuyensinh, ID_khu_vuc, TS_DoiTuongUuTien_ID) values ('HB01', 'Phạm Dũng', '009', 14, 2, 5);
insert into TS_PhuongAnTuyenSinh_LoaiTuyen (ID_chi_tieu, ID_dot_tuyen, Ma_nganh, Phuong_an, ID_hinh_thuc_tuyen_sinh) values (81, 14, 'KT', 1, 2);
insert into TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu, Ma_ho_so, Tong_diem) values (81, 'HB01', 24.5);"

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub
End Class

Public Class TreeAndLibTests
    Implements IClassFixture(Of TreeAndLibDatabase)

    Private ReadOnly mDb As TreeAndLibDatabase

    Public Sub New(db As TreeAndLibDatabase)
        mDb = db
        ESSConnect.Connect.ConnectionString = db.Db.ConnectionString
    End Sub

    ''' <summary>Shows a control on a host form, as a screen would.</summary>
    Private Shared Function Host(ctl As Control) As Form
        Dim frm As New Form With {.Width = 320, .Height = 560}
        ctl.Dock = DockStyle.Fill
        frm.Controls.Add(ctl)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>The control's own tree (TreeView_TuyenSinh also holds a small subject tree of the same name).</summary>
    Private Shared Function Tree(ctl As Control, name As String) As TreeView
        Return ctl.Controls.Find(name, True).OfType(Of TreeView)().First(Function(t)
                                                                             Dim p As Control = t.Parent
                                                                             While Not TypeOf p Is UserControl
                                                                                 p = p.Parent
                                                                             End While
                                                                             Return p Is ctl
                                                                         End Function)
    End Function

    Private Shared Function Pick(trv As TreeView, ParamArray path() As Integer) As TreeNode
        Dim nd As TreeNode = trv.Nodes(path(0))
        For i As Integer = 1 To path.Length - 1
            nd = nd.Nodes(path(i))
        Next
        trv.SelectedNode = nd
        Application.DoEvents()
        Return nd
    End Function

    <Fact>
    Public Sub RoundTree_ShowsRoundsBySystemAndYear_AndPickingARoundSetsIt()
        Dim ctl As New TreeView_TuyenSinh
        Using frm = Host(ctl)
            Dim raised As Integer = 0
            AddHandler ctl.TreeNodeSelected_, Sub() raised += 1
            ctl.HienThi_ESSTreeView_TuyenSinh()
            Dim trv = Tree(ctl, "trvTuyenSinh")
            Assert.Equal({"Hệ: Đại học chính quy", "Hệ: Sau đại học"}, trv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal({"Năm: 2024", "Năm: 2025"}, trv.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal({"Đợt thi: 1- Hà Nội", "Đợt thi: 2"}, trv.Nodes(1).Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal("Đợt thi: 1", trv.Nodes(1).Nodes(1).Nodes(0).Text) ' a round saved without a sitting number is sitting 1

            Pick(trv, 1, 0, 0)
            Assert.True(raised > 0)
            Assert.Equal(11, ctl.ID_dot_tuyen)
            Assert.Equal(2, ctl.ID_he)
            Assert.Equal(2024, ctl.Nam_tuyen_sinh)
            Assert.Equal(1, ctl.Dot_thi)
            Assert.Equal("Hà Nội", ctl.Dia_diem_TS)
            Assert.Equal("Sau đại học", ctl.Ten_he)

            Pick(trv, 1, 0)
            Assert.Equal(0, ctl.Dot_thi)
            Assert.Equal(0, ctl.ID_dot_tuyen)
            Assert.Equal(2024, ctl.Nam_tuyen_sinh)
        End Using
    End Sub

    <Fact>
    Public Sub SubjectTree_GivesSystemYearAndRoundUnswapped()
        Dim ctl As New TreeView_TuyenSinhTheoMonThi
        Using frm = Host(ctl)
            ctl.HienThi_ESSTreeView_TuyenSinh()
            Dim trv = Tree(ctl, "trvTuyenSinh")
            Dim nd = Pick(trv, 0, 0, 0, 1)
            Assert.Equal("Môn thi: Tiếng Anh", nd.Text)
            Assert.Equal(2, ctl.ID_he)
            Assert.Equal(2024, ctl.Nam_tuyen_sinh)
            Assert.Equal(11, ctl.ID_dot_tuyen)

            Pick(trv, 0, 0, 1)
            Assert.Equal(12, ctl.ID_dot_tuyen)
            Pick(trv, 0)
            Assert.Equal(2, ctl.ID_he)
            Assert.Equal(0, ctl.Nam_tuyen_sinh)
            Assert.Equal(0, ctl.ID_dot_tuyen)
        End Using
    End Sub

    <Fact>
    Public Sub RoomTree_ListsTheRoomsOfEachSubject_AndGivesTheRound()
        Dim ctl As New TreeView_TuyenSinhTheoPhong
        Using frm = Host(ctl)
            ctl.HienThi_TELVILIOTreeView_TuyenSinh()
            Dim trv = Tree(ctl, "trvTuyenSinh")
            Dim mon = trv.Nodes(0).Nodes(0).Nodes(0).Nodes(0)
            Assert.Equal("Môn thi: Toán", mon.Text)
            Assert.Equal({"Phòng: P101", "Phòng: P102"}, mon.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Pick(trv, 0, 0, 0, 0, 1)
            Assert.Equal(2, ctl.ID_he)
            Assert.Equal(2024, ctl.Nam_tuyen_sinh)
            Assert.Equal(11, ctl.ID_dot_tuyen)
            Assert.Equal("Toán", ctl.Ten_mon)

            ' Ticking a subject ticks its rooms; the ticked rooms' tags come back.
            Dim states = CType(trv, Admission_TuyenSinh.TELVILIOTreeView.TreeviewStates)
            mon.Checked = True
            Assert.True(mon.Nodes(0).Checked AndAlso mon.Nodes(1).Checked)
            Dim tags = states.GetCheckedNodeChildsData()
            Assert.Equal(2, tags.Count)
            Assert.Equal(mon.Nodes(1).Tag, tags(1))
            mon.Nodes(0).Checked = False
            Assert.Single(states.GetCheckedNodeChildsData().Cast(Of Object))
        End Using
    End Sub

    <Fact>
    Public Sub PacketTree_ClearsTheRoundWhenAYearIsPicked()
        Dim ctl As New TreeView_TuyenSinhTheoTuiThi
        Using frm = Host(ctl)
            ctl.HienThi_ESSTreeView_TuyenSinh()
            Dim trv = Tree(ctl, "trvTuiThi")
            Dim tui = Pick(trv, 0, 0, 0, 0, 0)
            Assert.Equal("Túi số: 1", tui.Text)
            Assert.Equal(11, ctl.ID_dot_tuyen)
            Assert.Equal(1, ctl.Dot_thi)
            Assert.Equal(1, ctl.Tui_so)
            Assert.Equal("Toán", ctl.Ten_mon)
            Assert.Equal("Hà Nội", ctl.Dia_diem_TS)

            Pick(trv, 0, 0)
            Assert.Equal(2024, ctl.Nam_tuyen_sinh)
            Assert.Equal(0, ctl.Dot_thi)
            Assert.Equal(0, ctl.ID_dot_tuyen)
            Assert.Equal("", ctl.Dia_diem_TS)
            Assert.Equal("", ctl.Ten_mon)
        End Using
    End Sub

    <Fact>
    Public Sub RoundNameTree_GivesTheRoundPicked()
        Dim ctl As New TreeView_TuyenSinhTheoDotTuyen
        Using frm = Host(ctl)
            ctl.HienThi_ESSTreeView_TuyenSinh()
            Dim trv = Tree(ctl, "trvTuyenSinh")
            Dim nd = Pick(trv, 1, 0, 1)
            Assert.Contains("Đợt 2 - 2024", nd.Text)
            Assert.Equal(12, ctl.ID_dot_tuyen)
        End Using
    End Sub

    <Fact>
    Public Sub ClassTree_ListsTheRoundsClasses_AndPickingAClassSetsIt()
        Dim ctl As New TreeView_LopBSKT
        Using frm = Host(ctl)
            CType(ctl.Controls.Find("cmbID_dot_tuyen", True)(0), ComboBox).SelectedValue = 11
            Application.DoEvents()
            Dim trv = Tree(ctl, "trvLop")
            Assert.Equal({"Môn: Kinh tế vi mô", "Môn: Luật dân sự"}, trv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal({"Lớp: KTVM-01"}, trv.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()) ' the cancelled class is left out
            Dim raised As Boolean = False
            AddHandler ctl.TreeNodeSelected_, Sub() raised = True
            Pick(trv, 0, 0)
            Assert.True(raised)
            Assert.Equal(71, ctl.ID_lop_bskt)
            Assert.Equal(51, ctl.ID_mon)
            Assert.Equal("KTVM-01", ctl.Ten_lop_hp)
            Pick(trv, 1)
            Assert.Equal(0, ctl.ID_lop_bskt)
            Assert.Equal(52, ctl.ID_mon)
        End Using
    End Sub

    <Fact>
    Public Sub ExamScores_AreListedByPlacement_AndSavedAndCleared()
        Dim ds As New ESS.Bussines.DanhSachThiSinh_Bussines(2024, 2, 1, False)
        Dim dt = ds.Load_DanhSachThiSinh_DuThi_DotThi_TheoMon(2024, 2, 1, 1)
        Assert.Equal({"HS001", "HS002"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        Assert.Equal(7.5, CDbl(dt.Rows(0)("Diem_thi")))
        Dim id As Integer = dt.Rows(1)("ID_thi_TS_Gan_Phong")
        ds.Update_TS_ToChucThi_GanPhong_DiemThi(id, 8.25, True, "vắng một phần")
        ds.Update_TS_ToChucThi_GanPhong_DiemThi(dt.Rows(0)("ID_thi_TS_Gan_Phong"), DBNull.Value, False, "")
        dt = ds.Load_DanhSachThiSinh_DuThi_DotThi_TheoMon(2024, 2, 1, 1)
        Assert.True(IsDBNull(dt.Rows(0)("Diem_thi")))
        Assert.Equal(8.25, CDbl(dt.Rows(1)("Diem_thi")))
        Assert.True(CBool(dt.Rows(1)("Mien_thi")))
        Assert.Equal("vắng một phần", dt.Rows(1)("Ghi_chu_thi").ToString)
        ' the other subject's placement of the same candidate is untouched
        Dim en = ds.Load_DanhSachThiSinh_DuThi_DotThi_TheoMon(2024, 2, 1, 2)
        Assert.Equal(60.0, CDbl(en.Rows(0)("Diem_thi")))
        ds.Update_TS_ToChucThi_GanPhong_DiemThi(dt.Rows(0)("ID_thi_TS_Gan_Phong"), 7.5, False, "")
    End Sub

    <Fact>
    Public Sub ScoreSummary_GivesEachCandidatesScoreAndLanguageExemption()
        Dim dt = New ESS.Bussines.DanhSachThiSinh_Bussines().TongHop_DanhSachThiSinh_DuThi_DotThi_DiemMonThiTuyenSinh(2024, 2, 0, 2)
        Assert.Equal(2, dt.Rows.Count)
        Dim an = dt.Select("ID_thi_sinh = 101")(0)
        Assert.Equal(60.0, CDbl(an("Diem_thi")))
        Assert.False(CBool(an("isMienThiNN")))
        Assert.Equal("Nguyễn Văn", an("Ho_dem"))
        Assert.Equal("An", an("Ten"))
        Assert.Equal("Hà Nội", an("Ten_dia_diem_thi"))
        Assert.True(CBool(dt.Select("ID_thi_sinh = 102")(0)("isMienThiNN")))
        Assert.Equal(0, New ESS.Bussines.DanhSachThiSinh_Bussines().TongHop_DanhSachThiSinh_DuThi_DotThi_DiemMonThiTuyenSinh(2024, 2, 2, 2).Rows.Count)
    End Sub

    <Fact>
    Public Sub EligibleCandidates_LeaveOutThoseMarkedNotEligible()
        Dim dt As DataTable = New ESS.Bussines.DanhSachThiSinh_Bussines(11).DanhSachThiSinh_DuDieuKienDuThi_TheoDotTuyen
        Assert.Equal({"HS001", "HS002"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        Assert.Equal("Ngành gần", dt.Rows(0)("Thuoc_nganh"))
        Assert.Equal("Ngành khác", dt.Rows(1)("Thuoc_nganh"))
        Assert.False(CBool(dt.Rows(0)("Chon")))
    End Sub

    <Fact>
    Public Sub SupplementaryClasses_ListTheirCandidates_AndThoseNotYetInAClass()
        Dim inClass = New ESS.Bussines.DanhSachLop_Bussines(71).Danh_sach_sinh_vien()
        Assert.Equal({"HS001"}, inClass.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray()) ' 103 cancelled
        ' 101 is in class 71; 102 only in the cancelled class 72; 103 cancelled its registration
        Dim notYet = New ESS.Bussines.LopBSKT_Bussines().HienThi_DanhSach_ChuaHoc(11, 51)
        Assert.Equal({"HS002", "HS003"}, notYet.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        Assert.Equal(1, notYet.Rows(0)("STT"))
    End Sub

    <Fact>
    Public Sub AdmittedCandidate_GetsAStudentRecord()
        Dim dm As New ESS.Bussines.DanhMuc_Bussines
        dm.ThemMoi_TS_PhuongAn_STU_HoSoSinhVien(1, "2025", 14, 2, "HB01")
        Dim dt = ESSConnect.Connect.SelectTable("SELECT Ma_ho_so, Ho_ten, Phuong_an, Nam_tuyen_sinh, ID_dot_tuyen_sinh, ID_hinh_thuc_tuyen_sinh, ID_chuyen_nganh_ts, Tong_diem, ID_khu_vuc_TS FROM STU_HoSoSinhVien WHERE Ma_ho_so = 'HB01'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Phạm Dũng", dt.Rows(0)("Ho_ten"))
        Assert.Equal(2025, dt.Rows(0)("Nam_tuyen_sinh"))
        Assert.Equal(1, dt.Rows(0)("ID_chuyen_nganh_ts"))
        Assert.Equal(24.5, CDbl(dt.Rows(0)("Tong_diem")))
        ' another plan finds no admitted candidate and writes nothing
        dm.ThemMoi_TS_PhuongAn_STU_HoSoSinhVien(2, "2025", 14, 2, "HB01")
        Assert.Equal(1, ESSConnect.Connect.SelectTable("SELECT ID_sv FROM STU_HoSoSinhVien WHERE Ma_ho_so = 'HB01'").Rows.Count)
    End Sub

    <Fact>
    Public Sub MajorsCombinations_NameTheirSubjects()
        Dim dt = New ESS.Bussines.DanhMuc_Bussines().Load_ToHopMon_BLL("7340101")
        Assert.Equal({"A00", "X01"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_to_hop").ToString).ToArray())
        Assert.Equal("Toán, Vật lý, Hóa học", dt.Rows(0)("To_hop_mon"))
        Assert.Equal("Toán", dt.Rows(0)("Mon_uu_tien1"))
        Assert.Equal("Vật lý", dt.Rows(0)("Mon_uu_tien2"))
        Dim ut = New ESS.Bussines.DanhMuc_Bussines().Load_ToHopMon_DiemUuTien_BLL("7340101")
        Assert.Equal(6.5, CDbl(ut.Rows(0)("Diem_Mon_UuTien1")))
        Assert.Equal(0, New ESS.Bussines.DanhMuc_Bussines().Load_ToHopMon_BLL("none").Rows.Count)
    End Sub

    <Fact>
    Public Sub ProgressWindow_ShowsTheStepAndCloses()
        Dim frm As New ESSUtility.frmESS_ProgressBar
        frm.Master_Max = 3
        frm.Slave_Max = 3
        frm.Show(2, 2, "Tiến trình thực hiện")
        Assert.True(frm.Visible)
        Dim bars = frm.Controls.OfType(Of ProgressBar)().ToList()
        Assert.All(bars, Sub(b) Assert.Equal(2, b.Value))
        frm.Show(5, 5, "Tiến trình thực hiện") ' past the end stays at the end
        Assert.All(bars, Sub(b) Assert.Equal(3, b.Value))
        frm.Close()
        Assert.True(frm.IsDisposed)
    End Sub
End Class
