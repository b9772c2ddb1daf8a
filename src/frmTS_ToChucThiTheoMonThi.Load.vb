' Sets up a form for organizing admission exams by subject. On load it fills the exam-form combo,
' shows the admissions tree and fills the title boxes using the current year. Selecting a tree
' node that has an exam round stores that node's keys in form fields and sets the titles for its
' year. It then loads that round's subjects into cmbID_mon and runs the subject handler directly.
' Any other node clears the subject combo and both grids.
Imports DevExpress.XtraGrid
Imports ESSUtility
Partial Public Class frmTS_ToChucThiTheoMonThi
    Inherits System.Windows.Forms.Form

    Private Sub frmTS_ToChucThiTheoMonThi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        dt = clsDM.DanhMuc_Load("SELECT ID_hinh_thuc_thi,Hinh_thuc_thi FROM TS_HinhThucThiTuyenSinh")
        FillCombo(cmbHinh_thuc_thi, dt, "ID_hinh_thuc_thi", "Hinh_thuc_thi")
        ' Picks the first exam form, which requires the query to return at least one row.
        cmbHinh_thuc_thi.SelectedIndex = 0
        TreeView_TuyenSinh1.HienThi_ESSTreeView_TuyenSinh()
        txtTieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC ĐÔNG PHONG " & Date.Now.Year
        txtTieu_de_ten_truong.Text = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY NĂM " & Date.Now.Year
        Dim sSQL As String = "SELECT ID_phong,So_phong + '-' +isnull(Ten_nha,'') Ten_phong  FROM dmPhongHoc a INNER JOIN dmTang b INNER JOIN dmToaNha c ON c.ID_nha=b.ID_nha ON a.ID_tang=b.ID_tang ORDER BY b.ID_nha,b.Ten_tang,So_phong"
        ' Set only after the combo, tree and title boxes are filled.
        mLoader = True
    End Sub
    Private Sub Load_ThongTinThi(Nam_TS As Integer, ID_dot_tuyen As Integer, Dot_thi As Integer, ID_he As Integer)
        Dim sSQL As String
        ' The LEFT JOIN keeps subjects with no TS_ToChucThi row for this year, round and system,
        ' so they are listed too.
        sSQL = "SELECT distinct a.ID,a.Ky_hieu,a.Ten_mon,Thoi_gian_thi_mon,Ngay_thi FROM TS_MonThi a inner join TS_MonThi_DotTuyenSinh_DotThi b on a.ID = b.ID_mon_thi " _
         & " LEFT JOIN TS_ToChucThi c ON c.ID_mon=b.ID_mon_thi and c.Dot_thi=b.Dot_thi and c.Nam_tuyen_sinh=b.Nam_tuyen_sinh  and c.ID_he= " & ID_he _
         & " WHERE b.Nam_tuyen_sinh= " & Nam_TS & " and b.ID_dot_tuyen= " & ID_dot_tuyen & " and b.Dot_thi= " & Dot_thi & " ORDER BY Ngay_thi,Thoi_gian_thi_mon DESC"
        ' Kept as a form-level view so the subject rows stay reachable after the combo is bound.
        dvMon_thi = clsDM.DanhMuc_Load(sSQL).DefaultView
        FillCombo(cmbID_mon, dvMon_thi, "ID", "Ten_mon")
    End Sub

    Private Sub TreeView_TuyenSinh1_Selected() Handles TreeView_TuyenSinh1.TreeNodeSelected_
        If TreeView_TuyenSinh1.Dot_thi > 0 Then
            mNam_tuyen_sinh = TreeView_TuyenSinh1.Nam_tuyen_sinh
            mID_he = TreeView_TuyenSinh1.ID_he
            mDot_thi = TreeView_TuyenSinh1.Dot_thi
            mID_dot_tuyen = TreeView_TuyenSinh1.ID_dot_tuyen
            mDia_diem_TS = TreeView_TuyenSinh1.Dia_diem_TS
            txtTieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC ĐÔNG PHONG"
            gTieu_de_ten_bo = "TRƯỜNG ĐẠI HỌC ĐÔNG PHONG"
            txtTieu_de_ten_truong.Text = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY NĂM " & TreeView_TuyenSinh1.Nam_tuyen_sinh
            gTieu_de_ten_truong = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY NĂM " & TreeView_TuyenSinh1.Nam_tuyen_sinh
            Load_ThongTinThi(mNam_tuyen_sinh, mID_dot_tuyen, mDot_thi, mID_he)
            ' Called with Nothing arguments after the subjects are reloaded, so it runs against
            ' the new list.
            cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
        Else
            txtTieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC ĐÔNG PHONG"
            gTieu_de_ten_bo = "TRƯỜNG ĐẠI HỌC ĐÔNG PHONG"
            cmbID_mon.DataSource = Nothing
            grcDanhSachPhongThi.DataSource = Nothing
            grcDanhSachThiChon.DataSource = Nothing
            Exit Sub
        End If
    End Sub
End Class
