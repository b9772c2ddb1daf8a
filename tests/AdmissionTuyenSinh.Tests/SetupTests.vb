' The admission set-up screens and dialogs (majors per admission method, the round's admission
' methods, "other" majors, the major picker, the grade weights) and the round, candidate-record and
' exam-score screens: one test per job, through the forms as the program opens them, each on a fresh
' database holding two rounds of 2024 and one of 2023, admission methods and majors, candidates with
' "other" majors, and candidates placed in an exam room with scores.
Imports System.IO
Imports ESSConnect

Public Class SetupTests
    Inherits FormTest

    ''' <summary>
    ''' Holds the exception a dialog's act threw, so the test can raise it through ThrowModalError
    ''' once the modal call returns. A later failure overwrites an earlier one, and nothing resets
    ''' it within a test.
    ''' </summary>
    Private mModalError As Exception

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from this seed. Rows worth
    ''' knowing: round 3 is the only 2023 round. Round 2 links only method 1, and method 1 links
    ''' only major 7340101. Candidate 103 has no "other" major, and candidate 104 sits in round 2.
    ''' The exam-room rows 51, 52 and 53 hold 7.5, nothing, and 4 with exemption and a note.
    ''' </summary>
    Public Sub New()
        ' The rounds are inserted with explicit IDs, so the serial sequence is not advanced;
        ' setval to 3 makes the next generated round ID 4 instead of colliding with round 1. The
        ' admission methods get their IDs from insert order, so "Xét học bạ", "Xét điểm thi THPT"
        ' and "Tuyển thẳng" are 1, 2 and 3, which is what the link rows rely on.
        Connect.Execute(
            "INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, ID_he, Dot_thi, Ten_dot, Dia_diem_TS, Tu_ngay, Den_ngay, isActive) VALUES" &
            " (1, 2024, 2, 1, 'Đợt 1 năm 2024', 'Hà Nội', '2024-03-01', '2024-04-30', true), (2, 2024, 2, 2, 'Đợt 2 năm 2024', '', '2024-08-01', '2024-09-30', true)," &
            " (3, 2023, 2, 1, 'Đợt 1 năm 2023', '', '2023-03-01', '2023-04-30', true);" &
            "SELECT setval(pg_get_serial_sequence('dbo.ts_dottuyensinh', 'id_dot_tuyen'), 3);" &
            "INSERT INTO TS_HinhThuc_TuyenSinh (Ten_hinh_thuc) VALUES ('Xét học bạ'), ('Xét điểm thi THPT'), ('Tuyển thẳng');" &
            "INSERT INTO TS_HinhThuc_TuyenSinh_DotTuyen (ID_dot_tuyen, ID_hinh_thuc_tuyen_sinh) VALUES (1, 1), (1, 2), (2, 1);" &
            "INSERT INTO TS_DH_Nganhxettuyen (Ma_nganh, Group_tohopmon, Ten_nganh) VALUES ('7340101', 5, 'Quản trị kinh doanh'), ('7480201', 6, 'Công nghệ thông tin'), ('7380101', null, 'Luật');" &
            "INSERT INTO TS_NganhXetTuyen_TheoLoaiXet (ID_hinh_thuc_tuyen_sinh, Ma_nganh) VALUES (1, '7340101');" &
            "INSERT INTO TS_DH_MonhocTHPT (ID, Ten_mon) VALUES (1, 'Toán'), (2, 'Vật lý'), (3, 'Hóa học'), (4, 'Tiếng Anh');" &
            "INSERT INTO TS_DH_Tohopmon (ID, ID_tohopmon, To_hop_mon) VALUES (1, '1,2,3', 'A00'), (2, '1,2,4', 'A01'), (3, '1,3,4', 'D07');" &
            "INSERT INTO TS_DH_GroupTohopmon (Group_tohopmon, ID_tohopmon, IdMonChinh, IdMonChinh2) VALUES (5, 1, 1, 2), (5, 2, 1, 4), (6, 3, 1, null);" &
            "INSERT INTO dmChuyenNganh (ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh, isSauDaiHoc, Sort_TT) VALUES" &
            " (1, 'Kinh tế', 'KT', true, 1), (2, 'Luật kinh tế', 'LKT', true, 2), (3, 'Kế toán', 'KTO', true, 3), (4, 'Tin học', 'TH', false, 4);" &
            "INSERT INTO STU_DanToc (ID_dan_toc, Dan_toc) VALUES (1, 'Kinh'), (2, 'Tày');" &
            "INSERT INTO DM_Tinh (Ma_tinh, Ten_tinh) VALUES ('01', 'Hà Nội'), ('79', 'Hồ Chí Minh');" &
            "INSERT INTO DM_Huyen (Ma_huyen, Ma_tinh, Ten_huyen) VALUES ('001', '01', 'Ba Đình'), ('002', '01', 'Hoàn Kiếm'), ('760', '79', 'Quận 1');" &
            "INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, Ngay_sinh, ID_gioi_tinh, ID_dan_toc, ID_khu_vuc, CMND, Ma_tinh_tt, Ma_huyen_tt, Dia_chi_tt, Email, TS_DotTuyenSinh_ID, TenChuyenNganhKhac) VALUES" &
            " (101, 'HS101', 'Nguyễn Văn An', '1995-01-02', 0, 1, 1, '001095000101', '01', '001', 'Số 1 Phố Mẫu', 'an@mau.vn', 1, 'Quản lý kinh tế')," &
            " (102, 'HS102', 'Trần Thị Bình', '1996-03-04', 1, 1, 2, '001096000102', '79', '760', 'Số 2 Phố Mẫu', '', 1, 'Luật thương mại')," &
            " (103, 'HS103', 'Lê Văn Cường', '1997-05-06', 0, null, null, '001097000103', null, null, '', '', 1, '')," &
            " (104, 'HS104', 'Phạm Thị Dung', '1994-07-08', 1, 2, 3, '001094000104', '01', '002', '', '', 2, 'Kế toán công');" &
            "INSERT INTO TS_HoSoThiSinh_ChuyenNganh (ID_thi_sinh, ID_chuyen_nganh) VALUES (101, 1), (102, 2), (103, 1), (104, 3);" &
            "INSERT INTO TS_MonThi (ID, Ten_mon, Ky_hieu, Mon_thi_quoc_gia, Mon_chuyen_nganh, Thu_tu_hien_thi) VALUES (1, 'Toán cao cấp', 'TCC', false, false, 1), (2, 'Tiếng Anh', 'TA', false, false, 2), (3, 'Ngữ văn', 'NV', true, false, 3);" &
            "INSERT INTO TS_ToChucThi (ID_thi_TS, Nam_tuyen_sinh, ID_he, Dot_thi, ID_mon) VALUES (21, 2024, 2, 1, 1);" &
            "INSERT INTO TS_ToChucThi_PhongThi (ID_phong_thi, Nam_tuyen_sinh, ID_he, Dot_thi, Ten_phong) VALUES (31, 2024, 2, 1, 'P101');" &
            "INSERT INTO TS_ToChucThiChiTiet (ID_thi_TS_chi_tiet, ID_thi_sinh, Nam_tuyen_sinh, ID_he, Dot_thi, ID_chuyen_nganh, So_bao_danh, ID_phong_thi) VALUES" &
            " (41, 101, 2024, 2, 1, 1, 'SBD01', 31), (42, 102, 2024, 2, 1, 2, 'SBD02', 31), (43, 103, 2024, 2, 1, 1, 'SBD03', 31);" &
            "INSERT INTO TS_ToChucThiChiTiet_GanPhong (ID_thi_TS_Gan_Phong, ID_thi_TS, ID_thi_TS_chi_tiet, ID_phong_thi, Diem_thi, Mien_thi, Ghi_chu_thi) VALUES" &
            " (51, 21, 41, 31, 7.5, false, null), (52, 21, 42, 31, null, false, null), (53, 21, 43, 31, 4, true, 'Đã có chứng chỉ');")
    End Sub

    ' ------------------------------------------------------------------ helpers

    ''' <summary>Runs act on the modal dialog of type T once it shows, then closes it if act left it open.</summary>
    Private Sub WhenShown(Of T As Form)(act As Action(Of T))
        ' The act runs inside a Try so a failed assertion is stored in mModalError instead of
        ' escaping from inside the dialog's modal loop; the test reports it by calling
        ' ThrowModalError after the call that showed the dialog returns.
        OnDialog(Of T)(Sub(f)
                           Try
                               act(f)
                           Catch ex As Exception
                               mModalError = ex
                           End Try
                           ' A dialog left open, because the act failed or never clicked a close
                           ' button, would keep the call that showed it blocked, so it is closed
                           ' here.
                           If f.Visible Then f.Close()
                       End Sub)
    End Sub

    Private Sub ThrowModalError()
        ' Wraps instead of rethrowing, so the failure message says it came from the dialog while
        ' the inner exception keeps the original stack. Call it after every ShowDialog or click
        ' that opened a WhenShown dialog, or a failure inside the dialog goes unreported.
        If mModalError IsNot Nothing Then Throw New Exception("In the dialog: " & mModalError.Message, mModalError)
    End Sub

    ''' <summary>Clicks a tool-strip button of the form.</summary>
    Private Shared Sub ToolClick(frm As Form, item As String)
        ' Looks the item up by exact name as an instance property, public or not. A wrong name
        ' makes GetProperty return Nothing, and the call then fails with a NullReferenceException
        ' rather than a clear message.
        CType(frm.GetType().GetProperty(item, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(frm), ToolStripItem).PerformClick()
        ' Lets the messages queued by the click run before the caller asserts.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Scans the view's rows in display order and returns the first handle whose cell text equals
    ''' value; matching on ToString lets codes and numbers be compared as text, e.g. Ma_nganh
    ''' "7380101".
    ''' </summary>
    Private Shared Function Row(grv As DevExpress.XtraGrid.Views.Grid.GridView, field As String, value As String) As Integer
        For h = 0 To grv.RowCount - 1
            If grv.GetRowCellValue(h, field).ToString = value Then Return h
        Next
        ' Throwing instead of returning -1 stops a caller from writing to a row that does not
        ' exist, and the failure names the value that was not found.
        Throw New Exception(value & " is not in the grid")
    End Function

    ''' <summary>Opens the majors-per-method screen on round 1 of 2024.</summary>
    Private Function OpenThietLapNganh() As frmESS_XetTuyenSinh_ThietLapNganh
        ' Each pick moves away and back (2023 then 2024, round 2 then 1) so the last pick is a
        ' real change of selection, and the screen reloads its lists for round 1 of 2024 whatever
        ' the combos showed when the form opened.
        Dim frm = Open(New frmESS_XetTuyenSinh_ThietLapNganh())
        Pick(frm, "cmbNam_tuyen_sinh", 2023)
        Pick(frm, "cmbNam_tuyen_sinh", 2024)
        Pick(frm, "cmbDot_tuyen", 2)
        Pick(frm, "cmbDot_tuyen", 1)
        Return frm
    End Function

    ''' <summary>
    ''' DoEvents after moving focus lets the focus-change handling finish loading the dependent
    ''' grids before the caller reads them.
    ''' </summary>
    Private Shared Sub FocusRow(grv As DevExpress.XtraGrid.Views.Grid.GridView, h As Integer)
        grv.FocusedRowHandle = h
        Application.DoEvents()
    End Sub

    ' ------------------------------------------------------------------ frmESS_XetTuyenSinh_ThietLapNganh

    <Fact>
    Public Sub ThietLapNganh_Job1_PickYearAndRound_ListsTheRoundsMethods()
        Dim frm = Open(New frmESS_XetTuyenSinh_ThietLapNganh())
        ' Reads the years from column 0 of the combo's DataRowView items; sorting makes the check
        ' independent of the order the screen lists them in.
        Dim years = Ctl(Of ComboBox)(frm, "cmbNam_tuyen_sinh").Items.Cast(Of DataRowView).Select(Function(r) CInt(r(0))).ToList()
        Assert.Equal(New Integer() {2023, 2024}, years.OrderBy(Function(y) y).ToArray())
        Pick(frm, "cmbNam_tuyen_sinh", 2023)
        ' 2023 has only round 3, while 2024 has rounds 1 and 2.
        Assert.Equal(1, Ctl(Of ComboBox)(frm, "cmbDot_tuyen").Items.Count)
        Pick(frm, "cmbNam_tuyen_sinh", 2024)
        Assert.Equal(2, Ctl(Of ComboBox)(frm, "cmbDot_tuyen").Items.Count)
        Pick(frm, "cmbDot_tuyen", 1)
        ' Round 1 links methods 1 and 2. The descending sort only fixes an order for the
        ' comparison and does not check the grid's own order.
        Assert.Equal(New String() {"Xét học bạ", "Xét điểm thi THPT"}, Column(View(frm, "grcNganh_PhuongAn"), "Ten_hinh_thuc").OrderByDescending(Function(s) s).ToArray())
        Pick(frm, "cmbDot_tuyen", 2)
        Assert.Equal(New String() {"Xét học bạ"}, Column(View(frm, "grcNganh_PhuongAn"), "Ten_hinh_thuc").ToArray())
    End Sub

    <Fact>
    Public Sub ThietLapNganh_Job1_AfterTheRoundQueryFailed_PickingARoundStillListsItsMethods()
        Dim frm = OpenThietLapNganh()
        ' the connection is lost while round 2 is picked, then comes back
        Connect.ConnectionString = mDb.ConnectionString.Replace(mDb.Name, mDb.Name & "_lost")
        Try
            Pick(frm, "cmbDot_tuyen", 2)
        Finally
            ' Restored in Finally so the rest of the test, and the fixture's cleanup, reach the
            ' real database even if the pick throws.
            Connect.ConnectionString = mDb.ConnectionString
        End Try
        ' Picking round 1 and then round 2 again forces a fresh change. The check is that the
        ' failed load does not stop round 2's methods from loading now.
        Pick(frm, "cmbDot_tuyen", 1)
        Pick(frm, "cmbDot_tuyen", 2)
        Assert.Equal(New String() {"Xét học bạ"}, Column(View(frm, "grcNganh_PhuongAn"), "Ten_hinh_thuc").ToArray())
    End Sub

    <Fact>
    Public Sub ThietLapNganh_Job2_OtherRound_ListsAndLinksTheMajorsOfItsFocusedMethod()
        Dim frm = OpenThietLapNganh()
        Dim grvHT = View(frm, "grcNganh_PhuongAn")
        ' Method 2 is focused first in round 1; it links no majors, hence the empty linked grid.
        FocusRow(grvHT, Row(grvHT, "Ten_hinh_thuc", "Xét điểm thi THPT"))
        Dim grvLinked = View(frm, "grcNganh")
        Dim grvFree = View(frm, "grcDanhSachNganhGoc")
        Assert.Equal(0, grvLinked.RowCount)
        ' round 2 has only "Xét học bạ": the lists follow it
        Pick(frm, "cmbDot_tuyen", 2)
        ' After the switch the only method left to focus is method 1, so the linked grid shows its
        ' one major and the free grid shows the other two codes.
        Assert.Equal(New String() {"7340101"}, Column(grvLinked, "Ma_nganh").ToArray())
        Assert.Equal(New String() {"7380101", "7480201"}, Column(grvFree, "Ma_nganh").ToArray())
        ' Ticking Chon marks a free major for btnAdd; 7480201 is found by its code rather than by
        ' row position.
        grvFree.SetRowCellValue(Row(grvFree, "Ma_nganh", "7480201"), "Chon", True)
        Click(frm, "btnAdd")
        ' The new link lands on method 1, the method focused after the round switch. Method 2,
        ' focused before the switch, gets none, which shows that both the lists and Add follow the
        ' focused method of the current round.
        Assert.Equal(New String() {"7340101", "7480201"}, Q("SELECT Ma_nganh FROM TS_NganhXetTuyen_TheoLoaiXet WHERE ID_hinh_thuc_tuyen_sinh = 1 ORDER BY Ma_nganh").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM TS_NganhXetTuyen_TheoLoaiXet WHERE ID_hinh_thuc_tuyen_sinh = 2")))
    End Sub

    <Fact>
    Public Sub ThietLapNganh_Job2_LinkAndUnlinkTickedMajors()
        Dim frm = OpenThietLapNganh()
        Dim grvHT = View(frm, "grcNganh_PhuongAn")
        FocusRow(grvHT, Row(grvHT, "Ten_hinh_thuc", "Xét học bạ"))
        Dim grvLinked = View(frm, "grcNganh")
        Dim grvFree = View(frm, "grcDanhSachNganhGoc")
        ' From the seed, method 1 already links 7340101, so only 7380101 and 7480201 are free.
        Assert.Equal(New String() {"7340101"}, Column(grvLinked, "Ma_nganh").ToArray())
        Assert.Equal(New String() {"7380101", "7480201"}, Column(grvFree, "Ma_nganh").ToArray())
        ' link the two free majors
        grvFree.SetRowCellValue(0, "Chon", True)
        ' Rows 0 and 1 are the two free majors, in the order just asserted.
        grvFree.SetRowCellValue(1, "Chon", True)
        Click(frm, "btnAdd")
        ' One seeded link plus two added gives 3 link rows. The free grid empties because every
        ' major is now linked to this method.
        Assert.Equal(3L, CLng(Scalar("SELECT COUNT(*) FROM TS_NganhXetTuyen_TheoLoaiXet WHERE ID_hinh_thuc_tuyen_sinh = 1")))
        Assert.Equal(New String() {"7340101", "7380101", "7480201"}, Column(grvLinked, "Ma_nganh").ToArray())
        Assert.Equal(0, grvFree.RowCount)
        ' unlink one
        grvLinked.SetRowCellValue(Row(grvLinked, "Ma_nganh", "7380101"), "Chon", True)
        ' btnDel removes only the ticked linked major, 7380101, which then reappears in the free
        ' grid.
        Click(frm, "btnDel")
        Assert.Equal(New String() {"7340101", "7480201"}, Q("SELECT Ma_nganh FROM TS_NganhXetTuyen_TheoLoaiXet WHERE ID_hinh_thuc_tuyen_sinh = 1 ORDER BY Ma_nganh").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        Assert.Equal(New String() {"7380101"}, Column(grvFree, "Ma_nganh").ToArray())
        ' the other method keeps its own list
        FocusRow(grvHT, Row(grvHT, "Ten_hinh_thuc", "Xét điểm thi THPT"))
        ' Method 2 links nothing, so all three majors are free for it.
        Assert.Equal(0, grvLinked.RowCount)
        Assert.Equal(3, grvFree.RowCount)
    End Sub

    <Fact>
    Public Sub ThietLapNganh_Job3_FocusedMajor_ShowsItsSubjectCombinations()
        Dim frm = OpenThietLapNganh()
        Dim grvHT = View(frm, "grcNganh_PhuongAn")
        FocusRow(grvHT, Row(grvHT, "Ten_hinh_thuc", "Xét học bạ"))
        ' Row 0 of the linked grid is 7340101, the only major that method 1 links; its combination
        ' group 5 holds A00 and A01.
        FocusRow(View(frm, "grcNganh"), 0)
        Dim grvToHop = View(frm, "grcToHop")
        Assert.Equal(New String() {"A00", "A01"}, Column(grvToHop, "Ma_to_hop").ToArray())
        ' Mon_uu_tien2 shows the name behind each combination's IdMonChinh2: subject 2 for A00 and
        ' subject 4 for A01.
        Assert.Equal("Vật lý", grvToHop.GetRowCellValue(0, "Mon_uu_tien2").ToString)
        Assert.Equal("Tiếng Anh", grvToHop.GetRowCellValue(1, "Mon_uu_tien2").ToString)
    End Sub

    <Fact>
    Public Sub ThietLapNganh_Job4_DefineTheRoundsMethods_NoRoundMessage_DialogAndReload()
        Dim frm = Open(New frmESS_XetTuyenSinh_ThietLapNganh())
        Pick(frm, "cmbNam_tuyen_sinh", 2023)
        ' Clearing the round combo leaves no round chosen. In that case the tool button must
        ' answer with a message instead of opening the dialog.
        Ctl(Of ComboBox)(frm, "cmbDot_tuyen").SelectedIndex = -1
        ToolClick(frm, "cmdHinhThucXet")
        ' Exactly one message is shown, and it is the one asking for a round.
        Assert.Equal("Hãy chọn đợt tuyển cần thiết lập!", mMessages.Single())
        Pick(frm, "cmbNam_tuyen_sinh", 2024)
        ' Round 1 and then round 2, so that round 2 is a real change and is the round the dialog
        ' opens for.
        Pick(frm, "cmbDot_tuyen", 1)
        Pick(frm, "cmbDot_tuyen", 2)
        Dim caption As String = ""
        ' Armed before the click that opens the dialog, because that click blocks until the dialog
        ' closes.
        WhenShown(Of frmTS_HinhThucXetTuyen)(
            Sub(dlg)
                caption = dlg.Text
                ' Round 2 links only method 1.
                Assert.Equal(1, View(dlg, "grcHinhThuc").RowCount)
                ' "Tuyển thẳng" is already in the catalogue and "Xét năng khiếu" is not, so the
                ' second add also creates a catalogue entry.
                Ctl(Of ComboBox)(dlg, "cmbHinhThuc").Text = "Tuyển thẳng"
                Click(dlg, "cmdThem")
                Ctl(Of ComboBox)(dlg, "cmbHinhThuc").Text = "Xét năng khiếu"
                Click(dlg, "cmdThem")
                Click(dlg, "cmdClose")
            End Sub)
        ToolClick(frm, "cmdHinhThucXet")
        ' Raised before the asserts so a failure inside the dialog is reported as such.
        ThrowModalError()
        Assert.Contains("Đợt 2 năm 2024", caption)
        ' Three methods now: the seeded one and the two added. They are read after the dialog
        ' closed, so the screen has reloaded its list. The ordinal sort gives a fixed order for
        ' the comparison.
        Assert.Equal(New String() {"Tuyển thẳng", "Xét học bạ", "Xét năng khiếu"}, Column(View(frm, "grcNganh_PhuongAn"), "Ten_hinh_thuc").OrderBy(Function(s) s, StringComparer.Ordinal).ToArray())
    End Sub

    ' ------------------------------------------------------------------ frmTS_HinhThucXetTuyen

    <Fact>
    Public Sub HinhThucXetTuyen_AddExistingAndNew_Remove_Messages()
        Dim dlg = Open(New frmTS_HinhThucXetTuyen(1, "Đợt 1 năm 2024"))
        Dim grv = View(dlg, "grcHinhThuc")
        ' Round 1 links methods 1 and 2, and the combo offers all three catalogue methods.
        Assert.Equal(2, grv.RowCount)
        Assert.Equal(3, Ctl(Of ComboBox)(dlg, "cmbHinhThuc").Items.Count)
        ' nothing chosen or typed
        Click(dlg, "cmdThem")
        ' An empty combo gives this message and adds nothing.
        Assert.Equal("Hãy chọn hoặc nhập tên hình thức xét tuyển!", mMessages.Last())
        ' a method of the catalogue, then the same again: linked once
        Pick(dlg, "cmbHinhThuc", 3)
        ' Value 3 is "Tuyển thẳng" by its seeded ID. The next add types the same name, and the
        ' counts show it is linked only once and not added to the catalogue again.
        Click(dlg, "cmdThem")
        Ctl(Of ComboBox)(dlg, "cmbHinhThuc").Text = "Tuyển thẳng"
        Click(dlg, "cmdThem")
        Assert.Equal(3L, CLng(Scalar("SELECT COUNT(*) FROM TS_HinhThuc_TuyenSinh_DotTuyen WHERE ID_dot_tuyen = 1")))
        Assert.Equal(3L, CLng(Scalar("SELECT COUNT(*) FROM TS_HinhThuc_TuyenSinh")))
        ' a new name goes into the catalogue
        Ctl(Of ComboBox)(dlg, "cmbHinhThuc").Text = "Xét kết quả ĐGNL"
        ' A typed name that is not in the catalogue is inserted there (3 entries to 4) and linked,
        ' taking the grid from 3 rows to 4.
        Click(dlg, "cmdThem")
        Assert.Equal(4L, CLng(Scalar("SELECT COUNT(*) FROM TS_HinhThuc_TuyenSinh")))
        Assert.Equal(4, grv.RowCount)
        ' remove the focused method from the round; the catalogue keeps it
        FocusRow(grv, Row(grv, "Ten_hinh_thuc", "Xét học bạ"))
        ' Removes only the focused method's link to round 1. Round 2 still links method 1, and the
        ' catalogue keeps four entries.
        Click(dlg, "cmdXoa")
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM TS_HinhThuc_TuyenSinh_DotTuyen WHERE ID_dot_tuyen = 1 AND ID_hinh_thuc_tuyen_sinh = 1")))
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM TS_HinhThuc_TuyenSinh_DotTuyen WHERE ID_dot_tuyen = 2 AND ID_hinh_thuc_tuyen_sinh = 1")))
        Assert.Equal(3, grv.RowCount)
        Assert.DoesNotContain("Xét học bạ", Column(grv, "Ten_hinh_thuc"))
    End Sub

    ' ------------------------------------------------------------------ frmESS_DanhSachNganhTuyenSinhKhac_ThietLap

    <Fact>
    Public Sub NganhKhac_ListPickSave_ShowsAgainOnReopen()
        Dim shown As New List(Of String)
        WhenShown(Of frmESS_DanhSachNganhTuyenSinhKhac_ThietLap)(
            Sub(dlg)
                Dim grv = View(dlg, "grcDanhSach")
                ' The record codes are copied out sorted and checked after the dialog closes.
                shown.AddRange(Column(grv, "Ma_ho_so").OrderBy(Function(s) s))
                ' Sets IdChuyenNganhTotNghiep of HS101 and HS102 to major IDs 1 and 2 in the grid;
                ' only cmdSave writes them to the database.
                grv.SetRowCellValue(Row(grv, "Ma_ho_so", "HS101"), "IdChuyenNganhTotNghiep", 1)
                grv.SetRowCellValue(Row(grv, "Ma_ho_so", "HS102"), "IdChuyenNganhTotNghiep", 2)
                Click(dlg, "cmdSave")
            End Sub)
        ' Created here rather than through Open because it is shown with ShowDialog; WhenShown
        ' above is already armed for it.
        Dim frm As New frmESS_DanhSachNganhTuyenSinhKhac_ThietLap()
        mForms.Add(frm)
        ' With round 1, HS103 (empty "other" major) and HS104 (round 2) are left out, leaving
        ' HS101 and HS102.
        frm.ShowDialog(1)
        ThrowModalError()
        ' only round 1's candidates who typed an "other" major
        Assert.Equal(New String() {"HS101", "HS102"}, shown.ToArray())
        Assert.Equal("Cập nhật dữ liệu ngành Khác cho sinh viên thành công!", mMessages.Single())
        Assert.Equal(1, CInt(Scalar("SELECT IdChuyenNganhTotNghiep FROM TS_HoSoThiSinh WHERE ID_thi_sinh = 101")))
        Assert.Equal(2, CInt(Scalar("SELECT IdChuyenNganhTotNghiep FROM TS_HoSoThiSinh WHERE ID_thi_sinh = 102")))
        ' HS104 was not listed, so its value stays NULL.
        Assert.Equal(DBNull.Value, Scalar("SELECT IdChuyenNganhTotNghiep FROM TS_HoSoThiSinh WHERE ID_thi_sinh = 104"))
        ' reopened: the saved choices show as the majors' names
        Dim texts As New List(Of String)
        ' Reopening reads the saved IDs back through the lookup editor of the column.
        WhenShown(Of frmESS_DanhSachNganhTuyenSinhKhac_ThietLap)(
            Sub(dlg)
                Dim grv = View(dlg, "grcDanhSach")
                texts.Add(grv.GetRowCellDisplayText(Row(grv, "Ma_ho_so", "HS101"), "IdChuyenNganhTotNghiep"))
                texts.Add(grv.GetRowCellDisplayText(Row(grv, "Ma_ho_so", "HS102"), "IdChuyenNganhTotNghiep"))
                Dim lookup = CType(grv.Columns.ColumnByFieldName("IdChuyenNganhTotNghiep").ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase)
                Dim dt = CType(lookup.DataSource, DataTable)
                ' The display text comes from matching the grid's IdChuyenNganhTotNghiep against
                ' the lookup table's ID_chuyen_nganh; this pins both columns to the same .NET
                ' type.
                Assert.Equal(grv.GetDataRow(0).Table.Columns("IdChuyenNganhTotNghiep").DataType, dt.Columns("ID_chuyen_nganh").DataType)
            End Sub)
        Dim frm2 As New frmESS_DanhSachNganhTuyenSinhKhac_ThietLap()
        mForms.Add(frm2)
        frm2.ShowDialog(1)
        ThrowModalError()
        ' IDs 1 and 2 show as the names of majors 1 and 2.
        Assert.Equal(New String() {"Kinh tế", "Luật kinh tế"}, texts.ToArray())
    End Sub

    ' ------------------------------------------------------------------ frmESS_ChonChuyenNganh

    <Fact>
    Public Sub ChonChuyenNganh_TickAll_Confirm_ReturnsCommaList()
        Dim dlg As New frmESS_ChonChuyenNganh()
        mForms.Add(dlg)
        WhenShown(Of frmESS_ChonChuyenNganh)(
            Sub(f)
                ' With no arguments the picker lists every row of dmChuyenNganh, postgraduate or
                ' not, so 4 rows.
                Assert.Equal(4, View(f, "grcDanhSach").RowCount)
                ' Tick all and then untick all. Only LKT and TH are ticked afterwards, so the
                ' untick must clear every row, or IDs 1 and 3 would join the result.
                Ctl(Of CheckBox)(f, "chkChonTatCa").Checked = True
                Ctl(Of CheckBox)(f, "chkChonTatCa").Checked = False
                View(f, "grcDanhSach").SetRowCellValue(Row(View(f, "grcDanhSach"), "Ma_chuyen_nganh", "LKT"), "Chon", True)
                View(f, "grcDanhSach").SetRowCellValue(Row(View(f, "grcDanhSach"), "Ma_chuyen_nganh", "TH"), "Chon", True)
                Click(f, "cmdChon")
            End Sub)
        dlg.ShowDialog()
        ThrowModalError()
        ' Tag 1 marks a confirmed choice.
        Assert.Equal(1, CInt(dlg.Tag))
        ' ID_chuyen_nganhs is a comma-joined list of IDs; it is sorted before comparing because
        ' its order is not checked.
        Assert.Equal(New String() {"2", "4"}, dlg.ID_chuyen_nganhs.Split(","c).OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub ChonChuyenNganh_CallersTable_FiltersAndPreTicks_TickAll_CancelLeavesTagUnset()
        ' Every row starts unticked (Chon 0), so the dialog alone decides which rows it shows and
        ' which it ticks.
        Dim dt = Q("SELECT CONVERT(BIT,0) Chon, ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh, isSauDaiHoc FROM dmChuyenNganh")
        ' Per the asserts below, major 1 is left out as the current major and "3" arrives ticked.
        ' Of the postgraduate majors 1, 2 and 3, this leaves rows 2 and 3.
        Dim dlg As New frmESS_ChonChuyenNganh(dt, 1, "3")
        mForms.Add(dlg)
        Dim before As String = "", all As String = ""
        WhenShown(Of frmESS_ChonChuyenNganh)(
            Sub(f)
                Dim grv = View(f, "grcDanhSach")
                ' Collects the ticked IDs before any click, so "3" shows that the pre-tick comes
                ' from the third argument.
                before = String.Join(",", Enumerable.Range(0, grv.RowCount).Where(Function(h) CBool(grv.GetRowCellValue(h, "Chon"))).Select(Function(h) grv.GetRowCellValue(h, "ID_chuyen_nganh").ToString))
                Assert.Equal(2, grv.RowCount) ' postgraduate majors other than the current one
                Ctl(Of CheckBox)(f, "chkChonTatCa").Checked = True
                ' After tick-all, both remaining rows are ticked: "2,3".
                all = String.Join(",", Enumerable.Range(0, grv.RowCount).Where(Function(h) CBool(grv.GetRowCellValue(h, "Chon"))).Select(Function(h) grv.GetRowCellValue(h, "ID_chuyen_nganh").ToString).OrderBy(Function(s) s))
                Click(f, "cmdClose")
            End Sub)
        dlg.ShowDialog()
        ThrowModalError()
        Assert.Equal("3", before)
        Assert.Equal("2,3", all)
        ' Closing without confirming leaves Tag as Nothing, so a caller can tell a confirm (1)
        ' from a cancel.
        Assert.Null(dlg.Tag)
    End Sub

    ' ------------------------------------------------------------------ frmESS_ThietLapTyLe

    <Fact>
    Public Sub ThietLapTyLe_ShowsWeights_ThreeMessages_SaveReturnsThem()
        Dim dlg As New frmESS_ThietLapTyLe()
        mForms.Add(dlg)
        Dim shown As String = ""
        WhenShown(Of frmESS_ThietLapTyLe)(
            Sub(f)
                ' Captured to check that the three ShowDialog arguments fill CC, KT and TP in that
                ' order: 10/20/60.
                shown = Ctl(Of TextBox)(f, "txtPhan_tram_diem_CC").Text & "/" & Ctl(Of TextBox)(f, "txtPhan_tram_diem_KT").Text & "/" & Ctl(Of TextBox)(f, "txtPhan_tram_tp").Text
                ' "abc" is not a number, which gives the first message.
                Ctl(Of TextBox)(f, "txtPhan_tram_diem_KT").Text = "abc"
                Click(f, "cmdSave")
                ' 10 + 95 = 105 exceeds 100 for the KT and CC pair, which gives the second
                ' message.
                Ctl(Of TextBox)(f, "txtPhan_tram_diem_KT").Text = "95"
                Click(f, "cmdSave")
                ' 10 + 30 = 40 passes, but TP 120 on its own exceeds 100: the third message, and
                ' the dialog stays open.
                Ctl(Of TextBox)(f, "txtPhan_tram_diem_KT").Text = "30"
                Ctl(Of TextBox)(f, "txtPhan_tram_tp").Text = "120"
                Click(f, "cmdSave")
                Assert.True(f.Visible)
                ' TP 70 is accepted. It is checked on its own and not summed with the 40, which
                ' would give 110.
                Ctl(Of TextBox)(f, "txtPhan_tram_tp").Text = "70"
                Click(f, "cmdSave")
            End Sub)
        dlg.ShowDialog(10, 20, 60)
        ThrowModalError()
        Assert.Equal("10/20/60", shown)
        ' Exactly the three messages, in this order; the successful save adds none.
        Assert.Equal(New String() {"Vui lòng nhập đầy đủ thông tin", "Phần trăm 2 đầu điểm KT, CC Không được vượt quá 100", "Phần trăm Điểm TP Không được vượt quá 100"}, mMessages.ToArray())
        ' Tag 1 and the three properties carry the saved values back to the caller; KT is 30, not
        ' the 20 passed in.
        Assert.Equal(1, CInt(dlg.Tag))
        Assert.Equal(10, dlg.Phan_tram_diem_cc)
        Assert.Equal(30, dlg.Phan_tram_diem_kt)
        Assert.Equal(70, dlg.Phan_tram_tp)
    End Sub

    ' ------------------------------------------------------------------ frmTS_DotTuyenSinh

    <Fact>
    Public Sub DotTuyenSinh_NewRound_Saved_AndTheRoundTreeShowsIt()
        ' An ID of 0 opens the form for a new round, and the year box defaults to the current
        ' year.
        Dim frm = Open(New frmTS_DotTuyenSinh(0))
        Assert.Equal(CStr(Date.Now.Year), Ctl(Of TextBox)(frm, "txtNam_tuyen_sinh").Text)
        Ctl(Of TextBox)(frm, "txtNam_tuyen_sinh").Text = "2025"
        Ctl(Of TextBox)(frm, "txtTen_dot_tuyen").Text = "Đợt 1 năm 2025"
        ' the dates are not ticked yet
        Click(frm, "cmdSave_HS")
        ' Unchecked date pickers count as missing, so the round is not saved.
        Assert.Equal("Bạn hãy nhập đẩy đủ thông tin của đợt tuyển sinh.", mMessages.Single())
        Dim tu = Ctl(Of DateTimePicker)(frm, "dtpTu_ngay"), den = Ctl(Of DateTimePicker)(frm, "dtpDen_ngay")
        ' Checked marks the DateTimePicker as holding a value; setting the date alone would not.
        tu.Value = New Date(2025, 3, 1) : tu.Checked = True
        den.Value = New Date(2025, 5, 31) : den.Checked = True
        Click(frm, "cmdSave_HS")
        ' Still one message, so the second save reported nothing.
        Assert.Single(mMessages)
        Assert.Equal(1, CInt(frm.Tag))
        ' Single proves exactly one 2025 round was written.
        Dim dr = Q("SELECT * FROM TS_DotTuyenSinh WHERE Nam_tuyen_sinh = 2025").Rows.Cast(Of DataRow).Single()
        Assert.Equal("Đợt 1 năm 2025", dr("Ten_dot").ToString)
        ' ID_he is not typed on the form; 2 is the same value the seeded rounds carry.
        Assert.Equal(2, CInt(dr("ID_he")))
        Assert.Equal(New Date(2025, 3, 1), CDate(dr("Tu_ngay")).Date)
        Assert.Equal(New Date(2025, 5, 31), CDate(dr("Den_ngay")).Date)
        Assert.True(CBool(dr("isActive")))
        ' the round tree of the score sheet shows it: system, year 2025, sitting 1
        Dim host = Open(New frmTS_DanhSachThiSinh_DotThi_TongHop())
        Dim trv = host.Controls.Find("trvTuyenSinh", True).Cast(Of TreeView).First(Function(t) t.Nodes.Count > 0)
        ' Each node tag is a "#"-separated list. A node with at least six parts, part 1 equal to
        ' "2025" and part 4 equal to the new round's ID (4, after the setval) is the new round.
        Assert.Contains(AllNodes(trv), Function(n) n.Tag.ToString.Split("#"c).Length >= 6 AndAlso n.Tag.ToString.Split("#"c)(1) = "2025" AndAlso n.Tag.ToString.Split("#"c)(4) = dr("ID_dot_tuyen").ToString)
    End Sub

    <Fact>
    Public Sub DotTuyenSinh_EditRound_ShowsAndSavesIt()
        ' ID 2 loads round 2 into the form.
        Dim frm = Open(New frmTS_DotTuyenSinh(2))
        Assert.Equal("Đợt 2 năm 2024", Ctl(Of TextBox)(frm, "txtTen_dot_tuyen").Text)
        Assert.Equal("2024", Ctl(Of TextBox)(frm, "txtNam_tuyen_sinh").Text)
        Assert.Equal(New Date(2024, 8, 1), Ctl(Of DateTimePicker)(frm, "dtpTu_ngay").Value.Date)
        Ctl(Of TextBox)(frm, "txtTen_dot_tuyen").Text = "Đợt bổ sung 2024"
        ' Checking the From picker keeps its loaded value of 2024-08-01; both pickers must be
        ' checked to pass the save check.
        Ctl(Of DateTimePicker)(frm, "dtpTu_ngay").Checked = True
        Ctl(Of DateTimePicker)(frm, "dtpDen_ngay").Value = New Date(2024, 10, 15)
        Ctl(Of DateTimePicker)(frm, "dtpDen_ngay").Checked = True
        Click(frm, "cmdSave_HS")
        Assert.Empty(mMessages)
        Assert.Equal(1, CInt(frm.Tag))
        Assert.Equal("Đợt bổ sung 2024", Scalar("SELECT Ten_dot FROM TS_DotTuyenSinh WHERE ID_dot_tuyen = 2").ToString)
        Assert.Equal(New Date(2024, 10, 15), CDate(Scalar("SELECT Den_ngay FROM TS_DotTuyenSinh WHERE ID_dot_tuyen = 2")).Date)
        ' The count stays at 3, so saving an existing round updates it rather than inserting a new
        ' one.
        Assert.Equal(3L, CLng(Scalar("SELECT COUNT(*) FROM TS_DotTuyenSinh")))
    End Sub

    ' ------------------------------------------------------------------ frmTS_HoSoTuyenSinh

    Private Shared Function HoSo(ID_thi_sinh As Integer) As DataRow
        ' Reads the candidate row fresh on each call, so tests see what a save wrote. Rows(0)
        ' fails if the ID does not exist.
        Return Q("SELECT * FROM TS_HoSoThiSinh WHERE ID_thi_sinh = " & ID_thi_sinh).Rows(0)
    End Function

    <Fact>
    Public Sub HoSoTuyenSinh_ShowsFemaleRecord_SavesEdits_WithEthnicity()
        ' opened as the main window does: the record code typed in
        Assert.Null(mdlCommon.HoSoThiSinh_TheoMa("HS999"))
        ' HoSoThiSinh_TheoMa gives Nothing for an unknown code, and the padded " HS102 " still
        ' finds HS102, so the code is matched without its surrounding spaces.
        Dim frm = Open(New frmTS_HoSoTuyenSinh(mdlCommon.HoSoThiSinh_TheoMa(" HS102 ")))
        Assert.Equal("Trần Thị Bình", Ctl(Of TextBox)(frm, "txtHo_ten").Text)
        ' ID_gioi_tinh 1 shows as optNu and 0 as optNam.
        Assert.True(Ctl(Of RadioButton)(frm, "optNu").Checked)
        Assert.False(Ctl(Of RadioButton)(frm, "optNam").Checked)
        ' Province 79 and district 760 show by name, so the district list follows the loaded
        ' province.
        Assert.Equal("Hồ Chí Minh", Ctl(Of ComboBox)(frm, "cmbID_tinh").Text)
        Assert.Equal("Quận 1", Ctl(Of ComboBox)(frm, "cmbID_huyen").Text)
        Assert.Equal("Kinh", Ctl(Of ComboBox)(frm, "cmbID_dan_toc").Text)
        Ctl(Of TextBox)(frm, "txtHo_ten").Text = "Trần Thị Bình An"
        ' The province is picked before the district, because district 002 belongs to province 01
        ' and not to 79.
        Pick(frm, "cmbID_dan_toc", 2)
        Pick(frm, "cmbID_tinh", "01")
        Pick(frm, "cmbID_huyen", "002")
        Click(frm, "cmdSave_HS")
        ' No message and Tag 1 mark a successful save.
        Assert.Empty(mMessages)
        Assert.Equal(1, CInt(frm.Tag))
        Dim dr = HoSo(102)
        Assert.Equal("Trần Thị Bình An", dr("Ho_ten").ToString)
        ' Gender and date of birth were not touched and keep their stored values.
        Assert.Equal(1, CInt(dr("ID_gioi_tinh")))
        Assert.Equal(2, CInt(dr("ID_dan_toc")))
        Assert.Equal("01", dr("Ma_tinh_tt").ToString)
        Assert.Equal("002", dr("Ma_huyen_tt").ToString)
        Assert.Equal(New Date(1996, 3, 4), CDate(dr("Ngay_sinh")).Date)
    End Sub

    <Fact>
    Public Sub HoSoTuyenSinh_MaleRecord_SwitchToFemale_CloseWithoutSaving()
        Dim frm = Open(New frmTS_HoSoTuyenSinh(HoSo(101)))
        ' HS101 is stored with ID_gioi_tinh 0.
        Assert.True(Ctl(Of RadioButton)(frm, "optNam").Checked)
        Ctl(Of RadioButton)(frm, "optNu").Checked = True
        ' Saving after the radio switch writes ID_gioi_tinh 1, while the ethnicity stays at its
        ' stored 1.
        Click(frm, "cmdSave_HS")
        Assert.Equal(1, CInt(HoSo(101)("ID_gioi_tinh")))
        Assert.Equal(1, CInt(HoSo(101)("ID_dan_toc")))
        ' Reopened from a fresh read of the saved row.
        Dim frm2 = Open(New frmTS_HoSoTuyenSinh(HoSo(101)))
        Ctl(Of TextBox)(frm2, "txtHo_ten").Text = "Không lưu"
        ' cmdClose leaves Tag at 0 and does not write the typed name.
        Click(frm2, "cmdClose")
        Assert.Equal(0, CInt(frm2.Tag))
        Assert.Equal("Nguyễn Văn An", HoSo(101)("Ho_ten").ToString)
    End Sub

    ' ------------------------------------------------------------------ frmTS_DanhSachThiSinh_DotThi_TongHop

    Private Function OpenDiemThi() As frmTS_DanhSachThiSinh_DotThi_TongHop
        Dim frm = Open(New frmTS_DanhSachThiSinh_DotThi_TongHop())
        ' Unticking the national box makes the subject combo list subjects 1 and 2. Subject 1 has
        ' exam 21 for 2024 sitting 1, whose room P101 holds HS101 to HS103.
        Ctl(Of CheckBox)(frm, "optHienThi_MonThi_QuocGia").Checked = False
        Pick(frm, "cmbID_mon", 1)
        ChonDotThi(frm, 2024, 1)
        Return frm
    End Function

    <Fact>
    Public Sub DiemThi_Job1_PickRoundAndSubject_ListsCandidatesWithScores_NationalSubjectsBox()
        Dim frm = OpenDiemThi()
        Dim grv = View(frm, "grcDanhSachThiChon")
        ' Rows come in record-code order: row 0 is HS101 with 7.5, and row 2 is HS103, exempt and
        ' with its note.
        Assert.Equal(New String() {"HS101", "HS102", "HS103"}, Column(grv, "Ma_ho_so").ToArray())
        Assert.Equal(7.5, CDbl(grv.GetRowCellValue(0, "Diem_thi")))
        Assert.True(CBool(grv.GetRowCellValue(2, "Mien_thi")))
        Assert.Equal("Đã có chứng chỉ", grv.GetRowCellValue(2, "Ghi_chu_thi").ToString)
        ' a subject with no exam organised: the grid empties
        Pick(frm, "cmbID_mon", 2)
        ' Subject 2 has no exam for the round, so the grid's DataSource is set to Nothing rather
        ' than to an empty table.
        Assert.Null(Ctl(Of DevExpress.XtraGrid.GridControl)(frm, "grcDanhSachThiChon").DataSource)
        ' the national-exam-subjects box
        Dim cmb = Ctl(Of ComboBox)(frm, "cmbID_mon")
        ' Ticking the box lists only subjects with Mon_thi_quoc_gia true, here subject 3;
        ' unticking it brings back subjects 1 and 2.
        Ctl(Of CheckBox)(frm, "optHienThi_MonThi_QuocGia").Checked = True
        Application.DoEvents()
        Assert.Equal(New String() {"Ngữ văn"}, cmb.Items.Cast(Of DataRowView).Select(Function(r) r("Ten_mon").ToString).ToArray())
        Ctl(Of CheckBox)(frm, "optHienThi_MonThi_QuocGia").Checked = False
        Application.DoEvents()
        Assert.Equal(2, cmb.Items.Count)
    End Sub

    <Fact>
    Public Sub DiemThi_Job2_TypeScoresAndSave_EmptyGridMessage()
        Dim frm = Open(New frmTS_DanhSachThiSinh_DotThi_TongHop())
        Click(frm, "cmdAdd")
        ' On a fresh form with no round or subject, saving gives an error message; only its start
        ' is checked.
        Assert.StartsWith("Lỗi xảy ra trong quá trình nhập điểm", mMessages.Single())
        mMessages.Clear()
        Ctl(Of CheckBox)(frm, "optHienThi_MonThi_QuocGia").Checked = False
        Pick(frm, "cmbID_mon", 1)
        ChonDotThi(frm, 2024, 1)
        Dim grv = View(frm, "grcDanhSachThiChon")
        ' Grid rows 0, 1 and 2 are HS101, HS102 and HS103, matching rows 51, 52 and 53 in ID order
        ' below.
        grv.SetRowCellValue(1, "Diem_thi", 8.25)
        grv.SetRowCellValue(1, "Ghi_chu_thi", "Phúc khảo")
        ' Row 0 loses its 7.5 and is marked exempt instead.
        grv.SetRowCellValue(0, "Diem_thi", DBNull.Value)
        grv.SetRowCellValue(0, "Mien_thi", True)
        Click(frm, "cmdAdd")
        Assert.Equal("Cập nhật điểm thi tuyển sinh thành công.", mMessages.Single())
        Dim g = Q("SELECT ID_thi_TS_Gan_Phong, Diem_thi, Mien_thi, Ghi_chu_thi FROM TS_ToChucThiChiTiet_GanPhong ORDER BY ID_thi_TS_Gan_Phong")
        Assert.Equal(DBNull.Value, g.Rows(0)("Diem_thi"))
        Assert.True(CBool(g.Rows(0)("Mien_thi")))
        Assert.Equal(8.25, CDbl(g.Rows(1)("Diem_thi")))
        Assert.Equal("Phúc khảo", g.Rows(1)("Ghi_chu_thi").ToString)
        ' Row 53 was not edited and keeps its 4.
        Assert.Equal(4.0, CDbl(g.Rows(2)("Diem_thi")))
        ' the grid shows what was stored
        Assert.Equal(8.25, CDbl(View(frm, "grcDanhSachThiChon").GetRowCellValue(1, "Diem_thi")))
    End Sub

    <Fact>
    Public Sub DiemThi_Job3_ClearAllScores()
        Dim frm = OpenDiemThi()
        ' Clears the score, exemption and note of every candidate in the grid. The query counts
        ' rows still holding any of them and expects 0, while the grid keeps its three candidates.
        Click(frm, "cmdRemove")
        Assert.Equal("Xóa điểm thi tuyển sinh thành công.", mMessages.Single())
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM TS_ToChucThiChiTiet_GanPhong WHERE Diem_thi IS NOT NULL OR Mien_thi OR COALESCE(Ghi_chu_thi, '') <> ''")))
        Assert.Equal(3, View(frm, "grcDanhSachThiChon").RowCount)
    End Sub

    <Fact>
    Public Sub DiemThi_Job4_ExportGridToExcel()
        Dim frm = Open(New frmTS_DanhSachThiSinh_DotThi_TongHop())
        Click(frm, "SimpleButton1")
        ' With no data loaded, exporting only shows this message.
        Assert.Equal("Không có dữ liệu !", mMessages.Single())
        mMessages.Clear()
        Ctl(Of CheckBox)(frm, "optHienThi_MonThi_QuocGia").Checked = False
        Pick(frm, "cmbID_mon", 1)
        ChonDotThi(frm, 2024, 1)
        ' A short random part of a GUID keeps the file name unique between runs.
        Dim file = Path.Combine(Path.GetTempPath(), "diemthi_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".xlsx")
        SaveAs(file, Sub() Click(frm, "SimpleButton1"))
        Assert.True(IO.File.Exists(file))
        Using fs = IO.File.OpenRead(file)
            Dim wb As New NPOI.XSSF.UserModel.XSSFWorkbook(fs)
            Dim sh = wb.GetSheetAt(0)
            ' Flattens every cell of every row into text; GetRow gives Nothing for rows the file
            ' does not contain, and those become empty lists.
            Dim cells = Enumerable.Range(0, sh.LastRowNum + 1).SelectMany(Function(r) If(sh.GetRow(r) Is Nothing, New List(Of String), sh.GetRow(r).Cells.Select(Function(c) c.ToString).ToList())).ToList()
            Assert.Contains("HS102", cells)
            Assert.Contains("Trần Thị Bình", cells)
            ' The score 7.5, stored as a number, reads back as "7.5" through the cell's ToString.
            Assert.Contains("7.5", cells)
        End Using
        ' Deleted only after the asserts pass, so a failing run leaves the file in the temp
        ' folder.
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub DiemThi_Job5_ImportScoresFromExcel_MapSyncSave_IncompleteMappingMessage()
        ' a sheet of scores: code, name, ID card, score
        Dim file = Path.Combine(Path.GetTempPath(), "diem_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".xlsx")
        Dim wb As New NPOI.XSSF.UserModel.XSSFWorkbook()
        Dim sh = wb.CreateSheet("Diem")
        ' A header row, then three candidates. HS999 matches no candidate in the room, and HS103's
        ' 9.0 replaces the 4 on an exempt row.
        Dim data = {New Object() {"Mã hồ sơ", "Họ tên", "CMND", "Điểm"}, New Object() {"HS102", "Trần Thị Bình", "001096000102", 6.5}, New Object() {"HS103", "Lê Văn Cường", "001097000103", 9.0}, New Object() {"HS999", "Không có", "0", 1.0}}
        For r = 0 To data.Length - 1
            Dim rw = sh.CreateRow(r)
            For c = 0 To 3
                ' Doubles become numeric cells and everything else becomes text cells, so the
                ' score column holds numbers.
                If TypeOf data(r)(c) Is Double Then rw.CreateCell(c).SetCellValue(CDbl(data(r)(c))) Else rw.CreateCell(c).SetCellValue(CStr(data(r)(c)))
            Next
        Next
        Using fs = IO.File.Create(file)
            wb.Write(fs)
        End Using

        Dim frm = OpenDiemThi()
        ' Armed before SimpleButton2 because that click opens the file dialog modally.
        WhenShownDialog(frm, file)
        Click(frm, "SimpleButton2")
        Dim sheets = Ctl(Of ComboBox)(frm, "cmbChonFile")
        Assert.True(sheets.Items.Count >= 1)
        ' The mapping combos list the sheet's header texts through their Ten_ma column.
        Assert.Contains("Mã hồ sơ", Ctl(Of ComboBox)(frm, "cmbMa_ho_so").Items.Cast(Of DataRowView).Select(Function(r) r("Ten_ma").ToString))
        ' mapping incomplete: the message, nothing copied
        Ctl(Of ComboBox)(frm, "cmbMa_ho_so").Text = "Mã hồ sơ"
        ' Only CMND is left unmapped: the mapping is incomplete, so the message shows and the grid
        ' is unchanged.
        Ctl(Of ComboBox)(frm, "cmbCMND").SelectedIndex = -1
        Click(frm, "SimpleButton3")
        Assert.Equal("Bạn hãy chọn đây đủ các trường thông tin!", mMessages.Single())
        mMessages.Clear()
        ' every column but the score: the same message
        SelectText(frm, "cmbMa_ho_so", "Mã hồ sơ")
        SelectText(frm, "cmbHo_ten", "Họ tên")
        SelectText(frm, "cmbCMND", "CMND")
        ' Leaving only the score unmapped gives the same message, so all four mappings are
        ' required.
        Ctl(Of ComboBox)(frm, "cmbDiem_thi").SelectedIndex = -1
        Click(frm, "SimpleButton3")
        Assert.Equal("Bạn hãy chọn đây đủ các trường thông tin!", mMessages.Single())
        mMessages.Clear()
        ' map all four, copy in, save
        SelectText(frm, "cmbMa_ho_so", "Mã hồ sơ")
        SelectText(frm, "cmbHo_ten", "Họ tên")
        SelectText(frm, "cmbCMND", "CMND")
        SelectText(frm, "cmbDiem_thi", "Điểm")
        ' Copies the matched scores into the grid: HS102 gets 6.5 and HS103 gets 9.0. HS101 is not
        ' in the sheet and keeps 7.5.
        Click(frm, "SimpleButton3")
        Dim grv = View(frm, "grcDanhSachThiChon")
        Assert.Equal(6.5, CDbl(grv.GetRowCellValue(1, "Diem_thi")))
        Assert.Equal(9.0, CDbl(grv.GetRowCellValue(2, "Diem_thi")))
        Assert.Equal(7.5, CDbl(grv.GetRowCellValue(0, "Diem_thi")))
        ' only in the grid until saved
        Assert.Equal(DBNull.Value, Scalar("SELECT Diem_thi FROM TS_ToChucThiChiTiet_GanPhong WHERE ID_thi_TS_Gan_Phong = 52"))
        ' cmdAdd writes the grid, imported values included, to rows 52 and 53.
        Click(frm, "cmdAdd")
        Assert.Equal(6.5, CDbl(Scalar("SELECT Diem_thi FROM TS_ToChucThiChiTiet_GanPhong WHERE ID_thi_TS_Gan_Phong = 52")))
        Assert.Equal(9.0, CDbl(Scalar("SELECT Diem_thi FROM TS_ToChucThiChiTiet_GanPhong WHERE ID_thi_TS_Gan_Phong = 53")))
        Assert.Equal(7.5, CDbl(Scalar("SELECT Diem_thi FROM TS_ToChucThiChiTiet_GanPhong WHERE ID_thi_TS_Gan_Phong = 51")))
        IO.File.Delete(file)
    End Sub

    Private Shared Sub SelectText(frm As Control, combo As String, text As String)
        ' Selects the item whose Ten_ma equals text. FindIndex gives -1 for a text that is not
        ' there, which clears the combo rather than failing.
        Dim cmb = Ctl(Of ComboBox)(frm, combo)
        cmb.SelectedIndex = cmb.Items.Cast(Of DataRowView).ToList().FindIndex(Function(r) r("Ten_ma").ToString = text)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Answers the form's open-file dialog as a user does in Mono's file dialog: the file's path typed in
    ''' its "File name" box, then "Open".
    ''' </summary>
    Private Sub WhenShownDialog(frm As Form, file As String)
        ' Polls every 50 ms with a Windows Forms timer, whose ticks keep arriving while the file
        ' dialog's modal loop runs. The caller must arm it before the click that opens the dialog.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 ' The dialog is taken to be the visible modal form other than
                                 ' frm.
                                 Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o IsNot frm AndAlso o.Visible AndAlso o.Modal)
                                 If f Is Nothing Then Exit Sub
                                 ' Stopped before acting so a further tick cannot act on the
                                 ' dialog a second time. If no dialog ever appears, the timer
                                 ' keeps polling.
                                 tmr.Stop()
                                 ' The first drop-down-style combo is taken as the file-name box,
                                 ' and the "Open" button is matched with its accelerator
                                 ' ampersands removed.
                                 f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                 f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                 tmr.Dispose()
                             End Sub
        tmr.Start()
    End Sub
End Class
