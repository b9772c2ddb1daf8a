' The supplementary-knowledge (BSKT) exam screens: rooms (frmESS_ToChucThi_PhanPhong_BSKT with its room
' dialog frmESS_ToChucThi_XetTuyen_ChonPhong and frmESS_ChiaSinhVienThuCong), course assignment
' (frmESS_GanMonHocThiSinh_BSKT) and the two candidate pickers. One test per job, through the forms as the
' main window opens them, each on a fresh database: round 1 (2024, system 2) with two subject groups of
' exam round 1: KTH (major QTKD, 3 credits, class L1 with candidates 1-4, of whom 4 is not eligible) and
' TCH (major KT, 2 credits, class L2 with candidates 5-6); rooms P101, P202; teachers An, Bình.
Imports ESSConnect

''' <summary>
''' Drives the supplementary-knowledge exam screens through their real forms and checks the grids,
''' the messages shown and the rows written to the database. The constructor seeds a fresh fixture
''' and starts a timer that answers every message box and text prompt. Each box's text goes into
''' mMessages, and each prompt takes the next answer from mInputs. Helpers open the room screen on
''' system 2, split the focused group through the room dialog, place candidates and read the results
''' back as compact "a:b:c" strings. Each prompt answer must be queued, and each OnDialog handler
''' registered, before the click that opens that prompt or dialog. The packet tests build on a room
''' screen that has already generated the exam organisation for group KTH.
''' </summary>
Public Class BsktTests
    Inherits FormTest

    ''' <summary>
    ''' Answers for the prompt forms, taken in first-in-first-out order, one per prompt shown. If a
    ''' prompt appears while the queue is empty, Dequeue throws InvalidOperationException inside the
    ''' tick.
    ''' </summary>
    Private ReadOnly mInputs As New Queue(Of String)
    ''' <summary>
    ''' The result given to any message box whose buttons are not OK alone, so a question is
    ''' answered Yes unless this is changed.
    ''' </summary>
    Private mBox As DialogResult = DialogResult.Yes
    ''' <summary>
    ''' With Interval and Tick this is the Windows Forms timer, so its ticks run on the UI thread
    ''' whenever messages are pumped. That includes the loop of a modal box, which is how the tick
    ''' can answer a box that blocks the test.
    ''' </summary>
    Private ReadOnly mTimer As New Timer With {.Interval = 50}

    Public Sub New()
        ' Both subjects sit in exam round 1, group 1, each with its own planning row:
        ' ID_dot_thi_du_kien 1 is KTH and 2 is TCH. Both planning rows start ungenerated with zero
        ' rooms and zero maximum, so the counts the split writes back can be asserted exactly.
        Connect.Execute(
            "INSERT INTO TS_DotTuyenSinh (ID_dot_tuyen, Nam_tuyen_sinh, ID_he, Ten_dot, isActive) VALUES (1, 2024, 2, N'Đợt 1 năm 2024', true);" &
            "INSERT INTO dmChuyenNganh (ID_chuyen_nganh, Chuyen_nganh, Ma_chuyen_nganh, Sort_TT) VALUES (1, N'Quản trị kinh doanh', 'QTKD', 1), (2, N'Kế toán', 'KT', 2);" &
            "INSERT INTO dmMonHoc (ID_mon, Ky_hieu, Ten_mon, So_hoc_trinh, Ly_thuyet, Thuc_hanh) VALUES (1, 'KTH', N'Kinh tế học', 3, 30, 15), (2, 'TCH', N'Tài chính học', 2, 30, 0);" &
            "INSERT INTO dmHinhThucThi (ID_hinh_thuc, Ten_hinh_thuc) VALUES (1, N'Tự luận'), (2, N'Trắc nghiệm');" &
            "INSERT INTO dmPhongHoc (ID_phong, So_phong, Suc_chua) VALUES (1, 'P101', 50), (2, 'P202', 40);" &
            "INSERT INTO PLAN_GiaoVien (ID_cb, Ma_cb, Ho_ten) VALUES (1, 'GV01', N'Nguyễn Văn An'), (2, 'GV02', N'Trần Thị Bình');" &
            "INSERT INTO BSKT_Mon (ID_mon_bskt, ID_dot_tuyen, ID_mon, ID_chuyen_nganh, So_tin_chi) VALUES (1, 1, 1, 1, 3), (2, 1, 2, 2, 2);" &
            "INSERT INTO BSKT_Lop (ID_lop_bskt, ID_mon_bskt, Ten_lop_hp, Huy_lop) VALUES (1, 1, N'L1', false), (2, 2, N'L2', false);" &
            "INSERT INTO BSKT_DotThi_Mon (ID_dot_tuyen, Dot_thi, [Group], ID_chuyen_nganh, ID_mon, So_tin_chi) VALUES (1, 1, 1, 1, 1, 3), (1, 1, 1, 2, 2, 2);" &
            "INSERT INTO BSKT_DotThi_DuKienMoPhong (ID_dot_thi_du_kien, ID_dot_tuyen, Dot_thi, [Group], ID_mon, ID_hinh_thuc_thi, isGen, Si_so_max, So_luong_phong) VALUES (1, 1, 1, 1, 1, 1, false, 0, 0), (2, 1, 1, 1, 2, 1, false, 0, 0);")
        ' Index 0 of the name array is an unused blank, so i indexes it directly. Ma_ho_so gives
        ' HS01 to HS06. Candidate i = 4 gets KhongDu true with major 1 and class 1; i = 5 and 6
        ' get major 2 and class 2.
        For i = 1 To 6
            Connect.Execute("INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, Ngay_sinh, TS_DotTuyenSinh_ID) VALUES (@i, @Ma, @Ho_ten, '2000-01-01', 1);" &
                            "INSERT INTO TS_HoSoThiSinh_ChuyenNganh (ID_thi_sinh, ID_chuyen_nganh, KhongDu_DKDT) VALUES (@i, @Nganh, @KhongDu);" &
                            "INSERT INTO BSKT_DanhSachLop (ID_lop_bskt, ID_thi_sinh, Huy_dang_ky) VALUES (@Lop, @i, false)",
                            P("@i", i), P("@Ma", "HS0" & i), P("@Ho_ten", {"", "Lê Văn Cường", "Phạm Thị Dung", "Hoàng Văn Em", "Vũ Thị Giang", "Đỗ Văn Hùng", "Bùi Thị Hoa"}(i)),
                            P("@Nganh", If(i <= 4, 1, 2)), P("@KhongDu", i = 4), P("@Lop", If(i <= 4, 1, 2)))
        Next
        ' The loaded user name is the one later asserted as UserCreate on course assignments.
        mdlCommon.LoadUser("admin")
        ' Answers the framework's message boxes (MessageBox.Show) and the InputBox (a plain form with a
        ' text box) the room screen asks.
        AddHandler mTimer.Tick, Sub()
                                    ' The open forms are copied first, because setting
                                    ' DialogResult closes a modal form and so changes
                                    ' Application.OpenForms during the loop.
                                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                        ' Hidden forms are skipped, so a form that is closing or
                                        ' not yet shown is not answered.
                                        If Not f.Visible Then Continue For
                                        If f.GetType().Name.Contains("MessageBox") Then
                                            ' The box's text and buttons are read from the private
                                            ' fields msgbox_text and msgbox_buttons by reflection.
                                            Dim fi = Function(n As String) f.GetType().GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
                                            mMessages.Add(Convert.ToString(fi("msgbox_text")))
                                            ' Only an OK-only box gets OK; any other set of
                                            ' buttons gets mBox.
                                            f.DialogResult = If(CType(fi("msgbox_buttons"), MessageBoxButtons) = MessageBoxButtons.OK, DialogResult.OK, mBox)
                                        ElseIf f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox).Any() Then
                                            ' A form of exactly type Form that holds a text box
                                            ' counts as a prompt: its first text box gets the next
                                            ' queued answer and the form is closed with OK.
                                            f.Controls.OfType(Of TextBox).First().Text = mInputs.Dequeue()
                                            f.DialogResult = DialogResult.OK
                                        End If
                                    Next
                                End Sub
        ' Started in the constructor, so every test runs with the answering loop active.
        mTimer.Start()
    End Sub

    Public Overrides Sub Dispose()
        ' The answering stops before the base class's own cleanup runs.
        mTimer.Stop()
        MyBase.Dispose()
    End Sub

    ''' <summary>The room screen as the main window opens it, on round 1, exam round 1, group KTH focused.</summary>
    Private Function MoPhanPhong() As frmESS_ToChucThi_PhanPhong_BSKT
        ' The form is shown, system 2 is selected so the round and its groups load, and then row 0
        ' (KTH, as Job1 shows) is focused so its rooms load. Each step is pumped before the next
        ' relies on it.
        Dim f As New frmESS_ToChucThi_PhanPhong_BSKT()
        f.Show()
        Pump()
        f.cmbID_he.SelectedValue = 2
        Pump()
        f.grvDanhSach.FocusedRowHandle = 0
        Pump()
        Return f
    End Function

    ''' <summary>Splits the focused group into rooms through the dialog: maximum per room, then P101, P202 (and the counts typed, if given).</summary>
    Private Sub ChiaPhong(f As frmESS_ToChucThi_PhanPhong_BSKT, Max As String, ParamArray SoThiSinh() As Integer)
        ' The handler is registered before the button that opens the dialog is clicked. A maximum
        ' of "2" against KTH's three eligible candidates gives two rooms.
        OnDialog(Of frmESS_ToChucThi_XetTuyen_ChonPhong)(
            Sub(d)
                d.txtMaxphong.Text = Max
                ' The private GenPhong is run by reflection to build the room rows from the typed
                ' maximum.
                d.GetType().GetMethod("GenPhong", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d, Nothing)
                ' This first accept runs while no location is chosen and raises the location
                ' warning that Job2 asserts. The dialog stays open for the loop below.
                d.cmdChon.PerformClick()
                For i = 0 To d.grvDanhSach.RowCount - 1
                    ' Locations alternate by row as 1 + i Mod 2: row 0 gets 1 (P101), row 1 gets 2
                    ' (P202), row 2 gets 1 again. SoThiSinh must hold at least RowCount values, or
                    ' indexing it throws.
                    d.grvDanhSach.SetRowCellValue(i, "ID_phong", 1 + i Mod 2)
                    If SoThiSinh.Length > 0 Then d.grvDanhSach.SetRowCellValue(i, "So_thi_sinh", SoThiSinh(i))
                Next
                d.cmdChon.PerformClick()
            End Sub)
        f.btnChiaPhongTheoTichPhong.PerformClick()
        Pump()
    End Sub

    ''' <summary>
    ''' The prefix is queued as the answer to the prompt the auto-placement asks; "BS-" yields BS-1,
    ''' BS-2 and so on, while "" yields bare numbers.
    ''' </summary>
    Private Sub ChiaTuDong(f As frmESS_ToChucThi_PhanPhong_BSKT, TienTo As String)
        mInputs.Enqueue(TienTo)
        f.btnChiaTuDong.PerformClick()
        Pump()
    End Sub

    Private Shared Function PhongCua(ID_mon As Integer) As DataTable
        ' Rows come back in insertion order, so "P 1" comes before "P 2". The subject id is
        ' concatenated into the SQL as an integer.
        Return Q("SELECT * FROM BSKT_DotThi_Phong WHERE ID_mon = " & ID_mon & " ORDER BY ID_dot_thi_phong")
    End Function

    Private Shared Function SBD() As String
        ' The output has one "candidate:room=SBD" item per placed candidate, ordered by candidate
        ' id. The inner join drops candidates who have no room row.
        Return String.Join(",", Q("SELECT p.Ten_phong, t.SBD, t.ID_thi_sinh FROM BSKT_DotThi_ThiSinh t JOIN BSKT_DotThi_Phong p ON p.ID_dot_thi_phong = t.ID_dot_thi_phong ORDER BY t.ID_thi_sinh").Rows.Cast(Of DataRow).Select(Function(r) r("ID_thi_sinh") & ":" & r("Ten_phong") & "=" & r("SBD")))
    End Function

    ' ------------------------------------------------------------------ rooms

    <Fact>
    Public Sub Job1_ChooseRound_GroupsShow_FocusGroup_RoomsShow()
        ' A room is seeded for TCH (ID_mon 2) at location 2, so focusing TCH later shows its name
        ' and P202 through the join to dmPhongHoc.
        Connect.Execute("INSERT INTO BSKT_DotThi_Phong (ID_dot_tuyen, Dot_thi, [Group], ID_mon, Ten_phong, Si_so, ID_phong) VALUES (1, 1, 1, 2, 'P 1', 2, 2)")
        Dim f = MoPhanPhong()
        Assert.Equal("Đợt 1 năm 2024", f.cmbID_dot_tuyen.Text)
        Dim dv As DataView = f.grvDanhSach.DataSource
        ' Both groups of exam round 1 are listed with subject code, major, credits and count; the
        ' candidate counts read 0 here.
        Assert.Equal("KTH:QTKD:3:0;TCH:KT:2:0", String.Join(";", dv.Cast(Of DataRowView).Select(Function(r) r("Ky_hieu") & ":" & If(r("Chuyen_nganh") = "Quản trị kinh doanh", "QTKD", "KT") & ":" & r("Tong_so") & ":" & r("So_luong_sv_da_chia_phong"))))
        Assert.Equal(0, f.grvDanhSachPhong.RowCount)
        f.grvDanhSach.FocusedRowHandle = 1
        Pump()
        Assert.Equal("P 1", f.grvDanhSachPhong.GetRowCellValue(0, "Ten_phong"))
        Assert.Equal("P202", f.grvDanhSachPhong.GetRowCellValue(0, "So_phong"))
        ' Exam round index 1 has no groups, so the group grid empties.
        f.cmbDot_thi.SelectedIndex = 1
        Pump()
        Assert.Equal(0, f.grvDanhSach.RowCount)
    End Sub

    <Fact>
    Public Sub Job2_SplitIntoRooms_ThroughTheDialog()
        Dim f = MoPhanPhong()
        ChiaPhong(f, "2")
        Assert.Contains("Vui lòng chọn địa điểm phòng thi đầy đủ", mMessages)
        Assert.Contains("Thành công", mMessages)
        ' KTH's eligible candidates are 1 to 3, since 4 is excluded. With a maximum of 2 the trace
        ' is 3 / 2 rounded up to 2 rooms, sized 2 and 1, placed at locations 1 and 2.
        Dim dt = PhongCua(1)
        Assert.Equal("P 1:2:1;P 2:1:2", String.Join(";", dt.Rows.Cast(Of DataRow).Select(Function(r) r("Ten_phong") & ":" & r("Si_so") & ":" & r("ID_phong"))))
        Assert.True(dt.Rows.Cast(Of DataRow).All(Function(r) r("ID_dot_tuyen") = 1 AndAlso r("Dot_thi") = 1 AndAlso r("Group") = 1))
        ' The split writes the room count and the maximum back to KTH's planning row, turning its
        ' zeros into 2 and 2.
        Dim du = Q("SELECT So_luong_phong, Si_so_max FROM BSKT_DotThi_DuKienMoPhong WHERE ID_dot_thi_du_kien = 1").Rows(0)
        Assert.Equal("2:2", du(0) & ":" & du(1))
        Assert.Equal(2, f.grvDanhSachPhong.RowCount)
        ' Split again into as many rooms, typed counts short of the group: the last room takes the rest.
        ChiaPhong(f, "2", 1, 1)
        ' The typed counts 1 and 1 cover only 2 of the 3 candidates, so P 2 ends with 3 - 1 = 2
        ' while keeping location 2.
        Assert.Equal("P 1:1:1;P 2:2:2", String.Join(";", PhongCua(1).Rows.Cast(Of DataRow).Select(Function(r) r("Ten_phong") & ":" & r("Si_so") & ":" & r("ID_phong"))))
        ' Split again into one room: the surplus room is deleted and the other takes the whole group.
        ChiaPhong(f, "24")
        ' With a maximum of 24 one room holds all three, and it keeps location 1 from the
        ' alternation.
        Assert.Equal("P 1:3:1", String.Join(";", PhongCua(1).Rows.Cast(Of DataRow).Select(Function(r) r("Ten_phong") & ":" & r("Si_so") & ":" & r("ID_phong"))))
    End Sub

    <Fact>
    Public Sub RoomDialog_ClosedByItsFrame_WritesNothing()
        Dim f = MoPhanPhong()
        ' The handler closes the dialog without accepting. The assertions then check that no rooms
        ' were written and that no type-conversion error text surfaced.
        OnDialog(Of frmESS_ToChucThi_XetTuyen_ChonPhong)(Sub(d) d.Close())
        f.btnChiaPhongTheoTichPhong.PerformClick()
        Pump()
        Assert.Equal(0, PhongCua(1).Rows.Count)
        Assert.DoesNotContain(mMessages, Function(m) m.Contains("cast") OrElse m.Contains("Conversion"))
        ' A cleared room look-up leaves the row as it is.
        Dim dlg As New frmESS_ToChucThi_XetTuyen_ChonPhong()
        dlg.Show()
        Pump()
        ' The look-up shares the dialog's room source but never gets a value, so the handler
        ' receives a cleared editor. Invoke wraps any exception in TargetInvocationException, so
        ' the test fails if the handler throws.
        Dim lue As New DevExpress.XtraEditors.LookUpEdit()
        lue.Properties.DataSource = dlg.RepositoryItemLookUpEdit1.DataSource
        lue.Properties.ValueMember = "ID_phong"
        dlg.GetType().GetMethod("RepositoryItemLookUpEdit1_EditValueChanged", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dlg, {lue, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub RoomDialog_KeepsEveryRoomWithinTheMaximum_AndIgnoresAnEmptyMaximum()
        ' These are captured inside the handler and checked after ShowDialog returns, so asserting
        ' outside the dialog's modal loop.
        Dim sizes As Integer() = Nothing
        Dim err As Exception = Nothing
        OnDialog(Of frmESS_ToChucThi_XetTuyen_ChonPhong)(
            Sub(d)
                Dim leave = d.GetType().GetMethod("txtMaxphong_Leave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                Try
                    d.txtMaxphong.Text = "10"
                    ' The Leave handler is called by reflection twice: once with 10 to build
                    ' rooms, then with an empty box. The sizes read afterwards must still satisfy
                    ' a maximum of 10, so the empty value left the rows as they were.
                    leave.Invoke(d, {d.txtMaxphong, EventArgs.Empty})
                    d.txtMaxphong.Text = ""
                    leave.Invoke(d, {d.txtMaxphong, EventArgs.Empty})
                Catch ex As Exception
                    err = ex
                End Try
                ' The room sizes are read from the grid's table before the dialog is closed.
                sizes = CType(d.grcDanhSach.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("So_thi_sinh"))).ToArray()
                d.Close()
            End Sub)
        Using dlg As New frmESS_ToChucThi_XetTuyen_ChonPhong()
            ' 94 is the head-count the sizes must add up to. With a maximum of 10 that needs at
            ' least 94 / 10 rounded up to 10 rooms.
            dlg.ShowDialog(94, False)
        End Using
        Assert.Null(err)
        Assert.Equal(94, sizes.Sum())
        Assert.All(sizes, Sub(n) Assert.InRange(n, 1, 10))
    End Sub

    <Fact>
    Public Sub Job3_PlaceCandidatesAutomatically_WithSbd()
        Dim f = MoPhanPhong()
        ChiaPhong(f, "2")
        ' Placement follows the split above: P 1 takes two candidates and P 2 one.
        ChiaTuDong(f, "BS-")
        ' Candidate 4 is not eligible (KhongDu_DKDT); the others are numbered by given name.
        Assert.Equal("1:P 1=BS-1,2:P 1=BS-2,3:P 2=BS-3", SBD())
        Assert.Contains("Thành công", mMessages)
    End Sub

    <Fact>
    Public Sub Job4_RenumberTickedRooms_TickAll()
        Dim f = MoPhanPhong()
        ChiaPhong(f, "2")
        ChiaTuDong(f, "BS-")
        ' Nothing is ticked yet, so the warning is expected and no prompt is consumed.
        f.btnDanhSoBaoDanh.PerformClick()
        Pump()
        Assert.Contains("Chưa chọn phòng nào", mMessages)
        ' Only room P 2 ticked: its number may not clash with the SBDs left in P 1.
        f.grvDanhSachPhong.SetRowCellValue(1, "Chon", True)
        ' The start number is queued first, then the prefix, matching the order of the two
        ' prompts. P 2's only candidate would get BS-2, which P 1 still holds, so the renumbering
        ' is refused.
        mInputs.Enqueue("2") : mInputs.Enqueue("BS-")
        f.btnDanhSoBaoDanh.PerformClick()
        Pump()
        Assert.Contains("Số báo danh BS-2 đã tồn tại trong các phòng còn lại", mMessages)
        f.chkChonTatCaPhong.Checked = True
        Pump()
        Assert.True(CType(f.grvDanhSachPhong.DataSource, DataView).Cast(Of DataRowView).All(Function(r) r("Chon")))
        ' With all rooms ticked, numbering starts at 98 with prefix X-. Three candidates give 98,
        ' 99 and 100, written as X-098, X-099 and X-100.
        mInputs.Enqueue("98") : mInputs.Enqueue("X-")
        f.btnDanhSoBaoDanh.PerformClick()
        Pump()
        Assert.Equal("1:P 1=X-098,2:P 1=X-099,3:P 2=X-100", SBD())
    End Sub

    <Fact>
    Public Sub Job5_EditRoomDateTimesInvigilators_AndExamType_SavedAsTheyChange()
        Dim f = MoPhanPhong()
        ChiaPhong(f, "2")
        Dim g = f.grvDanhSachPhong
        ' Each cell edit below is written straight to BSKT_DotThi_Phong, since the test reads the
        ' table back without pressing any save. Times are stored as HHmmss text.
        g.FocusedRowHandle = 0
        g.SetRowCellValue(0, "Ngay_thi", New Date(2024, 8, 15))
        g.SetRowCellValue(0, "Gio_bat_dau_code", #7:30:00 AM#)
        g.SetRowCellValue(0, "ID_can_bo_coi_thi1", 1)
        g.SetRowCellValue(0, "ID_can_bo_coi_thi2", 2)
        Pump()
        ' The form must survive the edits before the stored values are checked.
        Assert.False(f.IsDisposed)
        Dim r = PhongCua(1).Rows(0)
        Assert.Equal(New Date(2024, 8, 15), r("Ngay_thi"))
        ' 3 credits: 90 minutes.
        Assert.Equal("073000-090000", r("Gio_bat_dau_code") & "-" & r("Gio_ket_thuc_code"))
        Assert.Equal("09:00", g.GetRowCellDisplayText(0, "Gio_ket_thuc_code"))
        Assert.Equal("1:2", r("ID_can_bo_coi_thi1") & ":" & r("ID_can_bo_coi_thi2"))
        ' A typed end time overrides the computed one.
        g.SetRowCellValue(0, "Gio_ket_thuc_code", #10:15:00 AM#)
        Assert.Equal("101500", PhongCua(1).Rows(0)("Gio_ket_thuc_code"))
        g.SetRowCellValue(0, "Ngay_thi", DBNull.Value)
        Assert.True(IsDBNull(PhongCua(1).Rows(0)("Ngay_thi")))
        ' The exam type is edited on the group grid and lands on KTH's planning row.
        f.grvDanhSach.SetRowCellValue(0, "ID_hinh_thuc_thi", 2)
        Assert.Equal(2, Q("SELECT ID_hinh_thuc_thi FROM BSKT_DotThi_DuKienMoPhong WHERE ID_dot_thi_du_kien = 1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Job6_DivideARoomByHand()
        Dim f = MoPhanPhong()
        ChiaPhong(f, "2")
        ChiaTuDong(f, "BS-")
        ' Focusing P 1 makes it the source room of the manual dialog, which lists its two
        ' candidates.
        f.grvDanhSachPhong.FocusedRowHandle = 0
        OnDialog(Of frmESS_ChiaSinhVienThuCong)(
            Sub(d)
                Assert.Equal("PHÒNG: P 1", d.lblPhong.Text)
                Assert.Equal(2, d.grvPhong.RowCount)
                ' The first move has no destination chosen, and the second has no candidate
                ' ticked. Each gives its warning before the third move, which shifts one
                ' candidate.
                d.cmdChuyenDi.PerformClick()
                d.cmbPhongDen.SelectedIndex = 0
                d.cmdChuyenDi.PerformClick()
                d.grvPhong.SetRowCellValue(0, "Chon", True)
                d.cmdChuyenDi.PerformClick()
                Assert.Equal(1, d.grvPhong.RowCount)
                Assert.Equal(2, d.grvPhongDen.RowCount)
                d.cmdClose.PerformClick()
            End Sub)
        f.btnChiaThuCong.PerformClick()
        Pump()
        ' Messages are filtered on the moving word in either case. The three must appear in
        ' exactly this order.
        Assert.Equal({"Bạn hãy chọn phòng chuyển đến", "Bạn hãy chọn sinh viên để chuyển", "Chuyển phòng thành công 1 thí sinh"}, mMessages.Where(Function(m) m.Contains("chuyển") OrElse m.Contains("Chuyển")).ToArray())
        ' The moved candidate 1 keeps its number BS-1 in P 2.
        Assert.Equal("1:P 2=BS-1,2:P 1=BS-2,3:P 2=BS-3", SBD())
    End Sub

    <Fact>
    Public Sub Job7_GenerateExamOrganisation_AndWithdrawIt()
        Dim f = MoPhanPhong()
        ChiaPhong(f, "2")
        ' Right after the split no room has a date, so generation is refused.
        f.btnGenToChuThi.PerformClick()
        Pump()
        Assert.Contains("Các phòng thi chưa xếp phòng, và ngày thi, chưa thể thực hiện gen", mMessages)
        ' Every room gets a date, times and invigilator 1. Numbering with an empty prefix then
        ' yields plain numbers.
        Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ngay_thi = '2024-08-15', Gio_bat_dau_code = '073000', Gio_ket_thuc_code = '090000', ID_can_bo_coi_thi1 = 1")
        ChiaTuDong(f, "")
        ' One blank SBD is enough to block generation.
        Connect.Execute("UPDATE BSKT_DotThi_ThiSinh SET SBD = NULL WHERE ID_thi_sinh = 3")
        f.btnGenToChuThi.PerformClick()
        Pump()
        Assert.Contains("Phát hiện chưa đánh số báo danh", mMessages)
        Connect.Execute("UPDATE BSKT_DotThi_ThiSinh SET SBD = '3' WHERE ID_thi_sinh = 3")
        f.btnGenToChuThi.PerformClick()
        Pump()
        ' The generated exam is found by subject, exam round, exam type and credits. Its rooms
        ' copy names, counts and locations, and its detail rows copy the SBDs.
        Dim ID_thi As Integer = Q("SELECT ID_thi FROM BSKT_ToChucThi WHERE ID_mon = 1 AND Dot_thi = 1 AND ID_hinh_thuc_thi = 1 AND So_tin_chi = 3").Rows(0)(0)
        Assert.Equal("P 1:2:1,P 2:1:2", String.Join(",", Q("SELECT Ten_phong, So_thi_sinh, ID_phong FROM BSKT_ToChucThi_PhongThi WHERE ID_thi = " & ID_thi & " ORDER BY Ten_phong").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2))))
        Assert.Equal("1,2,3", String.Join(",", Q("SELECT So_bao_danh FROM BSKT_ToChucThiChiTiet WHERE ID_thi = " & ID_thi & " ORDER BY So_bao_danh").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        ' Generation marks the planning row, and that mark is what refuses the second generation.
        Assert.True(Q("SELECT isGen FROM BSKT_DotThi_DuKienMoPhong WHERE ID_dot_thi_du_kien = 1").Rows(0)(0))
        f.btnGenToChuThi.PerformClick()
        Pump()
        Assert.Contains("Môn này đã gen, không thể gen đè", mMessages)
        ' A sealed packet blocks the withdrawal.
        Connect.Execute("UPDATE BSKT_ToChucThiChiTiet SET Tui_so = 1 WHERE ID_thi_sinh = 1")
        f.btnThuHoiLaiToChucThi.PerformClick()
        Pump()
        Assert.Contains(mMessages, Function(m) m.StartsWith("Môn Kinh tế học đã đóng túi lập phách"))
        Connect.Execute("UPDATE BSKT_ToChucThiChiTiet SET Tui_so = NULL")
        f.btnThuHoiLaiToChucThi.PerformClick()
        Pump()
        ' The withdrawal empties all three generated tables, clears the mark and logs one user
        ' event naming the subject.
        Assert.Equal(0, Q("SELECT COUNT(*) FROM BSKT_ToChucThi").Rows(0)(0) + Q("SELECT COUNT(*) FROM BSKT_ToChucThi_PhongThi").Rows(0)(0) + Q("SELECT COUNT(*) FROM BSKT_ToChucThiChiTiet").Rows(0)(0))
        Assert.False(Q("SELECT isGen FROM BSKT_DotThi_DuKienMoPhong WHERE ID_dot_thi_du_kien = 1").Rows(0)(0))
        Assert.Equal(1, Q("SELECT COUNT(*) FROM SYS_SuKienNguoiDung WHERE Noi_dung LIKE '%thu hồi tổ chức thi Kinh tế học'").Rows(0)(0))
        f.btnThuHoiLaiToChucThi.PerformClick()
        Pump()
        Assert.Contains("Môn này chưa gen sang tổ chức thi, không cần thu hồi", mMessages)
    End Sub

    <Fact>
    Public Sub Job8_PrintTheTimetable()
        Dim f = MoPhanPhong()
        ChiaPhong(f, "2")
        ' After KTH is split, TCH is focused and split with a maximum of 24, giving one room for
        ' its two candidates.
        f.grvDanhSach.FocusedRowHandle = 1
        Pump()
        ChiaPhong(f, "24")
        Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ngay_thi = '2024-08-15', Gio_bat_dau_code = '073000', Gio_ket_thuc_code = '090000', ID_can_bo_coi_thi1 = 1, ID_can_bo_coi_thi2 = 2")
        f.cmdPrint_InLichThi.PerformClick()
        Pump()
        ' The preview is found by type name, and its report is read from the private mReport
        ' field.
        Dim pv = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.GetType().Name = "ReportPreviewForm")
        Assert.NotNull(pv)
        Dim rpt = CType(pv.GetType().GetField("mReport", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(pv), DevExpress.XtraReports.UI.XtraReport)
        Dim texts As New List(Of String)
        For Each pg In rpt.Pages
            ' Each page's items are read through their Items field and each item's public Text
            ' field. The checks below match plain text across all pages.
            For Each it In CType(pg.GetType().GetField("Items", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(pg), IEnumerable)
                texts.Add(Convert.ToString(it.GetType().GetField("Text").GetValue(it)))
            Next
        Next
        ' One page per major, each listing its rooms with date, times, room and invigilators.
        Assert.Equal(2, rpt.Pages.Count)
        Dim all = String.Join("|", texts)
        For Each t In {"Chuyên ngành: Quản trị kinh doanh", "Chuyên ngành: Kế toán", "Kinh tế học", "Tài chính học", "15/08/2024", "07:30 - 09:00", "P101", "P202", "Nguyễn Văn An", "Trần Thị Bình", "90"}
            Assert.Contains(t, all)
        Next
    End Sub

    ' ------------------------------------------------------------------ packets

    ''' <summary>
    ''' Group KTH generated on the room screen (left open; P 1: candidates 1, 2 with BS-1, BS-2; P 2: 3 with
    ''' BS-3), then the packet screen as the main window opens it, on round 1, exam round 1.
    ''' </summary>
    Private Function MoDongTui() As frmESS_ToChucThiDongTui_BSKT
        ' Generation needs rooms with a location and a date. The split supplies the locations, so
        ' only the date is set here. The room screen stays open for tests that withdraw later.
        Dim p = MoPhanPhong()
        ChiaPhong(p, "2")
        Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ngay_thi = '2024-08-15'")
        ChiaTuDong(p, "BS-")
        p.btnGenToChuThi.PerformClick()
        Using frm As New frmMain()
            ' The packet screen is opened through its menu caption, as a user would. It stays open
            ' after the main window is disposed, which is why it is then found in OpenForms.
            frm.mnuBSKT.DropDownItems.Cast(Of ToolStripItem).First(Function(x) x.Text = "TỔ CHỨC THI BỔ SUNG KIẾN THỨC - ĐÓNG TÚI").PerformClick()
        End Using
        Dim f = Application.OpenForms.OfType(Of frmESS_ToChucThiDongTui_BSKT).Single()
        f.cmbID_he.SelectedValue = 2
        Pump()
        Return f
    End Function

    Private Shared Function Tui() As String
        ' The output has one "candidate:packet:code" item per detail row. A NULL prints as empty,
        ' so an unpacked candidate reads "1::".
        Return String.Join(",", Q("SELECT ID_thi_sinh, Tui_so, So_phach FROM BSKT_ToChucThiChiTiet ORDER BY ID_thi_sinh").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)))
    End Function

    <Fact>
    Public Sub DongTui_Job1_ExamsRoomsCandidatesOfTickedRooms_TickAll()
        Dim f = MoDongTui()
        Assert.Equal("1:KTH:Kinh tế học:1:Tự luận", String.Join(";", CType(f.grvDanhSach.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) r("STT") & ":" & r("Ky_hieu") & ":" & r("Ten_mon") & ":" & r("Dot_thi") & ":" & r("Ten_hinh_thuc"))))
        Assert.Equal("P 1:P101:2,P 2:P202:1", String.Join(",", Enumerable.Range(0, 2).Select(Function(i) f.grvDanhSachPhong.GetRowCellValue(i, "Ten_phong") & ":" & f.grvDanhSachPhong.GetRowCellValue(i, "So_phong") & ":" & f.grvDanhSachPhong.GetRowCellValue(i, "So_sv_da_chia"))))
        ' Candidates stay hidden until a room is ticked; ticking P 2 alone shows only candidate 3.
        Assert.Equal(0, f.grvDanhSachChiTiet.RowCount)
        f.grvDanhSachPhong.SetRowCellValue(1, "Chon", True)
        Assert.Equal("HS03:Hoàng Văn Em:Quản trị kinh doanh:P 2:BS-3", String.Join(":", {"Ma_ho_so", "Ho_ten", "Chuyen_nganh", "Ten_phong", "So_bao_danh"}.Select(Function(c) f.grvDanhSachChiTiet.GetRowCellValue(0, c))))
        Assert.Equal("Tổng số SV: 1", f.labelTong_sv.Text)
        f.chkChonTatCaPhong.Checked = True
        f.chkChonTatCaSinhVien.Checked = True
        Assert.Equal("HS01,HS02,HS03", Cot(f.grvDanhSachChiTiet, "Ma_ho_so"))
        Assert.Equal("True,True,True", Cot(f.grvDanhSachChiTiet, "Chon"))
        Assert.Equal("Tổng số SV: 3", f.labelTong_sv.Text)
        f.chkChonTatCaMon.Checked = True
        Assert.Equal("True", Cot(f.grvDanhSach, "Chon"))
        ' With no packets yet, the packet box offers 1.
        Assert.Equal("1", f.cmbTui_thi.Text)
        ' Exam round index 1 has no exams, so every list and the total empty.
        f.cmbDot_thi.SelectedIndex = 1
        Assert.Equal(0, f.grvDanhSach.RowCount)
        Assert.Equal("Tổng số SV: 0", f.labelTong_sv.Text)
    End Sub

    <Fact>
    Public Sub DongTui_Job2_PackTicked_CodesRunOnFromTheExamsHighest()
        Dim f = MoDongTui()
        ' Candidate 3 is pre-packed as packet 5, code 041. The packet box then offers that packet
        ' and the next one, 5 and 6.
        Connect.Execute("UPDATE BSKT_ToChucThiChiTiet SET Tui_so = 5, So_phach = '041' WHERE ID_thi_sinh = 3")
        f.chkChonTatCaPhong.Checked = True
        Assert.Equal({"5", "6"}, f.cmbTui_thi.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray())
        f.cmdDong_tui.PerformClick()
        Assert.Contains("Chưa chọn thí sinh nào", mMessages)
        f.grvDanhSachChiTiet.SetRowCellValue(0, "Chon", True)
        f.grvDanhSachChiTiet.SetRowCellValue(1, "Chon", True)
        ' Packet 2 is typed in. The new codes run on from the exam's highest, 041, giving 042 and
        ' 043. The box then moves to 6, one past the highest packet.
        f.cmbTui_thi.Text = "2"
        f.cmdDong_tui.PerformClick()
        Assert.Equal("1:2:042,2:2:043,3:5:041", Tui())
        Assert.Equal("042,043,041", Cot(f.grvDanhSachChiTiet, "So_phach"))
        Assert.Equal("6", f.cmbTui_thi.Text)
    End Sub

    <Fact>
    Public Sub DongTui_Job3_PackAQuantityPerTickedRoom_ThroughTheRoomsDialog()
        Dim f = MoDongTui()
        f.cmdDongTuiTheoSoLuongPhong.PerformClick()
        Assert.Contains("Chưa chọn phòng nào", mMessages)
        ' Candidate 1 is pre-packed, so P 1 has one unpacked candidate left.
        Connect.Execute("UPDATE BSKT_ToChucThiChiTiet SET Tui_so = 1, So_phach = '001' WHERE ID_thi_sinh = 1")
        f.chkChonTatCaPhong.Checked = True
        OnDialog(Of frmESS_ChonPhong_DongTui)(
            Sub(d)
                Assert.Equal("P 1,P 2", Cot(d.grvDanhSach, "Ten_phong"))
                ' Saving with only P 1's quantity filled raises the missing-quantity warning. The
                ' dialog stays open until P 2 is given 5, more than its single candidate, and P 2
                ' then gives what it has.
                d.grvDanhSach.SetRowCellValue(0, "So_luong", 1)
                d.cmdSave.PerformClick()
                d.grvDanhSach.SetRowCellValue(1, "So_luong", 5)
                d.cmdSave.PerformClick()
            End Sub)
        f.cmdDongTuiTheoSoLuongPhong.PerformClick()
        ' P 1 gives its one unpacked candidate (2), P 2 all it has (3), into the next packet.
        Assert.Contains("Vui lòng nhập đầy đủ số lượng", mMessages)
        Assert.Equal("1:1:001,2:2:002,3:2:003", Tui())
    End Sub

    <Fact>
    Public Sub DongTui_Job4_DeleteAPacketAfterYes_ThenTheRoomScreenWithdraws()
        Dim f = MoDongTui()
        f.chkChonTatCaPhong.Checked = True
        f.chkChonTatCaSinhVien.Checked = True
        f.cmdDong_tui.PerformClick()
        ' The room screen opened by MoDongTui is still open, and packing now blocks its
        ' withdrawal.
        Dim p = Application.OpenForms.OfType(Of frmESS_ToChucThi_PhanPhong_BSKT).Single()
        p.btnThuHoiLaiToChucThi.PerformClick()
        Pump()
        Assert.Contains(mMessages, Function(m) m.StartsWith("Môn Kinh tế học đã đóng túi lập phách"))
        f.cmbTui_thi.Text = "1"
        ' The delete question is answered No, then Yes, through mAnswer. It is asked both times,
        ' but only the Yes clears the packet numbers and codes.
        mAnswer = MsgBoxResult.No
        f.cmdXoaDongTui.PerformClick()
        Assert.Equal("1:1:001,2:1:002,3:1:003", Tui())
        mAnswer = MsgBoxResult.Yes
        f.cmdXoaDongTui.PerformClick()
        Assert.Equal(2, mMessages.Where(Function(m) m = "Xóa túi thi số 1?").Count)
        Assert.Equal("1::,2::,3::", Tui())
        Assert.Equal(",,", Cot(f.grvDanhSachChiTiet, "Tui_so"))
        ' With no packet left, the withdrawal goes through.
        p.btnThuHoiLaiToChucThi.PerformClick()
        Pump()
        Assert.Equal(0, Q("SELECT COUNT(*) FROM BSKT_ToChucThi").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DongTui_Job5_PrintThePacketsMarkSheetAndSbdTable()
        Dim f = MoDongTui()
        f.chkChonTatCaPhong.Checked = True
        f.chkChonTatCaSinhVien.Checked = True
        f.cmdDong_tui.PerformClick()
        f.cmbTui_thi.Text = "1"
        f.cmdPrint_PhieuChamThi_SoPhach.PerformClick()
        Dim rpt = Previews().Single()
        ' Three codes in two halves: 001, 002 on the left, 003 on the right.
        Assert.Equal("1:001:3:003,2:002::", String.Join(",", ReportRows(rpt).Rows.Cast(Of DataRow).Select(Function(r) r("P11") & ":" & r("P12") & ":" & r("P21") & ":" & r("P22"))))
        Assert.Equal("Túi số: 1", CType(Member(rpt, "Tieu_de2"), DevExpress.XtraReports.UI.XRLabel).Text)
        f.cmdPrint_BangDoiChieuSBD_Phach.PerformClick()
        rpt = Previews().Single()
        ' Each full name is split into the words before the last (Ho_dem) and the last word (Ten).
        Assert.Equal("BS-1:001:Lê Văn:Cường,BS-2:002:Phạm Thị:Dung,BS-3:003:Hoàng Văn:Em", String.Join(",", ReportRows(rpt).Rows.Cast(Of DataRow).Select(Function(r) r("So_bao_danh") & ":" & r("So_phach") & ":" & r("Ho_dem") & ":" & r("Ten"))))
    End Sub

    ' ------------------------------------------------------------------ candidates and courses

    Private Shared Function Cot(dt As DataTable, col As String) As String
        ' Joins one column of a table, with NULL shown as empty text.
        Return String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r(col).ToString))
    End Function

    Private Shared Function Cot(grv As DevExpress.XtraGrid.Views.Grid.GridView, col As String) As String
        Return String.Join(",", Column(grv, col))
    End Function

    <Fact>
    Public Sub GanMon_Jobs_PickRound_FocusCandidate_AddAndRemoveCourses()
        Dim f As New frmESS_GanMonHocThiSinh_BSKT()
        f.Show()
        Pump()
        Dim trv = f.TreeView_TuyenSinh1.Controls.Find("trvTuyenSinh", True).OfType(Of TreeView).First()
        ' The first leaf of the tree is round 1, and picking it lists the round's eligible
        ' candidates.
        trv.SelectedNode = trv.Nodes(0).Nodes(0).Nodes(0)
        Pump()
        ' Candidate 4 is not eligible.
        Assert.Equal("HS01,HS02,HS03,HS05,HS06", Cot(f.grvDanhSachThiSinh, "Ma_ho_so"))
        f.grvDanhSachThiSinh.FocusedRowHandle = 0
        Pump()
        Assert.Equal("KTH,TCH", Cot(f.grvDanhSachMon, "Ky_hieu"))
        Assert.Equal(0, f.grvDanhSachMonChon.RowCount)
        ' Candidates 1 and 2 and subject TCH are ticked. TCH's credits, theory and practice (2,
        ' 30, 0) are copied from dmMonHoc into each new row, with the loaded user as creator.
        f.grvDanhSachThiSinh.SetRowCellValue(0, "Chon", True)
        f.grvDanhSachThiSinh.SetRowCellValue(1, "Chon", True)
        f.grvDanhSachMon.SetRowCellValue(1, "Chon", True)
        f.cmdThem.PerformClick()
        Pump()
        Assert.Contains("Thêm dữ liệu thành công", mMessages)
        Assert.Equal("1:2:2:30:0:admin,2:2:2:30:0:admin", String.Join(",", Q("SELECT * FROM BSKT_ThiSinhMonHoc ORDER BY ID_thi_sinh").Rows.Cast(Of DataRow).Select(Function(r) r("ID_thi_sinh") & ":" & r("ID_mon") & ":" & r("So_tin_chi") & ":" & r("Ly_thuyet") & ":" & r("Thuc_hanh") & ":" & r("UserCreate"))))
        ' For the focused candidate, an assigned subject moves from the available grid to the
        ' chosen one.
        Assert.Equal("KTH", Cot(f.grvDanhSachMon, "Ky_hieu"))
        Assert.Equal("TCH", Cot(f.grvDanhSachMonChon, "Ky_hieu"))
        ' Adding again skips the pairs already held.
        f.grvDanhSachMon.SetRowCellValue(0, "Chon", True)
        f.cmdThem.PerformClick()
        ' Two candidates times two subjects gives 4 rows.
        Assert.Equal(4, Q("SELECT COUNT(*) FROM BSKT_ThiSinhMonHoc").Rows(0)(0))
        ' Only candidate 1 stays ticked. By this point row 0 of the chosen grid is KTH, so
        ' deleting removes only candidate 1's KTH, as the remaining rows show.
        f.grvDanhSachThiSinh.SetRowCellValue(1, "Chon", False)
        f.grvDanhSachMonChon.SetRowCellValue(0, "Chon", True)
        f.cmdXoa.PerformClick()
        Pump()
        Assert.Contains("Xóa dữ liệu thành công", mMessages)
        Assert.Equal("1:2,2:1,2:2", String.Join(",", Q("SELECT * FROM BSKT_ThiSinhMonHoc ORDER BY ID_thi_sinh, ID_mon").Rows.Cast(Of DataRow).Select(Function(r) r("ID_thi_sinh") & ":" & r("ID_mon"))))
    End Sub

    <Fact>
    Public Sub GanMon_CandidateGridLiesRightOfTheRoundTree()
        Dim f = Open(New frmESS_GanMonHocThiSinh_BSKT())
        ' The grid's left edge must be at or right of the tree's right edge; the message prints
        ' both values.
        Assert.True(f.SplitContainerControl1.Left >= f.TreeView_TuyenSinh1.Right, f.SplitContainerControl1.Left & " < " & f.TreeView_TuyenSinh1.Right)
    End Sub

    <Fact>
    Public Sub ThemSinhVien_Jobs_PickClass_MoveBothWays_SaveSortedByRecordCode()
        ' Candidate 1 is renamed HS09 so that sorting by record code puts it last, apart from id
        ' order.
        Connect.Execute("UPDATE TS_HoSoThiSinh SET Ma_ho_so = 'HS09' WHERE ID_thi_sinh = 1")
        Dim daChon As New DataTable
        daChon.Columns.Add("ID_thi_sinh", GetType(Integer))
        ' Candidate 2 is passed in as already chosen, so the list leaves it out.
        daChon.Rows.Add(2)
        Dim f As New frmESS_ToChucThi_BSKT_ThemSinhVien(1, 1, daChon.DefaultView)
        f.Show()
        Pump()
        f.trvLop.cmbID_dot_tuyen.SelectedValue = 1
        Pump()
        f.trvLop.trvLop.SelectedNode = f.trvLop.trvLop.Nodes(1).Nodes(0)
        Pump()
        Assert.Equal(0, f.grvDanhSach.RowCount)
        f.trvLop.trvLop.SelectedNode = f.trvLop.trvLop.Nodes(0).Nodes(0)
        Pump()
        ' Class L1 holds 1-4; 2 is already chosen by the caller.
        Assert.Equal("HS03,HS04,HS09", Cot(f.grvDanhSach, "Ma_ho_so"))
        Assert.Equal("TỔNG SỐ SINH VIÊN: 3", f.grvDanhSach.ViewCaption)
        ' The first add has nothing ticked and warns. With optAll set, the second add moves all
        ' three.
        f.cmdAdd.PerformClick()
        f.optAll.Checked = True
        f.cmdAdd.PerformClick()
        Assert.Equal(0, f.grvDanhSach.RowCount)
        Assert.Equal(3, f.grvDanhSachChon.RowCount)
        ' Ticking all and then unticking leaves nothing ticked, so the first remove warns. The
        ' later assertions show that the row ticked at index 2 is HS04.
        f.chkAll2.Checked = True
        f.chkAll2.Checked = False
        f.cmdRemove.PerformClick()
        f.grvDanhSachChon.SetRowCellValue(2, "Chon", True)
        f.cmdRemove.PerformClick()
        ' Only these two warnings appear in the whole test, each ending with a space.
        Assert.Equal({"Bạn hãy chọn sinh viên để thêm ", "Bạn hãy chọn sinh viên để xoá "}, mMessages.ToArray())
        Assert.Equal("HS04", Cot(f.grvDanhSach, "Ma_ho_so"))
        f.cmdThemSV.PerformClick()
        ' Saving hands the chosen candidates back through Tag as a table sorted by record code.
        Assert.Equal("HS03,HS09", Cot(CType(f.Tag, DataTable), "Ma_ho_so"))
    End Sub

    <Fact>
    Public Sub ChonSinhVien_Jobs_FromTheMainWindowEntry_ListFilterTickReturn()
        ' Candidate 7 is added in major 1 without a class, and KTH is assigned to candidates 1, 5,
        ' 6 and 7.
        Connect.Execute("INSERT INTO TS_HoSoThiSinh (ID_thi_sinh, Ma_ho_so, Ho_ten, TS_DotTuyenSinh_ID) VALUES (7, 'HS07', N'Ngô Văn Khoa', 1);" &
                        "INSERT INTO TS_HoSoThiSinh_ChuyenNganh (ID_thi_sinh, ID_chuyen_nganh, KhongDu_DKDT) VALUES (7, 1, false);" &
                        "INSERT INTO BSKT_ThiSinhMonHoc (ID_thi_sinh, ID_mon) VALUES (1, 1), (5, 1), (6, 1), (7, 1)")
        Dim hoi = frmMain.AskNumber
        ' The class prompt answers 1 only when it lists class L1, and 0 otherwise. The original is
        ' restored in Finally so later tests see the usual prompt.
        frmMain.AskNumber = Function(prompt) If(prompt.Contains("1: Đợt 1 năm 2024 - Kinh tế học - L1"), 1, 0)
        Try
            ' Candidate 1 is already in class L1; the list opens on the class's major (QTKD).
            OnDialog(Of frmESS_ChonSinhVienThuocMonBSKT)(
                Sub(d)
                    Assert.Equal("THÊM SINH VIÊN CHO LỚP BỔ SUNG KIẾN THỨC: L1", d.lblHeader.Text)
                    Assert.Equal("HS07", Cot(d.grvDanhSach, "Ma_ho_so"))
                    ' With the same-major filter off, candidates of major 2 appear as well.
                    ' Candidate 1 stays out because class L1 already holds it.
                    d.chkDungNganh.Checked = False
                    Assert.Equal("HS05,HS06,HS07", Cot(d.grvDanhSach, "Ma_ho_so"))
                    d.chkChon.Checked = True
                    ' After ticking all, row 1 (HS06) is unticked, so HS05 and HS07 are added.
                    d.grvDanhSach.SetRowCellValue(1, "Chon", False)
                    d.cmdADD.PerformClick()
                End Sub)
            Using frm As New frmMain()
                frm.mnuBSKT.DropDownItems.Cast(Of ToolStripItem).First(Function(x) x.Text = "CHỌN THÍ SINH THUỘC HỌC MÔN HỌC BỔ SUNG KIẾN THỨC").PerformClick()
            End Using
            Assert.Equal("Đã chọn 2 thí sinh:" & vbCrLf & "HS05 - Đỗ Văn Hùng" & vbCrLf & "HS07 - Ngô Văn Khoa", mMessages.Last())
            ' The other dialog's entry: pick class L1, move one candidate, save.
            OnDialog(Of frmESS_ToChucThi_BSKT_ThemSinhVien)(
                Sub(d)
                    d.trvLop.trvLop.SelectedNode = d.trvLop.trvLop.Nodes(0).Nodes(0)
                    Pump()
                    ' Row 0 of class L1 is HS01, which becomes the only one chosen.
                    d.grvDanhSach.SetRowCellValue(0, "Chon", True)
                    d.cmdAdd.PerformClick()
                    d.cmdThemSV.PerformClick()
                End Sub)
            Using frm As New frmMain()
                frm.mnuBSKT.DropDownItems.Cast(Of ToolStripItem).First(Function(x) x.Text = "CHỌN SINH VIÊN LỚP BỔ SUNG KIẾN THỨC CHO KỲ THI").PerformClick()
            End Using
            Assert.Equal("Đã chọn 1 thí sinh:" & vbCrLf & "HS01 - Lê Văn Cường", mMessages.Last())
        Finally
            frmMain.AskNumber = hoi
        End Try
    End Sub

    ' ------------------------------------------------------------------ look-up cells

    <Fact>
    Public Sub RoomDialog_LocationCell_DropsDownRooms_ChoiceWritesKey()
        Dim f = MoPhanPhong()
        Dim shown = "", items = ""
        OnDialog(Of frmESS_ToChucThi_XetTuyen_ChonPhong)(
            Sub(d)
                ' The grid's DataGridView is found by type, and its location cell GridColumn3
                ' shows the placeholder text until a room is chosen.
                Dim g = d.grcDanhSach.Controls.OfType(Of DataGridView).First()
                g.CurrentCell = g.Rows(0).Cells("GridColumn3")
                shown = g.CurrentCell.FormattedValue
                g.BeginEdit(True)
                ' If the editing control is not a combo box, items stays empty and the assertion
                ' on the list fails.
                Dim cmb = TryCast(g.EditingControl, ComboBox)
                If cmb IsNot Nothing Then
                    items = String.Join(",", cmb.Items.Cast(Of DataRowView).Select(Function(r) cmb.GetItemText(r)))
                    ' Index 1 is P202, so key 2 goes into the row's location.
                    cmb.SelectedIndex = 1
                End If
                g.EndEdit()
                d.cmdChon.PerformClick()
                ' The dialog is closed by hand only if accepting left it open.
                If d.Visible Then d.Close()
            End Sub)
        f.btnChiaPhongTheoTichPhong.PerformClick()
        Pump()
        Assert.Equal("[Chọn địa điểm thi]", shown)
        Assert.Equal("P101,P202", items)
        ' No maximum was typed, so a single room holds all three KTH candidates at location 2.
        Assert.Equal("P 1:3:2", String.Join(";", PhongCua(1).Rows.Cast(Of DataRow).Select(Function(r) r("Ten_phong") & ":" & r("Si_so") & ":" & r("ID_phong"))))
    End Sub
End Class
