' The class-opening screen frmMoLopVaPhanPhong and its log viewer frmESS_TraLog, through the
' form as the main window opens it, against a fresh database: one test per job, then the rules, branches
' and error paths the jobs rest on. Each test makes its own round (a year of its own) with two courses,
' one class with two sessions, two teachers and two rooms.
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Data.SqlClient
Imports ESSConnect

''' <summary>
''' Tests the class-opening screen end to end against one database that a class fixture creates once
''' and every test shares. ClassesDatabase inserts two teachers and two rooms and keeps their keys.
''' Each ClassesTests instance copies the fixture's connection string into Connect, then Seed adds a
''' round under a year of its own drawn from a shared counter, so no two tests share a round, course
''' code or class name. Tests open the screen through OpenAndLoad and act through buttons, menu
''' items, grid cells or reflected event handlers. They then check both the grid, found through
''' RowOf, RowOfCourse and RowWith, and the tables directly.
''' </summary>
Public Class ClassesDatabase
    Implements IDisposable
    ''' <summary>
    ''' Owned by the fixture and disposed with it, so the teachers, the rooms and every test's round
    ''' stay in one database for the whole class.
    ''' </summary>
    Public ReadOnly Db As New TestDatabase()
    ' Teachers and rooms are shared by the tests: the side panel's lists stay short.
    Public ReadOnly ID_gv1, ID_gv2, ID_phong1, ID_phong2 As Integer

    ''' <summary>
    ''' Ins writes through Connect.ConnectionString, so these inserts go wherever it points when the
    ''' fixture is built. Teacher 1 is in department 1 and teacher 2 in department 2, which the
    ''' teacher-panel test relies on. Room A1 seats 60 and B2 seats 40.
    ''' </summary>
    Public Sub New()
        ID_gv1 = ClassesTests.Ins("INSERT INTO PLAN_GiaoVien (Ma_cb, Ho_ten, ID_bm) VALUES ('GV1', N'Nguyễn Văn Toán', 1)")
        ID_gv2 = ClassesTests.Ins("INSERT INTO PLAN_GiaoVien (Ma_cb, Ho_ten, ID_bm) VALUES ('GV2', N'Trần Thị Lý', 2)")
        ID_phong1 = ClassesTests.Ins("INSERT INTO dmPhongHoc (So_phong, Suc_chua, ID_co_so) VALUES ('A1', 60, 1)")
        ID_phong2 = ClassesTests.Ins("INSERT INTO dmPhongHoc (So_phong, Suc_chua, ID_co_so) VALUES ('B2', 40, 1)")
    End Sub
    ''' <summary>
    ''' Disposing Db ends the database after the last test of the class; the per-test rounds stay in
    ''' it until then.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub
End Class

''' <summary>
''' xunit builds a new instance per test and hands each the same ClassesDatabase; the constructor
''' wires Connect to it and seeds that test's round before any test body runs.
''' </summary>
Public Class ClassesTests
    Inherits FormTest
    Implements IClassFixture(Of ClassesDatabase)

    ''' <summary>
    ''' Starts at 2050 and is bumped before use, so the first test gets 2051, the next 2052 and so
    ''' on; being Shared, it outlives the per-test instances.
    ''' </summary>
    Private Shared mNam As Integer = 2050
    ''' <summary>
    ''' Set by OpenAndLoad or directly by a test; Grid, RowOf and RowOfCourse read it, so they only
    ''' work after a form has been opened.
    ''' </summary>
    Private mForm As frmMoLopVaPhanPhong

    ' The round made for the test
    Private Nam, ID_dot, ID_mon_toan, ID_mon_ly, ID_lop_toan, ID_gv1, ID_gv2, ID_phong1, ID_phong2 As Integer

    ''' <summary>
    ''' The order matters: Connect must point at the fixture before Seed inserts. gobjUser is set so
    ''' that log entries the screen writes carry the user name "tester", which the log test looks
    ''' for.
    ''' </summary>
    Public Sub New(fixture As ClassesDatabase)
        MyBase.New(ownDatabase:=False)
        Connect.ConnectionString = fixture.Db.ConnectionString
        ID_gv1 = fixture.ID_gv1 : ID_gv2 = fixture.ID_gv2 : ID_phong1 = fixture.ID_phong1 : ID_phong2 = fixture.ID_phong2
        gobjUser = New NguoiDung With {.UserName = "tester", .FullName = "Người thử"}
        Seed()
    End Sub

    ' Every form of the run is made, used and disposed on xunit's one worker thread
    ' (xunit.runner.json): Mono's Windows Forms shares unguarded caches between threads.
    Private Shared Sub OnUi(body As Action)
        body()
    End Sub

    ' ------------------------------------------------------------------ data

    ''' <summary>Inserts one row straight through Npgsql and returns its new key.</summary>
    Friend Shared Function Ins(sql As String, ParamArray prms() As SqlParameter) As Integer
        ' Each call opens its own connection and runs the insert and "SELECT lastval()" as one
        ' command, so the value returned is the last sequence value taken in that session, the new
        ' row's key. A statement that takes no sequence value would make lastval fail.
        ' SqlParameter only carries a name and a value: the leading "@" is trimmed, so P("@Nam",
        ' 2051) becomes Npgsql parameter Nam for placeholder @Nam.
        Using conn As New Npgsql.NpgsqlConnection(Connect.ConnectionString)
            conn.Open()
            Using cmd As New Npgsql.NpgsqlCommand(sql & "; SELECT lastval()", conn)
                For Each prm In prms
                    cmd.Parameters.AddWithValue(prm.ParameterName.TrimStart("@"c), prm.Value)
                Next
                ' lastval returns a bigint; CInt converts it and would throw if a key ever passed
                ' Int32's range.
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Builds the test's round: two catalogue courses, both registered in the round, and one class
    ''' for the first course with two sessions. The first course has 30 theory and 15 practice
    ''' periods, which the grid shows as Tong_tiet 45. Its sessions run weeks 1–3 from 2 March and
    ''' weeks 4–6 to 10 April, so the class row shows weeks 1 to 6 and dates 2 March to 10 April of
    ''' the year.
    ''' </summary>
    Private Sub Seed()
        ' Locking on the type makes the increment and the read one step, so two instances never
        ' end up with the same year.
        SyncLock GetType(ClassesTests)
            mNam += 1
            Nam = mNam
        End SyncLock
        ' The round's name includes the year; the load test compares the round combo's text with
        ' exactly this string.
        ID_dot = Ins("INSERT INTO TS_DotTuyenSinh (Nam_tuyen_sinh, Ten_dot, ID_he) VALUES (@Nam, @Ten, 1)", P("@Nam", Nam), P("@Ten", "Đợt BSKT " & Nam))
        ' Course codes carry the year so they differ between tests sharing the database; class
        ' names built from them follow the same pattern, e.g. TOAN2051-01.
        Dim mon1 = Ins("INSERT INTO dmMonHoc (Ky_hieu, Ten_mon, Ly_thuyet, Thuc_hanh, So_hoc_trinh, ID_bm) VALUES (@k, N'Toán cao cấp', 30, 15, 3, 1)", P("@k", "TOAN" & Nam))
        Dim mon2 = Ins("INSERT INTO dmMonHoc (Ky_hieu, Ten_mon, Ly_thuyet, Thuc_hanh, So_hoc_trinh, ID_bm) VALUES (@k, N'Vật lý', 20, 10, 2, 2)", P("@k", "LY" & Nam))
        ' Both course registrations use major 5, which the class's ID_chuyen_nganhs '5' matches
        ' and which a class added by the screen is expected to take over.
        ID_mon_toan = Ins("INSERT INTO BSKT_Mon (ID_dot_tuyen, ID_mon, ID_chuyen_nganh, So_tin_chi) VALUES (@d, @m, 5, 3)", P("@d", ID_dot), P("@m", mon1))
        ID_mon_ly = Ins("INSERT INTO BSKT_Mon (ID_dot_tuyen, ID_mon, ID_chuyen_nganh, So_tin_chi) VALUES (@d, @m, 5, 2)", P("@d", ID_dot), P("@m", mon2))
        ' Class size 50, teacher 1 and room 1 are the values the copy step expects a copied class
        ' to carry over.
        ID_lop_toan = Ins("INSERT INTO BSKT_Lop (ID_mon_bskt, Ten_lop_hp, ID_chuyen_nganhs, Huy_lop, ID_cb, ID_phong, Si_so) VALUES (@m, @t, '5', false, @gv, @ph, 50)",
                          P("@m", ID_mon_toan), P("@t", "TOAN" & Nam & "-01"), P("@gv", ID_gv1), P("@ph", ID_phong1))
        ' Sessions go through Connect.Execute because no test needs their keys. Both start with
        ' teacher 1 and room 1, so the drop checks pass only if every session was changed.
        Connect.Execute("INSERT INTO BSKT_Sukiens (ID_lop_bskt, ID_cb, ID_phong, Thu, Tiet, So_tiet, Tu_tuan, Den_tuan, Tu_ngay, Den_ngay) VALUES (@l, @gv, @ph, 2, 0, 3, 1, 3, @t1, @d1)",
                        P("@l", ID_lop_toan), P("@gv", ID_gv1), P("@ph", ID_phong1), P("@t1", New DateTime(Nam, 3, 2)), P("@d1", New DateTime(Nam, 3, 20)))
        Connect.Execute("INSERT INTO BSKT_Sukiens (ID_lop_bskt, ID_cb, ID_phong, Thu, Tiet, So_tiet, Tu_tuan, Den_tuan, Tu_ngay, Den_ngay) VALUES (@l, @gv, @ph, 4, 5, 3, 4, 6, @t1, @d1)",
                        P("@l", ID_lop_toan), P("@gv", ID_gv1), P("@ph", ID_phong1), P("@t1", New DateTime(Nam, 3, 23)), P("@d1", New DateTime(Nam, 4, 10)))
    End Sub

    ' ------------------------------------------------------------------ the form

    ''' <summary>Opens the screen as the main window does, chooses the test's year and round and loads.</summary>
    Private Function OpenAndLoad() As frmMoLopVaPhanPhong
        mForm = Open(New frmMoLopVaPhanPhong())
        ' The year is set before the round because the round combo is refilled from the year (see
        ' RoundCombo_FollowsTheYear); setting the round first would leave it out of the list.
        mForm.cmbNam.SelectedValue = Nam
        mForm.cmbID_dot_tuyen.SelectedValue = ID_dot
        ' Clicking reload fills grcDanhSach; DoEvents then lets queued messages run before the
        ' test reads the grid.
        mForm.btnReload.PerformClick()
        Application.DoEvents()
        Return mForm
    End Function

    ''' <summary>
    ''' Casts the grid's data source; this is Nothing when no load has filled it, as in
    ''' Load_WithoutARound_AsksForOne.
    ''' </summary>
    Private ReadOnly Property Grid As DataTable
        Get
            Return CType(mForm.grcDanhSach.DataSource, DataTable)
        End Get
    End Property

    ''' <summary>
    ''' Scans every row handle from 0 and returns the first whose ID_lop_bskt equals the key, or -1
    ''' when none does; the tests use -1 to show a class has left the grid. Object.Equals also
    ''' compares the boxed types, so a cell holding a Long would never match an Integer key.
    ''' </summary>
    Private Function RowOf(ID_lop_bskt As Integer) As Integer
        For i As Integer = 0 To mForm.bgrvDanhSach.RowCount - 1
            If Object.Equals(mForm.bgrvDanhSach.GetRowCellValue(i, "ID_lop_bskt"), ID_lop_bskt) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' A course with several classes shows several rows; this returns the first of them, and for a
    ''' course without a class its single row.
    ''' </summary>
    Private Function RowOfCourse(ID_mon_bskt As Integer) As Integer
        For i As Integer = 0 To mForm.bgrvDanhSach.RowCount - 1
            If Object.Equals(mForm.bgrvDanhSach.GetRowCellValue(i, "ID_mon_bskt"), ID_mon_bskt) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Counts in the table, not the grid, so a cancelled class that the grid hides still counts
    ''' here.
    ''' </summary>
    Private Function LopCount(ID_mon_bskt As Integer) As Integer
        Return CInt(Scalar("SELECT COUNT(*) FROM BSKT_Lop WHERE ID_mon_bskt = @m", P("@m", ID_mon_bskt)))
    End Function

    ''' <summary>Drops a row onto a grid of the form at the middle of a row of that grid, as a mouse drop would.</summary>
    Private Sub DropOn(grc As DevExpress.XtraGrid.GridControl, rowHandle As Integer, payload As DataRow)
        Dim view = grc.MainView
        Dim g As DataGridView = CType(view.GetType().GetProperty("Grid", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(view), DataGridView)
        Dim col As Integer = g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index
        ' A cell outside the visible area has an empty display rectangle, so without scrolling the
        ' drop point could land on the wrong row.
        g.FirstDisplayedScrollingRowIndex = rowHandle
        Application.DoEvents()
        Dim r As Rectangle = g.GetCellDisplayRectangle(col, rowHandle, False)
        ' The cell rectangle is relative to the inner grid; adding its Left and Top moves the
        ' point into grc's client space for PointToScreen.
        Dim ptClient As New Point(g.Left + r.X + r.Width \ 2, g.Top + r.Y + r.Height \ 2)
        Dim ptScreen = grc.PointToScreen(ptClient)
        Dim data As New DataObject(payload)
        Dim e As New DragEventArgs(data, 0, ptScreen.X, ptScreen.Y, DragDropEffects.Move, DragDropEffects.Move)
        Dim onOver = GetType(Control).GetMethod("OnDragOver", BindingFlags.Instance Or BindingFlags.NonPublic)
        onOver.Invoke(grc, New Object() {e})
        ' Checked between drag-over and drop, so a payload the target refuses fails here rather
        ' than as a drop that changes nothing.
        Assert.Equal(DragDropEffects.Move, e.Effect)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grc, New Object() {e})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Group rows are skipped through IsDataRow; returns -1 when no data row holds the value.
    ''' </summary>
    Private Shared Function RowWith(grc As DevExpress.XtraGrid.GridControl, field As String, value As Integer) As Integer
        Dim v = CType(grc.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
        For i As Integer = 0 To v.RowCount - 1
            If v.IsDataRow(i) AndAlso Object.Equals(v.GetRowCellValue(i, field), value) Then Return i
        Next
        Return -1
    End Function

    ' ------------------------------------------------------------------ one test per job

    <Fact>
    Public Sub Job1_ChooseYearAndRound_Load_ShowsCoursesWithTheirClasses()
        ' The seed gives exactly two grid rows: the class row of the first course and a single row
        ' without a class for the second.
        OnUi(Sub()
            OpenAndLoad()
            ' the year combo lists the test's year; the round combo the year's round
            Assert.Contains(CType(mForm.cmbNam.DataSource, DataView).Cast(Of DataRowView), Function(r) CInt(r("Nam_tuyen_sinh")) = Nam)
            Assert.Equal("Đợt BSKT " & Nam, mForm.cmbID_dot_tuyen.Text)
            Assert.Equal(2, Grid.Rows.Count)
            Dim toan = mForm.bgrvDanhSach.GetDataRow(RowOf(ID_lop_toan))
            Assert.Equal("TOAN" & Nam & "-01", toan("Ten_lop_bskt"))
            Assert.Equal("Toán cao cấp", toan("Ten_mon"))
            Assert.Equal("Nguyễn Văn Toán", toan("Ho_ten"))
            Assert.Equal("A1", toan("Ten_phong"))
            Assert.Equal(50, CInt(toan("Si_so")))
            Assert.Equal(45, CInt(toan("Tong_tiet")))
            Assert.Equal(1, CInt(toan("Tu_tuan")))
            Assert.Equal(6, CInt(toan("Den_tuan")))
            Assert.Equal(New DateTime(Nam, 3, 2), CDate(toan("Tu_ngay")))
            Assert.Equal(New DateTime(Nam, 4, 10), CDate(toan("Den_ngay")))
            ' a course with no class shows once, without a class
            Dim ly = mForm.bgrvDanhSach.GetDataRow(RowOfCourse(ID_mon_ly))
            Assert.Equal("Vật lý", ly("Ten_mon"))
            Assert.True(IsDBNull(ly("ID_lop_bskt")))
            ' the side panel holds the teachers and rooms
            Assert.True(RowWith(mForm.grcPhongHoc, "ID_phong", ID_phong2) >= 0)
        End Sub)
    End Sub

    <Fact>
    Public Sub Job2_AddDeleteDeleteTickedCancelCopy_ChangeTheClassesInTheDatabase()
        ' The steps build on one another: the class added to the second course is deleted later,
        ' and the copy of the first class is the one cancelled.
        OnUi(Sub()
            OpenAndLoad()
            ' add a class to the course with none
            mForm.bgrvDanhSach.FocusedRowHandle = RowOfCourse(ID_mon_ly)
            ' The new class is named after the course code with suffix -01, takes the course's
            ' major 5 and becomes the focused row.
            mForm.mnThemLop.PerformClick()
            Assert.Equal("LY" & Nam & "-01", Scalar("SELECT Ten_lop_hp FROM BSKT_Lop WHERE ID_mon_bskt = @m", P("@m", ID_mon_ly)).ToString())
            Assert.Equal("5", Scalar("SELECT ID_chuyen_nganhs FROM BSKT_Lop WHERE ID_mon_bskt = @m", P("@m", ID_mon_ly)).ToString())
            Dim ID_lop_ly = CInt(Scalar("SELECT ID_lop_bskt FROM BSKT_Lop WHERE ID_mon_bskt = @m", P("@m", ID_mon_ly)))
            Assert.Equal(ID_lop_ly, CInt(mForm.bgrvDanhSach.GetFocusedDataRow()("ID_lop_bskt")))

            ' copy the class with its teacher, room, size and sessions
            mForm.bgrvDanhSach.FocusedRowHandle = RowOf(ID_lop_toan)
            mForm.btnSaoChepLopTinChi.PerformClick()
            ' Keys rise with the sequence, so the highest key of the course belongs to the copy.
            Dim ID_lop_copy = CInt(Scalar("SELECT MAX(ID_lop_bskt) FROM BSKT_Lop WHERE ID_mon_bskt = @m", P("@m", ID_mon_toan)))
            Assert.NotEqual(ID_lop_toan, ID_lop_copy)
            Dim copy = Connect.SelectTable("SELECT * FROM BSKT_Lop WHERE ID_lop_bskt = @l", P("@l", ID_lop_copy)).Rows(0)
            Assert.Equal("TOAN" & Nam & "-02", copy("Ten_lop_hp").ToString())
            Assert.Equal(ID_gv1, CInt(copy("ID_cb")))
            Assert.Equal(ID_phong1, CInt(copy("ID_phong")))
            Assert.Equal(50, CInt(copy("Si_so")))
            ' Both sessions of the source class are duplicated for the copy.
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM BSKT_Sukiens WHERE ID_lop_bskt = @l", P("@l", ID_lop_copy))))
            ' Three rows: the original class, its copy and the new class of the second course.
            Assert.Equal(3, Grid.Rows.Count)

            ' cancel the ticked copy: kept in the database, gone from the grid
            mForm.bgrvDanhSach.SetRowCellValue(RowOf(ID_lop_copy), "Chon", True)
            ' Cancelling only sets Huy_lop: the class stays in the table, but the grid no longer
            ' lists it.
            mForm.btnHuyLopTinChi.PerformClick()
            Assert.True(CBool(Scalar("SELECT Huy_lop FROM BSKT_Lop WHERE ID_lop_bskt = @l", P("@l", ID_lop_copy))))
            Assert.Equal(-1, RowOf(ID_lop_copy))

            ' delete the focused class, with its sessions
            mForm.bgrvDanhSach.FocusedRowHandle = RowOf(ID_lop_ly)
            ' Deleting the course's only class leaves no BSKT_Lop row for it, and the grid
            ' follows.
            mForm.mnXoaLop.PerformClick()
            Assert.Equal(0, LopCount(ID_mon_ly))
            Assert.Equal(-1, RowOf(ID_lop_ly))

            ' delete the ticked classes
            mForm.bgrvDanhSach.SetRowCellValue(RowOf(ID_lop_toan), "Chon", True)
            mForm.btnXoaNhieuLop.PerformClick()
            ' Deleting the ticked class removes its sessions too, not only the class row.
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BSKT_Lop WHERE ID_lop_bskt = @l", P("@l", ID_lop_toan))))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BSKT_Sukiens WHERE ID_lop_bskt = @l", P("@l", ID_lop_toan))))
            Assert.Equal(2, Grid.Rows.Count) ' both courses left, each without a class
        End Sub)
    End Sub

    <Fact>
    Public Sub Job3_EditAClassInTheGrid_Save_WritesNameSizeAndCredits()
        OnUi(Sub()
            OpenAndLoad()
            Dim h = RowOf(ID_lop_toan)
            mForm.bgrvDanhSach.SetRowCellValue(h, "Ten_lop_bskt", "TOAN-SANG")
            mForm.bgrvDanhSach.SetRowCellValue(h, "Si_so", 65)
            mForm.bgrvDanhSach.SetRowCellValue(h, "So_hoc_trinh", 4)
            mForm.btnSave.PerformClick()
            Dim lop = Connect.SelectTable("SELECT Ten_lop_hp, Si_so FROM BSKT_Lop WHERE ID_lop_bskt = @l", P("@l", ID_lop_toan)).Rows(0)
            Assert.Equal("TOAN-SANG", lop("Ten_lop_hp").ToString())
            Assert.Equal(65, CInt(lop("Si_so")))
            Assert.Equal(4, CInt(Scalar("SELECT So_tin_chi FROM BSKT_Mon WHERE ID_mon_bskt = @m", P("@m", ID_mon_toan))))
            Assert.Contains("Lưu thành công", mMessages)
            ' the grid shows what the database holds
            Assert.Equal("TOAN-SANG", mForm.bgrvDanhSach.GetDataRow(RowOf(ID_lop_toan))("Ten_lop_bskt"))
        End Sub)
    End Sub

    <Fact>
    Public Sub Job4_DragATeacherOrARoomOntoAClass_AssignsThemToTheClassAndItsSessions()
        ' The teacher panel is unticked so it lists every teacher, not only the focused course's
        ' department. Focus stays on the second course to show that the drop goes to the row under
        ' the drop point, not to the focused one.
        OnUi(Sub()
            OpenAndLoad()
            ' a teacher dragged from the side panel onto the class
            mForm.ckGiaoVien.Checked = False
            mForm.bgrvDanhSach.FocusedRowHandle = RowOfCourse(ID_mon_ly)
            Dim gv2 = CType(mForm.grcGiaoVien.MainView, DevExpress.XtraGrid.Views.Grid.GridView).GetDataRow(RowWith(mForm.grcGiaoVien, "ID_cb", ID_gv2))
            DropOn(mForm.grcDanhSach, RowOf(ID_lop_toan), gv2)
            ' One drop changes the class and all its sessions, and the grid row shows the new
            ' teacher's name without a reload.
            Assert.Equal(ID_gv2, CInt(Scalar("SELECT ID_cb FROM BSKT_Lop WHERE ID_lop_bskt = @l", P("@l", ID_lop_toan))))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BSKT_Sukiens WHERE ID_lop_bskt = @l AND ID_cb <> @g", P("@l", ID_lop_toan), P("@g", ID_gv2))))
            Assert.Equal("Trần Thị Lý", mForm.bgrvDanhSach.GetDataRow(RowOf(ID_lop_toan))("Ho_ten"))

            ' the class dragged onto a room of the side panel
            Dim lop = mForm.bgrvDanhSach.GetDataRow(RowOf(ID_lop_toan))
            ' Here the payload is the class row and the target is a room row, the reverse of the
            ' teacher drop.
            DropOn(mForm.grcPhongHoc, RowWith(mForm.grcPhongHoc, "ID_phong", ID_phong2), lop)
            Assert.Equal(ID_phong2, CInt(Scalar("SELECT ID_phong FROM BSKT_Lop WHERE ID_lop_bskt = @l", P("@l", ID_lop_toan))))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BSKT_Sukiens WHERE ID_lop_bskt = @l AND ID_phong <> @p", P("@l", ID_lop_toan), P("@p", ID_phong2))))
            Assert.Equal("B2", mForm.bgrvDanhSach.GetDataRow(RowOf(ID_lop_toan))("Ten_phong"))

            ' after a reload the grid shows the same
            mForm.btnReload.PerformClick()
            Dim r = mForm.bgrvDanhSach.GetDataRow(RowOf(ID_lop_toan))
            Assert.Equal("Trần Thị Lý", r("Ho_ten"))
            Assert.Equal("B2", r("Ten_phong"))
        End Sub)
    End Sub

    <Fact>
    Public Sub Job5_ExportToExcel_EnlargeAndShrink()
        OnUi(Sub()
            OpenAndLoad()
            Dim file = Path.Combine(Folder, "lop-bskt.xlsx")
            SaveAs(file, Sub() mForm.btnXuatExcel.PerformClick())
            Assert.True(System.IO.File.Exists(file))
            ' The export inside SaveAs must leave a non-empty file at the chosen path.
            Assert.True(New FileInfo(file).Length > 0)

            Dim before = mForm.grcDanhSach.Width
            Dim ViTri = mForm.SplitContainerControl2.SplitterPosition
            ' btnShow collapses the splitter to 0, widening the class grid; ToolStripButton2
            ' restores the position read before, ViTri, and the grid narrows again.
            mForm.btnShow.PerformClick()
            Application.DoEvents()
            Assert.Equal(0, mForm.SplitContainerControl2.SplitterPosition)
            Dim enlarged = mForm.grcDanhSach.Width
            Assert.True(enlarged > before)
            mForm.ToolStripButton2.PerformClick()
            Application.DoEvents()
            Assert.Equal(ViTri, mForm.SplitContainerControl2.SplitterPosition)
            Assert.True(mForm.grcDanhSach.Width < enlarged)
        End Sub)
    End Sub

    <Fact>
    Public Sub Job6_TraLog_ShowsThisScreensLogEntries_AndReloads()
        ' Adding a class first makes sure the log holds an entry of this screen by this user. The
        ' viewer is found among the open forms, and Single fails if none or more than one is open.
        OnUi(Sub()
            OpenAndLoad()
            mForm.bgrvDanhSach.FocusedRowHandle = RowOfCourse(ID_mon_ly)
            mForm.mnThemLop.PerformClick()
            mForm.mnTraLog.PerformClick()
            Application.DoEvents()
            Dim log = Application.OpenForms.OfType(Of frmESS_TraLog).Single()
            Dim dt = CType(log.grcDanhSach.DataSource, DataTable)
            Assert.Contains(dt.Rows.Cast(Of DataRow), Function(r) r("Noi_dung").ToString().Contains("thêm lớp bskt môn Vật lý") AndAlso r("UserName").ToString() = "tester")
            ' Every listed row belongs to the screen's ChucNang, so the viewer shows only that
            ' function's entries.
            Assert.True(dt.Rows.Cast(Of DataRow).All(Function(r) CInt(r("Chuc_nang")) = frmMoLopVaPhanPhong.ChucNang))
            ' an entry written after it opened shows after "Tải lại"
            Dim n = dt.Rows.Count
            ' After the reload the count grows by exactly one and the new entry sits at row 0, so
            ' the newest entries come first.
            SaveLog(frmMoLopVaPhanPhong.ChucNang, LoaiSuKien.Sua, "mục mới " & Nam)
            log.btnReLoad.PerformClick()
            dt = CType(log.grcDanhSach.DataSource, DataTable)
            Assert.Equal(n + 1, dt.Rows.Count)
            Assert.Equal("mục mới " & Nam, dt.Rows(0)("Noi_dung").ToString())
        End Sub)
    End Sub

    <Fact>
    Public Sub Job7_Close_ClosesTheScreen()
        OnUi(Sub()
            OpenAndLoad()
            mForm.btnThoat.PerformClick()
            Application.DoEvents()
            ' Either disposal or hiding counts as closed.
            Assert.True(mForm.IsDisposed OrElse Not mForm.Visible)
        End Sub)
    End Sub

    ' ------------------------------------------------------------------ rules, branches, errors

    <Fact>
    Public Sub Load_WithoutARound_AsksForOne()
        ' The form is shown without OpenAndLoad and the round selection is cleared, so reload must
        ' stop at the message and leave the grid without a data source.
        OnUi(Sub()
            mForm = New frmMoLopVaPhanPhong()
            mForm.Show()
            mForm.cmbID_dot_tuyen.SelectedIndex = -1
            mForm.btnReload.PerformClick()
            Assert.Contains("Vui lòng chọn đợt tuyển sinh", mMessages)
            Assert.Null(mForm.grcDanhSach.DataSource)
        End Sub)
    End Sub

    <Fact>
    Public Sub RoundCombo_FollowsTheYear()
        ' Setting the year alone refills the round list with just that year's round.
        OnUi(Sub()
            mForm = New frmMoLopVaPhanPhong()
            mForm.Show()
            mForm.cmbNam.SelectedValue = Nam
            Dim dots = CType(mForm.cmbID_dot_tuyen.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) CInt(r("ID_dot_tuyen"))).ToList()
            Assert.Equal({ID_dot}, dots)
        End Sub)
    End Sub

    <Fact>
    Public Sub Delete_AnsweredNo_KeepsTheClass()
        ' mAnswer makes the confirmation return No, so both the table and the grid keep the class.
        OnUi(Sub()
            OpenAndLoad()
            mAnswer = MsgBoxResult.No
            mForm.bgrvDanhSach.FocusedRowHandle = RowOf(ID_lop_toan)
            mForm.btnXoaLopTinChi.PerformClick()
            Assert.Equal(1, LopCount(ID_mon_toan))
            Assert.True(RowOf(ID_lop_toan) >= 0)
        End Sub)
    End Sub

    <Fact>
    Public Sub DeleteKey_DeletesTheFocusedClass()
        ' The Delete key is raised through the view's non-public RaiseKeyDown and reaches the same
        ' deletion of the focused class as the commands.
        OnUi(Sub()
            OpenAndLoad()
            mForm.bgrvDanhSach.FocusedRowHandle = RowOf(ID_lop_toan)
            Dim raise = mForm.bgrvDanhSach.GetType().GetMethod("RaiseKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            raise.Invoke(mForm.bgrvDanhSach, New Object() {New KeyEventArgs(Keys.Delete)})
            Assert.Equal(0, LopCount(ID_mon_toan))
        End Sub)
    End Sub

    <Fact>
    Public Sub TickedCommands_WithNothingTicked_SayWhatToTick()
        ' Neither command acts when no row is ticked; each answers with its own message, and the
        ' class stays.
        OnUi(Sub()
            OpenAndLoad()
            mForm.btnHuyLopTinChi.PerformClick()
            mForm.btnXoaNhieuLop.PerformClick()
            Assert.Contains("Bạn hãy tích chọn các lớp cần hủy", mMessages)
            Assert.Contains("Bạn hãy tích chọn các lớp cần xóa", mMessages)
            Assert.Equal(1, LopCount(ID_mon_toan))
        End Sub)
    End Sub

    <Fact>
    Public Sub ClassCommands_OnACourseWithoutClass_SayToChooseAClass()
        ' On a course row without a class, both commands stop at a message, and no class is
        ' created or removed.
        OnUi(Sub()
            OpenAndLoad()
            mForm.bgrvDanhSach.FocusedRowHandle = RowOfCourse(ID_mon_ly)
            mForm.mnXoaLop.PerformClick()
            mForm.btnSaoChepLopTinChi.PerformClick()
            Assert.Contains("Bạn hãy chọn lớp cần xóa", mMessages)
            Assert.Contains("Bạn hãy chọn lớp cần sao chép", mMessages)
            Assert.Equal(0, LopCount(ID_mon_ly))
        End Sub)
    End Sub

    <Fact>
    Public Sub DropOnACourseWithoutClass_AssignsNothing()
        ' A drop on the course row without a class gives a message, and the existing class of the
        ' first course keeps teacher 1.
        OnUi(Sub()
            OpenAndLoad()
            mForm.ckGiaoVien.Checked = False
            mForm.bgrvDanhSach.FocusedRowHandle = RowOfCourse(ID_mon_ly)
            Dim gv2 = CType(mForm.grcGiaoVien.MainView, DevExpress.XtraGrid.Views.Grid.GridView).GetDataRow(RowWith(mForm.grcGiaoVien, "ID_cb", ID_gv2))
            DropOn(mForm.grcDanhSach, RowOfCourse(ID_mon_ly), gv2)
            Assert.Contains("Môn học này chưa có lớp, bạn hãy thêm lớp trước", mMessages)
            Assert.Equal(ID_gv1, CInt(Scalar("SELECT ID_cb FROM BSKT_Lop WHERE ID_lop_bskt = @l", P("@l", ID_lop_toan))))
        End Sub)
    End Sub

    <Fact>
    Public Sub TeacherPanel_FollowsTheFocusedCoursesDepartment_WhenTicked()
        OnUi(Sub()
            OpenAndLoad()
            mForm.ckGiaoVien.Checked = True
            mForm.bgrvDanhSach.FocusedRowHandle = RowOfCourse(ID_mon_ly)
            mForm.bgrvDanhSach.FocusedRowHandle = RowOf(ID_lop_toan)
            Dim gv = CType(mForm.grcGiaoVien.DataSource, DataTable)
            Assert.True(gv.Rows.Cast(Of DataRow).All(Function(r) CInt(r("ID_bm")) = 1))
            Assert.Contains(gv.Rows.Cast(Of DataRow), Function(r) CInt(r("ID_cb")) = ID_gv1)
            mForm.ckGiaoVien.Checked = False
            mForm.bgrvDanhSach.FocusedRowHandle = RowOfCourse(ID_mon_ly)
            Assert.Contains(CType(mForm.grcGiaoVien.DataSource, DataTable).Rows.Cast(Of DataRow), Function(r) CInt(r("ID_cb")) = ID_gv1)
        End Sub)
    End Sub

    <Fact>
    Public Sub CourseCells_MergeWithinOneCourseOnly()
        ' A copy is made first so the first course has two adjacent class rows, and h2 = h1 + 1
        ' takes the row right after the course's first row. ask builds a CellMergeEventArgs from
        ' the two rows' values and invokes the private bgrvDanhSach_CellMerge handler by
        ' reflection. It requires Handled and returns Merge.
        OnUi(Sub()
            OpenAndLoad()
            mForm.bgrvDanhSach.FocusedRowHandle = RowOf(ID_lop_toan)
            mForm.btnSaoChepLopTinChi.PerformClick()
            Dim h1 = RowOfCourse(ID_mon_toan)
            Dim h2 = h1 + 1
            Dim ask = Function(h As Integer, hh As Integer, col As DevExpress.XtraGrid.Columns.GridColumn)
                          Dim e As New DevExpress.XtraGrid.Views.Grid.CellMergeEventArgs(h, hh, col, mForm.bgrvDanhSach.GetRowCellValue(h, col), mForm.bgrvDanhSach.GetRowCellValue(hh, col))
                          Dim m = GetType(frmMoLopVaPhanPhong).GetMethod("bgrvDanhSach_CellMerge", BindingFlags.Instance Or BindingFlags.NonPublic)
                          m.Invoke(mForm, New Object() {mForm.bgrvDanhSach, e})
                          Assert.True(e.Handled)
                          Return e.Merge
                      End Function
            Assert.True(ask(h1, h2, mForm.colTenMon))          ' same course
            Assert.False(ask(h1, h2, mForm.colTen_lop_tc))     ' class cells never merge
            Dim hLy = RowOfCourse(ID_mon_ly)
            Assert.False(ask(h1, hLy, mForm.colTenMon))        ' another course
        End Sub)
    End Sub

    <Fact>
    Public Sub RightClickOnTheClassGrid_ShowsTheClassCommands()
        OnUi(Sub()
            OpenAndLoad()
            ' The right button is raised through the view's RaiseMouseDown at (5,5); the popup is
            ' hidden afterwards so it does not stay open past the test.
            Dim raise = mForm.bgrvDanhSach.GetType().GetMethod("RaiseMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            raise.Invoke(mForm.bgrvDanhSach, New Object() {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
            Application.DoEvents()
            Assert.True(mForm.PopupMenu1.Visible)
            mForm.PopupMenu1.HidePopup()
        End Sub)
    End Sub
End Class
