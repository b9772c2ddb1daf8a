' The layout of the course-plan screen, which no file of the first commit holds: it creates and places the
' controls that the screen's files declare, in their plainest working form. Commands that have no code are
' created hidden.
Partial Public Class frmKeHoachMonChiTietList_New
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        ' --- main tool strip
        Me.ToolStrip = New ToolStrip With {.Name = "ToolStrip", .Dock = DockStyle.Top, .ImageScalingSize = New Size(20, 20), .RenderMode = ToolStripRenderMode.Professional}
        Me.cmdAdd = NutLenh("cmdAdd", "Tạo kế hoạch", True)
        Me.cmdOpen = NutLenh("cmdOpen", "Mở kế hoạch", True)
        Me.cmdSave = NutLenh("cmdSave", "Lưu", True)
        Me.cmdKeHoach = NutLenh("cmdKeHoach", "Kế hoạch", False)
        Me.cmdPrint = NutLenh("cmdPrint", "In", False)
        Me.cmdChonMon = NutLenh("cmdChonMon", "Chọn môn", False)
        Me.cmdCopy = NutLenh("cmdCopy", "Sao chép", False)
        Me.cmdLayHp_Theo_CTrDT = NutLenh("cmdLayHp_Theo_CTrDT", "Lấy học phần theo CTĐT", False)
        Me.cmdXepTuDongKeHoach = NutLenh("cmdXepTuDongKeHoach", "Xếp tự động kế hoạch", False)
        Me.btnAutoMonHoc = NutLenh("btnAutoMonHoc", "Tự động chọn môn", False)
        Me.btnChonMonHocTuDongChuyenNganh = NutLenh("btnChonMonHocTuDongChuyenNganh", "Chọn môn tự động theo chuyên ngành", False)
        Me.btnChuanhoa = NutLenh("btnChuanhoa", "Chuẩn hóa", False)
        Me.btnImport = NutLenh("btnImport", "Nhập", False)
        Me.btnTachNhomLop = NutLenh("btnTachNhomLop", "Tách nhóm lớp", False)
        Me.btnTraLog = NutLenh("btnTraLog", "Tra log", True)
        Me.cmdExit = NutLenh("cmdExit", "Thoát", False)
        Me.cmdChiaTietTuDong = New ToolStripDropDownButton With {.Name = "cmdChiaTietTuDong", .Text = "Chia tiết tự động", .Visible = False}
        Me.mnuChiaTietKhongOnDinh = New ToolStripMenuItem With {.Name = "mnuChiaTietKhongOnDinh", .Text = "Chia tiết không ổn định"}
        Me.mnuChiaTietHocTrinh = New ToolStripMenuItem With {.Name = "mnuChiaTietHocTrinh", .Text = "Chia tiết theo học trình"}
        Me.cmdChiaTietTuDong.DropDownItems.AddRange(New ToolStripItem() {Me.mnuChiaTietKhongOnDinh, Me.mnuChiaTietHocTrinh})
        Me.ToolStripSplitButton1 = New ToolStripSplitButton With {.Name = "ToolStripSplitButton1", .Text = "Xếp tự động", .Visible = False}
        Me.btnXepTuDongToanBo = New ToolStripMenuItem With {.Name = "btnXepTuDongToanBo", .Text = "Xếp tự động toàn bộ"}
        Me.btnXepTuDongChoCacLopDuocChon = New ToolStripMenuItem With {.Name = "btnXepTuDongChoCacLopDuocChon", .Text = "Xếp tự động cho các lớp được chọn"}
        Me.btnXepTKBALLAPI = New ToolStripMenuItem With {.Name = "btnXepTKBALLAPI", .Text = "Xếp TKB toàn bộ (API)"}
        Me.btnXepTuDongLopChiDinhApi = New ToolStripMenuItem With {.Name = "btnXepTuDongLopChiDinhApi", .Text = "Xếp tự động lớp chỉ định (API)"}
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New ToolStripItem() {Me.btnXepTuDongToanBo, Me.btnXepTuDongChoCacLopDuocChon, Me.btnXepTKBALLAPI, Me.btnXepTuDongLopChiDinhApi})
        Me.cmbExcel = New ToolStripSplitButton With {.Name = "cmbExcel", .Text = "Excel", .Visible = False}
        Me.btnExportExcel = New ToolStripMenuItem With {.Name = "btnExportExcel", .Text = "Xuất Excel"}
        Me.btnInportExcel = New ToolStripMenuItem With {.Name = "btnInportExcel", .Text = "Nhập Excel"}
        Me.cmbExcel.DropDownItems.AddRange(New ToolStripItem() {Me.btnExportExcel, Me.btnInportExcel})
        Me.ToolStripDropDownButton1 = New ToolStripSplitButton With {.Name = "ToolStripDropDownButton1", .Text = "Xóa", .Visible = False}
        Me.btnXoa = New ToolStripMenuItem With {.Name = "btnXoa", .Text = "Xóa"}
        Me.btnXoaTatCa = New ToolStripMenuItem With {.Name = "btnXoaTatCa", .Text = "Xóa tất cả"}
        Me.btnXoaTheoLopChiDinh = New ToolStripMenuItem With {.Name = "btnXoaTheoLopChiDinh", .Text = "Xóa theo lớp chỉ định"}
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New ToolStripItem() {Me.btnXoa, Me.btnXoaTatCa, Me.btnXoaTheoLopChiDinh})
        Me.ToolStripSplitButton2 = New ToolStripSplitButton With {.Name = "ToolStripSplitButton2", .Text = "Tạo lớp", .Visible = False}
        Me.btnTaoLopTinChiToanBo = New ToolStripMenuItem With {.Name = "btnTaoLopTinChiToanBo", .Text = "Tạo lớp toàn bộ"}
        Me.btnTaoLopTinChiChoLopChiDinh = New ToolStripMenuItem With {.Name = "btnTaoLopTinChiChoLopChiDinh", .Text = "Tạo lớp cho lớp chỉ định"}
        Me.btnTaoLopTinChiKhongCanTienDo = New ToolStripMenuItem With {.Name = "btnTaoLopTinChiKhongCanTienDo", .Text = "Tạo lớp không cần tiến độ"}
        Me.btnTaoSuKien = New ToolStripMenuItem With {.Name = "btnTaoSuKien", .Text = "Tạo sự kiện"}
        Me.btnUpdateGiaoVienTheoKeHoach = New ToolStripMenuItem With {.Name = "btnUpdateGiaoVienTheoKeHoach", .Text = "Cập nhật giáo viên theo kế hoạch"}
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New ToolStripItem() {Me.btnTaoLopTinChiToanBo, Me.btnTaoLopTinChiChoLopChiDinh, Me.btnTaoLopTinChiKhongCanTienDo, Me.btnTaoSuKien, Me.btnUpdateGiaoVienTheoKeHoach})
        Me.ToolStripSplitButton3 = New ToolStripSplitButton With {.Name = "ToolStripSplitButton3", .Text = "Bôi màu", .Visible = False}
        Me.btnBoiMauCacMonDaTaoLopTinChi = New ToolStripMenuItem With {.Name = "btnBoiMauCacMonDaTaoLopTinChi", .Text = "Bôi màu các môn đã tạo lớp"}
        Me.btnBoiMauCacMonDaCoDiem = New ToolStripMenuItem With {.Name = "btnBoiMauCacMonDaCoDiem", .Text = "Bôi màu các môn đã có điểm"}
        Me.btnBoiMauLopGhep = New ToolStripMenuItem With {.Name = "btnBoiMauLopGhep", .Text = "Bôi màu lớp ghép"}
        Me.btnXoaMauDaBoi = New ToolStripMenuItem With {.Name = "btnXoaMauDaBoi", .Text = "Xóa màu đã bôi"}
        Me.btnUpdateLopGhep = New ToolStripMenuItem With {.Name = "btnUpdateLopGhep", .Text = "Cập nhật lớp ghép"}
        Me.btnTaiTempleUpdateLopGhep = New ToolStripMenuItem With {.Name = "btnTaiTempleUpdateLopGhep", .Text = "Tải mẫu cập nhật lớp ghép"}
        Me.ToolStripSplitButton3.DropDownItems.AddRange(New ToolStripItem() {Me.btnBoiMauCacMonDaTaoLopTinChi, Me.btnBoiMauCacMonDaCoDiem, Me.btnBoiMauLopGhep, Me.btnXoaMauDaBoi, Me.btnUpdateLopGhep, Me.btnTaiTempleUpdateLopGhep})
        Me.cmbIn = New ToolStripSplitButton With {.Name = "cmbIn", .Text = "In", .Visible = False}
        Me.btnKeHoachGiangDayNam = New ToolStripMenuItem With {.Name = "btnKeHoachGiangDayNam", .Text = "Kế hoạch giảng dạy năm"}
        Me.btnKeHoachGiangDayBoMon = New ToolStripMenuItem With {.Name = "btnKeHoachGiangDayBoMon", .Text = "Kế hoạch giảng dạy bộ môn"}
        Me.btnKeHoachGiangDayTheoBoMonGroupCanBo = New ToolStripMenuItem With {.Name = "btnKeHoachGiangDayTheoBoMonGroupCanBo", .Text = "Kế hoạch giảng dạy theo bộ môn, cán bộ"}
        Me.cmbIn.DropDownItems.AddRange(New ToolStripItem() {Me.btnKeHoachGiangDayNam, Me.btnKeHoachGiangDayBoMon, Me.btnKeHoachGiangDayTheoBoMonGroupCanBo})
        Me.ToolStrip.Items.AddRange(New ToolStripItem() {Me.cmdAdd, Me.cmdOpen, Me.cmdSave, Me.cmdKeHoach, Me.cmdChiaTietTuDong, Me.cmdChonMon, Me.cmdCopy, Me.cmdLayHp_Theo_CTrDT,
                                    Me.cmdXepTuDongKeHoach, Me.btnAutoMonHoc, Me.btnChonMonHocTuDongChuyenNganh, Me.btnChuanhoa, Me.btnImport, Me.btnTachNhomLop,
                                    Me.ToolStripSplitButton1, Me.cmbExcel, Me.ToolStripDropDownButton1, Me.ToolStripSplitButton2, Me.ToolStripSplitButton3, Me.cmbIn,
                                    Me.cmdPrint, Me.btnTraLog, Me.cmdExit})

        ' --- filters: system, major, course
        Dim pnLoc As New Panel With {.Dock = DockStyle.Top, .Height = 36, .BackColor = Color.Transparent}
        Me.Label6 = New Label With {.Name = "Label6", .Text = "Hệ", .AutoSize = True, .Location = New Point(8, 10), .BackColor = Color.Transparent}
        Me.cmbID_he = New ComboBox With {.Name = "cmbID_he", .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(40, 6), .Size = New Size(180, 25)}
        Me.Label11 = New Label With {.Name = "Label11", .Text = "Chuyên ngành", .AutoSize = True, .Location = New Point(235, 10), .BackColor = Color.Transparent}
        Me.cmbChuyenNganh = New ComboBox With {.Name = "cmbChuyenNganh", .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(335, 6), .Size = New Size(240, 25)}
        Me.Label14 = New Label With {.Name = "Label14", .Text = "Môn học", .AutoSize = True, .Location = New Point(590, 10), .BackColor = Color.Transparent}
        Me.cmbID_mon = New ComboBox With {.Name = "cmbID_mon", .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(655, 6), .Size = New Size(300, 25)}
        Me.optLichThi = New CheckBox With {.Name = "optLichThi", .Text = "Lịch thi", .AutoSize = True, .Location = New Point(970, 8), .Visible = False}
        pnLoc.Controls.AddRange(New Control() {Me.Label6, Me.cmbID_he, Me.Label11, Me.cmbChuyenNganh, Me.Label14, Me.cmbID_mon, Me.optLichThi})

        ' --- the plan grid
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl With {.Name = "grcDanhSach", .Dock = DockStyle.Fill, .AllowDrop = True}
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        Me.grvDanhSach.OptionsBehavior.Editable = False
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.ToolStrip1 = New ToolStrip With {.Name = "ToolStrip1", .Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Me.btnFull = NutLenh("btnFull", "Phóng to", True)
        Me.btnSmall = NutLenh("btnSmall", "Thu nhỏ", True)
        Me.ToolStrip1.Items.AddRange(New ToolStripItem() {Me.btnFull, Me.btnSmall})

        ' --- side panel: teachers, rooms, classes opened
        Me.tb_GiaoVien_LopTC = New DevExpress.XtraBars.Navigation.TabPane With {.Name = "tb_GiaoVien_LopTC", .Dock = DockStyle.Fill}
        Me.tbGiaoVien = New DevExpress.XtraBars.Navigation.TabNavigationPage With {.Name = "tbGiaoVien", .Caption = "Giáo viên"}
        Me.tbPhongHoc = New DevExpress.XtraBars.Navigation.TabNavigationPage With {.Name = "tbPhongHoc", .Caption = "Phòng học"}
        Me.tbLopTinChi = New DevExpress.XtraBars.Navigation.TabNavigationPage With {.Name = "tbLopTinChi", .Caption = "Lớp đã mở"}

        Me.chkGiaoVien = New CheckBox With {.Name = "chkGiaoVien", .Text = "Chỉ hiển thị giáo viên thuộc bộ môn", .Dock = DockStyle.Top, .Height = 26}
        Me.grcGiaoVien = New DevExpress.XtraGrid.GridControl With {.Name = "grcGiaoVien", .Dock = DockStyle.Fill, .AllowDrop = True}
        Me.grvGiaoVien = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID_cb = Cot("ID_cb", "ID", False)
        Me.colMaCanBo = Cot("Ma_cb", "Mã CB", True)
        Me.colHoTen = Cot("Ho_ten", "Họ tên", True)
        Me.colID_bm = Cot("ID_bm", "ID bộ môn", False)
        Me.GridColumn11 = Cot("Bo_mon", "Bộ môn", False)
        LuoiPhu(Me.grcGiaoVien, Me.grvGiaoVien, "grvGiaoVien", New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID_cb, Me.colMaCanBo, Me.colHoTen, Me.colID_bm, Me.GridColumn11})
        Me.tbGiaoVien.Controls.Add(Me.grcGiaoVien)
        Me.tbGiaoVien.Controls.Add(Me.chkGiaoVien)

        Me.grcPhongHoc = New DevExpress.XtraGrid.GridControl With {.Name = "grcPhongHoc", .Dock = DockStyle.Fill}
        Me.grvPhongHoc = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = Cot("So_phong", "Phòng", True)
        Me.GridColumn4 = Cot("Suc_chua", "Sức chứa", True)
        LuoiPhu(Me.grcPhongHoc, Me.grvPhongHoc, "grvPhongHoc", New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn4})
        Me.tbPhongHoc.Controls.Add(Me.grcPhongHoc)

        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "Môn đang chọn", .Dock = DockStyle.Top, .Height = 92}
        Me.Label8 = New Label With {.Name = "Label8", .Text = "Mã môn:", .AutoSize = True, .Location = New Point(8, 20)}
        Me.lbMaMon = New Label With {.Name = "lbMaMon", .Text = "", .AutoSize = True, .Location = New Point(150, 20)}
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Số học viên đăng ký:", .AutoSize = True, .Location = New Point(8, 44)}
        Me.lbHocMoi = New Label With {.Name = "lbHocMoi", .Text = "", .AutoSize = True, .Location = New Point(150, 44)}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Số lớp đã mở:", .AutoSize = True, .Location = New Point(8, 68)}
        Me.lbDaMo = New Label With {.Name = "lbDaMo", .Text = "", .AutoSize = True, .Location = New Point(150, 68)}
        Me.GroupBox1.Controls.AddRange(New Control() {Me.Label8, Me.lbMaMon, Me.Label1, Me.lbHocMoi, Me.Label5, Me.lbDaMo})
        Me.ToolStrip2 = New ToolStrip With {.Name = "ToolStrip2", .Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .Visible = False}
        Me.btnTaoLopTinChi = NutLenh("btnTaoLopTinChi", "Tạo lớp", True)
        Me.btnXoaLopTinChi = NutLenh("btnXoaLopTinChi", "Xóa lớp", True)
        Me.ToolStrip2.Items.AddRange(New ToolStripItem() {Me.btnTaoLopTinChi, Me.btnXoaLopTinChi})
        Me.grcLopTinChi = New DevExpress.XtraGrid.GridControl With {.Name = "grcLopTinChi", .Dock = DockStyle.Fill}
        Me.grvLopTinChi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID_mon = Cot("ID_mon", "ID môn", False)
        Me.colID_lop_tc = Cot("ID_lop_bskt", "ID lớp", False)
        Me.GridColumn3 = Cot("Ten_lop_bskt", "Tên lớp", True)
        Me.GridColumn1 = Cot("", "", False)
        Me.colSoNhom = Cot("So_nhom_th", "Số nhóm TH", True)
        LuoiPhu(Me.grcLopTinChi, Me.grvLopTinChi, "grvLopTinChi", New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID_mon, Me.colID_lop_tc, Me.GridColumn3, Me.GridColumn1, Me.colSoNhom})
        Me.tbLopTinChi.Controls.Add(Me.grcLopTinChi)
        Me.tbLopTinChi.Controls.Add(Me.ToolStrip2)
        Me.tbLopTinChi.Controls.Add(Me.GroupBox1)
        Me.tb_GiaoVien_LopTC.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.tbGiaoVien, Me.tbPhongHoc, Me.tbLopTinChi})
        Me.tb_GiaoVien_LopTC.SelectedPage = Me.tbGiaoVien

        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl With {.Name = "SplitContainerControl1", .Dock = DockStyle.Fill}
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grcDanhSach)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ToolStrip1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.tb_GiaoVien_LopTC)
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.SplitterPosition = 320

        ' --- the grid's pop-up menu (right click on the plan)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl With {.Dock = DockStyle.Top, .Size = New Size(0, 0)}
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl With {.Dock = DockStyle.Bottom, .Size = New Size(0, 0)}
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl With {.Dock = DockStyle.Left, .Size = New Size(0, 0)}
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl With {.Dock = DockStyle.Right, .Size = New Size(0, 0)}
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.btnMnTaoLopTinChiChoLop = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnMnTaoLopTinChiChoLop", .Caption = "Tạo lớp cho các môn được chọn"}
        Me.btnKhoa = New DevExpress.XtraBars.BarCheckItem With {.Name = "btnKhoa", .Caption = "Khóa kế hoạch"}
        Me.btnMoKhoa = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnMoKhoa", .Caption = "Mở khóa kế hoạch"}
        Me.btnMnTachLop = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnMnTachLop", .Caption = "Tách lớp"}
        Me.btnMnXoaMon = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnMnXoaMon", .Caption = "Xóa môn"}
        Me.btnMnChonMonHoc = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnMnChonMonHoc", .Caption = "Chọn môn học"}
        Me.btnMnChonMonHocTuDong = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnMnChonMonHocTuDong", .Caption = "Chọn môn học tự động"}
        Me.btnGhepLop = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnGhepLop", .Caption = "Ghép lớp"}
        Me.btnXoaGhepLop = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnXoaGhepLop", .Caption = "Xóa ghép lớp"}
        Me.btnCapNhapSoLyThuyet = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnCapNhapSoLyThuyet", .Caption = "Cập nhật số tiết lý thuyết"}
        Me.btnCapNhapSoThucHanh = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnCapNhapSoThucHanh", .Caption = "Cập nhật số tiết thực hành"}
        Me.btnCapNhatSoTc = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnCapNhatSoTc", .Caption = "Cập nhật số tín chỉ"}
        Me.btnCapNhapSoLopLT = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnCapNhapSoLopLT", .Caption = "Cập nhật số lớp lý thuyết"}
        Me.btnCapNhapSoLopTH = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnCapNhapSoLopTH", .Caption = "Cập nhật số lớp thực hành"}
        Me.btnSaoChepKeHoachMon = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnSaoChepKeHoachMon", .Caption = "Sao chép kế hoạch môn"}
        Me.btnGroupTheoMon = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnGroupTheoMon", .Caption = "Nhóm theo môn"}
        Me.btnGroupTheoLop = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnGroupTheoLop", .Caption = "Nhóm theo lớp"}
        Me.btnThayTheMônHoc = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnThayTheMônHoc", .Caption = "Thay thế môn học"}
        Me.btnChuanHoaMonTinChi = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnChuanHoaMonTinChi", .Caption = "Chuẩn hóa môn"}
        Me.btnChuyenLopTinChiSangMonKhac = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnChuyenLopTinChiSangMonKhac", .Caption = "Chuyển lớp sang môn khác"}
        Me.btnDichChuyenTuanChoDot = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnDichChuyenTuanChoDot", .Caption = "Dịch chuyển tuần cho đợt"}
        Me.btnChuyenMonHocCacLopHanhChinh = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnChuyenMonHocCacLopHanhChinh", .Caption = "Chuyển môn học các lớp"}
        Me.btnTuDongLayPhong = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnTuDongLayPhong", .Caption = "Tự động lấy phòng"}
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem2"}
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem3"}
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem4"}
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem With {.Name = "BarListItem1"}
        Me.BarLinkContainerItem1 = New DevExpress.XtraBars.BarLinkContainerItem With {.Name = "BarLinkContainerItem1"}
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem With {.Name = "BarToolbarsListItem1"}
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1", .Caption = "Cập nhật"}
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem2", .Caption = "Nhóm"}
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem3"}
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem4"}
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnMnTaoLopTinChiChoLop, Me.btnKhoa, Me.btnMoKhoa, Me.btnMnTachLop, Me.btnMnXoaMon, Me.btnMnChonMonHoc,
                                      Me.btnMnChonMonHocTuDong, Me.btnGhepLop, Me.btnXoaGhepLop, Me.btnCapNhapSoLyThuyet, Me.btnCapNhapSoThucHanh, Me.btnCapNhatSoTc, Me.btnCapNhapSoLopLT,
                                      Me.btnCapNhapSoLopTH, Me.btnSaoChepKeHoachMon, Me.btnGroupTheoMon, Me.btnGroupTheoLop, Me.btnThayTheMônHoc, Me.btnChuanHoaMonTinChi,
                                      Me.btnChuyenLopTinChiSangMonKhac, Me.btnDichChuyenTuanChoDot, Me.btnChuyenMonHocCacLopHanhChinh, Me.btnTuDongLayPhong, Me.BarButtonItem2,
                                      Me.BarButtonItem3, Me.BarButtonItem4, Me.BarListItem1, Me.BarLinkContainerItem1, Me.BarToolbarsListItem1, Me.BarSubItem1, Me.BarSubItem2,
                                      Me.BarSubItem3, Me.BarSubItem4})
        ' Only the items that have code are linked into the menu.
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components) With {.Name = "PopupMenu1", .Manager = Me.BarManager1}
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnMnTaoLopTinChiChoLop),
                                                New DevExpress.XtraBars.LinkPersistInfo(Me.btnKhoa, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMoKhoa)})

        Me.SaveFileDialog1 = New SaveFileDialog()

        ' --- the form
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.Font = New Font("Times New Roman", 10.0!)
        Me.ClientSize = New Size(1280, 720)
        Me.KeyPreview = True
        Me.Name = "frmKeHoachMonChiTietList_New"
        Me.Text = "KẾ HOẠCH CHI TIẾT MÔN THEO ĐỢT TS"
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(pnLoc)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
    End Sub

    ''' <summary>
    ''' Builds a text-only toolbar button, and its Visible argument decides whether the command
    ''' shows on the strip.
    ''' </summary>
    Private Shared Function NutLenh(ByVal Name As String, ByVal Text As String, ByVal Visible As Boolean) As ToolStripButton
        Return New ToolStripButton With {.Name = Name, .Text = Text, .Visible = Visible, .DisplayStyle = ToolStripItemDisplayStyle.Text}
    End Function

    Private Shared Function Cot(ByVal FieldName As String, ByVal Caption As String, ByVal Visible As Boolean) As DevExpress.XtraGrid.Columns.GridColumn
        Dim col As New DevExpress.XtraGrid.Columns.GridColumn
        col.FieldName = FieldName
        col.Caption = Caption
        ' The column name is "col" plus the field name, so the unnamed side-panel column is named
        ' just "col".
        col.Name = "col" & FieldName
        col.Visible = Visible
        Return col
    End Function

    Private Shared Sub LuoiPhu(ByVal grc As DevExpress.XtraGrid.GridControl, ByVal grv As DevExpress.XtraGrid.Views.Grid.GridView, ByVal Name As String, ByVal cols() As DevExpress.XtraGrid.Columns.GridColumn)
        grv.Name = Name
        grv.GridControl = grc
        grc.MainView = grv
        grc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {grv})
        grv.Columns.AddRange(cols)
        ' Visible columns get consecutive display positions in array order and hidden ones are
        ' skipped; for the lecturer grid only Ma_cb and Ho_ten show, at 0 and 1.
        Dim i As Integer = 0
        For Each c In cols
            If c.Visible Then c.VisibleIndex = i : i += 1
        Next
        ' Side lists are read-only, like the plan grid, so a click never opens an editor.
        grv.OptionsBehavior.Editable = False
        grv.OptionsView.ShowGroupPanel = False
    End Sub

    ''' <summary>A right click on the plan grid opens its pop-up menu.</summary>
    Private Sub grcDanhSach_MouseUp(sender As Object, e As MouseEventArgs) Handles grcDanhSach.MouseUp
        ' Control.MousePosition gives screen coordinates, which ShowPopup expects, so the event's
        ' client coordinates are not used.
        If e.Button = MouseButtons.Right Then PopupMenu1.ShowPopup(Control.MousePosition)
    End Sub
End Class
