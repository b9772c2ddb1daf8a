' The admission-plan screens: quota admission (frmESS_PhuongAn_XetTuyenSinh) and cutoff admission
' (frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan): one test per job, through the forms as the program opens
' them, each on a fresh database holding one round of 2024 with three majors and five school-record
' candidates whose totals and preferences force a displacement:
'   C1 An    NV1 QTKD 27
'   C2 Bình  NV1 QTKD 25, NV2 CNTT 24
'   C3 Cường NV1 CNTT 21.75 + area KV2 0.25 = 22
'   C4 Dung  NV1 NNA 23,   NV2 QTKD 26
'   C5 Em    NV1 CNTT 20
' A candidate has one ID in the school-record, applicant-file and preference tables.
Imports System.IO
Imports System.Reflection
Imports ESSConnect
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

''' <summary>
''' Shared fixture for the two admission-screen test classes. The constructor seeds the data that
''' every test starts from, and the helpers below let a test type into grids, move grid focus, pick
''' files and read print previews. Derived classes only add their own screen-opening and run
''' shortcuts.
''' </summary>
Public MustInherit Class QuotaTestBase
    Inherits FormTest

    ''' <summary>
    ''' These codes also appear as literals in the seeding SQL and in the plan rows the tests
    ''' insert. Changing a constant here without changing those literals would make grid lookups and
    ''' result queries miss their rows.
    ''' </summary>
    Protected Const QTKD As String = "7340101"
    Protected Const CNTT As String = "7480201"
    Protected Const NNA As String = "7220201"

    ''' <summary>
    ''' The constructor runs before each test. It sets up one round, ID 1, and links admission type
    ''' 1 to it. It adds the three majors, all offered under type 1, and combination 1 built from
    ''' subjects 1, 2 and 3, which every preference row below points at through To_hop_mon.
    ''' </summary>
    Public Sub New()
        Connect.Execute(
            "INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, ID_he, Ten_dot, Type, isActive) VALUES (1, 2024, 1, 'Đợt 1 năm 2024', 1, true);" &
            "INSERT INTO TS_HinhThuc_TuyenSinh (ID_hinh_thuc_tuyen_sinh, Ten_hinh_thuc) VALUES (1, 'Xét học bạ');" &
            "INSERT INTO TS_HinhThuc_TuyenSinh_DotTuyen (ID_dot_tuyen, ID_hinh_thuc_tuyen_sinh) VALUES (1, 1);" &
            "INSERT INTO TS_DH_Nganhxettuyen (Ma_nganh, Ten_nganh) VALUES ('7340101', 'Quản trị kinh doanh'), ('7480201', 'Công nghệ thông tin'), ('7220201', 'Ngôn ngữ Anh');" &
            "INSERT INTO TS_NganhXetTuyen_TheoLoaiXet (ID_hinh_thuc_tuyen_sinh, Ma_nganh) VALUES (1, '7340101'), (1, '7480201'), (1, '7220201');" &
            "INSERT INTO TS_DH_MonhocTHPT (ID, Ten_mon, He_so, isMonNK) VALUES (1, 'Toán', 1, false), (2, 'Vật lý', 1, false), (3, 'Hóa học', 1, false);" &
            "INSERT INTO TS_DH_Tohopmon (ID, ID_tohopmon, To_hop_mon) VALUES (1, '1,2,3', 'A00');")
        ' Each row holds: ID, name, area ID, first-choice major, first-choice total, second-choice
        ' major or Nothing, and second-choice total. Candidate 3 is the only one given area 3,
        ' which is why Job6 sees a 0.25 area bonus on that candidate and zero on the others.
        Dim ts As Object()() = {
            New Object() {1, "Nguyễn Văn An", 4, QTKD, 27.0, Nothing, 0.0},
            New Object() {2, "Trần Thị Bình", 4, QTKD, 25.0, CNTT, 24.0},
            New Object() {3, "Lê Văn Cường", 3, CNTT, 21.75, Nothing, 0.0},
            New Object() {4, "Phạm Thị Dung", 4, NNA, 23.0, QTKD, 26.0},
            New Object() {5, "Hoàng Văn Em", 4, CNTT, 20.0, Nothing, 0.0}}
        For Each r In ts
            ' Assigning an Object element to an Integer needs an implicit narrowing conversion, so
            ' this line compiles only while Option Strict is off.
            Dim i As Integer = r(0)
            ' Four inserts per candidate: the school record and the applicant file share ID i; the
            ' preference row and the subject marks are keyed by the register code "R0" & i (R01 to
            ' R05, the Ma_ho_so values the tests compare) and by i. Every candidate gets marks 9,
            ' 8.5 and 10. The two-argument If passes DBNull when there is no second major, and
            ' @NV2 is True only when there is one. Preferences 3 to 6 are always false. The ID
            ' number "00" & i gives "001" and "003", which the spreadsheet from MakeSheet matches.
            Connect.Execute("INSERT INTO TS_HS_Xettuyenhocba (ID, ID_Register, Ho_ten, Ngay_sinh, CMND, ID_gioi_tinh, ID_khu_vuc, ID_dot_tuyensinh, ID_nguon_du_lieu, issubmit, NamTotNghiep_THPT, ID_hoc_luc, Email)" &
                            " VALUES (@i, @Ma, @Ho_ten, @Ngay_sinh, @CMND, 0, @KV, 1, 2, true, 2024, 1, @Email);" &
                            " INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, CMND, Theo_THPT, TS_DotTuyenSinh_ID) VALUES (@i, @Ma, @Ho_ten, @CMND, false, 1);" &
                            " INSERT INTO TS_DH_Dangky_nguyenvong (ID_HSXT_HocBa, ID_thi_sinh, Nguyen_vong_1, Ma_nganh_1, Diem_1, To_hop_mon_1, Nguyen_vong_2, Ma_nganh_2, Diem_2, To_hop_mon_2, Nguyen_vong_3, Nguyen_vong_4, Nguyen_vong_5, Nguyen_vong_6)" &
                            " VALUES (@Ma, @i, true, @Nganh1, @Diem1, 1, @NV2, @Nganh2, @Diem2, 1, false, false, false, false);" &
                            " INSERT INTO TS_DH_Diemthanhphan_monhoc (ID_HSXT_HocBa, ID_thi_sinh, ID_mon, TBCM) VALUES (@Ma, @i, 1, 9), (@Ma, @i, 2, 8.5), (@Ma, @i, 3, 10)",
                            P("@i", i), P("@Ma", "R0" & i), P("@Ho_ten", r(1)), P("@Ngay_sinh", New Date(2006, 1, i)), P("@CMND", "00" & i), P("@KV", r(2)),
                            P("@Email", "ts" & i & "@mau.vn"), P("@Nganh1", r(3)), P("@Diem1", r(4)), P("@NV2", r(5) IsNot Nothing),
                            P("@Nganh2", If(r(5), DBNull.Value)), P("@Diem2", r(6)))
        Next
    End Sub

    ' ------------------------------------------------------------------ helpers

    Protected Shared Function Combo(frm As Form, name As String) As ComboBox
        ' CType throws InvalidCastException if the named member is not a ComboBox, so a renamed
        ' control fails the test at this point.
        Return CType(Member(frm, name), ComboBox)
    End Function

    Protected Shared Function View(frm As Form, name As String) As DevExpress.XtraGrid.Views.Grid.GridView
        Return CType(Member(frm, name), DevExpress.XtraGrid.Views.Grid.GridView)
    End Function

    ''' <summary>
    ''' Tests edit grid cells by writing to DataRowViews of this DataView. Those edits reach the
    ''' table the form is bound to without any keyboard input. The grid's DataSource must be a
    ''' DataView or the cast throws.
    ''' </summary>
    Protected Shared Function Rows(frm As Form, view As String) As DataView
        Return CType(CType(Member(frm, view), DevExpress.XtraGrid.Views.Grid.GridView).DataSource, DataView)
    End Function

    ''' <summary>Focuses the majors-grid row of a major (the candidate grid follows).</summary>
    Protected Shared Sub FocusMajor(frm As Form, ma_nganh As String)
        ' FocusMajor walks row handles 0 to RowCount-1 in the grid's display order. Setting
        ' FocusedRowHandle raises the grid's focus change, and DoEvents lets the queued handling
        ' finish before the caller reads the candidate grid. An unknown code throws, so a test
        ' cannot go on reading the list of whichever major was focused before.
        Dim grv = View(frm, "grvNganh_PhuongAn")
        Dim dv = CType(grv.DataSource, DataView)
        For i As Integer = 0 To grv.RowCount - 1
            If grv.GetDataRow(i)("Ma_nganh").ToString = ma_nganh Then
                grv.FocusedRowHandle = i
                Application.DoEvents()
                Exit Sub
            End If
        Next
        Throw New ArgumentException("no row " & ma_nganh)
    End Sub

    Protected Shared Function RowOf(dv As DataView, column As String, value As Object) As DataRowView
        For Each r As DataRowView In dv
            ' Both sides are compared as text, so a string constant matches a numeric or text
            ' column alike. DBNull reads as an empty string. The first match wins.
            If Object.Equals(r(column).ToString, value.ToString) Then Return r
        Next
        ' Callers index the result directly, so a missing row ends the test with a
        ' NullReferenceException.
        Return Nothing
    End Function

    ''' <summary>The report of the newest print preview, its data rows and the texts printed on its pages.</summary>
    Protected Function LastPreview() As Tuple(Of DevExpress.XtraReports.UI.XtraReport, DataTable, String)
        ' OpenForms keeps forms in opening order, so the last ReportPreviewForm is the newest
        ' preview. When none opened, the failure text carries the last recorded message, which
        ' shows the validation message that stopped the print.
        Dim frm = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.GetType().Name = "ReportPreviewForm")
        If frm Is Nothing Then Assert.Fail("no preview; last message: " & mMessages.LastOrDefault())
        Dim rpt = CType(frm.GetType().GetField("mReport", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), DevExpress.XtraReports.UI.XtraReport)
        Dim texts As New Text.StringBuilder
        For Each pg In rpt.Pages
            ' Page items are read through reflection, and each item's Text is appended followed by
            ' "|". This is why assertions such as "26.00|" check that a printed text ends exactly
            ' there.
            Dim items = CType(pg.GetType().GetField("Items", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(pg), IEnumerable)
            For Each it In items
                Dim t = it.GetType().GetField("Text").GetValue(it)
                If t IsNot Nothing Then texts.Append(t.ToString).Append("|")
            Next
        Next
        ' The preview is closed before returning, so the next call cannot pick up this report
        ' again.
        frm.Close()
        Return Tuple.Create(rpt, CType(rpt.DataSource, DataTable), texts.ToString)
    End Function

    ''' <summary>The result rows of a major in the plan: candidate ID, preference and total, highest first.</summary>
    Protected Shared Function KetQua(planTable As String, ma_nganh As String, Optional phuong_an As Integer = 1) As String
        ' planTable is TS_PhuongAnTuyenSinh_LoaiTuyen for the quota screen and
        ' TS_PhuongAnTuyenSinh for the cutoff screen. Result rows link to either one through
        ' ID_chi_tieu.
        Dim dt = Q("SELECT a.ID_thi_sinh, a.Nguyen_vong, a.Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN " & planTable & " c ON a.ID_chi_tieu = c.ID_chi_tieu" &
                   " WHERE c.Ma_nganh = @Ma AND c.Phuong_an = @PA ORDER BY a.Tong_diem DESC", P("@Ma", ma_nganh), P("@PA", phuong_an))
        ' Each row becomes ID/NVn/total, joined by ";". The total is printed with invariant
        ' culture, so 27.0 gives "27" and 21.75 gives "21.75" whatever the machine's culture is. A
        ' major with no result rows gives "".
        Return String.Join(";", dt.Rows.Cast(Of DataRow).Select(Function(r) r("ID_thi_sinh").ToString & "/NV" & r("Nguyen_vong").ToString & "/" & CDbl(r("Tong_diem")).ToString(Globalization.CultureInfo.InvariantCulture)))
    End Function

    ''' <summary>An .xls with sheet DanhSach: CMTND and the ministry major Nganh_BGD of candidates 1 and 3.</summary>
    Protected Function MakeSheet() As String
        ' HSSFWorkbook writes the binary .xls format.
        Dim wb As New HSSFWorkbook()
        Dim ws As ISheet = wb.CreateSheet("DanhSach")
        Dim h As IRow = ws.CreateRow(0)
        h.CreateCell(0).SetCellValue("CMTND")
        h.CreateCell(1).SetCellValue("Nganh_BGD")
        Dim r1 As IRow = ws.CreateRow(1)
        ' The ID numbers are written as text cells so their leading zeros survive. A numeric 001
        ' would read back as 1 and match no candidate's "001".
        r1.CreateCell(0).SetCellValue("001")
        r1.CreateCell(1).SetCellValue("7340101-BGD")
        Dim r2 As IRow = ws.CreateRow(2)
        r2.CreateCell(0).SetCellValue("003")
        r2.CreateCell(1).SetCellValue("7480201-BGD")
        ' FileMode.Create overwrites a sheet left by an earlier call in the same folder.
        Dim fileName = Path.Combine(Folder, "NganhBGD.xls")
        Using fs As New FileStream(fileName, FileMode.Create)
            wb.Write(fs)
        End Using
        Return fileName
    End Function

    ''' <summary>Clicks the "..." button and picks the file in its open dialog.</summary>
    Protected Shared Sub PickFile(frm As Form, fileName As String)
        ' Clicking the "..." button opens a modal dialog, so Click does not return until the
        ' dialog closes. A 50 ms Windows Forms timer, started beforehand, ticks on the UI thread
        ' inside the dialog's message loop. It fills in the file name and presses the open button
        ' through fields read from the FileDialog instance by reflection.
        Dim dlg = Member(frm, "dlgOpenFile")
        Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dlg)
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                ' The timer disposes itself on its first tick, so the file is
                                ' entered only once.
                                tm.Dispose()
                                CType(field("fileNameComboBox"), ComboBox).Text = fileName
                                CType(field("openSaveButton"), Button).PerformClick()
                            End Sub
        ' Start must come before Click, because Click blocks until the dialog is closed.
        tm.Start()
        Click(frm, "cmdFolder")
    End Sub
