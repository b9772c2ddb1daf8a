' Runs the timetable screen for one enrollment round: the user picks a year, then a round, and the
' grid shows that round's scheduled sessions, optionally filtered by major. Choosing a year loads
' the rounds into luDot. Choosing a round calls FillTuanThu, which reads the round's year-plan id,
' date range and week bounds and finds the week containing today. LoadData then builds bllTKB for
' that round and week, and ReloadSource fills the grid from it. The mLoader flag keeps the combo
' handlers from re-entering while they change data sources. The manual list scheduler and the
' whole-school print reuse the same round and week state, and grid events merge cells and tint
' rows.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Runtime.InteropServices
Imports ESS
Imports ESS.Bussines
Imports ESS.Utils
Imports ESSConnect

Public Class frmXepThoiKhoaBieu
    ''' <summary>
    ''' Schedule business object for the current round and week. LoadData replaces it, ReloadSource
    ''' does nothing while it is Nothing, and btnLuu saves through it.
    ''' </summary>
    Dim bllTKB As ThoiKhoaBieu_OISP
    Dim Nam_hoc As Integer
    ''' <summary>
    ''' Stays 0 until a round is picked in luDot, so a reload before that builds bllTKB for round 0.
    ''' </summary>
    Dim ID_dot_tuyen As Integer = 0
    ''' <summary>
    ''' Week number of the plan week containing today, set by FillTuanThu; 0 when no week row
    ''' contains today.
    ''' </summary>
    Dim Tuan_thu As Integer
    ''' <summary>
    ''' Id of that same week row, or 0; GetTuanThu looks it up again when the manual scheduler
    ''' opens.
    ''' </summary>
    Dim mID_kh_tuan_curent As Integer
    Dim dtSouce As DataTable
    ''' <summary>
    ''' Year-plan id of the chosen round; FillTuanThu keeps the previous value when the round row is
    ''' not found.
    ''' </summary>
    Dim mID_kh As Integer
    ''' <summary>
    ''' Week rows of the current plan. GetTuanThu reads them, so FillTuanThu must have run before
    ''' GetTuanThu is called.
    ''' </summary>
    Dim mdtKeHoachTuan As DataTable
    ''' <summary>
    ''' Re-entry guard for the year and major handlers. It is False until the form finishes loading,
    ''' and each handler clears it while it works.
    ''' </summary>
    Dim mLoader As Boolean
    ''' <summary>
    ''' Smallest and largest Tuan_thu of the plan, taken from the round query and passed to the
    ''' scheduler as the term's week bounds.
    ''' </summary>
    Dim mTu_tuan As Integer
    Dim mDen_tuan As Integer
    Dim mdtDot As DataTable
    Dim mkhMonCT As KehoachMonChiTiet_BLL
    Dim mID_chuyen_nganh As Integer
    Dim mID_chuyen_nganhs As String = "-1"
    Dim mdtChuyen_nganh As DataTable
    Dim mNgay_bat_dau_dot As DateTime
    Dim mNgay_ket_thuc_dot As DateTime
    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        LoadData()
    End Sub
    ''' <summary>
    ''' Every reload replaces bllTKB with a new object for the current round and week, then
    ''' refreshes the grid. Any error becomes a message, and the wait form is closed in Finally
    ''' whether or not loading succeeded.
    ''' </summary>
    Private Sub LoadData()

        Try
            ' Assigning combo text to an Integer converts implicitly, so a non-numeric year throws
            ' and is reported by the Catch below.
            Nam_hoc = cmbNamHoc.Text
            SplashScreenManager.ShowForm(Me, GetType(waitForm), True, True, False)
            SplashScreenManager.Default.SetWaitFormDescription("Đang khởi tạo dữ liệu...")
            bllTKB = New ThoiKhoaBieu_OISP(ID_dot_tuyen, Tuan_thu)
            SplashScreenManager.Default.SetWaitFormDescription("Đang kiểm tra dữ liệu...")
            ' The descriptions are set back to back, so only this last text is visible while
            ' ReloadSource runs.
            SplashScreenManager.Default.SetWaitFormDescription("Đang hiển thị dữ liệu...")
            ReloadSource()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            SplashScreenManager.CloseForm(False)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the week row with the given id in mdtKeHoachTuan and returns its Tuan_thu, filling the
    ''' optional ByRef dates from Tu_ngay and Den_ngay. For example, a row with id 57 and Tuan_thu 5
    ''' gives 5 plus that week's two dates. When no row matches, it returns 0 and leaves the dates
    ''' unchanged.
    ''' </summary>
    Private Function GetTuanThu(ID_kh_tuan As Integer, Optional ByRef Ngay_bat_dau_tuan As Date = Nothing, Optional ByRef Ngay_ket_thuc_tuan As Date = Nothing) As Integer
        ' The id is quoted, and DataTable.Select converts the literal to the column type. The
        ' first match wins.
        Dim ar_tuan() As DataRow = mdtKeHoachTuan.Select("ID_kh_tuan='" & ID_kh_tuan & "'")
        If ar_tuan.Length > 0 Then
            Ngay_bat_dau_tuan = ar_tuan(0)("Tu_ngay")
            Ngay_ket_thuc_tuan = ar_tuan(0)("Den_ngay")
            Return ar_tuan(0)("Tuan_thu")
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Only two user names, compared in lower case, get the lock menu.
    ''' </summary>
    Private Sub frmXepThoiKhoaBieu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If gobjUser.UserName.ToLower = "sysowner" Or gobjUser.UserName.ToLower = "admin" Then
            mnKhoa.Enabled = True
        Else
            mnKhoa.Enabled = False
        End If

        FillComboNam(cmbNamHoc)

        FormatGridControl(grcDanhSach, Nothing)
        ' mLoader is still False while FillComboNam runs, so any selection event it raises is
        ' skipped. The explicit call below then loads the rounds for the initial year.
        mLoader = True
        cmbNamHoc_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub mnXepTuDongMonChung_Click(sender As Object, e As EventArgs) Handles mnXepTuDongMonChung.Click

    End Sub

    ''' <summary>
    ''' The major filter is "0" unless a major with a positive id is selected. Before bllTKB exists,
    ''' for example while combos are being filled, this exits without touching the grid.
    ''' </summary>
    Private Sub ReloadSource()

        If IsNothing(bllTKB) Then Exit Sub
        Dim ID_chuyen_nganhs As String = "0"
        If cmbID_chuyen_nganh.SelectedValue > 0 Then
            ID_chuyen_nganhs = cmbID_chuyen_nganh.SelectedValue
        End If
        dtSouce = bllTKB.LoadThoiKhoaBieu_List(ID_chuyen_nganhs)
        grcDanhSach.DataSource = dtSouce
    End Sub
    Private Sub btnThoat_Click(sender As Object, e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnLuu_Click(sender As Object, e As EventArgs) Handles btnLuu.Click

        ' Save errors are shown in a message; the wait form still closes.
        Try
            SplashScreenManager.ShowForm(Me, GetType(waitForm), True, True, False)
            SplashScreenManager.Default.SetWaitFormDescription("Đang lưu...")
            ' Saves with the trimmed year text, then rebuilds the grid from the same bllTKB so the
            ' saved state is shown.
            bllTKB.SaveChanges(cmbNamHoc.Text.Trim())
            ReloadSource()

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            SplashScreenManager.CloseForm(False)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the selected year's rounds, each joined to its year plan. Hien_thi shows the round
    ''' name with the plan's start and end dates in dd/mm/yyyy form (style 103). Tu_tuan and
    ''' Den_tuan are the plan's lowest and highest week numbers, and the plan dates come back as
    ''' Ngay_bat_dau_dot and Ngay_ket_thuc_dot for FillTuanThu.
    ''' </summary>
    Private Sub cmbNamHoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNamHoc.SelectedIndexChanged
        If mLoader Then
            mLoader = False
            Dim sSQL As String = String.Concat(" SELECT a.*, Ten_he, CONCAT(N'Đợt:', a.Ten_dot, N' Ngày:', CONVERT(NVARCHAR(10), b.Tu_ngay, 103), ' - ', CONVERT(NVARCHAR(10), b.Den_ngay, 103)) AS Hien_thi ",
                                               ", (SELECT MIN(Tuan_thu) FROM dbo.BSKT_KeHoachTuan WHERE ID_kh = b.ID_kh) Tu_tuan, ",
                                               "(SELECT Max(Tuan_thu) FROM dbo.BSKT_KeHoachTuan WHERE ID_kh = b.ID_kh) Den_tuan, b.ID_kh, b.Tu_ngay AS Ngay_bat_dau_dot , b.Den_ngay AS Ngay_ket_thuc_dot ",
                                               "FROM TS_DotTuyenSinh a JOIN   BSKT_KeHoachNam b ON A.ID_dot_tuyen = b.ID_dot_tuyen ",
                                               " JOIN dbo.dmHe c ON c.ID_he = A.ID_he WHERE a.Nam_tuyen_sinh = ", CInt(cmbNamHoc.SelectedValue),
                                               " ORDER BY a.ID_dot_tuyen")
            mdtDot = Connect.SelectTable(sSQL)
            ' Replacing the lookup's data source can raise events. mLoader stays False until after
            ' this line, so the year handler cannot re-enter.
            luDot.Properties.DataSource = mdtDot

            mLoader = True
        End If
    End Sub

    Private Sub FillTuanThu()
        ' Picks the chosen round's row by id and year and copies its plan id, dates and week
        ' bounds into the fields. When no row matches, the fields keep their previous values.
        Dim ar_dot() As DataRow = mdtDot.Select("ID_dot_tuyen='" & ID_dot_tuyen & "' AND Nam_tuyen_sinh = " & cmbNamHoc.Text)
        If ar_dot.Length > 0 Then
            mID_kh = ar_dot(0)("ID_kh")
            mNgay_bat_dau_dot = ar_dot(0)("Ngay_bat_dau_dot")
            mNgay_ket_thuc_dot = ar_dot(0)("Ngay_ket_thuc_dot")
            mTu_tuan = ar_dot(0)("Tu_tuan")
            mDen_tuan = ar_dot(0)("Den_tuan")
        End If
        Dim kht As New KeHoachTuan_BLL
        Dim dtKh As DataTable = kht.Load_KeHoachTuan_List(mID_kh)
        ' Reloads all week rows of the plan. GetTuanThu depends on this table.
        mdtKeHoachTuan = Connect.SelectTable("Select * FROM BSKT_KeHoachTuan WHERE ID_kh=" & mID_kh)
        Dim ID_kh_tuan_curent As Integer = 0
        ' Scans every week and keeps the last one whose range contains today. For example, with
        ' rows covering days 1–7 and 8–14, a today of day 10 selects the second row.
        For Each dr As DataRow In mdtKeHoachTuan.Rows
            ' Rows whose start or end is null or not a date are skipped, because IsDate is False
            ' for them.
            If IsDate(dr("Tu_ngay")) And IsDate(dr("Den_ngay")) Then
                ' Both ends are inclusive, and Now.Date drops the time of day so the comparison
                ' works on the last day.
                If dr("Tu_ngay") <= Now.Date And Now.Date <= dr("Den_ngay") Then
                    ID_kh_tuan_curent = dr("ID_kh_tuan")
                End If
            End If

        Next
        ' The week containing today is the week the list and the scheduler show.
        mID_kh_tuan_curent = ID_kh_tuan_curent
        Tuan_thu = GetTuanThu(ID_kh_tuan_curent)
    End Sub

    ''' <summary>
    ''' A new round resets the week state, creates the per-round subject-plan object, and refills
    ''' the major combo.
    ''' </summary>
    Private Sub luDot_EditValueChanged(sender As Object, e As EventArgs) Handles luDot.EditValueChanged
        Try
            ID_dot_tuyen = luDot.EditValue
            FillTuanThu()
            mkhMonCT = New KehoachMonChiTiet_BLL(ID_dot_tuyen)
            Dim mbllDanhMuc As New DanhMuc_Bussines
            ' The majors query has no round condition, so every round gets the same list of majors
            ' flagged isSauDaiHoc = 1.
            mdtChuyen_nganh = mbllDanhMuc.LoadDanhMuc("SELECT DISTINCT ID_chuyen_nganh, CONCAT(Chuyen_nganh,'-',Ma_chuyen_nganh) Chuyen_nganh FROM dbo.dmChuyenNganh WHERE isSauDaiHoc = 1 ")
            ' Refilling the combo can fire its change handler. That handler reaches ReloadSource,
            ' which exits while bllTKB is still Nothing.
            FillCombo(cmbID_chuyen_nganh, mdtChuyen_nganh)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsdKeHoachThiBoMon_Click(sender As Object, e As EventArgs) Handles tsdKeHoachThiBoMon.Click

    End Sub

    ''' <summary>
    ''' Opens the list-based manual scheduler for the current round and today's week. After the
    ''' dialog closes, it rebuilds the form's data with LoadData.
    ''' </summary>
    Private Sub btnXepList_Click(sender As Object, e As EventArgs) Handles btnXepList.Click
        Try
            SplashScreenManager.ShowWaitForm()
            Dim ID_sk As Integer = 0
            ' This local object hides the field, so the dialog works on its own instance and the
            ' form's bllTKB stays untouched until LoadData replaces it.
            Dim bllTKB As New ThoiKhoaBieu_OISP(ID_dot_tuyen, True)
            Dim frm As New frmXepLichThuCong_New_List(bllTKB, mdtChuyen_nganh, mkhMonCT, ID_sk, 0, 0, 0, 0, 0, "")
            frm.ID_dot_tuyen = ID_dot_tuyen
            frm.Nam_hoc = cmbNamHoc.Text
            Dim Ngay_bat_dau_tuan, Ngay_ket_thuc_tuan As Date
            ' The named ByRef arguments receive the current week's start and end dates. They stay
            ' at Date's default value when no week contains today.
            frm.Tuan_thu = GetTuanThu(ID_kh_tuan:=mID_kh_tuan_curent, Ngay_bat_dau_tuan:=Ngay_bat_dau_tuan, Ngay_ket_thuc_tuan:=Ngay_ket_thuc_tuan)
            frm.Tuan_bat_dau_ky = mTu_tuan
            frm.Tuan_ket_thuc_ky = mDen_tuan
            frm.Ngay_bat_dau_dot = mNgay_bat_dau_dot
            frm.Ngay_ket_thuc_dot = mNgay_ket_thuc_dot
            bllTKB.Ngay_bat_dau_tuan = Ngay_bat_dau_tuan
            bllTKB.Ngay_ket_thuc_tuan = Ngay_ket_thuc_tuan
            frm.ID_bms = mdlCommon.gobjUser.ID_Bomon.ToString()
            frm.ID_khoas = mdlCommon.gobjUser.ID_khoa.ToString()
            frm.Quyen = CheckQuyen(160157)
            ' The wait form is closed before the modal dialog opens so it does not stay on screen
            ' over the dialog. Finally closes it only if an earlier exception left it visible,
            ' which avoids closing it twice.
            SplashScreenManager.CloseWaitForm()
            frm.ShowDialog()
            LoadData()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            If SplashScreenManager.IsSplashFormVisible Then SplashScreenManager.CloseWaitForm()
        End Try
    End Sub

    Private Sub pritTKBAll_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub mnLichMoPhong_Click(sender As Object, e As EventArgs) Handles mnLichMoPhong.Click

    End Sub

    Private Sub printTheoBoMon_Click(sender As Object, e As EventArgs) Handles printTheoBoMon.Click

    End Sub

    Private Sub printTheoKhoa_Click(sender As Object, e As EventArgs) Handles printTheoNganh.Click

    End Sub


    ''' <summary>
    ''' Prints the timetable for the whole round, or for one major when one is selected. It widens
    ''' each session row into per-weekday period and room columns, numbers the classes, and passes
    ''' the rows with a built title to the report.
    ''' </summary>
    Private Sub printToanTruong_Click(sender As Object, e As EventArgs) Handles printToanTruong.Click
        Dim sSQL As String
        Dim dtSource As DataTable
        Try
            ' Each row is one scheduled session of a class that is not cancelled and has Thu >= 0
            ' and Tiet >= 0. Tiet is returned one-based as text, so a stored 2 prints as "3". When
            ' Tu_tuan > Den_tuan the range wraps, and So_tuan counts the round plan's weeks from
            ' Tu_tuan onward plus Den_tuan. The major filter wraps both sides in commas: with
            ' ID_chuyen_nganhs "3,12", ",3,12," matches '%,12,%' but not '%,2,%'.
            sSQL = " SELECT 0 AS TT, a.ID, a.ID_lop_bskt, " & vbNewLine &
