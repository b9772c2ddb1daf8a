' The course-plan screen (frmKeHoachMonChiTietList_New with its periods dialog) and the BSKT timetable
' screen (frmXepThoiKhoaBieu with the list scheduler): one test per job, through the forms as the main
' window opens them, on a fresh database with a round, two majors, courses, teachers, rooms and applicants.
Imports System.Drawing
Imports System.Reflection
Imports ESSConnect

''' <summary>Drives the forms: their handlers and grids.</summary>
Public Module PlanUi
    ''' <summary>Runs a handler of the form as its event does.</summary>
    Public Sub Raise(frm As Object, handler As String, ParamArray args() As Object)
        ' The handler is looked up by name among public and non-public instance methods, so
        ' private event handlers can be called directly with the sender and event args the test
        ' builds. A misspelled name gives Nothing and then a NullReferenceException. An exception
        ' inside the handler arrives wrapped in a TargetInvocationException.
        frm.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(frm, args)
        ' Pump runs right after every handler, so callers of Raise never pump on their own before
        ' checking the form.
        Pump()
    End Sub

    ''' <summary>The grid's inner list (the stand-in shows a view's rows in a DataGridView).</summary>
    Public Function Inner(grc As DevExpress.XtraGrid.GridControl) As DataGridView
        ' This is a breadth-first walk of the control tree from the grid control. The shallowest
        ' DataGridView found is the one returned, and deeper lists are never reached.
        Dim todo As New Queue(Of Control)({grc})
        While todo.Count > 0
            Dim c = todo.Dequeue()
            If TypeOf c Is DataGridView Then Return c
            For Each k As Control In c.Controls
                todo.Enqueue(k)
            Next
        End While
        ' When no list is found, the message carries the grid's name, whether it or its form is
        ' disposed ("-" when it has no form), and the types of its direct children, which shows
        ' why the search came up empty.
        Throw New InvalidOperationException("no list in " & grc.Name & " disposed=" & grc.IsDisposed & " form=" & If(grc.FindForm() Is Nothing, "-", grc.FindForm().IsDisposed.ToString()) & ": " & String.Join(",", grc.Controls.Cast(Of Control)().Select(Function(k) k.GetType().FullName)))
    End Function

    ''' <summary>Selects the cells of one row in the given columns (by field name).</summary>
    Public Sub SelectCells(grc As DevExpress.XtraGrid.GridControl, row As Integer, ParamArray fields() As String)
        Dim g = Inner(grc)
        ' Clearing first means only the cells named here end up selected, not cells left over from
        ' an earlier step.
        g.ClearSelection()
        For Each f In fields
            ' Columns are matched by DataPropertyName against the view's field names. First throws
            ' if no column is bound to a field, so a wrong field name fails the test at once.
            Dim c = g.Columns.Cast(Of DataGridViewColumn)().First(Function(x) x.DataPropertyName = f)
            ' The row number is used as an index into the list's Rows. Callers pass handles from
            ' RowOf, so the grid's row order and the list's row order are taken to be the same.
            g.Rows(row).Cells(c.Index).Selected = True
        Next
    End Sub
End Module

