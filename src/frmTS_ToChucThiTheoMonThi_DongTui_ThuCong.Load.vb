' Drives a form for manually packing exam candidates into exam bags for one subject of an
' admission exam round. Picking a round in the admission tree stores year, level, round and intake
' in module fields and fills the subject combo. Changing the subject reloads the exam rooms, the
' existing bags and the candidates not yet bagged. Focusing a bag lists the candidates already in
' it. Saving recounts candidates per room and hands the unbagged ones to one of two packing
' routines, then reloads everything through the subject handler.
Imports ESS.Bussines
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmTS_ToChucThiTheoMonThi_DongTui_ThuCong
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mLoader turns true only after the tree has been filled, so any subject-change event raised
    ''' before that point is ignored by the guard in cmbID_mon_SelectedIndexChanged.
    ''' </summary>
    Private Sub frmTS_ToChucThiTheoMonThi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call TreeView_TuyenSinh1.HienThi_ESSTreeView_TuyenSinh()
        mLoader = True
    End Sub
    ''' <summary>
    ''' Fills cmbID_mon with the distinct subjects linked to the given year, intake and round that
    ''' also have an exam organization record for the level. The first subject is selected only when
    ''' at least one row comes back.
    ''' </summary>
    Private Sub Load_ThongTinThi(ByVal Nam_TS As Integer, ByVal ID_dot_tuyen As Integer, ByVal Dot_thi As Integer, ByVal ID_he As Integer)
        Dim sSQL As String = String.Empty
        Dim dt As DataTable
        sSQL = "SELECT distinct a.ID,a.Ky_hieu,a.Ten_mon FROM TS_MonThi a inner join TS_MonThi_DotTuyenSinh_DotThi b on a.ID = b.ID_mon_thi INNER JOIN TS_ToChucThi c ON c.ID_mon=b.ID_mon_thi and c.Dot_thi=b.Dot_thi and c.Nam_tuyen_sinh=b.Nam_tuyen_sinh " _
                & "WHERE b.Nam_tuyen_sinh= " & Nam_TS & " and b.ID_dot_tuyen= " & ID_dot_tuyen & " and b.Dot_thi= " & Dot_thi & " and c.ID_he= " & ID_he
        dt = clsDM.DanhMuc_Load(sSQL)
        Call FillCombo(cmbID_mon, dt, "ID", "Ten_mon")
        If dt.Rows.Count > 0 Then cmbID_mon.SelectedIndex = 0
        dt = clsDM.DanhMuc_Load("SELECT ID_hinh_thuc_thi,Hinh_thuc_thi FROM TS_HinhThucThiTuyenSinh")
    End Sub
    ''' <summary>
    ''' Acts only when the selected node carries a round (Dot_thi &gt; 0). It copies the node's keys
    ''' into the m-fields that the later queries and the save path use, then reloads the subjects.
    ''' </summary>
    Private Sub TreeView_TuyenSinh1_Selected() Handles TreeView_TuyenSinh1.TreeNodeSelected_
        If TreeView_TuyenSinh1.Dot_thi > 0 Then
            mNam_tuyen_sinh = TreeView_TuyenSinh1.Nam_tuyen_sinh
            mID_he = TreeView_TuyenSinh1.ID_he
            mDot_thi = TreeView_TuyenSinh1.Dot_thi
            mID_dot_tuyen = TreeView_TuyenSinh1.ID_dot_tuyen
            txtTieu_de_ten_bo.Text = "VIỆN SAO MAI"
            gTieu_de_ten_bo = "VIỆN SAO MAI"
            If TreeView_TuyenSinh1.Dia_diem_TS = "" Then
                txtTieu_de_ten_truong.Text = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
                gTieu_de_ten_truong = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
            Else
                txtTieu_de_ten_truong.Text = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
                gTieu_de_ten_truong = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
            End If
            Call Load_ThongTinThi(mNam_tuyen_sinh, mID_dot_tuyen, mDot_thi, mID_he)
            ' Called directly so the grids refresh even when the selection did not change and no
            ' event fired.
            Call cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
        Else
            txtTieu_de_ten_bo.Text = "VIỆN SAO MAI"
            gTieu_de_ten_bo = "VIỆN SAO MAI"
            txtTieu_de_ten_truong.Text = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
            gTieu_de_ten_truong = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
        End If
    End Sub
    ''' <summary>
    ''' Runs only after Load has finished and when a subject is shown.
    ''' </summary>
    Private Sub cmbID_mon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_mon.SelectedIndexChanged
        If mLoader = False Then Exit Sub
        If cmbID_mon.Text <> "" Then
            Dim dtTS As DataTable
            ' All three keys must be positive. Without a full year, intake and round, the
            ' specialization grid keeps its previous data.
            If CDbl(TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString) > 0 And TreeView_TuyenSinh1.ID_dot_tuyen > 0 And TreeView_TuyenSinh1.Dot_thi > 0 Then
                Dim SQL As String = ""
                SQL += "select distinct convert(bit,0) Chon, a.ID_chuyen_nganh,a.Chuyen_nganh" _
                & " from dmChuyenNganh a inner join  TS_HoSoThiSinh_ChuyenNganh b  ON a.ID_chuyen_nganh=b.ID_chuyen_nganh" _
                & " inner join TS_HoSoThiSinh c ON c.ID_thi_sinh=b.ID_thi_sinh" _
                & " INNER JOIN TS_DotTuyenSinh d ON c.TS_DotTuyenSinh_ID=d.ID_dot_tuyen" _
                & " INNER JOIN TS_DotThi_ChuyenNganh e ON d.ID_dot_tuyen=e.ID_dot_tuyen and d.ID_he=e.ID_he and b.ID_chuyen_nganh=e.ID_chuyen_nganh and d.Nam_tuyen_sinh=e.Nam_tuyen_sinh" _
                & " WHERE e.Nam_tuyen_sinh=" & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString() & " AND d.ID_dot_tuyen=" & TreeView_TuyenSinh1.ID_dot_tuyen & " AND e.Dot_thi=" & TreeView_TuyenSinh1.Dot_thi

                Dim dv_CongTy As DataView = clsDM.LoadDanhMuc(SQL).DefaultView
                Me.grcNganhDuThi.DataSource = dv_CongTy

            End If
            ' SelectedValue is the subject's ID column, as bound by FillCombo in Load_ThongTinThi.
            ID_mon = cmbID_mon.SelectedValue
            objDanhSach = New DanhSachThiSinh_Bussines(mNam_tuyen_sinh, mID_he, mDot_thi, False)
            dtTS = objDanhSach.Load_DanhSachToChucThi_DotThi_MonThi(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon)
            ' A row here means the exam is already organized for this subject. Its ID_thi_ts is
            ' kept for cmdSave_Click. Without a row, all three grids are cleared.
            If dtTS.Rows.Count > 0 Then ''Đã thiết lập thông tin thi 
                mEdit = True
                ID_thi_ts = dtTS.Rows(0).Item("ID_thi_ts")

                ''1. Load danh sách phòng thi
                mdtDanhSachPhongThi_DotThi = objDanhSach.Load_DanhSachPhongThi_DotThi_TheoMonThi(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon)
                ''2. Load danh sách thi sinh đã đóng tui
                mdtDanhSachTuiThi_DotThi = objDanhSach.Load_DanhSachTuiThi_DotThi_TheoMonThi(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon)
                ' Orders the bags by the Tui_so_sort column rather than by Tui_so.
                mdtDanhSachTuiThi_DotThi.DefaultView.Sort = "Tui_so_sort"
                Me.grcDanhSachTuiThi.DataSource = mdtDanhSachTuiThi_DotThi.DefaultView
                ''3. Load danh sach thi sinh du thi trong dot
                mdtDanhSachThiSinh_DotThi = objDanhSach.Load_DanhSachThiSinh_DuThi_DotThi_ChuaDongTuiThi_TheoMon(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon, 0)
                Me.grcDanhSachThi.DataSource = mdtDanhSachThiSinh_DotThi.DefaultView
                Me.grvDanhSachThi.ViewCaption = "DANH SÁCH THÍ SINH CHƯA ĐÓNG TÚI - TỔNG SỐ: " & grvDanhSachThi.RowCount

                If grvDanhSachTuiThi.RowCount = 0 Then Me.grcDanhSachThiChon.DataSource = Nothing
            Else
                mEdit = False
                Me.grcDanhSachTuiThi.DataSource = Nothing
                Me.grcDanhSachThiChon.DataSource = Nothing
                Me.grcDanhSachThi.DataSource = Nothing
            End If

        End If
    End Sub

    Private Sub grvDanhSachTuiThi_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles grvDanhSachTuiThi.SelectionChanged
        Try
            ' Works from the focused row, not the selection set, and needs a subject to be shown.
            If grvDanhSachTuiThi.GetFocusedDataRow Is Nothing Then Exit Sub
            If cmbID_mon.Text = "" Then Exit Sub
            objDanhSach = New DanhSachThiSinh_Bussines
            ''Load danh sach thi sinh du thi chua dong tui theo mon
            mdtDanhSachThiSinh_DotThi = objDanhSach.Load_DanhSachThiSinh_DuThi_DotThi_ChuaDongTuiThi_TheoMon(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon, 0)
            Me.grcDanhSachThi.DataSource = mdtDanhSachThiSinh_DotThi.DefaultView

            ''3.Load danh sach thi sinh du thi trong dot theo mon thi , phong thi , tui thi
            Dim Tui_so As Integer = 0
            Tui_so = grvDanhSachTuiThi.GetFocusedDataRow("Tui_so")
            ' A bag number of 0 stops here. The bag-members grid keeps whatever it showed before.
            If Tui_so = 0 Then Exit Sub
            mdtDanhSachThiSinh_DotThi_DongTui = objDanhSach.Load_DanhSachThiSinh_DuThi_DotThi_TuiThi_TheoMon(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon, Tui_so)
            Me.grcDanhSachThiChon.DataSource = mdtDanhSachThiSinh_DotThi_DongTui.DefaultView

            Me.grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH ĐÃ ĐÓNG - TÚI THI - TỔNG SỐ: " & grvDanhSachThiChon.RowCount
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try

    End Sub
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If mLoader = False Then Exit Sub
            If cmbID_mon.Text = "" Then Exit Sub
            ' All four inputs must be numeric before they are passed on as text. The prefix
            ' txtTien_to is not checked.
            If Not IsNumeric(txtSo_sinhvien_Max.Text) Or Not IsNumeric(txtSo_sv_cat.Text) Or Not IsNumeric(txtSophach_tu.Text) Or Not IsNumeric(txtTu_tui.Text) Then
                Thongbao("Số thí sinh mỗi phòng, Số bài thi tối đa hoặc số phách phải là kiểu số.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            If grvDanhSachThi.RowCount = 0 Then Exit Sub
            objDanhSach = New DanhSachThiSinh_Bussines()
            ' The grid's view is copied into a new table, so the RowFilter changes below do not
            ' alter what the grid displays.
            Dim dv As DataView = GetFilteredDataView(grcDanhSachThi)
            Dim dt As DataTable
            Dim dv_chon As DataView
            dt = dv.ToTable
            dv_chon = dt.DefaultView
            ''đếm	tổng số thí sinh đang thi môn =0
            For i As Integer = 0 To mdtDanhSachPhongThi_DotThi.Rows.Count - 1
                ' For each room, counts the candidates with Not_dong_tui=0 in that room and writes
                ' the count to So_thi_sinh. For example, a room with three such rows gets
                ' So_thi_sinh = 3. The filter is reset to 1=1 before the next room.
                dv_chon.RowFilter = "Not_dong_tui=0 and ID_phong_thi=" & mdtDanhSachPhongThi_DotThi.Rows(i)("ID_phong_thi").ToString
                mdtDanhSachPhongThi_DotThi.Rows(i)("So_thi_sinh") = dv_chon.Count
                dv_chon.RowFilter = "1=1"
            Next
            ' Commits the recounted values, so the room rows are passed on as unchanged rows.
            mdtDanhSachPhongThi_DotThi.AcceptChanges()
            dv_chon.RowFilter = "1=1"
            ' Only candidates with Not_dong_tui=0 go to the packing routine, matching the rows
            ' counted per room.
            dv_chon.RowFilter = "Not_dong_tui=0"
            ' The checkbox picks the routine. Only the ZENRITIX one also receives txtSo_sv_cat.
            If chkRondom_SP.Checked = True Then
                DongTuiThi_Automatic_ZENRITIX(mdtDanhSachPhongThi_DotThi, dv_chon.ToTable, ID_thi_ts, txtSo_sinhvien_Max.Text, txtSo_sv_cat.Text, txtSophach_tu.Text, txtTien_to.Text, txtTu_tui.Text)
            Else
                DongTuiThi_Automatic_ALTELOR(mdtDanhSachPhongThi_DotThi, dv_chon.ToTable, ID_thi_ts, txtSo_sinhvien_Max.Text, txtSophach_tu.Text, txtTien_to.Text, txtTu_tui.Text)
            End If
            ' Reloads rooms, bags and unbagged candidates, so the grids show the result of the
            ' packing.
            Call cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            Thongbao("Đóng túi thi thành công.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
