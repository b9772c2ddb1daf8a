' Tests of the admission tree controls (through a host form the test makes, as no screen hosts three
' of them) and of the lib lists' rules no screen test reaches, on a database of their own with rows made here.
Imports Npgsql

''' <summary>
''' Class fixture for TreeAndLibTests. It makes one seeded database that every test of that class
''' shares, and drops it when the class is done. Its only state is the TestDatabase it holds; all
''' seeding happens once, in the constructor.
''' </summary>
Public Class TreeAndLibDatabase
    Implements IDisposable

    ''' <summary>
    ''' The field initializer runs before the constructor body, so the database already exists and
    ''' ESSConnect.Connect already names it when the seed runs. If the seed throws, xUnit never gets
    ''' a fixture to dispose, and this database is left to TestDatabase's end-of-run drop.
    ''' </summary>
    Public ReadOnly Db As New TestDatabase()

    Public Sub New()
        ' The seed goes through its own connection on Db.ConnectionString rather than through
        ' ESSConnect. It is opened and closed here, so the pool can be cleared when the database
        ' is dropped.
        Using conn As New NpgsqlConnection(Db.ConnectionString)
            conn.Open()
            ' The whole seed is sent as one command of several statements. Its leading set
            ' search_path makes the unqualified table names resolve to the dbo schema for the rest
            ' of this command only.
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
insert into TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, ID_he, Ten_dot) values (14, 2025, 2, 'Đợt mới');"

    ''' <summary>
    ''' Drops the seeded database and points ESSConnect.Connect back at whatever it named before
    ''' this fixture's TestDatabase was made.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub
End Class

''' <summary>
''' xUnit builds TreeAndLibDatabase once for this class and makes a new TreeAndLibTests for every
''' test, passing the same fixture each time. The tests never write rows, so they can share the
''' seed.
''' </summary>
Public Class TreeAndLibTests
    Implements IClassFixture(Of TreeAndLibDatabase)

    Private ReadOnly mDb As TreeAndLibDatabase

    Public Sub New(db As TreeAndLibDatabase)
        mDb = db
        ' Each test re-points Connect at this fixture's database. Whatever ran before it, the
        ' controls and business classes below then read the seeded rows.
        ESSConnect.Connect.ConnectionString = db.Db.ConnectionString
    End Sub

    ''' <summary>Shows a control on a host form, as a screen would.</summary>
    Private Shared Function Host(ctl As Control) As Form
        ' The fixed size is tall enough to lay out the tree levels. Docking fills the form with
        ' the control, so its trees get real sizes.
        Dim frm As New Form With {.Width = 320, .Height = 560}
        ctl.Dock = DockStyle.Fill
        frm.Controls.Add(ctl)
        ' Showing the form creates the window handles and raises the control's load events.
        ' DoEvents then drains the pending messages so the control is filled before the test reads
        ' it.
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>The control's own tree (TreeView_TuyenSinh also holds a small subject tree of the same name).</summary>
    Private Shared Function Tree(ctl As Control, name As String) As TreeView
        ' Find with searchAllChildren returns every descendant of that name. The lambda climbs
        ' from each tree to its nearest UserControl and keeps the first tree whose owner is ctl
        ' itself, skipping a same-named tree inside a nested user control.
        Return ctl.Controls.Find(name, True).OfType(Of TreeView)().First(Function(t)
                                                                             Dim p As Control = t.Parent
                                                                             While Not TypeOf p Is UserControl
                                                                                 p = p.Parent
                                                                             End While
                                                                             Return p Is ctl
                                                                         End Function)
    End Function

    ''' <summary>
    ''' Walks child indices from the roots, so Pick(trv, 1, 0, 0) is the first child of the first
    ''' child of the second root. Setting SelectedNode raises the tree's selection events, and
    ''' DoEvents lets the control's handlers update its properties before the asserts.
    ''' </summary>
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
            ' Roots are systems, then years, then sittings. Round 13 is the only system 1 round in
            ' the seed.
            Assert.Equal({"Hệ: Đại học chính quy", "Hệ: Sau đại học"}, trv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            ' System 2 holds rounds 11 and 12 (2024) and round 14 (2025), giving two year nodes.
            Assert.Equal({"Năm: 2024", "Năm: 2025"}, trv.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            ' Round 11 has place Hà Nội, which is appended after a dash. Round 12 has an empty
            ' place and shows the number alone.
            Assert.Equal({"Đợt thi: 1- Hà Nội", "Đợt thi: 2"}, trv.Nodes(1).Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal("Đợt thi: 1", trv.Nodes(1).Nodes(1).Nodes(0).Text) ' a round saved without a sitting number is sitting 1

            ' System 2, year 2024, sitting 1 is round 11. Every property asserted below comes from
            ' that seed row.
            Pick(trv, 1, 0, 0)
            Assert.True(raised > 0)
            Assert.Equal(11, ctl.ID_dot_tuyen)
            Assert.Equal(2, ctl.ID_he)
            Assert.Equal(2024, ctl.Nam_tuyen_sinh)
            Assert.Equal(1, ctl.Dot_thi)
            Assert.Equal("Hà Nội", ctl.Dia_diem_TS)
            Assert.Equal("Sau đại học", ctl.Ten_he)

            ' Picking the year node keeps the year but resets the sitting and the round to 0, so a
            ' screen reading them sees no round chosen.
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
            ' The seed gives subjects only to rounds 11 and 12, both of system 2, so the first
            ' root here is system 2. Index 1 under round 11's sitting is its second subject, Tiếng
            ' Anh.
            Dim nd = Pick(trv, 0, 0, 0, 1)
            Assert.Equal("Môn thi: Tiếng Anh", nd.Text)
            Assert.Equal(2, ctl.ID_he)
            Assert.Equal(2024, ctl.Nam_tuyen_sinh)
            Assert.Equal(11, ctl.ID_dot_tuyen)

            ' The second round under 2024 is round 12, holding subject 3.
            Pick(trv, 0, 0, 1)
            Assert.Equal(12, ctl.ID_dot_tuyen)
            ' A system node keeps ID_he but zeroes the year and the round.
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
            ' The levels are system, year, sitting and subject. The first subject under round 11
            ' is Toán (ID_thi_TS 21).
            Dim mon = trv.Nodes(0).Nodes(0).Nodes(0).Nodes(0)
            Assert.Equal("Môn thi: Toán", mon.Text)
            Assert.Equal({"Phòng: P101", "Phòng: P102"}, mon.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            ' Index 1 is the P102 room node. A room node still reports the round and subject it
            ' sits under.
            Pick(trv, 0, 0, 0, 0, 1)
            Assert.Equal(2, ctl.ID_he)
            Assert.Equal(2024, ctl.Nam_tuyen_sinh)
            Assert.Equal(11, ctl.ID_dot_tuyen)
            Assert.Equal("Toán", ctl.Ten_mon)

            ' Ticking a subject ticks its rooms; the ticked rooms' tags come back.
            Dim states = CType(trv, Admission_TuyenSinh.TELVILIOTreeView.TreeviewStates)
            ' The control's check handler carries the tick down to the child room nodes.
            mon.Checked = True
            Assert.True(mon.Nodes(0).Checked AndAlso mon.Nodes(1).Checked)
            ' Only ticked child nodes contribute tags, in node order, so tags(1) belongs to the
            ' second room.
            Dim tags = states.GetCheckedNodeChildsData()
            Assert.Equal(2, tags.Count)
            Assert.Equal(mon.Nodes(1).Tag, tags(1))
            mon.Nodes(0).Checked = False
            ' With P101 unticked, only P102's tag remains.
            Assert.Single(states.GetCheckedNodeChildsData().Cast(Of Object))
        End Using
    End Sub

    <Fact>
    Public Sub PacketTree_ClearsTheRoundWhenAYearIsPicked()
        Dim ctl As New TreeView_TuyenSinhTheoTuiThi
        Using frm = Host(ctl)
            ctl.HienThi_ESSTreeView_TuyenSinh()
            Dim trv = Tree(ctl, "trvTuiThi")
            ' Five levels lead down to a packet: system, year, sitting, subject and packet. Packet
            ' 1 under Toán comes from the seeded room assignments of ID_thi_TS 21.
            Dim tui = Pick(trv, 0, 0, 0, 0, 0)
            Assert.Equal("Túi số: 1", tui.Text)
            Assert.Equal(11, ctl.ID_dot_tuyen)
            Assert.Equal(1, ctl.Dot_thi)
            Assert.Equal(1, ctl.Tui_so)
            Assert.Equal("Toán", ctl.Ten_mon)
            Assert.Equal("Hà Nội", ctl.Dia_diem_TS)

            ' Picking a year clears the numeric fields to 0 and the text fields to empty strings,
            ' not Nothing.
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
            ' System 2, year 2024, second round node is round 12. Only Contains is checked, so
            ' extra text around the round name does not fail the test.
            Dim nd = Pick(trv, 1, 0, 1)
            Assert.Contains("Đợt 2 - 2024", nd.Text)
            Assert.Equal(12, ctl.ID_dot_tuyen)
        End Using
    End Sub

    <Fact>
    Public Sub ClassTree_ListsTheRoundsClasses_AndPickingAClassSetsIt()
        Dim ctl As New TreeView_LopBSKT
        Using frm = Host(ctl)
            ' Setting the round combo's SelectedValue is what fills trvLop. DoEvents lets that
            ' change handler run first.
            CType(ctl.Controls.Find("cmbID_dot_tuyen", True)(0), ComboBox).SelectedValue = 11
            Application.DoEvents()
            Dim trv = Tree(ctl, "trvLop")
            Assert.Equal({"Môn: Kinh tế vi mô", "Môn: Luật dân sự"}, trv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal({"Lớp: KTVM-01"}, trv.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()) ' the cancelled class is left out
            Dim raised As Boolean = False
            AddHandler ctl.TreeNodeSelected_, Sub() raised = True
            ' Class 71, KTVM-01, belongs to subject entry 61 and so to course 51.
            Pick(trv, 0, 0)
            Assert.True(raised)
            Assert.Equal(71, ctl.ID_lop_bskt)
            Assert.Equal(51, ctl.ID_mon)
            Assert.Equal("KTVM-01", ctl.Ten_lop_hp)
            ' A subject node sets its course and zeroes the class.
            Pick(trv, 1)
            Assert.Equal(0, ctl.ID_lop_bskt)
            Assert.Equal(52, ctl.ID_mon)
        End Using
    End Sub

    <Fact>
    Public Sub EligibleCandidates_SayHowTheirDegreeMatchesTheMajor()
        ' Round 11 seeds candidates 101, 102 and 103. 103 is flagged KhongDu_DKDT true and is
        ' expected absent. 101 carries a graduated major id (2), while 102 has only the free-text
        ' major 'Quản trị'.
        Dim dt As DataTable = New ESS.Bussines.DanhSachThiSinh_Bussines(11).DanhSachThiSinh_DuDieuKienDuThi_TheoDotTuyen
        Assert.Equal({"HS001:Ngành gần", "HS002:Ngành khác"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so") & ":" & r("Thuoc_nganh")).ToArray())
    End Sub

    <Fact>
    Public Sub SupplementaryClasses_ListTheirCandidates_AndThoseNotYetInAClass()
        ' Class 71 lists 101 and 103, but 103's row has Huy_dang_ky true.
        Dim inClass = New ESS.Bussines.DanhSachLop_Bussines(71).Danh_sach_sinh_vien()
        Assert.Equal({"HS001"}, inClass.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray()) ' 103 cancelled
        ' 101 is in class 71; 102 only in the cancelled class 72; 103 cancelled its registration
        Dim notYet = New ESS.Bussines.LopBSKT_Bussines().HienThi_DanhSach_ChuaHoc(11, 51)
        ' All three candidates registered course 51. 102's only class, 72, is cancelled, and 103's
        ' single class row is cancelled, so both count as not yet in a class.
        Assert.Equal({"HS002", "HS003"}, notYet.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        ' STT is a row number that starts at 1 on the first row returned.
        Assert.Equal(1, notYet.Rows(0)("STT"))
    End Sub
End Class