"d.Ky_hieu, d.Ten_mon, ISNULL(e.Ma_cb,'') AS Ma_cb, ISNULL(e.Ho_ten,'') AS Ho_ten, ISNULL(dbo.getName(e.Ho_ten),'') As Ten, ISNULL(f.So_phong,'') AS So_phong,  " & vbNewLine &
"a.Thu,  CASE CONVERT(NVARCHAR(50),(a.Tiet +1)) WHEN '0' THEN '' ELSE CONVERT(NVARCHAR(50),(a.Tiet +1)) END AS Tiet,  " & vbNewLine &
"a.So_tiet, a.Tu_ngay, a.Den_ngay, a.Tu_tuan, a.Den_tuan, CONCAT(Convert(NVARCHAR(10), a.Tu_ngay, 103),'-',CONVERT(NVARCHAR(10),a.Den_ngay,103)) AS Thoi_gian,  " & vbNewLine &
"IIF(a.Tu_tuan > a.Den_tuan, (SELECT COUNT(*) FROM dbo.BSKT_KeHoachTuan aa JOIN dbo.BSKT_KeHoachNam bb ON aa.ID_kh = bb.ID_kh WHERE aa.Tuan_thu >= a.Tu_tuan AND aa.Tu_ngay >= A.Tu_ngay AND bb.ID_dot_tuyen = c.ID_dot_tuyen) + a.Den_tuan, a.Den_tuan - a.Tu_tuan + 1) AS So_tuan,b.Ten_lop_hp, " & vbNewLine &
"(SELECT COUNT(ID_thi_sinh) FROM dbo.BSKT_DanhSachLop WHERE ID_lop_bskt = b.ID_lop_bskt And Huy_dang_ky = 0 And Rut_bot_hoc_phan = 0) As So_sv, c.So_tin_chi, " & vbNewLine &
"CASE WHEN a.Thu < 0 THEN 999 ELSE a.Thu END AS [INDEX], " & vbNewLine &
"CONCAT(CONVERT(NVARCHAR(10), a.Tu_ngay, 103),'-',CONVERT(NVARCHAR(10),a.Den_ngay,103),'-',a.ID_lop_bskt) AS GroupThoiGian, dot.Ten_dot  " & vbNewLine &
"FROM dbo.BSKT_Sukiens a JOIN   " & vbNewLine &
"dbo.BSKT_Lop b ON b.ID_lop_bskt = a.ID_lop_bskt JOIN   " & vbNewLine &
"dbo.BSKT_Mon c ON c.ID_mon_bskt = b.ID_mon_bskt JOIN   " & vbNewLine &
"dmMonHoc d ON d.ID_mon = c.ID_mon LEFT JOIN   " & vbNewLine &
"PLAN_GiaoVien e ON e.ID_cb = a.ID_cb LEFT JOIN   " & vbNewLine &
"dmPhongHoc f ON f.ID_phong = a.ID_phong  " & vbNewLine &
"JOIN (SELECT MIN(Tu_ngay) Ngay_bat_dau, ID_lop_bskt FROM dbo.BSKT_Sukiens GROUP BY ID_lop_bskt) g ON g.ID_lop_bskt = A.ID_lop_bskt  " & vbNewLine &
"JOIN TS_DotTuyenSinh dot ON dot.ID_dot_tuyen = c.ID_dot_tuyen WHERE a.Thu >=0 And a.Tiet >=0 And b.Huy_lop = 0 " & vbNewLine &
"AND c.ID_dot_tuyen = " & CInt(luDot.EditValue) &
IIf(cmbID_chuyen_nganh.SelectedValue > 0, " AND ',' + b.ID_chuyen_nganhs + ',' LIKE  '%," & CInt(cmbID_chuyen_nganh.SelectedValue) & ",%'", "") & vbNewLine &
"ORDER BY  g.Ngay_bat_dau, d.Ten_mon, b.Ten_lop_hp, Tu_ngay"

            ' The result must contain ID_lop_bskt, So_tiet, Tiet, Thu and So_phong, because the
            ' loop below reads them by name.
            dtSource = Connect.SelectTable(sSQL)
            ' Adds fourteen columns, T0_Tiet and T0_Phong through T6_Tiet and T6_Phong, one pair
            ' per Thu value. A row's Thu must be 0–6 for the lookup below to find its column.
            For i As Integer = 0 To 6
                dtSource.Columns.Add("T" & i & "_Tiet")
                dtSource.Columns.Add("T" & i & "_Phong")
            Next
            ' TT counts changes of ID_lop_bskt between consecutive rows, so classes are numbered
            ' in query order. For example, ids 7, 7, 9, 7 give TT 1, 1, 2, 3. The value 0 marks
            ' "no class seen yet".
            Dim ID_lop_bskt As Integer = 0
            Dim count As Integer = 1
            For i As Integer = 0 To dtSource.Rows.Count - 1
                Dim drSource As DataRow = dtSource.Rows(i)
                If ID_lop_bskt = 0 Then
                    ID_lop_bskt = drSource("ID_lop_bskt")
                Else
                    If ID_lop_bskt <> drSource("ID_lop_bskt") Then
                        count += 1
                        ID_lop_bskt = drSource("ID_lop_bskt")
                    End If

                End If
                'Thêm tiết theo thứ
                drSource("TT") = count
                ' Tiet is already one-based text from the query, and the WHERE clause keeps stored
                ' values at 0 or more, so it is never the empty case and converts to an integer.
                Dim So_tiet As Integer = drSource("So_tiet")
                Dim Tiet As Integer = drSource("Tiet")
                Dim strTiet As String = ""
                ' Lists So_tiet consecutive periods starting at Tiet. For example, Tiet 3 with
                ' So_tiet 3 gives "3, 4, 5" once the trailing ", " is removed. So_tiet 0 leaves
                ' the text empty.
                For t As Integer = 0 To So_tiet - 1
                    strTiet &= Tiet & ", "
                    Tiet += 1
                Next
                If strTiet.Length > 0 Then
                    strTiet = strTiet.Substring(0, strTiet.Length - 2)
                End If
                ' Only the column pair for the row's own Thu is filled; the other six day pairs
                ' stay null for that row.
                drSource("T" & drSource("Thu") & "_Tiet") = strTiet
                drSource("T" & drSource("Thu") & "_Phong") = drSource("So_phong").ToString

            Next
            Dim Title As String = "THỜI KHÓA BIỂU BỔ SUNG KIẾN THỨC DÀNH CHO ỨNG VIÊN DỰ TUYỂN ĐÀO TẠO TRÌNH ĐỘ THẠC SĨ"
            ' The round name comes from the first row, because all rows share the one round
            ' filtered in the query.
            If dtSource.Rows.Count > 0 Then
                Title &= vbNewLine & dtSource.Rows(0)("Ten_dot")
            End If

            ' Adds the selected major's display text in upper case as a third title line.
            If cmbID_chuyen_nganh.SelectedValue > 0 Then
                Title &= vbNewLine & cmbID_chuyen_nganh.Text.ToUpper
            End If


            Dim rpt As New ESSReports.rptThoiKhoaBieuTheoLopBKST(dtSource, Title)
            PrintXtraReport(rpt, False)

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnPrintAllKy_Click(sender As Object, e As EventArgs) Handles btnPrintAllKy.Click

    End Sub


    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_chuyen_nganh.SelectedIndexChanged
        Try
            If mLoader Then
                mLoader = False
                mID_chuyen_nganh = IIf(IsNumeric(cmbID_chuyen_nganh.SelectedValue), cmbID_chuyen_nganh.SelectedValue, 0)
                mLoader = True
                ReloadSource()
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub frmXepThoiKhoaBieuTinChi_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                HandleCombo_Delkey(Me)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnChuanHoaBuoiHoc_Click(sender As Object, e As EventArgs) Handles mnChuanHoaBuoiHoc.Click

    End Sub

    Private Sub btnInTienDo_Click(sender As Object, e As EventArgs) Handles btnInTienDo.Click

    End Sub

    Private Sub btnTKBTuan_Click(sender As Object, e As EventArgs) Handles btnTKBTuan.Click

    End Sub

    Private Sub mnImportThoiKhoaBieu_Click(sender As Object, e As EventArgs) Handles mnImportThoiKhoaBieu.Click

    End Sub

    Private Sub mnDangKyTuDong_Click(sender As Object, e As EventArgs) Handles mnDangKyTuDong.Click

    End Sub

    ''' <summary>
    ''' Builds a marker string from the week table dt, whose rows have VALUE, NAME and SYS. For each
    ''' session in ar that has Tu_tuan, Den_tuan and Thu, every week whose VALUE lies in that range
    ''' gets SYS set to NAME. The exception is a week where a row of dtNgayNghi has the same
    ''' Tuan_thu and its comma list Thus contains the session's Thu. The result joins SYS in dt
    ''' order. Marks written to dt stay there, and any exception returns "".
    ''' </summary>
    Public Function GetListTuanCheNgayNghi(ar() As DataRow, dt As DataTable, dtNgayNghi As DataTable) As String
        Try
            For i As Integer = 0 To ar.Length - 1
                If ar(i)("Tu_tuan").ToString <> "" And ar(i)("Den_tuan").ToString <> "" And ar(i)("Thu").ToString <> "" Then
                    For j As Integer = 0 To dt.Rows.Count - 1
                        ' For example, a session covering weeks 2–4 on Thu 3, with a row for week
                        ' 3 whose Thus is "3,5", marks weeks 2 and 4 only.
                        If dt.Rows(j)("VALUE") >= CInt(ar(i)("Tu_tuan")) And dt.Rows(j)("VALUE") <= CInt(ar(i)("Den_tuan")) Then
                            For k As Integer = 0 To dtNgayNghi.Rows.Count - 1
                                ' Split(",") compares whole pieces, so a list written with spaces,
                                ' such as "3, 5", does not match "5".
                                If dtNgayNghi.Rows(k)("Thus").ToString.Split(",").Contains(ar(i)("Thu").ToString) And dt.Rows(j)("VALUE") = dtNgayNghi.Rows(k)("Tuan_thu") Then
                                    ' Skips only this week for this session; the loop continues
                                    ' with the next week row.
                                    GoTo CONTINUE_FOR_J
                                End If
                            Next
                            dt.Rows(j)("SYS") = dt.Rows(j)("NAME")
                        End If
CONTINUE_FOR_J:
                    Next
                End If
            Next
            Dim strTuan As String = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                strTuan &= dt.Rows(i)("SYS")
            Next
            Return strTuan
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Marks every period row whose VALUE lies from Tiet to Tiet + So_tiet − 1 for each session
    ''' that has both values. For example, Tiet 2 with So_tiet 3 marks VALUE 2, 3 and 4. The result
    ''' joins SYS in dt order, and dt keeps the marks.
    ''' </summary>
    Public Function GetListTietCheNgayNghi(ar() As DataRow, dt As DataTable, dtNgayNghi As DataTable) As String
        Try
            For i As Integer = 0 To ar.Length - 1
                If ar(i)("So_tiet").ToString <> "" And ar(i)("Tiet").ToString <> "" Then
                    For j As Integer = 0 To dt.Rows.Count - 1
                        If dt.Rows(j)("VALUE") >= CInt(ar(i)("Tiet")) And dt.Rows(j)("VALUE") <= (CInt(ar(i)("Tiet")) + CInt(ar(i)("So_tiet")) - 1) Then
                            dt.Rows(j)("SYS") = dt.Rows(j)("NAME")
                        End If
                    Next
                End If
            Next
            Dim strTiet As String = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                strTiet &= dt.Rows(i)("SYS")
            Next
            Return strTiet
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Uses the same period range rule as the function above, so Tiet 5 with So_tiet 2 marks VALUE
    ''' 5 and 6. It returns "" on any exception.
    ''' </summary>
    Public Function GetListTiet(ar() As DataRow, dt As DataTable) As String
        Try
            For i As Integer = 0 To ar.Length - 1
                If ar(i)("So_tiet").ToString <> "" And ar(i)("Tiet").ToString <> "" Then
                    For j As Integer = 0 To dt.Rows.Count - 1
                        If dt.Rows(j)("VALUE") >= CInt(ar(i)("Tiet")) And dt.Rows(j)("VALUE") <= (CInt(ar(i)("Tiet")) + CInt(ar(i)("So_tiet")) - 1) Then
                            dt.Rows(j)("SYS") = dt.Rows(j)("NAME")
                        End If
                    Next
                End If
            Next
            Dim strTiet As String = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                strTiet &= dt.Rows(i)("SYS")
            Next
            Return strTiet
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Marks week rows whose VALUE lies from Tu_tuan to Den_tuan inclusive. When Tu_tuan is greater
    ''' than Den_tuan, no week satisfies both bounds, so that session marks nothing.
    ''' </summary>
    Public Function GetListTuan(ar() As DataRow, dt As DataTable) As String
        Try
            For i As Integer = 0 To ar.Length - 1
                If ar(i)("Tu_tuan").ToString <> "" And ar(i)("Den_tuan").ToString <> "" Then
                    For j As Integer = 0 To dt.Rows.Count - 1
                        If dt.Rows(j)("VALUE") >= CInt(ar(i)("Tu_tuan")) And dt.Rows(j)("VALUE") <= CInt(ar(i)("Den_tuan")) Then
                            dt.Rows(j)("SYS") = dt.Rows(j)("NAME")
                        End If
                    Next
                End If
            Next
            Dim strTuan As String = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                strTuan &= dt.Rows(i)("SYS")
            Next
            Return strTuan
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Joins NAME from every row, ignoring SYS, which gives the unmarked full string that the
    ''' marker functions are measured against.
    ''' </summary>
    Public Function GetChuoi(dt As DataTable) As String
        Try
            Dim strTuan As String = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                strTuan &= dt.Rows(i)("NAME")
            Next
            Return strTuan
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub btnInTheoGiaoVien_Click(sender As Object, e As EventArgs) Handles btnInTheoGiaoVien.Click

    End Sub

    Private Sub btnInTkbTheoNgay_Click(sender As Object, e As EventArgs) Handles btnInTkbTheoNgay.Click

    End Sub

    Private Sub btnInTheoPhong_Click(sender As Object, e As EventArgs) Handles btnInTheoPhong.Click

    End Sub

    Private Sub mnKiemTraLichBanPhong_Click(sender As Object, e As EventArgs) Handles mnKiemTraLichBanPhong.Click

    End Sub

    Private Sub mnKiemTraLichTrung_Click(sender As Object, e As EventArgs) Handles mnKiemTraLichTrung.Click

    End Sub

    Private Sub btnInLichTuNgayDenNgay_Click(sender As Object, e As EventArgs) Handles btnInLichTuNgayDenNgay.Click

    End Sub

    Private Sub btnImportDangKyExcel_Click(sender As Object, e As EventArgs) Handles btnImportDangKyExcel.Click

    End Sub

    ''' <summary>
    ''' Merges adjacent cells only when they belong to the same class. Each further column also
    ''' requires every earlier key to match: Thoi_gian adds the time span, Thu adds the weekday,
    ''' Tiet adds the period, and Phong and Ho_ten add their own value. A cell therefore never
    ''' merges across a break in an earlier key. Columns not named here keep the grid's default
    ''' merging.
    ''' </summary>
    Private Sub grvDanhSach_CellMerge(sender As Object, e As CellMergeEventArgs) Handles grvDanhSach.CellMerge
        If "Ten_mon,Ten_lop_bskt,So_tin_chi".Split(",").Contains(e.Column.FieldName) Then
            Dim view As GridView = CType(sender, GridView)
            Dim ID_mon1 As String = CStr(view.GetRowCellValue(e.RowHandle1, "ID_lop_bskt"))
            Dim ID_mon2 As String = CStr(view.GetRowCellValue(e.RowHandle2, "ID_lop_bskt"))
            e.Merge = (ID_mon1 = ID_mon2)
            e.Handled = True
        End If

        If e.Column.FieldName = "Thoi_gian" Then
            Dim view As GridView = CType(sender, GridView)
            Dim sID As String = CStr(view.GetRowCellValue(e.RowHandle1, "ID_lop_bskt"))
            Dim sID2 As String = CStr(view.GetRowCellValue(e.RowHandle2, "ID_lop_bskt"))
            Dim ID_mon1 As String = CStr(view.GetRowCellValue(e.RowHandle1, "Thoi_gian"))
            Dim ID_mon2 As String = CStr(view.GetRowCellValue(e.RowHandle2, "Thoi_gian"))
            e.Merge = (sID = sID2 And ID_mon1 = ID_mon2)
            e.Handled = True
        End If

        If e.Column.FieldName = "Thu" Then
            Dim view As GridView = CType(sender, GridView)
            Dim sID As String = CStr(view.GetRowCellValue(e.RowHandle1, "ID_lop_bskt"))
            Dim sID2 As String = CStr(view.GetRowCellValue(e.RowHandle2, "ID_lop_bskt"))
            Dim ID_mon1 As String = CStr(view.GetRowCellValue(e.RowHandle1, "Thoi_gian"))
            Dim ID_mon2 As String = CStr(view.GetRowCellValue(e.RowHandle2, "Thoi_gian"))
            Dim Thu1 As String = view.GetRowCellValue(e.RowHandle1, "Thu").ToString
            Dim Thu2 As String = view.GetRowCellValue(e.RowHandle2, "Thu").ToString
            e.Merge = (sID = sID2 And ID_mon1 = ID_mon2 And Thu1 = Thu2)
            e.Handled = True
        End If
        'Tiet
        If e.Column.FieldName = "Tiet" Then
            Dim view As GridView = CType(sender, GridView)
            Dim sID As String = CStr(view.GetRowCellValue(e.RowHandle1, "ID_lop_bskt"))
            Dim sID2 As String = CStr(view.GetRowCellValue(e.RowHandle2, "ID_lop_bskt"))
            Dim Time1 As String = view.GetRowCellValue(e.RowHandle1, "Thoi_gian").ToString
            Dim Time2 As String = view.GetRowCellValue(e.RowHandle2, "Thoi_gian").ToString
            Dim Thu1 As String = view.GetRowCellValue(e.RowHandle1, "Thu").ToString
            Dim Thu2 As String = view.GetRowCellValue(e.RowHandle2, "Thu").ToString
            Dim Tiet1 As String = view.GetRowCellValue(e.RowHandle1, "Tiet").ToString
            Dim Tiet2 As String = view.GetRowCellValue(e.RowHandle2, "Tiet").ToString
            e.Merge = (sID = sID2 And Time1 = Time2 And Thu1 = Thu2 And Tiet1 = Tiet2)
            e.Handled = True
        End If
        If e.Column.FieldName = "Phong" Then
            Dim view As GridView = CType(sender, GridView)
            Dim sID As String = CStr(view.GetRowCellValue(e.RowHandle1, "ID_lop_bskt"))
            Dim sID2 As String = CStr(view.GetRowCellValue(e.RowHandle2, "ID_lop_bskt"))
            Dim Time1 As String = view.GetRowCellValue(e.RowHandle1, "Thoi_gian").ToString
            Dim Time2 As String = view.GetRowCellValue(e.RowHandle2, "Thoi_gian").ToString
            Dim Thu1 As String = view.GetRowCellValue(e.RowHandle1, "Thu").ToString
            Dim Thu2 As String = view.GetRowCellValue(e.RowHandle2, "Thu").ToString
            Dim Tiet1 As String = view.GetRowCellValue(e.RowHandle1, "Tiet").ToString
            Dim Tiet2 As String = view.GetRowCellValue(e.RowHandle2, "Tiet").ToString
            Dim Phong1 As String = view.GetRowCellValue(e.RowHandle1, "Phong").ToString
            Dim Phong2 As String = view.GetRowCellValue(e.RowHandle2, "Phong").ToString
            e.Merge = (sID = sID2 And Time1 = Time2 And Thu1 = Thu2 And Tiet1 = Tiet2 And Phong1 = Phong2)
            e.Handled = True
        End If
        If e.Column.FieldName = "Ho_ten" Then
            Dim view As GridView = CType(sender, GridView)
            Dim sID As String = CStr(view.GetRowCellValue(e.RowHandle1, "ID_lop_bskt"))
            Dim sID2 As String = CStr(view.GetRowCellValue(e.RowHandle2, "ID_lop_bskt"))
            Dim Time1 As String = view.GetRowCellValue(e.RowHandle1, "Thoi_gian").ToString
            Dim Time2 As String = view.GetRowCellValue(e.RowHandle2, "Thoi_gian").ToString
            Dim Thu1 As String = view.GetRowCellValue(e.RowHandle1, "Thu").ToString
            Dim Thu2 As String = view.GetRowCellValue(e.RowHandle2, "Thu").ToString
            Dim Tiet1 As String = view.GetRowCellValue(e.RowHandle1, "Tiet").ToString
            Dim Tiet2 As String = view.GetRowCellValue(e.RowHandle2, "Tiet").ToString
            Dim Ho_ten1 As String = view.GetRowCellValue(e.RowHandle1, "Ho_ten").ToString
            Dim Ho_ten2 As String = view.GetRowCellValue(e.RowHandle2, "Ho_ten").ToString
            e.Merge = (sID = sID2 And Time1 = Time2 And Thu1 = Thu2 And Tiet1 = Tiet2 And Ho_ten1 = Ho_ten2)
            e.Handled = True
        End If

    End Sub

    Private Sub grvDanhSach_RowStyle(sender As Object, e As RowStyleEventArgs) Handles grvDanhSach.RowStyle
        Dim View As GridView = CType(sender, GridView)
        ' Negative handles, such as group rows, are not data rows and have no STT value to read.
        If (e.RowHandle < 0) Then Exit Sub
        Dim stt As Integer = View.GetRowCellValue(e.RowHandle, "STT")
        ' Rows with an odd STT get a light blue background, and HighPriority makes this row
        ' appearance take precedence over the other appearances.
        If stt Mod 2 <> 0 Then
            e.Appearance.BackColor = Color.FromArgb(217, 232, 247)
            e.HighPriority = True

        End If
    End Sub
End Class
