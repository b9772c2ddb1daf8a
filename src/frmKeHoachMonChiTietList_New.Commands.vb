Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports ESS.Bussines

' Members of the course-plan screen that the other files call and none holds (FormatGridView, the system
' filter, mID_chuyen_nganh), and the handlers of its commands that had no code.
Partial Public Class frmKeHoachMonChiTietList_New
    Inherits System.Windows.Forms.Form

    ''' <summary>The major chosen when the plan was opened (0: every major).</summary>
    Private mID_chuyen_nganh As Integer = 0

    ''' <summary>
    ''' Lays the plan out in the banded grid: the course band, the class counts, teacher and room, then one
    ''' column "T.&lt;ID_kh_tuan&gt;" per week of the plan (captioned with the week number and its first day),
    ''' and binds dt.
    ''' </summary>
    Private Sub FormatGridView(ByVal dt As DataTable)
        grvDanhSach.Bands.Clear()
        grvDanhSach.Columns.Clear()
        grvDanhSach.GroupSummary.Clear()
        Dim bMon As GridBand = CreatGridBand("Học phần")
        grvDanhSach.Bands.Add(bMon)
        CreateGridColumn("Chuyên ngành", "Chuyen_nganh", grvDanhSach, bMon, HorzAlignment.Near, False).Width = 160
        CreateGridColumn("Mã HP", "Ky_hieu", grvDanhSach, bMon, HorzAlignment.Center, False).Width = 70
        CreateGridColumn("Tên học phần", "Ten_mon", grvDanhSach, bMon, HorzAlignment.Near, False).Width = 200
        CreateGridColumn("Số TC", "So_hoc_trinh", grvDanhSach, bMon).Width = 45
        CreateGridColumn("Số HV", "Si_so", grvDanhSach, bMon).Width = 45
        Dim bLop As GridBand = CreatGridBand("Số lớp")
        grvDanhSach.Bands.Add(bLop)
        CreateGridColumn("LT", "So_lop_LT", grvDanhSach, bLop).Width = 40
        CreateGridColumn("Nhóm TH", "So_top", grvDanhSach, bLop).Width = 50
        Dim bGV As GridBand = CreatGridBand("Giảng dạy")
        grvDanhSach.Bands.Add(bGV)
        CreateGridColumn("Giáo viên", "Ho_ten", grvDanhSach, bGV, HorzAlignment.Near, False).Width = 150
        CreateGridColumn("Phòng", "So_phong", grvDanhSach, bGV, HorzAlignment.Center, False).Width = 70
        Dim bTuan As GridBand = CreatGridBand("Tuần")
        grvDanhSach.Bands.Add(bTuan)
        Dim khTuan As New KeHoachTuan_BLL(mID_kh)
        For i As Integer = 0 To khTuan.Count - 1
            Dim w As KeHoachTuanInfo = khTuan.KeHoachTuan(i)
            If Not dt.Columns.Contains("T." & w.ID_kh_tuan) Then Continue For
            Dim col As BandedGridColumn = CreateGridColumn(w.Tuan_thu & vbNewLine & w.Tu_ngay.ToString("dd/MM"), "T." & w.ID_kh_tuan, grvDanhSach, bTuan)
            col.Width = Wid
        Next
        grcDanhSach.DataSource = dt
        grvDanhSach.RowHeight = Hei
        btnKhoa.Checked = mkhMonCT.Khoa
    End Sub

    ''' <summary>
    ''' Shows only the plan courses of the chosen system and major, and of the chosen course when TheoMon
    ''' (the course combo filters once the user picks in it); an empty combo filters nothing.
    ''' </summary>
    Private Sub LocKeHoach(Optional ByVal TheoMon As Boolean = False)
        Dim dt As DataTable = TryCast(grcDanhSach.DataSource, DataTable)
        If Not loader OrElse dt Is Nothing Then Exit Sub
        Dim dk As New List(Of String)
        If cmbID_he.SelectedIndex >= 0 AndAlso IsNumeric(cmbID_he.SelectedValue) Then dk.Add("ID_he = " & CInt(cmbID_he.SelectedValue))
        If cmbChuyenNganh.SelectedIndex >= 0 AndAlso IsNumeric(cmbChuyenNganh.SelectedValue) Then dk.Add("ID_chuyen_nganh = " & CInt(cmbChuyenNganh.SelectedValue))
        If TheoMon AndAlso cmbID_mon.SelectedIndex >= 0 AndAlso IsNumeric(cmbID_mon.SelectedValue) Then dk.Add("ID_mon = " & CInt(cmbID_mon.SelectedValue))
        ' The grid shows the bound table's default view, so its row filter is what the grid shows.
        dt.DefaultView.RowFilter = String.Join(" AND ", dk)
    End Sub

    Private Sub cmbID_he_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_he.SelectedIndexChanged
        LocKeHoach()
    End Sub

    Private Sub cmbChuyenNganh_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChuyenNganh.SelectedIndexChanged
        LocKeHoach()
    End Sub

    Private Sub cmbID_mon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_mon.SelectedIndexChanged
        LocKeHoach(True)
    End Sub

    ''' <summary>Courses that already have classes (isCheckGen) are shaded green.</summary>
    Private Sub grvDanhSach_RowStyle(sender As Object, e As RowStyleEventArgs) Handles grvDanhSach.RowStyle
        If e.RowHandle < 0 Then Exit Sub
        Dim v As Object = grvDanhSach.GetRowCellValue(e.RowHandle, "isCheckGen")
        If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v) Then
            e.Appearance.BackColor = Color.FromArgb(198, 239, 206)
            e.HighPriority = True
        End If
    End Sub

    ''' <summary>Enlarge: wider week columns and taller rows.</summary>
    Private Sub btnFull_Click(sender As Object, e As EventArgs) Handles btnFull.Click
        Wid += 10
        Hei += 5
        DoiCoLuoi()
    End Sub

    ''' <summary>Shrink: narrower week columns and lower rows.</summary>
    Private Sub btnSmall_Click(sender As Object, e As EventArgs) Handles btnSmall.Click
        Wid = Math.Max(15, Wid - 10)
        Hei = Math.Max(18, Hei - 5)
        DoiCoLuoi()
    End Sub

    Private Sub DoiCoLuoi()
        For Each col As GridColumn In grvDanhSach.Columns
            If col.FieldName.StartsWith("T.") Then col.Width = Wid
        Next
        grvDanhSach.RowHeight = Hei
    End Sub

    Private Sub btnTraLog_Click(sender As Object, e As EventArgs) Handles btnTraLog.Click
        Dim frm As New frmESS_TraLog(160156)
        frm.ShowDialog()
    End Sub

    Private Sub btnKhoa_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnKhoa.ItemClick
        KhoaKeHoach(True)
    End Sub

    Private Sub btnMoKhoa_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnMoKhoa.ItemClick
        KhoaKeHoach(False)
    End Sub

    ''' <summary>Locks (or unlocks) the open plan: a locked plan's changes are not saved.</summary>
    Private Sub KhoaKeHoach(ByVal Khoa As Boolean)
        Try
            If mID_dot_tuyen = 0 Then
                btnKhoa.Checked = False
                Thongbao("Vui lòng mở kế hoạch của đợt tuyển sinh", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            mkhMonCT.Khoa = Khoa
            btnKhoa.Checked = Khoa
            SaveLog(160156, LoaiSuKien.Sua, gobjUser.UserName & IIf(Khoa, " khóa", " mở khóa") & " kế hoạch đợt ts " & mID_dot_tuyen & " năm " & mNam_hoc)
            Thongbao(IIf(Khoa, "Đã khóa kế hoạch", "Đã mở khóa kế hoạch"), MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            btnKhoa.Checked = mkhMonCT.Khoa
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the classes of the selected plan courses: So_lop_LT classes each (at least one), each with a
    ''' session per stage of the course's weeks, with the course's teacher and room.
    ''' </summary>
    Private Sub btnMnTaoLopTinChiChoLop_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnMnTaoLopTinChiChoLop.ItemClick
        Try
            If mID_dot_tuyen = 0 OrElse _dtSouce Is Nothing Then
                Thongbao("Vui lòng chọn đợt tuyển sinh", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim arrRow As Integer() = grvDanhSach.GetSelectedRows
            If arrRow.Length = 0 Then
                Thongbao("Vui lòng chọn môn cần tạo lớp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Thongbao("Tạo lớp cho " & arrRow.Length & " môn được chọn?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Xác nhận", ContentAlignment.MiddleCenter) <> MsgBoxResult.Yes Then Exit Sub
            Dim khTuan As New KeHoachTuan_BLL(mID_kh)
            Dim So_lop_tao As Integer = 0
            Dim KhongCoTuan As New List(Of String)
            For Each rH As Integer In arrRow
                Dim ID_kh_mon As Integer = grvDanhSach.GetRowCellValue(rH, "ID_kh_mon")
                Dim dsGiaiDoan As List(Of Giai_doan) = GetDanhSachGiaiDoan(ID_kh_mon, _dtSouce, khTuan)
                If dsGiaiDoan.Count = 0 Then
                    KhongCoTuan.Add(grvDanhSach.GetRowCellValue(rH, "Ten_mon").ToString())
                    Continue For
                End If
                Dim So_lop As Object = grvDanhSach.GetRowCellValue(rH, "So_lop_LT")
                So_lop = Math.Max(1, If(IsNumeric(So_lop), CInt(So_lop), 0))
                So_lop_tao += mkhMonCT.TaoLopBSKT(ID_kh_mon, So_lop, grvDanhSach.GetRowCellValue(rH, "ID_cb"), grvDanhSach.GetRowCellValue(rH, "ID_phong_hoc"),
                                                  dsGiaiDoan.Select(Function(g) g.Tu_tuan).ToArray(), dsGiaiDoan.Select(Function(g) g.Den_tuan).ToArray(), dsGiaiDoan.Select(Function(g) g.So_tiet).ToArray())
                grvDanhSach.SetRowCellValue(rH, "isCheckGen", True)
                SaveLog(160156, LoaiSuKien.Them, gobjUser.UserName & " tạo " & So_lop & " lớp cho chuyên ngành ts " & grvDanhSach.GetRowCellValue(rH, "Chuyen_nganh") & " môn " & grvDanhSach.GetRowCellValue(rH, "Ten_mon"))
            Next
            Dim mParam(0) As SqlClient.SqlParameter
            mParam(0) = New SqlClient.SqlParameter("@ID_dot_tuyen", mID_dot_tuyen)
            dtLop_tin_chi = ESSConnect.Connect.SelectTableSP("BSKT_Lop_Load_TongHop_ByDot", mParam)
            Dim msg As String = "Đã tạo " & So_lop_tao & " lớp"
            If KhongCoTuan.Count > 0 Then msg &= vbNewLine & "Chưa có tuần học, không tạo lớp: " & String.Join(", ", KhongCoTuan)
            Thongbao(msg, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