''' <summary>
''' xUnit builds a new instance for each Fact, so the constructor's seed rows are inserted before
''' every test.
''' </summary>
Public Class PlanTests
    Inherits FormTest

    ''' <summary>The rows the jobs start from.</summary>
    Public Sub New()
        ' The round runs from a week ago to 34 days ahead, so today falls inside it. The dates are
        ' written as yyyy-MM-dd so the SQL literals parse the same on any culture.
        Dim d0 As String = Today.AddDays(-7).ToString("yyyy-MM-dd")
        Dim d1 As String = Today.AddDays(34).ToString("yyyy-MM-dd")
        ' The seed is one round, majors 1 and 12, three courses, and four course-per-major rows
        ' with course 1 in both majors. It adds two teachers with the same ID_bm values as the
        ' courses, two rooms, and two applicants (applicant 1 in major 1 taking courses 1 and 2,
        ' applicant 2 in major 12 taking course 1).
        For Each lenh In {
            "INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, Ten_dot, ID_he, Nam_tuyen_sinh, Tu_ngay, Den_ngay, isActive) VALUES (1, N'Đợt 1', 2, 2026, '" & d0 & "', '" & d1 & "', 1)",
            "INSERT INTO dmChuyenNganh (ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh, isSauDaiHoc) VALUES (1, N'Quản trị kinh doanh', 'QTKD', 1), (12, N'Kế toán', 'KT', 1)",
            "INSERT INTO dmMonHoc (ID_mon, Ky_hieu, Ten_mon, So_hoc_trinh, Ly_thuyet, Thuc_hanh, ID_bm) VALUES (1, 'KTH', N'Kinh tế học', 3, 30, 15, 1), (2, 'TCH', N'Tài chính học', 2, 30, 0, 2), (3, 'QTH', N'Quản trị học', 2, 30, 0, 1)",
            "INSERT INTO BSKT_Mon (ID_mon_bskt, ID_dot_tuyen, ID_mon, ID_chuyen_nganh, So_tin_chi, Ky_dang_ky) VALUES (1, 1, 1, 1, 3, 0), (2, 1, 2, 1, 2, 0), (3, 1, 1, 12, 3, 0), (4, 1, 3, 12, 2, 0)",
            "INSERT INTO PLAN_GiaoVien (ID_cb, Ma_cb, Ho_ten, ID_bm) VALUES (1, 'GV01', N'Nguyễn Văn An', 1), (2, 'GV02', N'Trần Thị Bình', 2)",
            "INSERT INTO dmPhongHoc (ID_phong, So_phong, Suc_chua, ID_co_so) VALUES (1, 'P101', 50, 1), (2, 'P202', 40, 1)",
            "INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ho_ten, TS_DotTuyenSinh_ID) VALUES (1, N'Lê Văn Cường', 1), (2, N'Phạm Thị Dung', 1)",
            "INSERT INTO TS_HoSoThiSinh_ChuyenNganh (ID_thi_sinh, ID_chuyen_nganh) VALUES (1, 1), (2, 12)",
            "INSERT INTO BSKT_ThiSinhMonHoc (ID_thi_sinh, ID_mon) VALUES (1, 1), (2, 1), (1, 2)"}
            Connect.Execute(lenh)
        Next
        ' The BSKT_Mon rows were inserted with explicit ids 1 to 4. Moving the PostgreSQL serial
        ' sequence to 10 keeps ids the code generates later from colliding with them.
        Connect.Execute("SELECT setval(pg_get_serial_sequence('dbo.bskt_mon', 'id_mon_bskt'), 10)")
        ' The user is loaded after the seed, and each test that needs other rights loads its own
        ' user before opening a form.
        mdlCommon.LoadUser("admin")
    End Sub

    ''' <summary>
    ''' The New constraint lets the helper create any form type. The extra Pump lets the form finish
    ''' loading before the test reads its controls.
    ''' </summary>
    Private Function Show(Of T As {Form, New})() As T
        Dim f = Open(New T)
        Pump()
        Return f
    End Function

    ''' <summary>Answers the framework's message boxes (MessageBox.Show) with result, until stopped.</summary>
    Private Function AnswerBoxes(result As DialogResult) As Timer
        ' Tick and Interval make this the Windows Forms timer. It fires on the UI thread every 100
        ' ms whenever messages are pumped, including inside a modal message box's own loop, which
        ' is how it can answer a box that blocks the handler.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                ' The open forms are copied to a list first, because closing a box
                                ' while enumerating Application.OpenForms would change the
                                ' collection.
                                For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                    If f.GetType().Name.Contains("MessageBox") AndAlso f.Visible Then
                                        ' The box's text is read from a private field when the
                                        ' type has one, otherwise from its caption. It goes into
                                        ' mMessages, where tests check which messages appeared.
                                        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                        mMessages.Add(If(fi Is Nothing, f.Text, Convert.ToString(fi.GetValue(f))))
                                        ' Setting DialogResult on a modal form closes it and
                                        ' returns that result to the code that showed it. Callers
                                        ' must Stop the timer, as each one does right after the
                                        ' step.
                                        f.DialogResult = result
                                    End If
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    ' ------------------------------------------------------------------ frmKeHoachMonChiTietList_New

    ''' <summary>Opens the screen, creates the round's plan (6 weeks) and opens it.</summary>
    Private Function OpenPlan() As frmKeHoachMonChiTietList_New
        ' 160156 is the function id the screen checks rights against. The rights test inserts its
        ' permission row under the same id.
        gFunctionID = 160156
        Dim frm = Show(Of frmKeHoachMonChiTietList_New)()
        ' The answer must be registered before the click that opens the dialog. It picks the first
        ' year and the first round, sets 6 weeks, and saves, which creates the plan and its week
        ' rows.
        OnDialog(Of frmLapKeHoachNamCreate)(Sub(d)
                                                 CType(Member(d, "cmbNam"), ComboBox).SelectedIndex = 0
                                                 CType(Member(d, "cmbID_dot_tuyen"), ComboBox).SelectedIndex = 0
                                                 CType(Member(d, "nudSo_tuan"), NumericUpDown).Value = 6
                                                 CType(Member(d, "cmdSave"), Button).PerformClick()
                                             End Sub)
        ' With the create dialog answered, clicking Add creates the plan. The open dialog then
        ' picks the same first year and round, so the screen loads the plan just made.
        CType(Member(frm, "cmdAdd"), ToolStripButton).PerformClick()
        Pump()
        OnDialog(Of frmLapKeHoachNamOpen)(Sub(d)
                                               CType(Member(d, "cmbNam"), ComboBox).SelectedIndex = 0
                                               d.cmbID_dot_tuyen.SelectedIndex = 0
                                               CType(Member(d, "cmdOpen"), Button).PerformClick()
                                           End Sub)
        CType(Member(frm, "cmdOpen"), ToolStripButton).PerformClick()
        Pump()
        Return frm
    End Function

    Private Shared Function Grv(frm As Object) As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
        Return Member(frm, "grvDanhSach")
    End Function

    Private Shared Function WeekCols(frm As Object) As List(Of String)
        ' Week columns are recognized by a field name starting with "T.". The list keeps the
        ' Columns order, which the tests treat as week order (w(0) is week 1 in the class test).
        Return Grv(frm).Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn)().Select(Function(c) c.FieldName).Where(Function(f) f.StartsWith("T.")).ToList()
    End Function

    ''' <summary>Finds the grid row of a course and major.</summary>
    Private Shared Function RowOf(frm As Object, ID_mon As Integer, ID_cn As Integer) As Integer
        ' This is a linear scan over the view's rows that returns -1 when no row matches. Row
        ' handles can change after a save reloads the grid, so tests call it again after each
        ' save.
        Dim v = Grv(frm)
        For h = 0 To v.RowCount - 1
            If CInt(v.GetRowCellValue(h, "ID_mon")) = ID_mon AndAlso CInt(v.GetRowCellValue(h, "ID_chuyen_nganh")) = ID_cn Then Return h
        Next
        Return -1
    End Function

    ''' <summary>Types a digit on the grid with cells of row selected (as the user does), answering the periods dialog.</summary>
    Private Sub TypeInWeeks(frm As Object, row As Integer, digit As Char, th As Integer, ParamArray weeks() As String)
        ' The row and the first week column are focused before the key press, and the week cells
        ' are then selected. The key handler therefore sees both a focused cell and the full
        ' selection to spread over. At least one week must be given.
        Grv(frm).FocusedRowHandle = row
        Grv(frm).FocusedColumn = Grv(frm).Columns(weeks(0))
        SelectCells(Member(frm, "grcDanhSach"), row, weeks)
        ' The periods dialog is answered by setting every row of its table to th practice periods
        ' and saving, before the digit key is raised.
        OnDialog(Of frmKeHoachMonChiTietXepTiet)(Sub(d)
                                                     For Each r As DataRow In d.dtKH.Rows
                                                         r("So_tiet_thuc_hanh") = th
                                                     Next
                                                     CType(Member(d, "cmdSave"), ToolStripButton).PerformClick()
                                                 End Sub)
        ' The digit is sent as a KeyPress with the plan view as sender, just as typing into the
        ' grid raises it.
        Raise(frm, "grvDanhSach_KeyPress", Grv(frm), New KeyPressEventArgs(digit))
    End Sub

    <Fact>
    Public Sub Plan_Job1_CreateAndOpenPlan_ShowsCoursesAndWeeks()
        ' With the seed, the plan should have 6 week rows, 4 grid rows (one per course-per-major
        ' row) and 6 week columns.
        Dim frm = OpenPlan()
        Assert.True(CType(Member(frm, "cmdAdd"), ToolStripButton).Enabled)
        Assert.True(CType(Member(frm, "cmdSave"), ToolStripButton).Enabled)
        Assert.Equal(1, Q("SELECT * FROM BSKT_KeHoachNam WHERE ID_dot_tuyen = 1").Rows.Count)
        Assert.Equal(6, Q("SELECT * FROM BSKT_KeHoachTuan").Rows.Count)
        Assert.Equal(4, Grv(frm).RowCount)
        Assert.Equal(6, WeekCols(frm).Count)
        Assert.StartsWith("KẾ HOẠCH CHI TIẾT MÔN THEO ĐỢT TS: Đợt 1", Grv(frm).ViewCaption)
        ' A second plan for the same round is refused.
        Assert.ThrowsAny(Of Exception)(Sub() Call New ESS.Bussines.KeHoachLop_BLL().TaoKeHoachNam(1, "2026", Today, 4))
    End Sub

    <Fact>
    Public Sub Plan_RightsOfAUserWithoutAddOrEdit_DisableTheButtons()
        ' The read-only user gets zeros for add, edit and delete on function 160156. It is loaded
        ' before the form opens, because the form reads the rights when it is shown.
        Connect.Execute("INSERT INTO SYS_NguoiDung (UserName, FullName) VALUES ('xem', N'Chỉ xem')")
        Connect.Execute("INSERT INTO SYS_NguoiDung_Quyen (UserID, ID_chuc_nang, Them, Sua, Xoa) SELECT UserID, 160156, 0, 0, 0 FROM SYS_NguoiDung WHERE UserName = 'xem'")
        mdlCommon.LoadUser("xem")
        gFunctionID = 160156
        Dim frm = Show(Of frmKeHoachMonChiTietList_New)()
        Assert.False(CType(Member(frm, "cmdAdd"), ToolStripButton).Enabled)
    End Sub

    <Fact>
    Public Sub Plan_RightsTakeCommandsAwayOnly_SaveStaysOffUntilAPlanIsOpened()
        gFunctionID = 160156
        ' This runs as admin, who has every right, so Save being off comes from no plan being
        ' open, not from rights.
        Assert.False(CType(Member(Show(Of frmKeHoachMonChiTietList_New)(), "cmdSave"), ToolStripButton).Enabled)
    End Sub

    <Fact>
    Public Sub Plan_Job2_DigitInWeekCells_SpreadsPeriodsOverTheSelectedWeeksOnly()
        Dim frm = OpenPlan()
        Dim w = WeekCols(frm)
        Dim r = RowOf(frm, 1, 1)
        ' Typing 3 with 2 practice periods in weeks 2 and 3 of course 1 / major 1 shows "3/2"
        ' (theory/practice) in those two cells only. Saving then writes one detail row per week,
        ' which makes two rows, each with 3 theory periods.
        TypeInWeeks(frm, r, "3"c, 2, w(1), w(2))
        Assert.Equal("3/2", Grv(frm).GetRowCellValue(r, w(1)).ToString())
        Assert.Equal("3/2", Grv(frm).GetRowCellValue(r, w(2)).ToString())
        Assert.Equal("", Grv(frm).GetRowCellValue(r, w(0)).ToString())
        CType(Member(frm, "cmdSave"), ToolStripButton).PerformClick()
        Dim dt = Q("SELECT c.So_tiet_ly_thuyet, c.So_tiet_thuc_hanh FROM BSKT_KeHoachMonChiTiet c JOIN BSKT_KeHoachMon m ON m.ID_kh_mon = c.ID_kh_mon WHERE m.ID_mon = 1 AND m.ID_chuyen_nganh = 1")
        Assert.Equal(2, dt.Rows.Count)
        Assert.All(dt.Rows.Cast(Of DataRow)(), Sub(x) Assert.Equal(3, CInt(x("So_tiet_ly_thuyet"))))
        Assert.Contains("Lưu kế hoạch thành công", mMessages)
    End Sub

    <Fact>
    Public Sub Plan_Job3_DigitInCountColumns_SetsPracticeGroupsAndTheoryClasses()
        Dim frm = OpenPlan()
        Dim v = Grv(frm)
        Dim r = RowOf(frm, 2, 1)
        ' Confirmation boxes are answered Yes across both key presses, because the handler may ask
        ' before changing the counts.
        Dim boxes = AnswerBoxes(DialogResult.Yes)
        v.FocusedRowHandle = r
        v.FocusedColumn = v.Columns("So_top")
        Raise(frm, "grvDanhSach_KeyPress", v, New KeyPressEventArgs("2"c))
        v.FocusedColumn = v.Columns("So_lop_LT")
        Raise(frm, "grvDanhSach_KeyPress", v, New KeyPressEventArgs("3"c))
        boxes.Stop()
        ' The counts are read from the database without clicking Save, so the key handler itself
        ' has to store them.
        Dim dr = Q("SELECT So_top, So_lop_LT FROM BSKT_KeHoachMon WHERE ID_mon = 2 AND ID_chuyen_nganh = 1").Rows(0)
        Assert.Equal(2, CInt(dr("So_top")))
        Assert.Equal(3, CInt(dr("So_lop_LT")))
        Assert.Equal(3, CInt(v.GetRowCellValue(r, "So_lop_LT")))
        Assert.Contains(mMessages, Function(m) m.Contains("số lớp lý thuyết"))
    End Sub

    <Fact>
    Public Sub Plan_Job4_DeleteKey_RemovesTheSelectedWeeks()
        Dim frm = OpenPlan()
        Dim w = WeekCols(frm)
        Dim r = RowOf(frm, 1, 12)
        ' Typing 4 with 0 practice periods in weeks 1 to 3 shows just "4", with no "/0". After
        ' saving, Delete on week 2 is confirmed with Yes, leaving weeks 1 and 3, which is 2 detail
        ' rows once saved again.
        TypeInWeeks(frm, r, "4"c, 0, w(0), w(1), w(2))
        CType(Member(frm, "cmdSave"), ToolStripButton).PerformClick()
        r = RowOf(frm, 1, 12)
        SelectCells(Member(frm, "grcDanhSach"), r, w(1))
        Dim boxes = AnswerBoxes(DialogResult.Yes)
        Raise(frm, "grvDanhSach_KeyDown", Grv(frm), New KeyEventArgs(Keys.Delete))
        boxes.Stop()
        r = RowOf(frm, 1, 12)
        Assert.Equal("", Grv(frm).GetRowCellValue(r, w(1)).ToString())
        Assert.Equal("4", Grv(frm).GetRowCellValue(r, w(2)).ToString())
        CType(Member(frm, "cmdSave"), ToolStripButton).PerformClick()
        Assert.Equal(2, Q("SELECT c.* FROM BSKT_KeHoachMonChiTiet c JOIN BSKT_KeHoachMon m ON m.ID_kh_mon = c.ID_kh_mon WHERE m.ID_mon = 1 AND m.ID_chuyen_nganh = 12").Rows.Count)
    End Sub

    ''' <summary>Drops a row of a side grid onto a cell of the plan grid, as the mouse does.</summary>
    Private Sub DropOn(frm As Object, r As DataRow, row As Integer, field As String)
        ' The drop point is the centre of the target cell, in screen coordinates, as DragEventArgs
        ' carries them. For example, a cell at X 100, width 60, Y 40, height 22 gives client point
        ' (130, 51) before PointToScreen. A cell that is not displayed gives an empty rectangle,
        ' and so a point at the list's corner.
        Dim grc As DevExpress.XtraGrid.GridControl = Member(frm, "grcDanhSach")
        Dim g = Inner(grc)
        Dim col = g.Columns.Cast(Of DataGridViewColumn)().First(Function(x) x.DataPropertyName = field)
        Dim rect = g.GetCellDisplayRectangle(col.Index, row, False)
        DropAt(frm, r, g.PointToScreen(New Point(rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)))
    End Sub

    Private Sub DropAt(frm As Object, r As DataRow, pt As Point)
        Dim boxes = AnswerBoxes(DialogResult.Yes)
        ' The row travels in a DataObject under the DataRow type's full name, with Move allowed
        ' and chosen. The same handler serves teacher and room drops, and the column under the
        ' point decides which one applies.
        Raise(frm, "grcDanhSachPhong_DragDrop", Member(frm, "grcDanhSach"), New DragEventArgs(New DataObject(GetType(DataRow).FullName, r), 0, pt.X, pt.Y, DragDropEffects.Move, DragDropEffects.Move))
        boxes.Stop()
    End Sub

    <Fact>
    Public Sub Plan_Job5_DropTeacherAndRoom_PushesThemToTheDropRowsClassSessions()
        ' Classes with a session for course 2 / major 1 and for course 1 / major 1.
        Connect.Execute("INSERT INTO BSKT_Lop (ID_lop_bskt, ID_mon_bskt, Ten_lop_hp, ID_chuyen_nganhs, Huy_lop) VALUES (1, 2, 'TCH-01', '1', 0), (2, 1, 'KTH-01', '1', 0)")
        ' Class 1 belongs to course-per-major row 2 (course 2 / major 1) and class 2 to row 1
        ' (course 1 / major 1), with one session each and no teacher or room yet.
        Connect.Execute("INSERT INTO BSKT_Sukiens (ID_lop_bskt, Tu_tuan, Den_tuan, Thu, Tiet, So_tiet) VALUES (1, 1, 2, 0, 0, 3), (2, 1, 2, 1, 0, 3)")
        Dim frm = OpenPlan()
        Dim v = Grv(frm)
        Dim target = RowOf(frm, 2, 1)
        ' Focus is put on a different row than the drop target, so the asserts show that the row
        ' under the drop point is updated, not the focused row.
        v.FocusedRowHandle = RowOf(frm, 1, 1)
        Dim gv As DataTable = Member(frm, "dtGiaoVienMain")
        DropOn(frm, gv.Select("ID_cb = 2")(0), target, "Ho_ten")
        Dim ph As DataTable = Member(frm, "dtPhongHoc")
        DropOn(frm, ph.Select("ID_phong_hoc = 2")(0), target, "So_phong")
        Assert.Equal("Trần Thị Bình", v.GetRowCellValue(target, "Ho_ten"))
        Assert.Equal("P202", v.GetRowCellValue(target, "So_phong"))
        ' Only class 1's session, the one under the drop row's course and major, gets teacher 2
        ' and room 2. Class 2's session keeps a null teacher.
        Dim s = Q("SELECT ID_lop_bskt, ID_cb, ID_phong FROM BSKT_Sukiens ORDER BY ID_lop_bskt")
        Assert.Equal(2, CInt(s.Rows(0)("ID_cb")))
        Assert.Equal(2, CInt(s.Rows(0)("ID_phong")))
        Assert.True(IsDBNull(s.Rows(1)("ID_cb")))
        ' A room dropped outside any column changes nothing.
        DropAt(frm, ph.Select("ID_phong_hoc = 1")(0), New Point(-5000, -5000))
        Assert.Equal("P202", v.GetRowCellValue(target, "So_phong"))
    End Sub

    <Fact>
    Public Sub Plan_Job6_SidePanelFollowsTheFocusedCourse()
        ' The one class belongs to course-per-major row 3, which is course 1 in major 12.
        Connect.Execute("INSERT INTO BSKT_Lop (ID_lop_bskt, ID_mon_bskt, Ten_lop_hp, ID_chuyen_nganhs, Huy_lop) VALUES (1, 3, 'KTH-KT-01', '12', 0)")
        Dim frm = OpenPlan()
        Dim v = Grv(frm)
        Dim tab As DevExpress.XtraBars.Navigation.TabPane = Member(frm, "tb_GiaoVien_LopTC")
        tab.SelectedPage = Member(frm, "tbLopTinChi")
        ' Major 1 does not match the class of major 12.
        v.FocusedRowHandle = RowOf(frm, 1, 1)
        Pump()
        ' The side panel refreshes on focus change. For course 1 in major 1 it counts 0 against
        ' the class of major 12. Moving to course 1 in major 12 shows that class, and lbHocMoi
        ' shows 1, matching the single major-12 applicant enrolled in course 1.
        Assert.Equal("0", CType(Member(frm, "lbDaMo"), Label).Text)
        v.FocusedRowHandle = RowOf(frm, 1, 12)
        Pump()
        Assert.Equal("1", CType(Member(frm, "lbDaMo"), Label).Text)
        Assert.Equal("1", CType(Member(frm, "lbHocMoi"), Label).Text)
        Assert.Equal("KTH-KT-01", CType(CType(Member(frm, "grcLopTinChi"), DevExpress.XtraGrid.GridControl).DataSource, DataTable).Rows(0)("Ten_lop_bskt"))
        tab.SelectedPage = Member(frm, "tbGiaoVien")
        ' With the teacher filter on, course 2 (ID_bm 2) should list only the teacher with the
        ' same ID_bm, which is GV02.
        CType(Member(frm, "chkGiaoVien"), CheckBox).Checked = True
        v.FocusedRowHandle = RowOf(frm, 2, 1)
        Pump()
        Dim gv As DataTable = CType(Member(frm, "grcGiaoVien"), DevExpress.XtraGrid.GridControl).DataSource
        Assert.Equal(1, gv.Rows.Count)
        Assert.Equal("GV02", gv.Rows(0)("Ma_cb"))
    End Sub

    <Fact>
    Public Sub Plan_Job7_SaveWritesTeacherAndRoom()
        Dim frm = OpenPlan()
        Dim target = RowOf(frm, 3, 12)
        ' Teacher 1 is dropped on course 3 in major 12, and Save has to carry the teacher into
        ' BSKT_KeHoachMon.
        DropOn(frm, CType(Member(frm, "dtGiaoVienMain"), DataTable).Select("ID_cb = 1")(0), target, "Ho_ten")
        CType(Member(frm, "cmdSave"), ToolStripButton).PerformClick()
        Assert.Equal(1, CInt(Q("SELECT ID_cb FROM BSKT_KeHoachMon WHERE ID_mon = 3 AND ID_chuyen_nganh = 12").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Plan_Job8_FilterZoomLockCreateClassesAndLog()
        Dim frm = OpenPlan()
        Dim v = Grv(frm)
        Dim w = WeekCols(frm)
        ' The zoom buttons set each week column's width to 35 for full and 25 for small.
        CType(Member(frm, "btnFull"), ToolStripButton).PerformClick()
        Assert.Equal(35, v.Columns(w(0)).Width)
        CType(Member(frm, "btnSmall"), ToolStripButton).PerformClick()
        Assert.Equal(25, v.Columns(w(0)).Width)
        ' Weeks 1-2 of 3 periods, week 3 of 2: two stages, one class with two sessions.
        Dim r = RowOf(frm, 3, 12)
        ' Weeks 1 to 2 at 3 periods and week 3 at 2 periods form two stages. Creating classes
        ' should make one class with a session for weeks 1 to 2 (3 periods) and one for week 3 (2
        ' periods). The name QTH-KT-01 matches the seeded course symbol and major code.
        TypeInWeeks(frm, r, "3"c, 0, w(0), w(1))
        TypeInWeeks(frm, r, "2"c, 0, w(2))
        v.ClearSelection()
        ' Creating classes acts on the selected row, so the selection is reset to the course-name
        ' cell of that one row.
        SelectCells(Member(frm, "grcDanhSach"), RowOf(frm, 3, 12), "Ten_mon")
        CType(Member(frm, "btnMnTaoLopTinChiChoLop"), DevExpress.XtraBars.BarItem).PerformClick()
        Pump()
        Dim s = Q("SELECT s.Tu_tuan, s.Den_tuan, s.So_tiet, l.Ten_lop_hp FROM BSKT_Sukiens s JOIN BSKT_Lop l ON l.ID_lop_bskt = s.ID_lop_bskt ORDER BY s.Tu_tuan")
        Assert.Equal(2, s.Rows.Count)
        Assert.Equal({1, 2, 3}, {CInt(s.Rows(0)("Tu_tuan")), CInt(s.Rows(0)("Den_tuan")), CInt(s.Rows(0)("So_tiet"))})
        Assert.Equal({3, 3, 2}, {CInt(s.Rows(1)("Tu_tuan")), CInt(s.Rows(1)("Den_tuan")), CInt(s.Rows(1)("So_tiet"))})
        Assert.Equal("QTH-KT-01", s.Rows(0)("Ten_lop_hp"))
        ' Locked: the plan is not saved; unlocked: it is.
        CType(Member(frm, "btnKhoa"), DevExpress.XtraBars.BarItem).PerformClick()
        Assert.True(CBool(Q("SELECT Khoa FROM BSKT_KeHoachNam").Rows(0)(0)))
        CType(Member(frm, "cmdSave"), ToolStripButton).PerformClick()
        Assert.Contains("Kế hoạch đã khóa, không thể thay đổi", mMessages)
        Assert.Equal(0, Q("SELECT * FROM BSKT_KeHoachMonChiTiet").Rows.Count)
        CType(Member(frm, "btnMoKhoa"), DevExpress.XtraBars.BarItem).PerformClick()
        CType(Member(frm, "cmdSave"), ToolStripButton).PerformClick()
        Assert.Equal(3, Q("SELECT * FROM BSKT_KeHoachMonChiTiet").Rows.Count)
        ' The log shows what was done.
        OnDialog(Of frmESS_TraLog)(Sub(d)
                                       mMessages.Add("log:" & CType(CType(Member(d, "grcDanhSach"), DevExpress.XtraGrid.GridControl).DataSource, DataTable).Rows.Count)
                                       d.Close()
                                   End Sub)
        CType(Member(frm, "btnTraLog"), ToolStripButton).PerformClick()
        Assert.Contains(mMessages, Function(m) m.StartsWith("log:"))
        ' Filters: a major, then a course.
        CType(Member(frm, "cmbChuyenNganh"), ComboBox).SelectedValue = 12
        Pump()
        Assert.Equal(2, v.RowCount)
        CType(Member(frm, "cmbID_mon"), ComboBox).SelectedValue = 3
        Pump()
        Assert.Equal(1, v.RowCount)
        Assert.Equal("Quản trị học", v.GetRowCellValue(0, "Ten_mon"))
    End Sub

    ' ------------------------------------------------------------------ frmXepThoiKhoaBieu

    ''' <summary>A plan (weeks 1-6 from a week ago) and two classes: one of major 1 in weeks 1-3 and one of major 12 in week 2.</summary>
    Private Sub SeedTimetable()
        ' Plan 1 covers d0 to d0+41, which is 42 days or six weeks. Week w runs from d0+7(w-1) to
        ' d0+7w-1, so week 2 is d0+7 to d0+13, which is today to six days ahead.
        Dim d0 = Today.AddDays(-7)
        Connect.Execute("INSERT INTO BSKT_KeHoachNam (ID_kh, ID_dot_tuyen, Nam_hoc, Tu_ngay, Den_ngay) VALUES (1, 1, '2026', '" & d0.ToString("yyyy-MM-dd") & "', '" & d0.AddDays(41).ToString("yyyy-MM-dd") & "')")
        For w = 1 To 6
            Connect.Execute("INSERT INTO BSKT_KeHoachTuan (ID_kh, Tuan_thu, Tu_ngay, Den_ngay) VALUES (1, " & w & ", '" & d0.AddDays(7 * (w - 1)).ToString("yyyy-MM-dd") & "', '" & d0.AddDays(7 * w - 1).ToString("yyyy-MM-dd") & "')")
        Next
        ' Class 1 comes from course-per-major row 1 (course 1 / major 1) and class 2 from row 4
        ' (course 3 / major 12). Each has its own teacher and room.
        Connect.Execute("INSERT INTO BSKT_Lop (ID_lop_bskt, ID_mon_bskt, Ten_lop_hp, ID_chuyen_nganhs, Huy_lop, ID_cb, ID_phong) VALUES (1, 1, 'KTH-QTKD-01', '1', 0, 1, 1), (2, 4, 'QTH-KT-01', '12', 0, 2, 2)")
        ' Class 1 has two placed sessions over weeks 1 to 3. Class 2 has one session in week 2
        ' with -1 as day and period, which later shows as a blank day.
        Connect.Execute("INSERT INTO BSKT_Sukiens (ID_lop_bskt, Tu_tuan, Den_tuan, Tu_ngay, Den_ngay, Thu, Tiet, So_tiet, ID_cb, ID_phong) VALUES " &
                        "(1, 1, 3, '" & d0.ToString("yyyy-MM-dd") & "', '" & d0.AddDays(20).ToString("yyyy-MM-dd") & "', 0, 0, 3, 1, 1), " &
                        "(1, 1, 3, '" & d0.ToString("yyyy-MM-dd") & "', '" & d0.AddDays(20).ToString("yyyy-MM-dd") & "', 2, 5, 2, 1, 1), " &
                        "(2, 2, 2, '" & d0.AddDays(7).ToString("yyyy-MM-dd") & "', '" & d0.AddDays(13).ToString("yyyy-MM-dd") & "', -1, -1, 4, 2, 2)")
    End Sub

    Private Function OpenTimetable() As frmXepThoiKhoaBieu
        ' The seed goes in before the form opens so its first load sees it. Setting the round's
        ' EditValue after choosing the year then loads the weeks and majors.
        SeedTimetable()
        Dim frm = Show(Of frmXepThoiKhoaBieu)()
        CType(Member(frm, "cmbNamHoc"), ComboBox).SelectedIndex = 0
        CType(Member(frm, "luDot"), DevExpress.XtraEditors.LookUpEdit).EditValue = 1
        Pump()
        Return frm
    End Function

    <Fact>
    Public Sub Timetable_Job1_YearAndRound_GiveTheWeekOfTodayAndTheMajors()
        Dim frm = OpenTimetable()
        Assert.Equal("2026", CType(Member(frm, "cmbNamHoc"), ComboBox).Text)
        ' Today lies in week 2 of the seeded plan, so the current week is 2. The two majors seeded
        ' in the constructor fill the major list.
        Assert.Equal(2, CInt(Member(frm, "Tuan_thu")))
        Assert.Equal(2, CType(Member(frm, "cmbID_chuyen_nganh"), ComboBox).Items.Count)
    End Sub

    <Fact>
    Public Sub Timetable_Job2And3_LoadListsTheWeeksSessions_FilteredByMajor()
        Dim frm = OpenTimetable()
        CType(Member(frm, "btnReload"), ToolStripButton).PerformClick()
        Dim grv As DevExpress.XtraGrid.Views.Grid.GridView = Member(frm, "grvDanhSach")
        Dim cmb As ComboBox = Member(frm, "cmbID_chuyen_nganh")
        cmb.SelectedValue = 12
        Pump()
        Assert.Equal(1, grv.RowCount)
        Assert.Equal("QTH-KT-01", grv.GetRowCellValue(0, "Ten_lop_bskt"))
        ' Only class 2's session remains for major 12, and its day of -1 shows as an empty string.
        Assert.Equal("", grv.GetRowCellValue(0, "Thu"))
        cmb.SelectedValue = 1
        Pump()
        Assert.Equal(2, grv.RowCount)
        Dim dt As DataTable = CType(Member(frm, "grcDanhSach"), DevExpress.XtraGrid.GridControl).DataSource
        ' Day 0 shows as "Thứ 2" and day 2 as "Thứ 4". Period 5 with 2 periods shows as "6 - 7",
        ' which is 5+1 through 6+2-1. Both rows are sessions of the same class, and STT is 1 on
        ' each.
        Assert.Equal({"Thứ 2", "Thứ 4"}, dt.Rows.Cast(Of DataRow)().Select(Function(x) x("Thu").ToString()).ToArray())
        Assert.Equal("6 - 7", dt.Rows(1)("Tiet"))
        Assert.Equal({1, 1}, dt.Rows.Cast(Of DataRow)().Select(Function(x) CInt(x("STT"))).ToArray())
        Assert.Equal("KTH-QTKD-01", grv.GetRowCellValue(0, "Ten_lop_bskt"))
    End Sub

    <Fact>
    Public Sub Timetable_Job4_SchedulerSetsASessionThatIsSavedAndShown()
        Dim frm = OpenTimetable()
        OnDialog(Of frmXepLichThuCong_New_List)(Sub(d)
                                                    Dim g As DataGridView = Member(d, "grdSuKien")
                                                    ' The scheduler's list is edited in place for class
                                                    ' 2's session. EndEdit commits the edited cells to
                                                    ' the grid's data before Save, so the saved row
                                                    ' holds the new values.
                                                    Dim row = g.Rows.Cast(Of DataGridViewRow)().First(Function(x) x.Cells("Ten_lop_bskt").Value = "QTH-KT-01")
                                                    row.Cells("Thu").Value = 4
                                                    row.Cells("Tiet").Value = 6
                                                    row.Cells("ID_phong").Value = 1
                                                    g.EndEdit()
                                                    CType(Member(d, "btnLuu"), ToolStripButton).PerformClick()
                                                    d.Close()
                                                End Sub)
        CType(Member(frm, "btnXepList"), ToolStripButton).PerformClick()
        Dim s = Q("SELECT Thu, Tiet, ID_phong FROM BSKT_Sukiens WHERE ID_lop_bskt = 2").Rows(0)
        ' The saved day 4 then shows as "Thứ 6" (day 0 is "Thứ 2"), and room 1 shows by its number
        ' P101, which means the main list reloads after the scheduler closes.
        Assert.Equal({4, 6, 1}, {CInt(s("Thu")), CInt(s("Tiet")), CInt(s("ID_phong"))})
        Dim dt As DataTable = CType(Member(frm, "grcDanhSach"), DevExpress.XtraGrid.GridControl).DataSource
        Dim shown = dt.Select("Ten_lop_bskt = 'QTH-KT-01'")(0)
        Assert.Equal("Thứ 6", shown("Thu"))
        Assert.Equal("P101", shown("Phong"))
    End Sub

    <Fact>
    Public Sub Timetable_Job4_WithoutARound_SaysToChooseOne()
        ' No round is chosen, so the scheduler button only warns, and the message box is captured
        ' into mMessages.
        Dim frm = Show(Of frmXepThoiKhoaBieu)()
        CType(Member(frm, "btnXepList"), ToolStripButton).PerformClick()
        Assert.Contains("Vui lòng chọn đợt tuyển sinh", mMessages)
    End Sub

    <Fact>
    Public Sub Timetable_Job5_PrintShowsTheRoundsPlacedSessions()
        Dim frm = OpenTimetable()
        CType(Member(frm, "printToanTruong"), ToolStripMenuItem).PerformClick()
        Pump()
        ' Forms that are visible and not yet in mForms are the ones the print opened. They are
        ' added to mForms afterwards.
        Dim shown = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not mForms.Contains(x)).ToList()
        Assert.Empty(mMessages)
        Assert.NotEmpty(shown)
        mForms.AddRange(shown)
    End Sub

    <Fact>
    Public Sub Timetable_Job5_PrintCountsTheWeeksOfAWrappingSessionInItsRoundsPlanOnly()
        Dim frm = OpenTimetable()
        Dim d0 = Today.AddDays(-7)
        ' round 1: a session from week 5 wrapping to week 2; round 2 has a plan over the same weeks
        Connect.Execute("INSERT INTO BSKT_Sukiens (ID_lop_bskt, Tu_tuan, Den_tuan, Tu_ngay, Den_ngay, Thu, Tiet, So_tiet, ID_cb, ID_phong) VALUES " &
                        "(1, 5, 2, '" & d0.AddDays(28).ToString("yyyy-MM-dd") & "', '" & d0.AddDays(41).ToString("yyyy-MM-dd") & "', 1, 0, 2, 1, 1)")
        Connect.Execute("INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, Ten_dot, ID_he, Nam_tuyen_sinh, Tu_ngay, Den_ngay, isActive) VALUES (2, N'Đợt 2', 2, 2026, '" & d0.ToString("yyyy-MM-dd") & "', '" & d0.AddDays(41).ToString("yyyy-MM-dd") & "', 1)")
        Connect.Execute("INSERT INTO BSKT_KeHoachNam (ID_kh, ID_dot_tuyen, Nam_hoc, Tu_ngay, Den_ngay) VALUES (2, 2, '2026', '" & d0.ToString("yyyy-MM-dd") & "', '" & d0.AddDays(41).ToString("yyyy-MM-dd") & "')")
        For w = 1 To 6
            Connect.Execute("INSERT INTO BSKT_KeHoachTuan (ID_kh, Tuan_thu, Tu_ngay, Den_ngay) VALUES (2, " & w & ", '" & d0.AddDays(7 * (w - 1)).ToString("yyyy-MM-dd") & "', '" & d0.AddDays(7 * w - 1).ToString("yyyy-MM-dd") & "')")
        Next
        CType(Member(frm, "cmbID_chuyen_nganh"), ComboBox).SelectedValue = 1
        CType(Member(frm, "printToanTruong"), ToolStripMenuItem).PerformClick()
        Pump()
        Dim r = ReportRows(Previews().Single()).Select("Tu_tuan = 5").Single()
        ' weeks 5 and 6 of round 1's plan, then weeks 1 and 2
        Assert.Equal(4, CInt(r("So_tuan")))
    End Sub

    <Fact>
    Public Sub Timetable_Job6_DeleteKeyClearsTheMajorAndExitCloses()
        Dim frm = OpenTimetable()
        Dim cmb As ComboBox = Member(frm, "cmbID_chuyen_nganh")
        cmb.SelectedIndex = 1
        ' The combo is made the active control because the form's KeyDown handler clears the major
        ' only when it has focus. Delete then sets SelectedIndex to -1.
        frm.ActiveControl = cmb
        Raise(frm, "frmXepThoiKhoaBieuTinChi_KeyDown", frm, New KeyEventArgs(Keys.Delete))
        Assert.Equal(-1, cmb.SelectedIndex)
        CType(Member(frm, "btnThoat"), ToolStripButton).PerformClick()
        Pump()
        ' After Exit and a Pump the form is no longer visible.
        Assert.False(frm.Visible)
    End Sub
End Class
