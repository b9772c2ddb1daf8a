' The admission ranking screen (frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen): one test
' per job, through the form as the program opens it, on a fresh database holding a sitting with three
' subjects (Toán, the foreign language, a specialty subject) and six candidates whose scores,
' exemption and priority points fall on both sides of the marks.
Imports System.IO
Imports ESSConnect

Public Class RankingTests
    Inherits FormTest

    ' SBD, name, Toán, language (Nothing = no mark), exempt from the language, specialty, priority group
    Private Shared ReadOnly ThiSinh As Object()() = {
        New Object() {"SBD001", "Nguyễn Văn An", 7.5, 60.0, False, 6.0, Nothing},
        New Object() {"SBD002", "Trần Thị Bình", 6.0, Nothing, True, 5.5, 8},
        New Object() {"SBD003", "Lê Văn Cường", 4.5, 70.0, False, 8.0, Nothing},
        New Object() {"SBD004", "Phạm Thị Dung", 5.0, 40.0, False, 7.0, 9},
        New Object() {"SBD005", "Hoàng Văn Em", 5.5, 55.0, False, 5.0, Nothing},
        New Object() {"SBD006", "Vũ Thị Phương", 8.0, 65.0, False, Nothing, Nothing}}

    Public Sub New()
        Connect.Execute(
            "INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, ID_he, Dot_thi, Ten_dot, Dia_diem_TS, isActive) VALUES (1, 2024, 1, 1, 'Đợt 1 năm 2024', '', true);" &
            "INSERT INTO TS_MonThi (ID, Ky_hieu, Ten_mon, Mon_chuyen_nganh, Thu_tu_hien_thi) VALUES (1, 'TOAN', 'Toán', false, 1), (2, 'NN', 'Tiếng Anh', false, 2), (3, 'CN', 'Chuyên ngành', true, 3);" &
            "INSERT INTO dmChuyenNganh (ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh, Sort_TT) VALUES (1, 'Quản lý giáo dục', '8140114', 1), (2, 'Kế toán', '8340301', 2);" &
            "INSERT INTO TS_DotThi_ChuyenNganh (Dot_thi, ID_chuyen_nganh, ID_dot_tuyen, ID_he, Nam_tuyen_sinh) VALUES (1, 1, 1, 1, 2024), (1, 2, 1, 1, 2024);" &
            "INSERT INTO TS_DH_DoiTuongUuTien (ID, Ky_hieu, Ten_doi_tuong, Diem_uu_tien) VALUES (8, 'UT1', 'Ưu tiên 1 điểm', 1.0), (9, 'UT05', 'Ưu tiên nửa điểm', 0.5);" &
            "INSERT INTO DM_Tinh (Ma_tinh, Ten_tinh) VALUES ('01', 'Hà Nội');" &
            "INSERT INTO TS_ToChucThi (ID_thi_TS, Nam_tuyen_sinh, ID_he, Dot_thi, ID_mon) VALUES (1, 2024, 1, 1, 1), (2, 2024, 1, 1, 2), (3, 2024, 1, 1, 3);")
        For i = 1 To ThiSinh.Length
            Dim t = ThiSinh(i - 1)
            Connect.Execute("INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, Ngay_sinh, ID_gioi_tinh, CMND, Ma_tinh_tt, Ho_khau, ID_khu_vuc, TS_DotTuyenSinh_ID, TS_DoiTuongUuTien_ID, Khoi_thi, Nhom_nganh)" &
                            " VALUES (@i, @Ma, @Ho_ten, @Ngay_sinh, @Gt, @CMND, '01', 'Hà Nội', 1, 1, @Ut, 'A', '1');" &
                            " INSERT INTO TS_ToChucThiChiTiet (ID_thi_TS_chi_tiet, Nam_tuyen_sinh, ID_he, Dot_thi, ID_thi_sinh, So_bao_danh, ID_chuyen_nganh) VALUES (@i, 2024, 1, 1, @i, @SBD, @Nganh);" &
                            " INSERT INTO TS_ToChucThiChiTiet_GanPhong (ID_thi_TS, ID_thi_TS_chi_tiet, Diem_thi, Mien_thi) VALUES (1, @i, @Toan, false), (2, @i, @NN, @MT), (3, @i, @CN, false)",
                            P("@i", i), P("@Ma", "HS" & i.ToString("000")), P("@Ho_ten", t(1)), P("@Ngay_sinh", New Date(1990, 1, 1).AddDays(i * 40)),
                            P("@Gt", i Mod 2), P("@CMND", "0010000000" & i.ToString("00")), P("@Ut", If(t(6), DBNull.Value), SqlDbType.Int), P("@SBD", t(0)), P("@Nganh", 1 + (i - 1) \ 3),
                            P("@Toan", t(2)), P("@NN", If(t(3), DBNull.Value), SqlDbType.Float), P("@MT", t(4)), P("@CN", If(t(5), DBNull.Value), SqlDbType.Float))
        Next
    End Sub

    ' ------------------------------------------------------------------ helpers

    Private Overloads Function Open() As frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen
        Return Open(New frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen())
    End Function

    Private Shared Function Grid(frm As Control) As DevExpress.XtraGrid.Views.Grid.GridView
        Return View(frm, "grcDanhSachThiChon")
    End Function

    ''' <summary>Sets the marks (blank for none) and runs "Tổng hợp".</summary>
    Private Shared Sub TongHop(frm As Control, Optional tong As String = "", Optional ta As String = "", Optional dat As String = "", Optional khongdat As String = "", Optional sort As Boolean = False)
        Ctl(Of TextBox)(frm, "txtTong_diem_2Mon").Text = tong
        Ctl(Of TextBox)(frm, "txtDiem_TA").Text = ta
        Ctl(Of TextBox)(frm, "txtDiem_dat").Text = dat
        Ctl(Of TextBox)(frm, "txtDiem_khongdat").Text = khongdat
        Ctl(Of CheckBox)(frm, "chkSort_Tong_diem").Checked = sort
        Click(frm, "SimpleButton3")
    End Sub

    ''' <summary>The grid's rows as (SBD, column) values, in the grid's order.</summary>
    Private Shared Function Col(frm As Control, column As String) As List(Of Object)
        Dim grv = Grid(frm)
        Return Enumerable.Range(0, grv.RowCount).Select(Function(h) grv.GetDataRow(h)(column)).ToList()
    End Function

    Private Shared Function Sbd(frm As Control) As List(Of String)
        Return Col(frm, "So_bao_danh").Select(Function(v) v.ToString).ToList()
    End Function

    Private Function Errors() As List(Of String)
        Return mMessages.Where(Function(m) Not m.StartsWith("Bạn hãy") AndAlso Not m.StartsWith("Không có")).ToList()
    End Function

    ' ------------------------------------------------------------------ jobs

    <Fact>
    Public Sub Job1_PickRound_HeadingsFollowTheRound()
        Dim frm = Open()
        Assert.Equal("XÉT TUYỂN SINH", frm.Text)
        ChonDotThi(frm)
        Assert.Equal("HỘI ĐỒNG TUYỂN SINH ĐẠI HỌC 2024", gTieu_de_ten_truong)
        Assert.Equal("TRƯỜNG ĐẠI HỌC MẪU", gTieu_de_ten_bo)
        Assert.Equal("HỘI ĐỒNG TUYỂN SINH ĐẠI HỌC 2024", Ctl(Of TextBox)(frm, "txtTieu_de_ten_truong").Text)
        ' the headings reach the reports
        TongHop(frm)
        Click(frm, "cmdPrintKQTS")
        Dim rpt = Previews().Single()
        Assert.Equal("HỘI ĐỒNG TUYỂN SINH ĐẠI HỌC 2024", CStr(CallByName(Member(rpt, "Tieu_de_ten_truong"), "Text", CallType.Get)))
        Assert.StartsWith("KẾT QUẢ TUYỂN SINH ĐẠI HỌC CHÍNH QUY ", CStr(CallByName(Member(rpt, "Tieu_de1"), "Text", CallType.Get)))
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub Job2_TongHop_TotalsAndFilters()
        Dim frm = Open()
        ChonDotThi(frm)
        ' no marks: every candidate, one row each, subject columns per subject
        TongHop(frm)
        Assert.Equal({"SBD001", "SBD002", "SBD003", "SBD004", "SBD005", "SBD006"}, Sbd(frm))
        ' the total adds Toán and the specialty subject with the priority points; the language stays out
        Assert.Equal(New Double() {13.5, 12.5, 12.5, 12.5, 10.5, 8.0}, Col(frm, "Tong_diem").Select(Function(v) CDbl(v)).ToArray())
        Assert.Equal(New String() {"60", "MT", "70", "40", "55", "65"}, Col(frm, "Mon_thi2").Select(Function(v) v.ToString).ToArray())
        Assert.Equal("X", Col(frm, "Mon_thi_in3")(5).ToString)
        Assert.Equal(6.5, CDbl(Col(frm, "Mon_thi_cn3")(1)))
        Dim nCols = Grid(frm).Columns.Count
        ' pass marks: total >= 12, language >= 50 unless exempt, each subject >= 5, sorted by total
        TongHop(frm, "12", "50", "5", "", True)
        Assert.Equal({"SBD001", "SBD002"}, Sbd(frm))
        ' a second "Tổng hợp" adds no column again
        Assert.Equal(nCols, Grid(frm).Columns.Count)
        Assert.Equal(1, Grid(frm).Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn).Count(Function(c) c.FieldName = "Co_quan_cong_tac"))
        ' fail mark: a subject under 5 (a missing mark is not under it)
        TongHop(frm, "", "", "", "5")
        Assert.Equal({"SBD003"}, Sbd(frm))
        ' the language mark alone
        TongHop(frm, "", "50")
        Assert.Equal({"SBD001", "SBD002", "SBD003", "SBD005", "SBD006"}, Sbd(frm))
        ' sorted by total without filters: equal totals put the priority group first
        TongHop(frm, "", "", "", "", True)
        Assert.Equal({"SBD001", "SBD002", "SBD004", "SBD003", "SBD005", "SBD006"}, Sbd(frm))
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub Job3_ExportToExcel()
        Dim frm = Open()
        ChonDotThi(frm)
        TongHop(frm, "12", "50", "5")
        Dim before = DateTime.Now.AddSeconds(-1)
        Click(frm, "SimpleButton1")
        ' The file is named from the date under the start folder (a backslash path, which Linux keeps in the name).
        Dim dir = Application.StartupPath
        Dim found = Directory.GetFiles(dir, "temp*.xlsx").Concat(Directory.GetFiles(Path.GetDirectoryName(dir), "*temp*.xlsx")) _
                        .Where(Function(f) File.GetLastWriteTime(f) >= before).ToList()
        Assert.Single(found)
        Try
            Using fs = File.OpenRead(found(0))
                Dim wb As New NPOI.XSSF.UserModel.XSSFWorkbook(fs)
                Dim sh = wb.GetSheetAt(0)
                Assert.Equal(2, sh.LastRowNum) ' header and two candidates
                Dim text = String.Join("|", Enumerable.Range(0, 3).SelectMany(Function(r) sh.GetRow(r).Cells.Select(Function(c) c.ToString)))
                Assert.Contains("SBD001", text)
                Assert.Contains("SBD002", text)
                Assert.DoesNotContain("SBD003", text)
            End Using
        Finally
            File.Delete(found(0))
        End Try
        ' opening the file needs a program for .xlsx: without one, only a message
        Assert.True(Errors().Count <= 1)
    End Sub

    <Fact>
    Public Sub Job4_EachPrintPreviewsTheGridsCandidates()
        Dim frm = Open()
        ChonDotThi(frm)
        ' before "Tổng hợp" a print does nothing
        Click(frm, "cmdKQTT")
        Click(frm, "cmdKQTT_CT")
        Assert.Empty(Previews())
        TongHop(frm, "12", "50", "5", "", True)
        Dim byMajor = {"SBD001", "SBD002"}
        ' (button, report class)
        For Each c In {"cmdKQTT:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet", "cmdKQTT_CT:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon",
                       "cmdKQTT2:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet_CKI", "cmdPrint_KQTT_RGCK1:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon_CKI",
                       "cmdKQTT2_CK2:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet_CKII", "cmdPrint_KQTT_RGCK2:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon_CKII",
                       "cmdKQTT_CT_KCD:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon_0CongDiem", "cmdPrintKQTS_RG:rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh_RutGon",
                       "cmdPrint_KQTT3:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet2", "cmdPrint_KQTT_ChiTiet:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet",
                       "cmdKQTT_CTRG:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon1", "cmdKQTT_CTRG1:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon2",
                       "cmdPrintDS_TrungTuyen:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon", "cmdPrint_DSTT:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon",
                       "cmdPrint_KQTT:rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet2", "cmdPrintKQTS:rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh",
                       "cmdPrint_Sort_chung:rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh1", "cmdPrint_Sort_nganh:rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh1",
                       "cmdPrint_PhieuBD:rptGiayBaoDiemDuThi_TORSATRA_SDH", "cmdPrint:rpt_TORSATRA_MARK_ToChucThi_DanhSachTuyenSinh2Mon_A3Ngang",
                       "cmdPrint_SDA3:rpt_TORSATRA_MARK_ToChucThi_DanhSachTuyenSinh2Mon_A3Ngang"}
            Dim b = c.Split(":"c)
            Click(frm, b(0))
            Dim rpts = Previews()
            Assert.True(rpts.Count = 1, b(0) & ": " & rpts.Count & " previews " & String.Join(";", mMessages))
            Assert.Equal(b(1), rpts(0).GetType().Name)
            Assert.Equal(byMajor, SoBaoDanh(rpts(0)).OrderBy(Function(s) s).ToList())
        Next
        ' the score book with the total column only
        Ctl(Of CheckBox)(frm, "chkPrint_TongDiem").Checked = True
        Click(frm, "cmdPrint_SDA3")
        Assert.Equal("rpt_TORSATRA_MARK_ToChucThi_DanhSachTuyenSinh2Mon_A3Ngang_Tong", Previews().Single().GetType().Name)
        ' results sorted over everyone: highest total first, priority group first on equal totals
        TongHop(frm)
        Click(frm, "cmdPrint_Sort_chung")
        Assert.Equal({"SBD001", "SBD002", "SBD004", "SBD003", "SBD005", "SBD006"}, SoBaoDanh(Previews().Single()))
        ' by major: Quản lý giáo dục (1-3) first, then Kế toán (4-6)
        Click(frm, "cmdPrint_Sort_nganh")
        Assert.Equal({"SBD001", "SBD002", "SBD003", "SBD004", "SBD005", "SBD006"}, SoBaoDanh(Previews().Single()))
        ' scores under 5: only the candidate with Toán 4.5
        Click(frm, "cmdPrint_DS_Duoi5")
        Assert.Equal({"SBD003"}, SoBaoDanh(Previews().Single()))
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub Job5_Close()
        Dim frm = Open()
        Click(frm, "SimpleButton2")
        Assert.False(frm.Visible)
        Assert.DoesNotContain(frm, Application.OpenForms.Cast(Of Form))
    End Sub

    ' ------------------------------------------------------------------ rules and error paths

    <Fact>
    Public Sub TongHop_LaterSubjects_KeepTheHalfPriorityPoint()
        ' SBD006 gets the half point and loses the language mark; it has no specialty mark
        Connect.Execute("UPDATE TS_HoSoThiSinh SET TS_DoiTuongUuTien_ID = 9 WHERE ID_thi_sinh = 6;" &
                        " UPDATE TS_ToChucThiChiTiet_GanPhong SET Diem_thi = NULL WHERE ID_thi_TS = 2 AND ID_thi_TS_chi_tiet = 6")
        Dim frm = Open()
        ChonDotThi(frm)
        TongHop(frm)
        ' language, SBD004: 40 + 0.5 × 10; SBD006 without a mark: the priority alone
        Assert.Equal(New String() {"60", "MT", "70", "45", "55", "5"}, Col(frm, "Mon_thi_TA2").Select(Function(v) v.ToString).ToArray())
        Assert.Equal(5.0, CDbl(Col(frm, "Mon_thi_ta_ut2")(3)))
        Assert.Equal(5.0, CDbl(Col(frm, "Mon_thi_ta_ut2")(5)))
        ' specialty without a mark: the half point alone
        Assert.Equal("SBD006", Sbd(frm)(5))
        Assert.Equal(0.5, CDbl(Col(frm, "Mon_thi_cn_ut3")(5)))
        Assert.Equal(0.5, CDbl(Col(frm, "Mon_thi_cn3")(5)))
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub Print_EmptyList_TellsAndPrintsNothing()
        Dim frm = Open()
        ChonDotThi(frm)
        TongHop(frm, "100")
        Assert.Equal(0, Grid(frm).RowCount)
        Click(frm, "cmdKQTT")
        Click(frm, "cmdPrint_PhieuBD")
        Assert.Empty(Previews())
        Assert.Equal(2, mMessages.Where(Function(m) m = "Bạn hãy chọn phòng thi để In danh sách.").Count())
    End Sub

    <Fact>
    Public Sub PrintDuoi5_NoneUnder5_TellsAndPrintsNothing()
        Dim frm = Open()
        ChonDotThi(frm)
        TongHop(frm, "", "", "5")
        Click(frm, "cmdPrint_DS_Duoi5")
        Assert.Empty(Previews())
        Assert.Contains("Không có thí sinh nào có điểm môn dưới 5.", mMessages)
    End Sub

End Class
