' The exam-organisation screen (frmTS_ToChucThiTheoMonThi) and the exam-packets screen
' (frmTS_ToChucThiTheoMonThi_DongTui_ThuCong): one test per job, through the forms as the program opens
' them, each on a fresh database holding a sitting with two subjects, three rooms (5, 4 and 3
' candidates) and candidates with photos as files.
Imports System.IO
Imports System.Reflection
Imports ESSConnect

''' <summary>
''' Tests the exam-organisation and packet screens on data seeded by each test instance. The
''' constructor writes twelve photos into Folder and inserts round 1 of 2024 with subjects 1 and 2,
''' two majors and three rooms. It then adds candidates 1 to 12 through ThemThiSinh, seated by
''' Phong. ToChucThi drives the organisation screen to organise a subject in chosen rooms, which
''' creates the TS_ToChucThi row and one TS_ToChucThiChiTiet_GanPhong row per seated candidate.
''' Every packet test runs it first, closes that form and opens the packet screen through
''' OpenDongTui; results are read back through Scalar, Q, Packets and the grids' row counts.
''' </summary>
Public Class ExamTests
    Inherits FormTest

    Public Sub New()
        ' Each photo is 60 by 80 pixels with a red part of i*20, from 20 for the first to 240 for
        ' the twelfth, inside Color.FromArgb's 0–255 range.
        For i = 1 To 12
            Using bmp As New Drawing.Bitmap(60, 80)
                Using g = Drawing.Graphics.FromImage(bmp)
                    g.Clear(Drawing.Color.FromArgb(i * 20, 120, 160))
                End Using
                bmp.Save(Path.Combine(Folder, "ts" & i & ".png"), Drawing.Imaging.ImageFormat.Png)
            End Using
        Next
        ' Keys are given explicitly (round 1, subjects 1 and 2, majors 1 and 2, rooms 1 to 3), so
        ' the tests can name them as literals.
        Connect.Execute(
            "INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, ID_he, Dot_thi, Ten_dot, Dia_diem_TS, isActive) VALUES (1, 2024, 1, 1, 'Đợt 1 năm 2024', '', true);" &
            "INSERT INTO TS_MonThi (ID, Ky_hieu, Ten_mon, Thu_tu_hien_thi) VALUES (1, 'TOAN', 'Toán', 1), (2, 'NN', 'Tiếng Anh', 2);" &
            "INSERT INTO TS_MonThi_DotTuyenSinh_DotThi (Dot_thi, ID_dot_tuyen, ID_mon_thi, Nam_tuyen_sinh) VALUES (1, 1, 1, 2024), (1, 1, 2, 2024);" &
            "INSERT INTO dmChuyenNganh (ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh, Sort_TT) VALUES (1, 'Công nghệ thông tin', '7480201', 1), (2, 'Kế toán', '7340301', 2);" &
            "INSERT INTO TS_DotThi_ChuyenNganh (Dot_thi, ID_chuyen_nganh, ID_dot_tuyen, ID_he, Nam_tuyen_sinh) VALUES (1, 1, 1, 1, 2024), (1, 2, 1, 1, 2024);" &
            "INSERT INTO DM_Tinh (Ma_tinh, Ten_tinh) VALUES ('01', 'Hà Nội'), ('79', 'Hồ Chí Minh');" &
            "INSERT INTO TS_ToChucThi_PhongThi (ID_phong_thi, Nam_tuyen_sinh, ID_he, Dot_thi, Ten_phong, Dia_diem_thi) VALUES (1, 2024, 1, 1, 'P101', 'Nhà A'), (2, 2024, 1, 1, 'P102', 'Nhà A'), (3, 2024, 1, 1, 'P103', 'Nhà B');")
        ' Twelve candidates end up five, four and three per room.
        For i = 1 To 12
            ThemThiSinh(i, Phong(i))
        Next
    End Sub

    ''' <summary>Candidate i of the sitting (HS/SBD number i, photo ts{i}.png), seated in the room ID_phong_thi.</summary>
    Private Sub ThemThiSinh(i As Integer, ID_phong_thi As Integer)
        ' Candidate, detail row and assignment all use i as key. Codes are zero-padded to three
        ' digits, so candidate 7 is HS007 with number SBD007. The birth date is 1 January 2005
        ' plus 17·i days, and the gender alternates with i Mod 2. The major is 1 + i Mod 2, giving
        ' major 1 to even candidates and major 2 to odd ones.
        Connect.Execute("INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, Ngay_sinh, ID_gioi_tinh, CMND, Ma_tinh_tt, Ho_khau, ID_khu_vuc, TS_DotTuyenSinh_ID, Ten_co_so_dao_tao, Khoi_thi, Nhom_nganh, Url)" &
                        " VALUES (@i, @Ma, @Ho_ten, @Ngay_sinh, @Gt, @CMND, '01', @Ho_khau, 1, 1, 'Trường THPT Mẫu', 'A00', '1', @Url);" &
                        " INSERT INTO TS_HoSoThiSinh_ChuyenNganh (ID_chuyen_nganh, ID_thi_sinh) VALUES (@Nganh, @i);" &
                        " INSERT INTO TS_ToChucThiChiTiet (ID_thi_TS_chi_tiet, Nam_tuyen_sinh, ID_he, Dot_thi, ID_thi_sinh, ID_phong_thi, So_bao_danh, ID_chuyen_nganh)" &
                        " VALUES (@i, 2024, 1, 1, @i, @Phong, @SBD, @Nganh)",
                        P("@i", i), P("@Ma", "HS" & i.ToString("000")), P("@Ho_ten", "Nguyễn Văn Thí Sinh" & i), P("@Ngay_sinh", New Date(2005, 1, 1).AddDays(i * 17)),
                        P("@Gt", i Mod 2), P("@CMND", "00100000" & i.ToString("0000")), P("@Ho_khau", "Số " & i & " phố Mẫu"), P("@Url", Path.Combine(Folder, "ts" & i & ".png")),
                        P("@Nganh", 1 + i Mod 2), P("@Phong", ID_phong_thi), P("@SBD", "SBD" & i.ToString("000")))
    End Sub

    ''' <summary>Candidates 1-5 sit in room 1 (P101), 6-9 in room 2 (P102), 10-12 in room 3 (P103).</summary>
    Private Shared Function Phong(i As Integer) As Integer
        ' Candidate 5 lands in room 1, 6 in room 2 and 10 in room 3, which gives the 5, 4 and 3
        ' counts.
        Return If(i <= 5, 1, If(i <= 9, 2, 3))
    End Function

    ' ------------------------------------------------------------------ helpers

    Private Shared Function Scalar(sql As String) As Integer
        ' Converts the first cell of the result; used for counts and numeric columns.
        Return CInt(Connect.ExecuteScalar(sql))
    End Function

    Private Function Errors() As List(Of String)
        ' Only messages starting with "Lỗi" count as errors; the tests expect none after steps
        ' that should succeed.
        Return mMessages.Where(Function(m) m.StartsWith("Lỗi")).ToList()
    End Function

    ''' <summary>Organises the subject's exam in the given rooms through the screen ("Lưu tổ chức thi").</summary>
    Private Function ToChucThi(ID_mon As Integer, ParamArray rooms() As Integer) As frmTS_ToChucThiTheoMonThi
        ' Picks the round and the subject, loads the rooms with cmdAdd_TS, ticks each room whose
        ' ID is in rooms and saves. The form stays open and is returned for further steps, or the
        ' caller closes it.
        Dim frm = Open(New frmTS_ToChucThiTheoMonThi())
        ChonDotThi(frm)
        Pick(frm, "cmbID_mon", ID_mon)
        Click(frm, "cmdAdd_TS")
        Dim grv = View(frm, "grcDanhSachPhongThi")
        For h = 0 To grv.RowCount - 1
            ' Matching on ID_phong_thi rather than row position keeps the ticks right whatever
            ' order the grid lists the rooms in.
            If rooms.Contains(CInt(grv.GetDataRow(h)("ID_phong_thi"))) Then grv.SetRowCellValue(h, "Chon", True)
        Next
        Click(frm, "cmdSave")
        Return frm
    End Function

    ' ------------------------------------------------------------------ frmTS_ToChucThiTheoMonThi

    <Fact>
    Public Sub ToChucThi_Job1_PickRoundAndSubject_ShowsExamRoomsAndCandidates()
        ' Subject 1 is organised in rooms 1 and 2, and duration and cluster are written straight
        ' to the table. The screen must read the stored exam back: two rooms and 5 + 4 = 9
        ' candidates. Subject 2 has no exam, so its room grid has no data source.
        ToChucThi(1, 1, 2).Close()
        ' No WHERE is needed: only one exam exists at this point.
        Connect.Execute("UPDATE TS_ToChucThi SET Thoi_gian_thi_mon = 120, Cum_thi = 'Cụm 1'")
        Dim frm = Open(New frmTS_ToChucThiTheoMonThi())
        ChonDotThi(frm)
        Assert.Equal(2, Ctl(Of ComboBox)(frm, "cmbID_mon").Items.Count)
        Pick(frm, "cmbID_mon", 1)
        Assert.Equal("120", Ctl(Of TextBox)(frm, "txtThoi_gian").Text)
        Assert.Equal("Cụm 1", Ctl(Of TextBox)(frm, "txtCum_thi").Text)
        Assert.Equal(2, View(frm, "grcDanhSachPhongThi").RowCount)
        Assert.Equal(9, View(frm, "grcDanhSachThiChon").RowCount)
        Pick(frm, "cmbID_mon", 2)
        Assert.Null(Ctl(Of DevExpress.XtraGrid.GridControl)(frm, "grcDanhSachPhongThi").DataSource)
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub ToChucThi_Job2_LoadRoomsAndCandidates_TickAllRooms()
        Dim frm = Open(New frmTS_ToChucThiTheoMonThi())
        ChonDotThi(frm)
        Pick(frm, "cmbID_mon", 1)
        Click(frm, "cmdAdd_TS")
        Dim grvPhong = View(frm, "grcDanhSachPhongThi")
        Assert.Equal(3, grvPhong.RowCount)
        Assert.Equal(New Long() {5, 4, 3}, Enumerable.Range(0, 3).Select(Function(h) CLng(grvPhong.GetDataRow(h)("So_thi_sinh"))).ToArray())
        Assert.Equal(12, View(frm, "grcDanhSachThiChon").RowCount)
        Ctl(Of CheckBox)(frm, "chkChonPhong").Checked = True
        Assert.True(Enumerable.Range(0, 3).All(Function(h) CBool(grvPhong.GetDataRow(h)("Chon"))))
        ' Selecting a room shows its candidates.
        grvPhong.ClearSelection()
        grvPhong.SelectRow(2)
        Application.DoEvents()
        Assert.Equal(3, View(frm, "grcDanhSachThiChon").RowCount)
    End Sub

    <Fact>
    Public Sub ToChucThi_Job3_SaveUpdateExemptAddLateRemove()
        Dim frm = ToChucThi(1, 1, 2)
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM TS_ToChucThi WHERE ID_mon = 1 AND Nam_tuyen_sinh = 2024 AND Dot_thi = 1"))
        Assert.Equal(9, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong"))
        ' update the details
        Ctl(Of TextBox)(frm, "txtThoi_gian").Text = "150"
        Ctl(Of TextBox)(frm, "txtDia_diem_thi").Text = "Số 9 Đường Thi"
        Click(frm, "cmdUpdate")
        Assert.Equal(150, Scalar("SELECT Thoi_gian_thi_mon FROM TS_ToChucThi"))
        Assert.Equal("Số 9 Đường Thi", Q("SELECT Dia_diem_thi FROM TS_ToChucThi").Rows(0)(0).ToString)
        ' a late candidate in room P101
        Connect.Execute("INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, TS_DotTuyenSinh_ID) VALUES (13, 'HS013', 'Lê Thị Muộn', 1);" &
                        "INSERT INTO TS_ToChucThiChiTiet (ID_thi_TS_chi_tiet, Nam_tuyen_sinh, ID_he, Dot_thi, ID_thi_sinh, ID_phong_thi, So_bao_danh) VALUES (13, 2024, 1, 1, 13, 1, 'SBD013')")
        Click(frm, "cmdCapNhatDSThi")
        Assert.Equal(10, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong"))
        Assert.Equal(10, View(frm, "grcDanhSachThiChon").RowCount)
        ' language exemption: organise the language subject, tick a candidate, save
        Pick(frm, "cmbID_mon", 2)
        Click(frm, "cmdAdd_TS")
        Dim grvPhong = View(frm, "grcDanhSachPhongThi")
        grvPhong.SetRowCellValue(0, "Chon", True)
        Click(frm, "cmdSave")
        Dim grvTS = View(frm, "grcDanhSachThiChon")
        grvTS.SetRowCellValue(0, "isMienThiNN", True)
        ' The detail key is read before saving, so the check below points at that very candidate.
        Dim ct As Integer = grvTS.GetDataRow(0)("ID_thi_TS_chi_tiet")
        Click(frm, "cmdSave_MT")
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong g JOIN TS_ToChucThi t ON t.ID_thi_TS = g.ID_thi_TS WHERE t.ID_mon = 2 AND g.Mien_thi AND g.ID_thi_TS_chi_tiet = " & ct))
        Assert.True(CBool(View(frm, "grcDanhSachThiChon").GetDataRow(0)("isMienThiNN")))
        ' remove the language subject's exam (answering No keeps it)
        mAnswer = MsgBoxResult.No
        ' With No both exams stay. With Yes the language exam goes and subject 1's 10 assignment
        ' rows stay, so only the language exam's own rows were removed.
        Click(frm, "cmdRemove")
        Assert.Equal(2, Scalar("SELECT COUNT(*) FROM TS_ToChucThi"))
        mAnswer = MsgBoxResult.Yes
        Click(frm, "cmdRemove")
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM TS_ToChucThi"))
        Assert.Equal(10, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong"))
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub ToChucThi_Save_WithoutRoomsOrWithBadDuration_SavesNothing()
        Dim frm = Open(New frmTS_ToChucThiTheoMonThi())
        ChonDotThi(frm)
        Pick(frm, "cmbID_mon", 1)
        Click(frm, "cmdAdd_TS")
        Click(frm, "cmdSave")
        Assert.Contains("Bạn hãy chọn phòng thi.", mMessages)
        View(frm, "grcDanhSachPhongThi").SetRowCellValue(0, "Chon", True)
        Ctl(Of TextBox)(frm, "txtThoi_gian").Text = "x"
        Click(frm, "cmdSave")
        Assert.Contains("Thời gian thi phải là kiểu số.", mMessages)
        Click(frm, "cmdUpdate")
        Assert.Contains("Môn thi chưa được tổ chức thi.", mMessages)
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM TS_ToChucThi"))
    End Sub

    <Fact>
    Public Sub ToChucThi_Job4_EditRoomAddress_DeleteKeyRemovesRoom()
        Dim frm = ToChucThi(1, 1, 2, 3)
        Dim grv = View(frm, "grcDanhSachPhongThi")
        grv.SetRowCellValue(1, "Dia_diem_thi", "Nhà C tầng 2")
        Assert.Equal("Nhà C tầng 2", Q("SELECT Dia_diem_thi FROM TS_ToChucThi_PhongThi WHERE ID_phong_thi = 2").Rows(0)(0).ToString)
        grv.FocusedRowHandle = 2
        grv.GetType().GetMethod("RaiseKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(grv, New Object() {New KeyEventArgs(Keys.Delete)})
        Application.DoEvents()
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong WHERE ID_phong_thi = 3"))
        Assert.Equal(9, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong"))
        Assert.Equal(2, View(frm, "grcDanhSachPhongThi").RowCount)
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub ToChucThi_Job5_SetSignatureImage()
        Dim frm = Open(New frmTS_ToChucThiTheoMonThi())
        Dim file = Path.Combine(Folder, "ts1.png")
        mdlCommon.AskOpenFileName = Function(dlg) file
        Try
            Click(frm, "cmdSeting_CKS")
            Assert.Equal(file, mdlCommon.filePath_Img_ChuKySo)
        Finally
            mdlCommon.filePath_Img_ChuKySo = ""
        End Try
    End Sub

    <Fact>
    Public Sub ToChucThi_Job6_ExportToExcel()
        ' The export runs on an exam organised in room 1 only.
        Dim frm = ToChucThi(1, 1)
        Dim file = Path.Combine(Folder, "dsthi.xlsx")
        SaveAs(file, Sub() Click(frm, "cmdExport"))
        Assert.True(IO.File.Exists(file))
        Assert.True(New FileInfo(file).Length > 0)
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub ToChucThi_Job7_EachPrintPreviewsTheChosenRooms()
        Dim frm = ToChucThi(1, 1, 2, 3)
        Dim grv = View(frm, "grcDanhSachPhongThi")
        ' choose rooms P101 and P103
        grv.SetRowCellValue(0, "Chon", True)
        grv.SetRowCellValue(2, "Chon", True)
        Dim p101 = {"SBD001", "SBD002", "SBD003", "SBD004", "SBD005"}
        Dim p103 = {"SBD010", "SBD011", "SBD012"}
        Dim both = p101.Concat(p103).ToArray()
        ' (button, report class, the candidate numbers of each preview, in order)
        Dim cases As New List(Of Tuple(Of String, String, String()()))
        For Each c In {"cmdPrintPhongThi:rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong", "cmdPrint_All1:rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong1",
                       "cmdPrintThu_All:rpt_ALTELOR_MARK_ToChucThi_DanhSachPhong_ThuBai", "cmdPrint_All:rpt_ALTELOR_VHVL_MARK_ToChucThi_DanhSachPhong_ThuBai",
                       "cmdPrintSua_All:rpt_ALTELOR_MARK_ToChucThi_DanhSachPhong_SuaChua", "cmdPrint_DT_Anh:rpt_ALTELOR_VHVL_PhieuAnhDuThi",
                       "cmdPrint_LenAnh:rptPhieuAnhDuThi_TORSATRA"}
            cases.Add(Tuple.Create(c.Split(":"c)(0), c.Split(":"c)(1), New String()() {p101, p103}))
        Next
        For Each c In {"cmdPrint_All3:rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong3", "cmdPrint_All4_Ky:rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong4",
                       "cmdPrint_TheDT:rptTheDuThi_TORSATRA", "cmdPrint_TheDT_NhieuP:rptTheDuThi_PRITERA", "cmdPrint_TheDT_Nhieu:rptTheDuThi_TORSATRA_SDH",
                       "cmdPrint_GiayBaoDT:rptGiayBaoDuThi_TORSATRA", "cmdPrint_GDT_HoSo:rpt_ALTELOR_VHVL_GiayBaoDuThi"}
            cases.Add(Tuple.Create(c.Split(":"c)(0), c.Split(":"c)(1), New String()() {both}))
        Next
        For Each c In cases
            ' Previews is read once before the click and the result dropped; only the list read
            ' after the click is compared with this button's expectation.
            Previews()
            Click(frm, c.Item1)
            Dim rpts = Previews()
            Assert.True(rpts.Count = c.Item3.Length, c.Item1 & ": " & rpts.Count & " previews " & String.Join(";", mMessages))
            For k = 0 To rpts.Count - 1
                Assert.Equal(c.Item2, rpts(k).GetType().Name)
                Assert.Equal(c.Item3(k), SoBaoDanh(rpts(k)).ToArray())
                Assert.True(rpts(k).Pages.Count > 0, c.Item1)
            Next
        Next
        ' the split-by-major collection list: one list per room and major
        Click(frm, "cmdPrint_ThuBai_TachNganh")
        Dim tach = Previews()
        Assert.Equal(4, tach.Count)
        Assert.Equal(both.OrderBy(Function(s) s), tach.SelectMany(Function(r) SoBaoDanh(r)).OrderBy(Function(s) s))
        ' the focused room's collection list
        grv.FocusedRowHandle = 1
        Click(frm, "cmdPrint")
        Dim one = Previews()
        Assert.Equal({"SBD006", "SBD007", "SBD008", "SBD009"}, SoBaoDanh(one.Single()).ToArray())
        ' the notice menu items
        For Each c In {"cmdTheDuThiM:rptGiayBaoDuThi_PRITERA_DH_M", "cmdTheDuThiN:rptGiayBaoDuThi_PRITERA_DH_N", "cmdTheDuThiT:rptGiayBaoDuThi_PRITERA_DH_T", "cmdTheDuThiMN:rpt_ALTELOR_TheDuThi"}
            ' The notice items are BarButtonItems reached through Member; each gives a single
            ' preview of both chosen rooms.
            CType(Member(frm, c.Split(":"c)(0)), DevExpress.XtraBars.BarButtonItem).PerformClick()
            Application.DoEvents()
            Dim r = Previews().Single()
            Assert.Equal(c.Split(":"c)(1), r.GetType().Name)
            Assert.Equal(both, SoBaoDanh(r).ToArray())
            Assert.True(r.Pages.Count > 0)
        Next
        Assert.Empty(Errors())
        ' no room chosen: a message, no preview
        View(frm, "grcDanhSachPhongThi").SetRowCellValue(0, "Chon", False)
        View(frm, "grcDanhSachPhongThi").SetRowCellValue(1, "Chon", False)
        View(frm, "grcDanhSachPhongThi").SetRowCellValue(2, "Chon", False)
        Click(frm, "cmdPrintPhongThi")
        Assert.Empty(Previews())
        Assert.Contains("Bạn hãy chọn phòng thi để In danh sách.", mMessages)
    End Sub

    ''' <summary>The texts of a page as printed: totals and page numbers worked out as the page shows them.</summary>
    Private Shared Function PageTexts(rpt As DevExpress.XtraReports.UI.XtraReport, n As Integer) As List(Of Tuple(Of Drawing.RectangleF, String))
        Dim lst As New List(Of Tuple(Of Drawing.RectangleF, String))
        Dim pg = rpt.Pages(n)
        For Each it In CType(pg.GetType().GetField("Items", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(pg), IEnumerable)
            Dim text = CStr(it.GetType().GetField("Text").GetValue(it))
            Dim provider = CType(it.GetType().GetField("TextProvider").GetValue(it), Func(Of Integer, Integer, String))
            If provider IsNot Nothing Then text = provider(n + 1, rpt.Pages.Count)
            lst.Add(Tuple.Create(CType(it.GetType().GetField("Rect").GetValue(it), Drawing.RectangleF), text))
        Next
        Return lst
    End Function

    <Fact>
    Public Sub ToChucThi_Job7_LongRoomList_FooterCountsTheWholeRoom()
        ' 30 more candidates in room P101 (35 in all): its list runs over two pages
        For i = 13 To 42
            ThemThiSinh(i, 1)
        Next
        Dim frm = ToChucThi(1, 1)
        View(frm, "grcDanhSachPhongThi").SetRowCellValue(0, "Chon", True)
        Previews()
        Click(frm, "cmdPrintPhongThi")
        Dim rpt = Previews().Single()
        Assert.Equal(35, SoBaoDanh(rpt).Count)
        Assert.True(rpt.Pages.Count > 1)
        ' the footer line on the last page: the number of candidates of the whole list
        Dim last = PageTexts(rpt, rpt.Pages.Count - 1)
        Dim label = last.Single(Function(t) t.Item2 = "* Tổng số thí sinh theo danh sách:")
        Dim line = last.Where(Function(t) Math.Abs(t.Item1.Top - label.Item1.Top) < 1).OrderBy(Function(t) t.Item1.Left).Select(Function(t) t.Item2)
        Assert.Equal("* Tổng số thí sinh theo danh sách: | 35 | thí sinh", String.Join(" | ", line))
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub ToChucThi_Job8_Close()
        Dim frm = Open(New frmTS_ToChucThiTheoMonThi())
        Click(frm, "cmdClose")
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    End Sub

    ' ------------------------------------------------------------------ frmTS_ToChucThiTheoMonThi_DongTui_ThuCong

    Private Function OpenDongTui(ID_mon As Integer) As frmTS_ToChucThiTheoMonThi_DongTui_ThuCong
        ' Opens the packet screen on round 1 with the given subject; the subject must already be
        ' organised to be listed.
        Dim frm = Open(New frmTS_ToChucThiTheoMonThi_DongTui_ThuCong())
        ChonDotThi(frm)
        Pick(frm, "cmbID_mon", ID_mon)
        Return frm
    End Function

    Private Shared Function Packets(Optional ID_mon As Integer = 1) As DataTable
        ' One row per assignment of the subject's exam, with detail key, packet number and packet
        ' code; Tui_so 0 marks an unpacked candidate.
        Return Q("SELECT g.ID_thi_TS_chi_tiet, g.Tui_so, g.So_phach FROM TS_ToChucThiChiTiet_GanPhong g JOIN TS_ToChucThi t ON t.ID_thi_TS = g.ID_thi_TS WHERE t.ID_mon = @ID_mon", P("@ID_mon", ID_mon))
    End Function

    <Fact>
    Public Sub DongTui_Job1_PickRoundAndSubject_ShowsMajorsPacketsAndUnpacked()
        ' Only subject 1 is organised, so the subject combo has one item. Both majors appear,
        ' there are no packets yet, and all 12 candidates are unpacked, as the caption repeats.
        ToChucThi(1, 1, 2, 3).Close()
        Dim frm = OpenDongTui(1)
        Assert.Equal(1, Ctl(Of ComboBox)(frm, "cmbID_mon").Items.Count)
        Assert.Equal(2, View(frm, "grcNganhDuThi").RowCount)
        Assert.Equal(0, View(frm, "grcDanhSachTuiThi").RowCount)
        Assert.Equal(12, View(frm, "grcDanhSachThi").RowCount)
        Assert.Equal("DANH SÁCH THÍ SINH CHƯA ĐÓNG TÚI - TỔNG SỐ: 12", View(frm, "grcDanhSachThi").ViewCaption)
    End Sub

    <Fact>
    Public Sub DongTui_Job2_AutomaticFill_EveryCandidateInOnePacketWithUniqueCode()
        ToChucThi(1, 1, 2, 3).Close()
        Dim frm = OpenDongTui(1)
        Ctl(Of TextBox)(frm, "txtSo_sinhvien_Max").Text = "5"
        Ctl(Of TextBox)(frm, "txtSo_sv_cat").Text = "2"
        Ctl(Of TextBox)(frm, "txtSophach_tu").Text = "1"
        Ctl(Of TextBox)(frm, "txtTien_to").Text = "T"
        Ctl(Of TextBox)(frm, "txtTu_tui").Text = "1"
        Assert.True(Ctl(Of CheckBox)(frm, "chkRondom_SP").Checked)
        Click(frm, "cmdSave")
        Assert.Contains("Đóng túi thi thành công.", mMessages)
        Dim dt = Packets()
        Assert.Equal(12, dt.Rows.Count)
        Assert.True(dt.Rows.Cast(Of DataRow).All(Function(r) CInt(r("Tui_so")) > 0))
        Dim codes = dt.Rows.Cast(Of DataRow).Select(Function(r) r("So_phach").ToString).ToList()
        Assert.Equal(12, codes.Distinct().Count())
        Assert.True(codes.All(Function(c) c.StartsWith("T") AndAlso IsNumeric(c.Substring(1))), String.Join(",", codes))
        Dim sizes = dt.Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("Tui_so"))).OrderBy(Function(g) g.Key).ToList()
        Assert.Equal({1, 2, 3}, sizes.Select(Function(g) g.Key).ToArray())
        Assert.Equal({5, 5, 2}, sizes.Select(Function(g) g.Count()).ToArray())
        Assert.Equal(3, View(frm, "grcDanhSachTuiThi").RowCount)
        Assert.Equal(0, View(frm, "grcDanhSachThi").RowCount)
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub DongTui_Job2_AutomaticFillInOrder_FromPacket3()
        ToChucThi(1, 1, 2, 3).Close()
        Dim frm = OpenDongTui(1)
        Ctl(Of TextBox)(frm, "txtSo_sinhvien_Max").Text = "5"
        Ctl(Of TextBox)(frm, "txtTien_to").Text = "K"
        Ctl(Of TextBox)(frm, "txtTu_tui").Text = "3"
        Ctl(Of CheckBox)(frm, "chkRondom_SP").Checked = False
        Click(frm, "cmdSave")
        Dim dt = Packets()
        Dim bySbd = dt.Rows.Cast(Of DataRow).OrderBy(Function(r) CInt(r("ID_thi_TS_chi_tiet"))).ToList()
        Assert.Equal({3, 3, 3, 3, 3, 4, 4, 4, 4, 4, 5, 5}, bySbd.Select(Function(r) CInt(r("Tui_so"))).ToArray())
        Assert.Equal("K001", bySbd(0)("So_phach"))
        Assert.Equal("K012", bySbd(11)("So_phach"))
    End Sub

    <Fact>
    Public Sub DongTui_Job2_CodesFrom995_GoOnPast999WithFourDigits()
        ' in order (subject 1), then shuffled (subject 2): twelve codes K0995 to K1006, all four digits
        For Each ID_mon In {1, 2}
            ToChucThi(ID_mon, 1, 2, 3).Close()
            Dim frm = OpenDongTui(ID_mon)
            Ctl(Of TextBox)(frm, "txtSo_sinhvien_Max").Text = "5"
            Ctl(Of TextBox)(frm, "txtSophach_tu").Text = "995"
            Ctl(Of TextBox)(frm, "txtTien_to").Text = "K"
            Ctl(Of CheckBox)(frm, "chkRondom_SP").Checked = (ID_mon = 2)
            Click(frm, "cmdSave")
            Dim codes = Packets(ID_mon).Rows.Cast(Of DataRow).Select(Function(r) r("So_phach").ToString).OrderBy(Function(c) CInt(c.Substring(1))).ToArray()
            Assert.Equal(Enumerable.Range(995, 12).Select(Function(n) "K" & n.ToString("0000")).ToArray(), codes)
        Next
    End Sub

    <Fact>
    Public Sub DongTui_Job2_NumberFieldNotANumber_Message()
        ToChucThi(1, 1).Close()
        Dim frm = OpenDongTui(1)
        Ctl(Of TextBox)(frm, "txtSo_sinhvien_Max").Text = "abc"
        Click(frm, "cmdSave")
        Assert.Contains("Số thí sinh mỗi phòng, Số bài thi tối đa hoặc số phách phải là kiểu số.", mMessages)
        Assert.True(Packets().Rows.Cast(Of DataRow).All(Function(r) CInt(r("Tui_so")) = 0))
    End Sub

    <Fact>
    Public Sub DongTui_Job3_FocusPacket_ShowsItsCandidates()
        ToChucThi(1, 1, 2, 3).Close()
        Dim frm = OpenDongTui(1)
        Ctl(Of TextBox)(frm, "txtSo_sinhvien_Max").Text = "5"
        Click(frm, "cmdSave")
        Dim grvTui = View(frm, "grcDanhSachTuiThi")
        grvTui.FocusedRowHandle = 2
        grvTui.ClearSelection()
        grvTui.SelectRow(2)
        Application.DoEvents()
        Dim grv = View(frm, "grcDanhSachThiChon")
        Assert.Equal(2, grv.RowCount)
        Assert.True(Enumerable.Range(0, 2).All(Function(h) CInt(grv.GetDataRow(h)("Tui_so")) = 3))
        Assert.Equal("DANH SÁCH THÍ SINH ĐÃ ĐÓNG - TÚI THI - TỔNG SỐ: 2", grv.ViewCaption)
    End Sub

    <Fact>
    Public Sub DongTui_Job4_ManualPacketsTickAllDeletePacketsCandidatesAndCorrectedCodes()
        ToChucThi(1, 1, 2, 3).Close()
        Dim frm = OpenDongTui(1)
        Ctl(Of TextBox)(frm, "txtSo_sinhvien_Max").Text = "5"
        Ctl(Of TextBox)(frm, "txtTien_to").Text = "M"
        ' nothing ticked: a message
        Click(frm, "cmdAdd_tui_chon")
        Assert.Contains("Bạn hãy chọn thí sinh cần đóng túi.", mMessages)
        ' tick three candidates: one packet of three
        Dim grv = View(frm, "grcDanhSachThi")
        For h = 0 To 2
            grv.SetRowCellValue(h, "Chon", True)
        Next
        Click(frm, "cmdAdd_tui_chon")
        Assert.Equal(1, View(frm, "grcDanhSachTuiThi").RowCount)
        Assert.Equal(9, View(frm, "grcDanhSachThi").RowCount)
        ' tick all the rest: packets 2 and 3 (at most 5 each), codes after M003
        Ctl(Of CheckBox)(frm, "chkAll").Checked = True
        Click(frm, "cmdAdd_tui_chon")
        Dim dt = Packets()
        Assert.True(dt.Rows.Cast(Of DataRow).All(Function(r) CInt(r("Tui_so")) > 0))
        Assert.Equal(12, dt.Rows.Cast(Of DataRow).Select(Function(r) r("So_phach").ToString).Distinct().Count())
        Assert.Equal({3, 5, 4}, dt.Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("Tui_so"))).OrderBy(Function(g) g.Key).Select(Function(g) g.Count()).ToArray())
        Assert.Equal("M012", dt.Rows.Cast(Of DataRow).Select(Function(r) r("So_phach").ToString).Max())
        ' take two candidates out of packet 2
        Dim grvTui = View(frm, "grcDanhSachTuiThi")
        grvTui.FocusedRowHandle = 1
        grvTui.ClearSelection()
        grvTui.SelectRow(1)
        Application.DoEvents()
        Dim grvChon = View(frm, "grcDanhSachThiChon")
        grvChon.ClearSelection()
        grvChon.SelectRow(0)
        grvChon.SelectRow(1)
        Click(frm, "cmdDelete_TS")
        Assert.Equal(3, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong WHERE Tui_so = 2"))
        Assert.Equal(2, View(frm, "grcDanhSachThi").RowCount)
        Assert.Equal(3, View(frm, "grcDanhSachThiChon").RowCount)
        ' tick all packets and delete them
        Ctl(Of CheckBox)(frm, "chkChonTui_All").Checked = True
        Click(frm, "cmdDel_tui")
        Assert.True(0 = Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong WHERE Tui_so > 0 OR So_phach IS NOT NULL"), String.Join(";", mMessages))
        Assert.Equal(12, View(frm, "grcDanhSachThi").RowCount)
        ' corrected codes
        Connect.Execute("UPDATE TS_ToChucThiChiTiet_GanPhong SET So_phach_sua = 'S1'")
        Click(frm, "cmdDel_SoPhachSua")
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong WHERE So_phach_sua IS NOT NULL"))
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub DongTui_Job5_SelectedMajorFiltersCandidates_AndAutoFillTakesOnlyThem()
        ' Selecting major 1 leaves the even candidates 2 to 12, six in all, and automatic packing
        ' packs only them; the join shows no packed row of another major.
        ToChucThi(1, 1, 2, 3).Close()
        Dim frm = OpenDongTui(1)
        Dim grvNganh = View(frm, "grcNganhDuThi")
        Dim h = Enumerable.Range(0, grvNganh.RowCount).First(Function(x) CInt(grvNganh.GetDataRow(x)("ID_chuyen_nganh")) = 1)
        grvNganh.ClearSelection()
        grvNganh.SelectRow(h)
        Application.DoEvents()
        ' candidates 2, 4, ... 12 sit for major 1
        Assert.Equal(6, View(frm, "grcDanhSachThi").RowCount)
        Click(frm, "cmdSave")
        Assert.Equal(6, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong WHERE Tui_so > 0"))
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong g JOIN TS_ToChucThiChiTiet c ON c.ID_thi_TS_chi_tiet = g.ID_thi_TS_chi_tiet WHERE g.Tui_so > 0 AND c.ID_chuyen_nganh <> 1"))
    End Sub

    <Fact>
    Public Sub DongTui_Job6_ExportForChecking()
        ' After automatic packing, the export for checking leaves all 12 packed candidates in the
        ' candidate grid.
        ToChucThi(1, 1, 2, 3).Close()
        Dim frm = OpenDongTui(1)
        Click(frm, "cmdSave")
        Dim file = Path.Combine(Folder, "kiemtra.xlsx")
        SaveAs(file, Sub() Click(frm, "SimpleButton1"))
        Assert.True(IO.File.Exists(file))
        Assert.Equal(12, View(frm, "grcDanhSachThiChon").RowCount)
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub AutomaticRoutine_RemainderLandsOnLastPacket_AndRoomCountsAboveRowsStillPackEveryone()
        Dim frm = Open(New frmTS_ToChucThiTheoMonThi_DongTui_ThuCong())
        Dim calls As New List(Of Object())
        ToChucThi(1, 1, 2, 3).Close()
        mMessages.Clear()
        Dim dtPhong As New DataTable
        dtPhong.Columns.Add("ID_phong_thi", GetType(Integer))
        dtPhong.Columns.Add("So_thi_sinh", GetType(Integer))
        ' room 3 claims one candidate more than it has
        dtPhong.Rows.Add(1, 5) : dtPhong.Rows.Add(2, 4) : dtPhong.Rows.Add(3, 4)
        Dim obj As New ESS.Bussines.DanhSachThiSinh_Bussines
        Dim dt = obj.Load_DanhSachThiSinh_DuThi_DotThi_ChuaDongTuiThi_TheoMon(2024, 1, 1, 1, 0)
        Dim ID_thi_TS As Integer = dt.Rows(0)("ID_thi_TS")
        frm.GetType().GetField("objDanhSach", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, obj)
        frm.DongTuiThi_Automatic_ZENRITIX(dtPhong, dt, ID_thi_TS, 5, 2, 1, "Z", 4)
        Assert.Empty(mMessages)
        Dim sizes = Packets().Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("Tui_so"))).OrderBy(Function(g) g.Key).ToList()
        Assert.Equal({4, 5, 6}, sizes.Select(Function(g) g.Key).ToArray())
        Assert.Equal({5, 5, 2}, sizes.Select(Function(g) g.Count()).ToArray())
    End Sub

End Class