End Class

''' <summary>frmESS_PhuongAn_XetTuyenSinh: quotas per major and admission type, the quota run with displacement.</summary>
Public Class QuotaTests
    Inherits QuotaTestBase

    ''' <summary>Opens the screen as the main window does and picks plan 1 (year, round and type come with the only ones there are).</summary>
    Private Function OpenScreen() As Form
        ' Only the plan is chosen here. Job1 shows that year, round and type are already filled in
        ' when the form opens. DoEvents lets the selection handler reload the majors grid before
        ' the test reads it.
        Dim frm = Open(New frmESS_PhuongAn_XetTuyenSinh())
        Combo(frm, "cmbPhuong_An").SelectedItem = "1"
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Sub SeedQuotas(a As Integer, b As Integer, c As Integer)
        ' The quota rows get fixed IDs: 11 for 7340101, 12 for 7480201 and 13 for 7220201. Tests
        ' query these IDs directly. Each row starts unlocked with no admitted candidates and a
        ' cutoff of 0.
        Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (ID_chi_tieu, ID_hinh_thuc_tuyen_sinh, Phuong_an, ID_dot_tuyen, Ma_nganh, Chi_tieu, So_thi_sinh_trung_tuyen, Diem_chuan, Lock) VALUES" &
                        " (11, 1, 1, 1, '7340101', @a, 0, 0, false), (12, 1, 1, 1, '7480201', @b, 0, 0, false), (13, 1, 1, 1, '7220201', @c, 0, 0, false)", P("@a", a), P("@b", b), P("@c", c))
    End Sub

    Private Function RunAdmission() As Form
        ' Quotas 2/2/0 give four seats to five candidates. With a quota of 0 on 7220201, candidate
        ' 4's first choice can never be taken, so that candidate competes with a second-choice 26
        ' in 7340101.
        SeedQuotas(2, 2, 0)
        Dim frm = OpenScreen()
        Click(frm, "cmdXetTuyen")
        Return frm
    End Function

    <Fact>
    Public Sub Job1_ChoosingYearRoundPlanAndType_ShowsEachMajorsQuotaCountCutoffAndLock()
        ' The first row gives 7340101 a locked plan-1 quota with values the screen should show
        ' back. The second row belongs to plan 2, so under plan 1 the other majors have no quota
        ' row.
        Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (ID_hinh_thuc_tuyen_sinh, Phuong_an, ID_dot_tuyen, Ma_nganh, Chi_tieu, So_thi_sinh_trung_tuyen, Diem_chuan, Lock) VALUES (1, 1, 1, '7340101', 40, 12, 25.5, true), (1, 2, 1, '7480201', 9, 0, 0, false)")
        Dim frm = OpenScreen()
        Assert.Equal("2024", Combo(frm, "cmbNam_tuyen_sinh").Text)
        Assert.Equal("Đợt 1 năm 2024", Combo(frm, "cmbDot_tuyen").Text)
        Assert.Equal("Xét học bạ", Combo(frm, "cmbLoai_Tuyen").Text)
        Dim dv = Rows(frm, "grvNganh_PhuongAn")
        Assert.Equal(3, dv.Count)
        Dim a = RowOf(dv, "Ma_nganh", QTKD)
        Assert.Equal(40, CInt(a("Chi_tieu")))
        Assert.Equal(12, CInt(a("So_thi_sinh_trung_tuyen")))
        Assert.Equal(25.5, CDbl(a("Diem_chuan")))
        Assert.True(CBool(a("Lock")))
        ' plan 2's quota is not plan 1's: the other majors have no row yet
        Assert.True(IsDBNull(RowOf(dv, "Ma_nganh", CNTT)("Chi_tieu")))
        ' A major with no quota row shows ID_chi_tieu 0. Job2 shows saving turns that into a
        ' positive ID, which is how a later save updates rather than inserts.
        Assert.Equal(0, CInt(RowOf(dv, "Ma_nganh", CNTT)("ID_chi_tieu")))
        ' Changing the plan reloads the grid, so it is read again instead of reusing dv.
        Combo(frm, "cmbPhuong_An").SelectedItem = "2"
        Application.DoEvents()
        Assert.Equal(9, CInt(RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", CNTT)("Chi_tieu")))
    End Sub

    <Fact>
    Public Sub Job2_SavingTypedQuotas_InsertsThenUpdatesTheQuotaRows()
        ' Quotas are typed for two majors only. The third is left blank and is still saved.
        Dim frm = OpenScreen()
        Dim dv = Rows(frm, "grvNganh_PhuongAn")
        RowOf(dv, "Ma_nganh", QTKD)("Chi_tieu") = 2
        RowOf(dv, "Ma_nganh", CNTT)("Chi_tieu") = 3
        Click(frm, "cmdUpdate_ChiTieu")
        Assert.Equal("Cập nhật thành công!", mMessages.Last())
        Dim dt = Q("SELECT Ma_nganh, Chi_tieu, Lock, Diem_chuan FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an = 1 AND ID_dot_tuyen = 1 AND ID_hinh_thuc_tuyen_sinh = 1 ORDER BY Ma_nganh")
        ' Ordering by Ma_nganh puts 7220201 first, so Rows(1) is the 7340101 row. The blank quota
        ' was stored as 0.
        Assert.Equal({"7220201:0", "7340101:2", "7480201:3"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_nganh") & ":" & r("Chi_tieu")).ToArray())
        Assert.False(CBool(dt.Rows(1)("Lock")))
        ' the grid now shows the saved rows; a changed quota updates its row
        dv = Rows(frm, "grvNganh_PhuongAn")
        Assert.True(CInt(RowOf(dv, "Ma_nganh", QTKD)("ID_chi_tieu")) > 0)
        RowOf(dv, "Ma_nganh", QTKD)("Chi_tieu") = 5
        Click(frm, "cmdUpdate_ChiTieu")
        Assert.Equal(5, CInt(Q("SELECT Chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh = '7340101'").Rows(0)(0)))
        ' Three rows after the second save show that the changed quota updated its row and
        ' inserted nothing.
        Assert.Equal(3, Q("SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen").Rows.Count)
    End Sub

    <Fact>
    Public Sub Job3_LockAndUnlockTickedMajors_WithTheEmptySelectionMessages()
        ' Each lock and unlock step is checked first with nothing ticked and then with one ticked
        ' row, so both the message and the database change are seen.
        SeedQuotas(2, 2, 0)
        Dim frm = OpenScreen()
        Click(frm, "cmdKhoaPhuongAn")
        Assert.Equal("Bạn tích chọn Mã ngành tuyển sinh cần khóa!", mMessages.Last())
        RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", QTKD)("Chon") = True
        Click(frm, "cmdKhoaPhuongAn")
        Assert.Equal("Khóa thành công!", mMessages.Last())
        ' Only the ticked row, 11, becomes locked. Row 12 stays unlocked.
        Assert.True(CBool(Q("SELECT Lock FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE ID_chi_tieu = 11").Rows(0)(0)))
        Assert.False(CBool(Q("SELECT Lock FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE ID_chi_tieu = 12").Rows(0)(0)))
        Assert.True(CBool(RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", QTKD)("Lock")))

        ' SimpleButton3 is the unlock command on this screen.
        Click(frm, "SimpleButton3")
        Assert.Equal("Bạn tích chọn Mã ngành tuyển sinh cần mở khóa!", mMessages.Last())
        RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", QTKD)("Chon") = True
        Click(frm, "SimpleButton3")
        Assert.Equal("Mở khóa thành công!", mMessages.Last())
        Assert.False(CBool(Q("SELECT Lock FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE ID_chi_tieu = 11").Rows(0)(0)))

        ' With no plan chosen, lock and unlock give different messages: only the lock message
        ' names the round.
        Combo(frm, "cmbPhuong_An").SelectedIndex = -1
        Application.DoEvents()
        Click(frm, "cmdKhoaPhuongAn")
        Assert.Equal("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", mMessages.Last())
        Click(frm, "SimpleButton3")
        Assert.Equal("Hãy chọn Năm tuyển sinh và Phương án!", mMessages.Last())
    End Sub

    <Fact>
    Public Sub Job4_DeletePlan_OnlyAfterYes_RemovesQuotasAndResults()
        Dim frm = RunAdmission()
        ' mAnswer sets the reply to the confirmation question. Answering No must leave all three
        ' quota rows.
        mAnswer = MsgBoxResult.No
        Click(frm, "cmdXoaPhuongAn")
        Assert.Equal("Bạn có muốn xóa phương án này không ?", mMessages.Last())
        Assert.Equal(3, Q("SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen").Rows.Count)
        mAnswer = MsgBoxResult.Yes
        Click(frm, "cmdXoaPhuongAn")
        ' Answering Yes removes the quota rows and the result rows the run created. The grid then
        ' shows the major with no quota again.
        Assert.Equal(0, Q("SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen").Rows.Count)
        Assert.Equal(0, Q("SELECT * FROM TS_PhuongAn_TuyenSinh_ChiTiet").Rows.Count)
        Assert.True(IsDBNull(RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", QTKD)("Chi_tieu")))
    End Sub

    <Fact>
    Public Sub Job5_RunAdmission_FillsQuotasByTotal_AndADisplacedCandidateTakesTheirNextPreference()
        ' RunAdmission has already pressed the run button, so the last message is the run's
        ' completion message.
        Dim frm = RunAdmission()
        Assert.Equal("Bạn đã xét tuyển xong!", mMessages.Last())
        ' QTKD: An 27 (NV1) and Bình 25 (NV1) fill it in pass 1; Dung's 26 at NV2 displaces Bình.
        Assert.Equal("1/NV1/27;4/NV2/26", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", QTKD))
        ' CNTT: Cường 22 and Em 20 fill it in pass 1; Bình, displaced, takes her NV2 (24) and displaces Em.
        Assert.Equal("2/NV2/24;3/NV1/22", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", CNTT))
        ' With a quota of 0 on 7220201, nobody is admitted there.
        Assert.Equal("", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", NNA))
        Dim dv = Rows(frm, "grvNganh_PhuongAn")
        ' The admitted count and the cutoff are taken from the results. For 7340101 the totals are
        ' 27 and 26, so the cutoff is 26. For 7480201 they are 24 and 22, so the cutoff is 22.
        Assert.Equal(2, CInt(RowOf(dv, "Ma_nganh", QTKD)("So_thi_sinh_trung_tuyen")))
        Assert.Equal(26.0, CDbl(RowOf(dv, "Ma_nganh", QTKD)("Diem_chuan")))
        Assert.Equal(2, CInt(RowOf(dv, "Ma_nganh", CNTT)("So_thi_sinh_trung_tuyen")))
        Assert.Equal(22.0, CDbl(RowOf(dv, "Ma_nganh", CNTT)("Diem_chuan")))
        ' a result row names its candidate by the school record, the applicant file and the register code
        Dim r = Q("SELECT ID_thi_sinh, ID_thi_sinh_PA, Ma_ho_so, Diem_chi_tiet FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu = 11 AND Nguyen_vong = 1").Rows(0)
        Assert.Equal({"1", "1", "R01"}, {r(0).ToString, r(1).ToString, r(2).ToString})
        ' The three subject marks seeded in the constructor appear in subject order, joined by " |
        ' ".
        Assert.Equal("9.00 | 8.50 | 10", r("Diem_chi_tiet"))
    End Sub

    <Fact>
    Public Sub Job5_OnAMachineWithADecimalComma_AdmitsTheSame()
        ' Under vi-VN the decimal separator is a comma. The same expected strings must come out,
        ' which shows the run does not depend on the machine's number format. KetQua formats with
        ' invariant culture, so the expectations are not affected.
        UnderCulture("vi-VN", Sub() RunAdmission())
        Assert.Equal("1/NV1/27;4/NV2/26", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", QTKD))
        Assert.Equal("2/NV2/24;3/NV1/22", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", CNTT))
    End Sub

    <Fact>
    Public Sub Job5_LockedMajorKeepsItsResults_AndARerunGivesTheSameResult()
        Dim frm = RunAdmission()
        ' 7340101 is locked after the first run. Candidate 2's first-choice total is then raised
        ' to 28, which would beat both 27 and 26 there.
        RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", QTKD)("Chon") = True
        Click(frm, "cmdKhoaPhuongAn")
        Connect.Execute("UPDATE TS_DH_Dangky_nguyenvong SET Diem_1 = 28 WHERE ID_thi_sinh = 2")
        Click(frm, "cmdXetTuyen")
        ' Both majors are unchanged. Candidate 2 cannot enter the locked major, so that candidate
        ' lands in 7480201 again with the second-choice 24.
        Assert.Equal("1/NV1/27;4/NV2/26", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", QTKD))
        Assert.Equal("2/NV2/24;3/NV1/22", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", CNTT))
    End Sub

    <Fact>
    Public Sub Job5_WithoutAllSelections_RunsNothing()
        SeedQuotas(2, 2, 0)
        Dim frm = OpenScreen()
        ' With no plan chosen the run stops at its selection check and writes no result rows.
        Combo(frm, "cmbPhuong_An").SelectedIndex = -1
        Click(frm, "cmdXetTuyen")
        Assert.Equal("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", mMessages.Last())
        Assert.Equal(0, Q("SELECT * FROM TS_PhuongAn_TuyenSinh_ChiTiet").Rows.Count)
    End Sub

    <Fact>
    Public Sub Job6_FocusedMajor_ShowsItsAdmittedCandidatesHighestFirst()
        ' Focusing a major fills the candidate grid with that major's admitted candidates, highest
        ' total first.
        Dim frm = RunAdmission()
        FocusMajor(frm, CNTT)
        Dim dv = Rows(frm, "grvDanhSachChonThiSinh")
        ' In 7480201, R02 with 24 comes before R03 with 22. R02 is there on the second preference.
        Assert.Equal({"R02", "R03"}, dv.Cast(Of DataRowView).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        Assert.Equal("Trần Thị Bình", dv(0)("Ho_ten"))
        Assert.Equal(2, CInt(dv(0)("Nguyen_vong")))
        ' dv(1) is candidate 3, the only one seeded with area 3.
        Assert.Equal(0.25, CDbl(dv(1)("Diem_Uu_tien_khuvuc")))
        Assert.Equal(0.0, CDbl(dv(1)("Diem_chenh_to_hop")))
        FocusMajor(frm, QTKD)
        Assert.Equal({"R01", "R04"}, Rows(frm, "grvDanhSachChonThiSinh").Cast(Of DataRowView).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
    End Sub

    <Fact>
    Public Sub Job7_Prints_Statistics_AdmittedByMajor_CheckedIn_Full_Admitted_AndFailed()
        Dim frm = RunAdmission()
        ' The statistics report has one data row per major. 7340101's cutoff of 26 is printed with
        ' two decimals.
        Click(frm, "cmdPrinThongKe")
        Dim p = LastPreview()
        Assert.Equal(3, p.Item2.Rows.Count)
        Assert.Contains("Quản trị kinh doanh|", p.Item3)
        Assert.Contains("26.00|", p.Item3)

        Click(frm, "cmdPrint_DanhSachThiSinh_TheoNganh")
        p = LastPreview()
        ' Both sides are sorted before comparing, so only the set of the four admitted codes is
        ' checked, not the report's order.
        Assert.Equal({"R01", "R04", "R02", "R03"}.OrderBy(Function(x) x), p.Item2.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).OrderBy(Function(x) x))
        Assert.Contains("Công nghệ thông tin - 7480201", p.Item3)
        ' "2/2" is the admitted count over the quota, both 2 in this run.
        Assert.Contains("2/2", p.Item3)

        ' check-in: confirm An, then the list holds An only
        FocusMajor(frm, QTKD)
        ' Ticking R01 in the focused 7340101 list and pressing cmdNhapHoc marks that result row as
        ' checked in. SimpleButton2 then prints a list that holds R01 only.
        RowOf(Rows(frm, "grvDanhSachChonThiSinh"), "Ma_ho_so", "R01")("Chon") = True
        Click(frm, "cmdNhapHoc")
        Assert.True(CBool(Q("SELECT Da_nhap_hoc FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_thi_sinh = 1").Rows(0)(0)))
        Click(frm, "SimpleButton2")
        p = LastPreview()
        Assert.Equal({"R01"}, p.Item2.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray())

        ' cmdPrint_Full prints the four admitted candidates. cmdFull prints all five candidates.
        Click(frm, "cmdPrint_Full")
        p = LastPreview()
        Assert.Equal(4, p.Item2.Rows.Count)
        Assert.Contains("Nguyễn Văn An", p.Item3)

        Click(frm, "cmdFull")
        p = LastPreview()
        Assert.Equal(5, p.Item2.Rows.Count)
        Dim em = p.Item2.Select("Ma_ho_so = 'R05'")(0)
        ' Candidate 5's first-choice total of 20 is shown beside that major's cutoff of 22 from
        ' this run.
        Assert.Equal(20.0, CDbl(em("Tong_diem_NV1")))
        Assert.Equal(22.0, CDbl(em("Diem_chuan_NV1")))

        ' SimpleButton1 prints the candidates admitted nowhere, and only R05 is left out.
        Click(frm, "SimpleButton1")
        p = LastPreview()
        Assert.Equal({"R05"}, p.Item2.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        Assert.Contains("Hoàng Văn Em", p.Item3)
    End Sub

    <Fact>
    Public Sub Job8_ExportCandidates_WritesTheGridToExcel()
        Dim frm = RunAdmission()
        ' The export writes the candidate grid of the focused 7480201, so its two admitted names
        ' must appear.
        FocusMajor(frm, CNTT)
        Dim file = Path.Combine(Folder, "ds.xlsx")
        SaveAs(file, Sub() Click(frm, "cmdXuatExcel"))
        Assert.True(IO.File.Exists(file))
        ' WorkbookFactory detects the file format. All cells of the first sheet are joined into
        ' one text, so the check does not depend on cell positions.
        Dim wb = NPOI.SS.UserModel.WorkbookFactory.Create(file)
        Dim text As New Text.StringBuilder
        For Each row As IRow In wb.GetSheetAt(0)
            For Each c As ICell In row
                text.Append(c.ToString).Append("|")
            Next
        Next
        Assert.Contains("Trần Thị Bình", text.ToString)
        Assert.Contains("Lê Văn Cường", text.ToString)
    End Sub

    <Fact>
    Public Sub Job9_ImportMinistryMajorBySheet_ByIdNumber()
        Dim frm = RunAdmission()
        ' Pressing import before any file is chosen gives the red-marker validation message.
        Click(frm, "cmdImportExcell")
        Assert.Equal("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", mMessages.Last())
        FocusMajor(frm, QTKD)
        PickFile(frm, MakeSheet())
        ' After the file is picked, the sheet combo shows the sheet name with a trailing "$", and
        ' the column combo lists the header row with CMTND chosen.
        Assert.Equal("DanhSach$", Combo(frm, "cmbChonFile").Text)
        Assert.Equal({"CMTND", "Nganh_BGD"}, Combo(frm, "cmbCot_CMTND").Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray())
        Assert.Equal("CMTND", Combo(frm, "cmbCot_CMTND").Text)
        Click(frm, "cmdImportExcell")
        Assert.Equal("Cập nhật thành công", mMessages.Last())
        Dim dt = Q("SELECT ID_thi_sinh, Nganh_BGD FROM TS_PhuongAn_TuyenSinh_ChiTiet ORDER BY ID_thi_sinh")
        ' The ID numbers match candidates 1 and 3 in different majors, so the import updates
        ' result rows beyond the focused major. Admitted candidates 2 and 4 keep an empty value,
        ' and candidate 5 has no result row at all.
        Assert.Equal({"1:7340101-BGD", "2:", "3:7480201-BGD", "4:"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & ":" & r(1).ToString).ToArray())
    End Sub

    <Fact>
    Public Sub TrungTHPT_ShowsAdmittedCandidatesAlsoInTheNationalExamFiles()
        Dim frm = RunAdmission()
        ' File 91 has the same name and ID number as candidate 3. File 92 matches no admitted
        ' candidate, so it must not appear.
        Connect.Execute("INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, CMND, Theo_THPT) VALUES (91, 'THPT91', 'Lê Văn Cường', '003', true), (92, 'THPT92', 'Người khác', '099', true)")
        Click(frm, "cmdTrung_THPTQG")
        Assert.Equal({"R03"}, Rows(frm, "grvDanhSachChonThiSinh").Cast(Of DataRowView).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
    End Sub

    ''' <summary>
    ''' Wish rows carry the applicant-file ID (as the THPT import writes them), records are 101-107; quota 2/2/1.
    ''' Dung (NV1 CNTT 21) is pushed out of CNTT by Giang's NV2 (25) and re-placed in QTKD by her NV2 (26);
    ''' Bình, pushed out there, takes CNTT; then Hạnh's NV2 takes the free NNA seat.
    ''' </summary>
    <Fact>
    Public Sub Job5_ADisplacedCandidateIsReplacedUnderTheirRecord_AndLaterPassesStillAdmit()
        ' School-record IDs are moved up by 100 so they no longer equal the applicant-file IDs.
        ' Candidate 4's first choice becomes 7480201 at 21.
        Connect.Execute("UPDATE TS_HS_Xettuyenhocba SET ID = ID + 100; UPDATE TS_DH_Dangky_nguyenvong SET Ma_nganh_1 = '7480201', Diem_1 = 21 WHERE ID_thi_sinh = 4")
        ' Each row holds: applicant-file ID, name, first major, total, second major and total.
        ' Both new candidates have a second preference.
        For Each r In {New Object() {6, "Giang", QTKD, 24.0, CNTT, 25.0}, New Object() {7, "Hạnh", CNTT, 18.0, NNA, 19.0}}
            Connect.Execute("INSERT INTO TS_HS_Xettuyenhocba (ID, ID_Register, Ho_ten, ID_dot_tuyensinh, ID_nguon_du_lieu, issubmit) VALUES (@i + 100, @Ma, @Ten, 1, 2, true);" &
                            " INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, Theo_THPT, TS_DotTuyenSinh_ID) VALUES (@i, @Ma, @Ten, false, 1);" &
                            " INSERT INTO TS_DH_Dangky_nguyenvong (ID_HSXT_HocBa, ID_thi_sinh, Nguyen_vong_1, Ma_nganh_1, Diem_1, To_hop_mon_1, Nguyen_vong_2, Ma_nganh_2, Diem_2, To_hop_mon_2)" &
                            " VALUES (@Ma, @i, true, @N1, @D1, 1, true, @N2, @D2, 1)",
                            P("@i", r(0)), P("@Ma", "R0" & r(0)), P("@Ten", r(1)), P("@N1", r(2)), P("@D1", r(3)), P("@N2", r(4)), P("@D2", r(5)))
        Next
        ' On first preferences, 7340101 takes 27 and 25 and leaves out candidate 6 at 24, and
        ' 7480201 takes 22 and 21. Candidate 6's second-choice 25 then pushes out 21. Candidate
        ' 4's 26 pushes out 25 in 7340101. Candidate 2's 24 pushes out candidate 3's 22, and
        ' candidate 3 has no further preference.
        SeedQuotas(2, 2, 1)
        Dim frm = OpenScreen()
        Click(frm, "cmdXetTuyen")
        ' Result rows carry the school-record ID (101, 104), not the applicant-file ID.
        Assert.Equal("101/NV1/27;104/NV2/26", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", QTKD))
        Assert.Equal("106/NV2/25;102/NV2/24", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", CNTT))
        Assert.Equal("107/NV2/19", KetQua("TS_PhuongAnTuyenSinh_LoaiTuyen", NNA))
        ' The same row also keeps the register code and the applicant-file ID 4, compared as text
        ' through ItemArray.
        Assert.Equal({"R04", "4"}, Q("SELECT Ma_ho_so, ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_thi_sinh = 104").Rows(0).ItemArray.Select(Function(v) v.ToString))
        FocusMajor(frm, QTKD)
        Assert.Equal({"R01", "R04"}, Rows(frm, "grvDanhSachChonThiSinh").Cast(Of DataRowView).Select(Function(r) r("Ma_ho_so").ToString))
    End Sub

    ''' <summary>Trùng data THPT here and the cutoff screen's Xác nhận nhập học lie where a mouse reaches them: shown, under no other shown control.</summary>
    <Fact>
    Public Sub Commands_AreShownAndUncovered()
        ' Only sibling controls under the same parent are checked for overlap. A control covered
        ' by something in another container would not be caught.
        For Each c In {Ctl(Of Control)(OpenScreen(), "cmdTrung_THPTQG"), Ctl(Of Control)(Open(New frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan()), "cmdNhapHoc")}
            Assert.True(c.Visible, c.Name)
            Assert.DoesNotContain(c.Parent.Controls.Cast(Of Control), Function(o) o IsNot c AndAlso o.Visible AndAlso o.Bounds.IntersectsWith(c.Bounds))
        Next
    End Sub
End Class

''' <summary>frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan: cutoffs per major, the runs by cutoff, enrolment and the lists.</summary>
Public Class QuotaCutoffTests
    Inherits QuotaTestBase

    ''' <summary>Opens the screen as the main window does and picks plan 1 (the year's rounds follow it; the first is taken).</summary>
    Private Function OpenScreen(Optional plan As String = "1") As Form
        ' The plan can be chosen, so Job7 can open a second form on plan 2. DoEvents lets the
        ' plan's rounds load before the grid is read.
        Dim frm = Open(New frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan())
        Combo(frm, "cmbPhuong_An").SelectedItem = plan
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Cutoffs typed into the grid and saved: QTKD 26, CNTT 22.</summary>
    Private Function SaveCutoffs(Optional plan As String = "1") As Form
        ' No cutoff is typed for 7220201. Job3 shows that a major without a cutoff gets no plan
        ' row.
        Dim frm = OpenScreen(plan)
        Dim dv = Rows(frm, "grvNganh_PhuongAn")
        RowOf(dv, "Ma_nganh", QTKD)("Diem_chuan") = 26
        RowOf(dv, "Ma_nganh", CNTT)("Diem_chuan") = 22
        Click(frm, "btnLuuDiemChuan")
        Return frm
    End Function

    Private Function Run(Optional plan As String = "1") As Form
        Dim frm = SaveCutoffs(plan)
        Click(frm, "btnXetTuyen")
        Return frm
    End Function

    <Fact>
    Public Sub Job1_ChoosingYearPlanAndRound_ShowsEachMajorsPlanRow()
        ' Plan rows on this screen live in TS_PhuongAnTuyenSinh, keyed by year, plan, round and a
        ' school-record flag, not by admission type.
        Connect.Execute("INSERT INTO TS_PhuongAnTuyenSinh (Nam_tuyen_sinh, Phuong_an, ID_dot_tuyen, Hoc_ba, Ma_nganh, Chi_tieu, So_thi_sinh_trung_tuyen, Diem_chuan, Lock) VALUES (2024, 1, 1, true, '7340101', 0, 7, 24.5, true)")
        Dim frm = OpenScreen()
        Assert.Equal("Đợt 1 năm 2024", Combo(frm, "cmbDot_tuyen").Text)
        Dim dv = Rows(frm, "grvNganh_PhuongAn")
        Assert.Equal(3, dv.Count)
        Dim a = RowOf(dv, "Ma_nganh", QTKD)
        Assert.Equal(7, CInt(a("So_thi_sinh_trung_tuyen")))
        Assert.Equal(24.5, CDbl(a("Diem_chuan")))
        Assert.True(CBool(a("Lock")))
        ' A major with no plan row shows ID_chi_tieu 0.
        Assert.Equal(0, CInt(RowOf(dv, "Ma_nganh", CNTT)("ID_chi_tieu")))
    End Sub

    <Fact>
    Public Sub Job3_SavingTypedCutoffs_CreatesThenUpdatesThePlanRows()
        Dim frm = SaveCutoffs()
        Assert.Equal("Cập nhật thành công!", mMessages.Last())
        Dim dt = Q("SELECT Ma_nganh, Diem_chuan, Hoc_ba, Lock, Nam_tuyen_sinh FROM TS_PhuongAnTuyenSinh WHERE Phuong_an = 1 AND ID_dot_tuyen = 1 ORDER BY Ma_nganh")
        ' Only two rows are created, and every saved row is flagged as school-record and unlocked.
        Assert.Equal({"7340101:26", "7480201:22"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).ToArray())
        Assert.True(CBool(dt.Rows(0)("Hoc_ba")))
        Assert.False(CBool(dt.Rows(0)("Lock")))
        RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", QTKD)("Diem_chuan") = 25.5
        Click(frm, "btnLuuDiemChuan")
        Assert.Equal(25.5, CDbl(Q("SELECT Diem_chuan FROM TS_PhuongAnTuyenSinh WHERE Ma_nganh = '7340101'").Rows(0)(0)))
        ' Two rows after saving again show the 25.5 was an update.
        Assert.Equal(2, Q("SELECT * FROM TS_PhuongAnTuyenSinh").Rows.Count)
    End Sub

    <Fact>
    Public Sub Job4_RunByCutoff_AdmitsFirstPreferencesAtOrAboveIt_ThenTheSupplementaryRunTakesPreferences2To6()
        ' On first preferences at or above the cutoff: 27 ≥ 26 is admitted and 25 is not. 22 ≥ 22
        ' is admitted, so the bound is inclusive, and 20 is not. Candidate 4's first choice has no
        ' cutoff row.
        Dim frm = Run()
        Assert.Equal("Bạn đã xét tuyển theo Điểm chuẩn xong!", mMessages.Last())
        Assert.Equal("1/NV1/27", KetQua("TS_PhuongAnTuyenSinh", QTKD))
        Assert.Equal("3/NV1/22", KetQua("TS_PhuongAnTuyenSinh", CNTT))
        Assert.Equal(1, CInt(RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", CNTT)("So_thi_sinh_trung_tuyen")))
        ' The supplementary run looks at later preferences: candidate 4's 26 meets 26 in 7340101,
        ' and candidate 2's 24 clears 22 in 7480201.
        Click(frm, "btnXetTuyen_BoSung")
        Assert.Equal("1/NV1/27;4/NV2/26", KetQua("TS_PhuongAnTuyenSinh", QTKD))
        Assert.Equal("2/NV2/24;3/NV1/22", KetQua("TS_PhuongAnTuyenSinh", CNTT))
        Dim dv = Rows(frm, "grvNganh_PhuongAn")
        Assert.Equal(2, CInt(RowOf(dv, "Ma_nganh", QTKD)("So_thi_sinh_trung_tuyen")))
    End Sub

    <Fact>
    Public Sub Job4_OnAMachineWithADecimalComma_AdmitsTheSame()
        ' Both runs execute under vi-VN, including candidate 3's 21.75 mark.
        UnderCulture("vi-VN", Sub() Click(Run(), "btnXetTuyen_BoSung"))
        Assert.Equal("1/NV1/27;4/NV2/26", KetQua("TS_PhuongAnTuyenSinh", QTKD))
        Assert.Equal("2/NV2/24;3/NV1/22", KetQua("TS_PhuongAnTuyenSinh", CNTT))
    End Sub

    <Fact>
    Public Sub Job4_RunKeepsTheQuota_AndAMissingMarkStopsItWithTheError()
        Dim frm = SaveCutoffs()
        ' Quotas set directly to 4 must survive a run on this screen.
        Connect.Execute("UPDATE TS_PhuongAnTuyenSinh SET Chi_tieu = 4")
        Click(frm, "btnXetTuyen")
        Assert.Equal({4, 4}, Q("SELECT Chi_tieu FROM TS_PhuongAnTuyenSinh").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
        ' a combination subject without a mark for R01
        Connect.Execute("UPDATE TS_DH_Diemthanhphan_monhoc SET TBCM = NULL WHERE ID_thi_sinh = 1 AND ID_mon = 2")
        mMessages.Clear()
        Click(frm, "btnXetTuyen")
        Assert.DoesNotContain("Bạn đã xét tuyển theo Điểm chuẩn xong!", mMessages)
        Assert.NotEmpty(mMessages)
    End Sub

    <Fact>
    Public Sub Job2_FocusedMajor_ShowsItsAdmittedCandidates()
        Dim frm = Run()
        Click(frm, "btnXetTuyen_BoSung")
        FocusMajor(frm, QTKD)
        Dim dv = Rows(frm, "grvDanhSachChonThiSinh")
        Assert.Equal({"R01", "R04"}, dv.Cast(Of DataRowView).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        ' The grid shows R01 and then R04, the second one admitted through the supplementary run
        ' with 26.
        Assert.Equal(0.0, CDbl(dv(0)("Diem_chenh_to_hop")))
        Assert.Equal(26.0, CDbl(dv(1)("Tong_diem")))
    End Sub

    <Fact>
    Public Sub Job5_LockUnlockAndDelete()
        Dim frm = Run()
        Dim dv = Rows(frm, "grvNganh_PhuongAn")
        ' a ticked major without a plan row locks nothing and reports no success
        RowOf(dv, "Ma_nganh", NNA)("Chon") = True
        Click(frm, "btnKhoaPhuongAn")
        Assert.Equal("Bạn tích chọn Mã ngành tuyển sinh cần khóa!", mMessages.Last())
        RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", QTKD)("Chon") = True
        Click(frm, "btnKhoaPhuongAn")
        Assert.Equal("Khóa thành công!", mMessages.Last())
        Assert.True(CBool(Q("SELECT Lock FROM TS_PhuongAnTuyenSinh WHERE Ma_nganh = '7340101'").Rows(0)(0)))
        ' a locked major keeps its results when the run is made again
        Connect.Execute("UPDATE TS_PhuongAnTuyenSinh SET Diem_chuan = 30 WHERE Ma_nganh = '7340101'")
        Click(frm, "btnXetTuyen")
        Assert.Equal("1/NV1/27", KetQua("TS_PhuongAnTuyenSinh", QTKD))

        RowOf(Rows(frm, "grvNganh_PhuongAn"), "Ma_nganh", QTKD)("Chon") = True
        Click(frm, "SimpleButton3")
        Assert.Equal("Mở khóa thành công!", mMessages.Last())
        Assert.False(CBool(Q("SELECT Lock FROM TS_PhuongAnTuyenSinh WHERE Ma_nganh = '7340101'").Rows(0)(0)))

        ' Answering No keeps both plan rows. Answering Yes removes them together with all result
        ' rows.
        mAnswer = MsgBoxResult.No
        Click(frm, "btnXoaPhuongAn")
        Assert.Equal("Bạn có muốn xóa phương án này không ?", mMessages.Last())
        Assert.Equal(2, Q("SELECT * FROM TS_PhuongAnTuyenSinh").Rows.Count)
        mAnswer = MsgBoxResult.Yes
        Click(frm, "btnXoaPhuongAn")
        Assert.Equal(0, Q("SELECT * FROM TS_PhuongAnTuyenSinh").Rows.Count)
        Assert.Equal(0, Q("SELECT * FROM TS_PhuongAn_TuyenSinh_ChiTiet").Rows.Count)
    End Sub

    <Fact>
    Public Sub Job6_Prints_TheListsFollowTheCutoffs()
        Dim frm = Run()
        Click(frm, "cmdPrinThongKe")
        Dim p = LastPreview()
        ' The statistics print shows 7480201's cutoff with two decimals.
        Assert.Contains("22.00|", p.Item3)

        Click(frm, "btnTKBTuan")
        p = LastPreview()
        Assert.Equal(5, p.Item2.Rows.Count)
        ' btnTKBTuan lists all five candidates. R04 falls under the name of its first-choice major
        ' even though that major has no plan row.
        Assert.Equal("Ngôn ngữ Anh", p.Item2.Select("Ma_ho_so = 'R04'")(0)("Ten_nganh"))   ' grouped by the NV1 major's name
        Assert.Contains("Phạm Thị Dung", p.Item3)
        Assert.Equal(25.0, CDbl(p.Item2.Select("Ma_ho_so = 'R02'")(0)("Tong_diem_NV1")))

        Click(frm, "printDanhSachDo")
        p = LastPreview()
        ' The admitted list follows the first run only: R01 and R03.
        Assert.Equal({"R01", "R03"}, p.Item2.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).OrderBy(Function(x) x).ToArray())

        Click(frm, "printThiSinhTruot")
        p = LastPreview()
        ' Without the supplementary run, R02, R04 and R05 are listed as not admitted.
        Assert.Equal({"R02", "R04", "R05"}, p.Item2.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).OrderBy(Function(x) x).ToArray())
        Assert.Contains("Hoàng Văn Em", p.Item3)

        Click(frm, "btnPrint_DanhSachTheoNganh")
        p = LastPreview()
        Assert.Equal(2, p.Item2.Rows.Count)
        Assert.Contains("Quản trị kinh doanh - 7340101", p.Item3)

        ' Nobody is checked in yet, so both admitted candidates appear as unconfirmed.
        Click(frm, "printChuaXacNhan_NhapHoc")
        p = LastPreview()
        Assert.Equal(2, p.Item2.Rows.Count)

        ' Only candidate 1 gets a value for Nganh_BGD, and the ministry-form print shows it as
        ' Ma_nganh_chuan. Gender ID 0 from the constructor prints as "Nam".
        Connect.Execute("UPDATE TS_PhuongAn_TuyenSinh_ChiTiet SET Nganh_BGD = '7340101-BGD' WHERE ID_thi_sinh = 1")
        Click(frm, "cmdMauTuyenSinh_BGD")
        p = LastPreview()
        Assert.Equal(2, p.Item2.Rows.Count)
        Dim an = p.Item2.Select("CMND = '001'")(0)
        Assert.Equal("7340101-BGD", an("Ma_nganh_chuan"))
        Assert.Equal("Nam", an("Gioi_tinh"))
        Assert.Equal("Đại học chính quy", an("Ten_he"))
        Assert.Contains("Nguyễn Văn An", p.Item3)
    End Sub

    <Fact>
    Public Sub Job7_ConfirmUndoAndCarryOverEnrolment_AndTheCheckInList()
        Dim frm = Run()
        FocusMajor(frm, QTKD)
        ' With nothing ticked, confirming shows the selection message. Rows(0) is R01, the highest
        ' total in the focused list.
        Click(frm, "cmdXacNhanDenNhapHoc")
        Assert.Equal("Bạn tích chọn thí sinh cần cập nhật!", mMessages.Last())
        RowOf(Rows(frm, "grvDanhSachChonThiSinh"), "Ma_ho_so", "R01")("Chon") = True
        Click(frm, "cmdXacNhanDenNhapHoc")
        Assert.True(CBool(Rows(frm, "grvDanhSachChonThiSinh")(0)("Da_nhap_hoc")))
        Click(frm, "SimpleButton2")
        Assert.Equal(1, LastPreview().Item2.Rows.Count)
        Click(frm, "printChuaXacNhan_NhapHoc")
        ' The unconfirmed list covers every major, and only R03 is left.
        Assert.Equal({"R03"}, LastPreview().Item2.Rows.Cast(Of DataRow).Select(Function(r) r("Ma_ho_so").ToString).ToArray())

        ' plan 2 carries An's check-in over from plan 1
        Dim frm2 = Run("2")
        Assert.Equal("1/NV1/27", KetQua("TS_PhuongAnTuyenSinh", QTKD, 2))
        Click(frm2, "cmdKeThua_CheckIn")
        ' cmdKeThua_CheckIn copies candidate 1's check-in from plan 1. Candidate 3 stays
        ' unconfirmed.
        Assert.Equal({"1:True", "3:False"}, Q("SELECT a.ID_thi_sinh, isnull(a.Da_nhap_hoc,0) FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh c ON a.ID_chi_tieu = c.ID_chi_tieu WHERE c.Phuong_an = 2 ORDER BY 1").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & ":" & r(1).ToString).ToArray())

        ' The first form still shows plan 1. Undoing and then confirming again through cmdNhapHoc
        ' toggles that plan's row.
        RowOf(Rows(frm, "grvDanhSachChonThiSinh"), "Ma_ho_so", "R01")("Chon") = True
        Click(frm, "cmdBoXacNhanDenNhapHoc")
        Assert.False(CBool(Q("SELECT a.Da_nhap_hoc FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh c ON a.ID_chi_tieu = c.ID_chi_tieu WHERE c.Phuong_an = 1 AND a.ID_thi_sinh = 1").Rows(0)(0)))
        RowOf(Rows(frm, "grvDanhSachChonThiSinh"), "Ma_ho_so", "R01")("Chon") = True
        Click(frm, "cmdNhapHoc")
        Assert.True(CBool(Q("SELECT a.Da_nhap_hoc FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh c ON a.ID_chi_tieu = c.ID_chi_tieu WHERE c.Phuong_an = 1 AND a.ID_thi_sinh = 1").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Job8_TrungTHPT_ShowsAdmittedCandidatesAlsoInTheNationalExamFiles()
        Dim frm = Run()
        ' File 91 shares candidate 1's name and ID number. After it is deleted the same command
        ' finds nothing and reports no data.
        Connect.Execute("INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, CMND, Theo_THPT) VALUES (91, 'THPT91', 'Nguyễn Văn An', '001', true)")
        Click(frm, "cmdTrung_THPTQG")
        Assert.Equal({"R01"}, Rows(frm, "grvDanhSachChonThiSinh").Cast(Of DataRowView).Select(Function(r) r("Ma_ho_so").ToString).ToArray())
        Connect.Execute("DELETE FROM TS_HoSoThiSinh WHERE ID_thi_sinh = 91")
        Click(frm, "cmdTrung_THPTQG")
        Assert.Equal("Không có dữ liệu !", mMessages.Last())
    End Sub

    <Fact>
    Public Sub Job9_ImportMinistryMajorBySheet_WithCheckValidMessages()
        Dim frm = Run()
        Click(frm, "cmdImportExcell")
        Assert.Equal("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", mMessages.Last())
        FocusMajor(frm, QTKD)
        PickFile(frm, MakeSheet())
        Assert.Equal("CMTND", Combo(frm, "cmbCot_CMTND").Text)
        Click(frm, "cmdImportExcell")
        Assert.Equal("Cập nhật thành công", mMessages.Last())
        ' The first run leaves two result rows, and both are matched by the sheet's ID numbers.
        Assert.Equal({"1:7340101-BGD", "3:7480201-BGD"}, Q("SELECT ID_thi_sinh, Nganh_BGD FROM TS_PhuongAn_TuyenSinh_ChiTiet ORDER BY ID_thi_sinh").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & ":" & r(1).ToString).ToArray())
    End Sub

    <Fact>
    Public Sub Job10_ExportCandidates()
        Dim frm = Run()
        FocusMajor(frm, CNTT)
        Dim file = Path.Combine(Folder, "ds.xlsx")
        ' The success message is the export's own confirmation, shown after the file is written.
        SaveAs(file, Sub() Click(frm, "cmdXuatExcel"))
        Assert.True(IO.File.Exists(file))
        Assert.Equal("Xuất dữ liệu ra Excel thành công!", mMessages.Last())
    End Sub
End Class
