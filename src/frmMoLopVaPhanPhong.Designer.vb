Partial Class frmMoLopVaPhanPhong
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkChonAll = New System.Windows.Forms.CheckBox()
        Me.txtTienTo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.bgrvDanhSach = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.SegoeUI = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colKyHieu = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTenMon = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTinChi = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTongTiet = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.bSoTiet = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colLyThuyet = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colThiNghiemThucHanh = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn15 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn13 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTen_lop_tc = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colGiaoVien1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTen_phong = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn17 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTuTuan = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDenTuan = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTuNgay = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDenNGay = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.btnShow = New System.Windows.Forms.ToolStripButton()
        Me.btnChoPhepHienThiTrenCong = New DevExpress.XtraBars.BarButtonItem()
        Me.tabGiaoVien = New DevExpress.XtraBars.Navigation.TabPane()
        Me.tab_GiaoVien = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.grcGiaoVien = New DevExpress.XtraGrid.GridControl()
        Me.grvGiaoVien = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID_cb = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaCanBo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoTen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_bm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ckGiaoVien = New System.Windows.Forms.CheckBox()
        Me.tab_PhongHoc = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.grcPhongHoc = New DevExpress.XtraGrid.GridControl()
        Me.grvPhongHoc = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnXoaLopTinChi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChiaNhomThucHanh = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKiemTraSuKien = New DevExpress.XtraBars.BarButtonItem()
        Me.btnThemSuKien = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXemLichLopHanhChinh = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKiemTraSoTinChi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKiemTraTinChiToanBo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaoChepLopTinChi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXoaNhieuLop = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao = New DevExpress.XtraBars.BarButtonItem()
        Me.btnThemSuKienChungChoNhieuLopTinChi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDuBaoTrungLichChoSinhVien = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChuanHoaMonTinChi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHuyLopTinChi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuetTaiChinh = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAnLopTrenCong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHienThiCacLopLenCong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChuyenTinhChatLopSangLT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChuyenTinhChatLopSangTH = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChuyenCacLopTinChiSangMonKhac = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChuyenCoSoChoLop = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuetSinhVienChuaDongHocPhiTheoDot = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXuatExcelDanhSachHuyLopDaNopTien = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXuatDanhSachNopTienLopChuaHienThiTrenCong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChuyenTinhChatLopHocLai = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXoaTinhChatLopHocLai = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDangKyTuDongChoSinhVien = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuetDanhSachDangKyNgoaiPhamVi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXemDanhSachSinhVienDuBaoTrung = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTaoLopTinChiMonCon = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKiemTraSoTietVoiKeHoachMon = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuetUpdateGiaoVienGiangDayTheoLich = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnReload = New System.Windows.Forms.ToolStripButton()
        Me.RepositoryItemButtonEditChon = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnThoat = New System.Windows.Forms.ToolStripButton()
        Me.cmbIn = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnDanhSachLopTinChi = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDanhSachLopTinChiKhongGv = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDanhSachLopHocPhanDuKienMo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDanhSachLopTinChiKemTheoGio = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDanhSachDiemDanh = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnThoiKhoaBieuLopTinChi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbChucNang = New System.Windows.Forms.ToolStripSplitButton()
        Me.mnXoaLop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnThemLop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThêmKếHoạchĐợtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnChiaNhomTH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnThemDotDangKy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnTraLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPhanCaTheoKhoaHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPhanPhamViTuDong = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnTachLop = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnXuatExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.cmbID_dot_tuyen = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbNam = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bgrvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.tabGiaoVien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGiaoVien.SuspendLayout()
        Me.tab_GiaoVien.SuspendLayout()
        CType(Me.grcGiaoVien, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvGiaoVien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_PhongHoc.SuspendLayout()
        CType(Me.grcPhongHoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvPhongHoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.RepositoryItemButtonEditChon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ToolStripButton2.Image = My.Resources.Resources.NhapTruong
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(101, 29)
        Me.ToolStripButton2.Text = "Thu nhỏ"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkChonAll)
        Me.Panel2.Controls.Add(Me.txtTienTo)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.grcDanhSach)
        Me.Panel2.Controls.Add(Me.ToolStrip3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1565, 258)
        Me.Panel2.TabIndex = 12
        '
        'chkChonAll
        '
        Me.chkChonAll.AutoSize = True
        Me.chkChonAll.Location = New System.Drawing.Point(3, 5)
        Me.chkChonAll.Name = "chkChonAll"
        Me.chkChonAll.Size = New System.Drawing.Size(115, 23)
        Me.chkChonAll.TabIndex = 17
        Me.chkChonAll.Text = "Chọn tất cả"
        Me.chkChonAll.UseVisualStyleBackColor = True
        '
        'txtTienTo
        '
        Me.txtTienTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTienTo.Location = New System.Drawing.Point(629, 647)
        Me.txtTienTo.Name = "txtTienTo"
        Me.txtTienTo.Size = New System.Drawing.Size(45, 27)
        Me.txtTienTo.TabIndex = 8
        Me.txtTienTo.Text = "CC"
        Me.txtTienTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTienTo.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(477, 652)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 19)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tiền tố tên lớp tc:"
        Me.Label3.Visible = False
        '
        'grcDanhSach
        '
        Me.grcDanhSach.AllowDrop = True
        Me.grcDanhSach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Location = New System.Drawing.Point(0, 27)
        Me.grcDanhSach.MainView = Me.bgrvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(1565, 207)
        Me.grcDanhSach.TabIndex = 2
        Me.grcDanhSach.Tag = "False"
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.bgrvDanhSach, Me.grvDanhSach})
        '
        'bgrvDanhSach
        '
        Me.bgrvDanhSach.Appearance.EvenRow.BackColor = System.Drawing.Color.Gainsboro
        Me.bgrvDanhSach.Appearance.EvenRow.Options.UseBackColor = True
        Me.bgrvDanhSach.Appearance.FocusedCell.BackColor = System.Drawing.Color.RoyalBlue
        Me.bgrvDanhSach.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.CornflowerBlue
        Me.bgrvDanhSach.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.bgrvDanhSach.Appearance.FocusedCell.Options.UseBackColor = True
        Me.bgrvDanhSach.Appearance.FocusedCell.Options.UseForeColor = True
        Me.bgrvDanhSach.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.bgrvDanhSach.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.bgrvDanhSach.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.bgrvDanhSach.Appearance.FocusedRow.Options.UseBackColor = True
        Me.bgrvDanhSach.Appearance.FocusedRow.Options.UseForeColor = True
        Me.bgrvDanhSach.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.SegoeUI, Me.bSoTiet, Me.GridBand1})
        Me.bgrvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colTenMon, Me.colTen_lop_tc, Me.colGiaoVien1, Me.colTuTuan, Me.colDenTuan, Me.colKyHieu, Me.colTinChi, Me.colLyThuyet, Me.colThiNghiemThucHanh, Me.colTongTiet, Me.colTen_phong, Me.colTuNgay, Me.colDenNGay, Me.BandedGridColumn9, Me.BandedGridColumn13, Me.BandedGridColumn15, Me.BandedGridColumn17})
        Me.bgrvDanhSach.GridControl = Me.grcDanhSach
        Me.bgrvDanhSach.GroupPanelText = "Kéo, thả một hoặc nhiều cột để nhóm"
        Me.bgrvDanhSach.Name = "bgrvDanhSach"
        Me.bgrvDanhSach.OptionsView.AllowCellMerge = True
        Me.bgrvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.bgrvDanhSach.OptionsView.ShowGroupPanel = False
        '
        'SegoeUI
        '
        Me.SegoeUI.AppearanceHeader.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.SegoeUI.AppearanceHeader.Options.UseFont = True
        Me.SegoeUI.AppearanceHeader.Options.UseTextOptions = True
        Me.SegoeUI.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SegoeUI.Caption = "Học phần"
        Me.SegoeUI.Columns.Add(Me.colKyHieu)
        Me.SegoeUI.Columns.Add(Me.colTenMon)
        Me.SegoeUI.Columns.Add(Me.colTinChi)
        Me.SegoeUI.Columns.Add(Me.BandedGridColumn9)
        Me.SegoeUI.Columns.Add(Me.colTongTiet)
        Me.SegoeUI.Name = "SegoeUI"
        Me.SegoeUI.VisibleIndex = 0
        Me.SegoeUI.Width = 224
        '
        'colKyHieu
        '
        Me.colKyHieu.Caption = "Ký hiệu"
        Me.colKyHieu.FieldName = "Ky_hieu"
        Me.colKyHieu.Name = "colKyHieu"
        Me.colKyHieu.OptionsColumn.ReadOnly = True
        Me.colKyHieu.Tag = "ID_mon_bskt"
        Me.colKyHieu.Visible = True
        Me.colKyHieu.Width = 56
        '
        'colTenMon
        '
        Me.colTenMon.Caption = "Tên môn"
        Me.colTenMon.FieldName = "Ten_mon"
        Me.colTenMon.Name = "colTenMon"
        Me.colTenMon.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[True]
        Me.colTenMon.OptionsColumn.ReadOnly = True
        Me.colTenMon.Tag = "ID_mon_bskt"
        Me.colTenMon.Visible = True
        Me.colTenMon.Width = 56
        '
        'colTinChi
        '
        Me.colTinChi.AppearanceCell.Options.UseTextOptions = True
        Me.colTinChi.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTinChi.Caption = "Tín chỉ"
        Me.colTinChi.FieldName = "So_hoc_trinh"
        Me.colTinChi.Name = "colTinChi"
        Me.colTinChi.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTinChi.Tag = "ID_mon_bskt"
        Me.colTinChi.Visible = True
        Me.colTinChi.Width = 56
        '
        'BandedGridColumn9
        '
        Me.BandedGridColumn9.Caption = "Hệ số"
        Me.BandedGridColumn9.FieldName = "He_so"
        Me.BandedGridColumn9.Name = "BandedGridColumn9"
        Me.BandedGridColumn9.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        '
        'colTongTiet
        '
        Me.colTongTiet.AppearanceCell.Options.UseTextOptions = True
        Me.colTongTiet.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTongTiet.Caption = "Tổng tiết"
        Me.colTongTiet.FieldName = "Tong_tiet"
        Me.colTongTiet.Name = "colTongTiet"
        Me.colTongTiet.OptionsColumn.ReadOnly = True
        Me.colTongTiet.Tag = "ID_mon_bskt"
        Me.colTongTiet.Visible = True
        Me.colTongTiet.Width = 56
        '
        'bSoTiet
        '
        Me.bSoTiet.AppearanceHeader.Options.UseTextOptions = True
        Me.bSoTiet.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.bSoTiet.Caption = "Số tiết"
        Me.bSoTiet.Columns.Add(Me.colLyThuyet)
        Me.bSoTiet.Columns.Add(Me.colThiNghiemThucHanh)
        Me.bSoTiet.Name = "bSoTiet"
        Me.bSoTiet.VisibleIndex = 1
        Me.bSoTiet.Width = 96
        '
        'colLyThuyet
        '
        Me.colLyThuyet.AppearanceCell.Options.UseTextOptions = True
        Me.colLyThuyet.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colLyThuyet.Caption = "LT"
        Me.colLyThuyet.FieldName = "Ly_thuyet"
        Me.colLyThuyet.Name = "colLyThuyet"
        Me.colLyThuyet.OptionsColumn.ReadOnly = True
        Me.colLyThuyet.Tag = "ID_mon_bskt"
        Me.colLyThuyet.Visible = True
        Me.colLyThuyet.Width = 48
        '
        'colThiNghiemThucHanh
        '
        Me.colThiNghiemThucHanh.AppearanceCell.Options.UseTextOptions = True
        Me.colThiNghiemThucHanh.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colThiNghiemThucHanh.Caption = "TN-TH"
        Me.colThiNghiemThucHanh.FieldName = "Thuc_hanh"
        Me.colThiNghiemThucHanh.Name = "colThiNghiemThucHanh"
        Me.colThiNghiemThucHanh.OptionsColumn.ReadOnly = True
        Me.colThiNghiemThucHanh.Tag = "ID_mon_bskt"
        Me.colThiNghiemThucHanh.Visible = True
        Me.colThiNghiemThucHanh.Width = 48
        '
        'GridBand1
        '
        Me.GridBand1.AppearanceHeader.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GridBand1.AppearanceHeader.Options.UseFont = True
        Me.GridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand1.Caption = "Lớp bổ sung kiến thức"
        Me.GridBand1.Columns.Add(Me.BandedGridColumn15)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn13)
        Me.GridBand1.Columns.Add(Me.colTen_lop_tc)
        Me.GridBand1.Columns.Add(Me.colGiaoVien1)
        Me.GridBand1.Columns.Add(Me.colTen_phong)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn17)
        Me.GridBand1.Columns.Add(Me.colTuTuan)
        Me.GridBand1.Columns.Add(Me.colDenTuan)
        Me.GridBand1.Columns.Add(Me.colTuNgay)
        Me.GridBand1.Columns.Add(Me.colDenNGay)
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 2
        Me.GridBand1.Width = 512
        '
        'BandedGridColumn15
        '
        Me.BandedGridColumn15.Caption = "Chọn"
        Me.BandedGridColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn15.FieldName = "Chon"
        Me.BandedGridColumn15.Name = "BandedGridColumn15"
        Me.BandedGridColumn15.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn15.Visible = True
        Me.BandedGridColumn15.Width = 33
        '
        'BandedGridColumn13
        '
        Me.BandedGridColumn13.Caption = "Loại"
        Me.BandedGridColumn13.FieldName = "Loai_lop"
        Me.BandedGridColumn13.Name = "BandedGridColumn13"
        Me.BandedGridColumn13.Width = 36
        '
        'colTen_lop_tc
        '
        Me.colTen_lop_tc.Caption = "Tên lớp bskt"
        Me.colTen_lop_tc.FieldName = "Ten_lop_bskt"
        Me.colTen_lop_tc.Name = "colTen_lop_tc"
        Me.colTen_lop_tc.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTen_lop_tc.Visible = True
        Me.colTen_lop_tc.Width = 49
        '
        'colGiaoVien1
        '
        Me.colGiaoVien1.Caption = "Giáo viên"
        Me.colGiaoVien1.FieldName = "Ho_ten"
        Me.colGiaoVien1.Name = "colGiaoVien1"
        Me.colGiaoVien1.OptionsColumn.AllowEdit = False
        Me.colGiaoVien1.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGiaoVien1.OptionsColumn.ReadOnly = True
        Me.colGiaoVien1.Visible = True
        Me.colGiaoVien1.Width = 49
        '
        'colTen_phong
        '
        Me.colTen_phong.AppearanceCell.Options.UseTextOptions = True
        Me.colTen_phong.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTen_phong.Caption = "Phòng học"
        Me.colTen_phong.FieldName = "Ten_phong"
        Me.colTen_phong.Name = "colTen_phong"
        Me.colTen_phong.OptionsColumn.AllowEdit = False
        Me.colTen_phong.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTen_phong.OptionsColumn.ReadOnly = True
        Me.colTen_phong.Tag = "ID_mon_bskt"
        Me.colTen_phong.Visible = True
        Me.colTen_phong.Width = 78
        '
        'BandedGridColumn17
        '
        Me.BandedGridColumn17.Caption = "Sĩ số"
        Me.BandedGridColumn17.FieldName = "Si_so"
        Me.BandedGridColumn17.Name = "BandedGridColumn17"
        Me.BandedGridColumn17.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn17.Visible = True
        Me.BandedGridColumn17.Width = 54
        '
        'colTuTuan
        '
        Me.colTuTuan.AppearanceCell.Options.UseTextOptions = True
        Me.colTuTuan.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTuTuan.Caption = "Từ Tuần"
        Me.colTuTuan.FieldName = "Tu_tuan"
        Me.colTuTuan.Name = "colTuTuan"
        Me.colTuTuan.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTuTuan.OptionsColumn.ReadOnly = True
        Me.colTuTuan.Visible = True
        Me.colTuTuan.Width = 49
        '
        'colDenTuan
        '
        Me.colDenTuan.AppearanceCell.Options.UseTextOptions = True
        Me.colDenTuan.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colDenTuan.Caption = "Đến tuần"
        Me.colDenTuan.FieldName = "Den_tuan"
        Me.colDenTuan.Name = "colDenTuan"
        Me.colDenTuan.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDenTuan.OptionsColumn.ReadOnly = True
        Me.colDenTuan.Tag = ""
        Me.colDenTuan.Visible = True
        Me.colDenTuan.Width = 50
        '
        'colTuNgay
        '
        Me.colTuNgay.Caption = "Từ ngày"
        Me.colTuNgay.FieldName = "Tu_ngay"
        Me.colTuNgay.Name = "colTuNgay"
        Me.colTuNgay.OptionsColumn.ReadOnly = True
        Me.colTuNgay.Tag = "ID_mon_bskt"
        Me.colTuNgay.Visible = True
        '
        'colDenNGay
        '
        Me.colDenNGay.Caption = "Đến ngày"
        Me.colDenNGay.FieldName = "Den_ngay"
        Me.colDenNGay.Name = "colDenNGay"
        Me.colDenNGay.OptionsColumn.ReadOnly = True
        Me.colDenNGay.Tag = "ID_mon_bskt"
        Me.colDenNGay.Visible = True
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.GroupPanelText = "Kéo, thả một hoặc nhiều cột để nhóm"
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsView.AllowCellMerge = True
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "GridColumn1"
        Me.GridColumn1.FieldName = "ID_mon"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Tên học phần"
        Me.GridColumn2.FieldName = "Ten_mon"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Chi tiết số lượng"
        Me.GridColumn3.FieldName = "Chi_tiet_so_luong"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Mã học phần"
        Me.GridColumn4.FieldName = "Ky_hieu"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Dự kiến"
        Me.GridColumn5.FieldName = "Du_doan"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Thực mở"
        Me.GridColumn6.FieldName = "Thuc_mo"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnShow, Me.ToolStripButton2})
        Me.ToolStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 226)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip3.Size = New System.Drawing.Size(1565, 32)
        Me.ToolStrip3.TabIndex = 3
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'btnShow
        '
        Me.btnShow.Image = My.Resources.Resources.RaTruong
        Me.btnShow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(110, 29)
        Me.btnShow.Text = "Phóng to"
        '
        'btnChoPhepHienThiTrenCong
        '
        Me.btnChoPhepHienThiTrenCong.Caption = "Cho phép lớp tín chỉ hiển thị trên cổng (tích chọn các lớp cần thao tác)"
        Me.btnChoPhepHienThiTrenCong.Id = 19
        Me.btnChoPhepHienThiTrenCong.ImageOptions.ImageUri.Uri = "Add"
        Me.btnChoPhepHienThiTrenCong.Name = "btnChoPhepHienThiTrenCong"
        '
        'tabGiaoVien
        '
        Me.tabGiaoVien.Controls.Add(Me.tab_GiaoVien)
        Me.tabGiaoVien.Controls.Add(Me.tab_PhongHoc)
        Me.tabGiaoVien.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabGiaoVien.Location = New System.Drawing.Point(0, 0)
        Me.tabGiaoVien.Name = "tabGiaoVien"
        Me.tabGiaoVien.PageProperties.ShowMode = DevExpress.XtraBars.Navigation.ItemShowMode.ImageAndText
        Me.tabGiaoVien.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.tab_GiaoVien, Me.tab_PhongHoc})
        Me.tabGiaoVien.RegularSize = New System.Drawing.Size(302, 258)
        Me.tabGiaoVien.SelectedPage = Me.tab_GiaoVien
        Me.tabGiaoVien.Size = New System.Drawing.Size(302, 258)
        Me.tabGiaoVien.TabIndex = 15
        Me.tabGiaoVien.Text = "Giáo viên"
        '
        'tab_GiaoVien
        '
        Me.tab_GiaoVien.Caption = "Giáo viên"
        Me.tab_GiaoVien.Controls.Add(Me.grcGiaoVien)
        Me.tab_GiaoVien.Controls.Add(Me.ckGiaoVien)
        Me.tab_GiaoVien.Name = "tab_GiaoVien"
        Me.tab_GiaoVien.Size = New System.Drawing.Size(302, 215)
        '
        'grcGiaoVien
        '
        Me.grcGiaoVien.AllowDrop = True
        Me.grcGiaoVien.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcGiaoVien.Location = New System.Drawing.Point(4, 28)
        Me.grcGiaoVien.MainView = Me.grvGiaoVien
        Me.grcGiaoVien.Name = "grcGiaoVien"
        Me.grcGiaoVien.Size = New System.Drawing.Size(273, 170)
        Me.grcGiaoVien.TabIndex = 9
        Me.grcGiaoVien.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvGiaoVien})
        '
        'grvGiaoVien
        '
        Me.grvGiaoVien.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID_cb, Me.colMaCanBo, Me.colHoTen, Me.colID_bm, Me.GridColumn11})
        Me.grvGiaoVien.GridControl = Me.grcGiaoVien
        Me.grvGiaoVien.GroupCount = 1
        Me.grvGiaoVien.Name = "grvGiaoVien"
        Me.grvGiaoVien.OptionsBehavior.Editable = False
        Me.grvGiaoVien.OptionsView.ShowAutoFilterRow = True
        Me.grvGiaoVien.OptionsView.ShowGroupPanel = False
        Me.grvGiaoVien.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn11, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colID_cb
        '
        Me.colID_cb.Caption = "GridColumn7"
        Me.colID_cb.FieldName = "ID_cb"
        Me.colID_cb.Name = "colID_cb"
        '
        'colMaCanBo
        '
        Me.colMaCanBo.Caption = "Mã cán bộ"
        Me.colMaCanBo.FieldName = "Ma_cb"
        Me.colMaCanBo.Name = "colMaCanBo"
        Me.colMaCanBo.Visible = True
        Me.colMaCanBo.VisibleIndex = 0
        '
        'colHoTen
        '
        Me.colHoTen.Caption = "Họ tên"
        Me.colHoTen.FieldName = "Ho_ten"
        Me.colHoTen.Name = "colHoTen"
        Me.colHoTen.Visible = True
        Me.colHoTen.VisibleIndex = 1
        '
        'colID_bm
        '
        Me.colID_bm.Caption = "GridColumn10"
        Me.colID_bm.FieldName = "ID_bm"
        Me.colID_bm.Name = "colID_bm"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Bộ môn"
        Me.GridColumn11.FieldName = "Bo_mon"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 2
        '
        'ckGiaoVien
        '
        Me.ckGiaoVien.AutoSize = True
        Me.ckGiaoVien.BackColor = System.Drawing.Color.Transparent
        Me.ckGiaoVien.Checked = True
        Me.ckGiaoVien.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckGiaoVien.Location = New System.Drawing.Point(4, 7)
        Me.ckGiaoVien.Name = "ckGiaoVien"
        Me.ckGiaoVien.Size = New System.Drawing.Size(289, 23)
        Me.ckGiaoVien.TabIndex = 11
        Me.ckGiaoVien.Text = "Chỉ hiển thị giáo viên thuộc bộ môn"
        Me.ckGiaoVien.UseVisualStyleBackColor = False
        '
        'tab_PhongHoc
        '
        Me.tab_PhongHoc.Caption = "Phòng học"
        Me.tab_PhongHoc.Controls.Add(Me.grcPhongHoc)
        Me.tab_PhongHoc.Name = "tab_PhongHoc"
        Me.tab_PhongHoc.Size = New System.Drawing.Size(280, 201)
        '
        'grcPhongHoc
        '
        Me.grcPhongHoc.AllowDrop = True
        Me.grcPhongHoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grcPhongHoc.Location = New System.Drawing.Point(0, 0)
        Me.grcPhongHoc.MainView = Me.grvPhongHoc
        Me.grcPhongHoc.Name = "grcPhongHoc"
        Me.grcPhongHoc.Size = New System.Drawing.Size(280, 201)
        Me.grcPhongHoc.TabIndex = 10
        Me.grcPhongHoc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvPhongHoc})
        '
        'grvPhongHoc
        '
        Me.grvPhongHoc.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn8, Me.GridColumn12, Me.GridColumn9})
        Me.grvPhongHoc.GridControl = Me.grcPhongHoc
        Me.grvPhongHoc.GroupCount = 1
        Me.grvPhongHoc.Name = "grvPhongHoc"
        Me.grvPhongHoc.OptionsBehavior.Editable = False
        Me.grvPhongHoc.OptionsView.ShowAutoFilterRow = True
        Me.grvPhongHoc.OptionsView.ShowGroupPanel = False
        Me.grvPhongHoc.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn12, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "GridColumn7"
        Me.GridColumn7.FieldName = "ID_phong"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Tên phòng"
        Me.GridColumn8.FieldName = "So_phong"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 0
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Tên nhà"
        Me.GridColumn12.FieldName = "Ten_nha"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 2
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Loại phòng"
        Me.GridColumn9.FieldName = "Ten_loai_phong"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 1
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnXoaLopTinChi, Me.btnChiaNhomThucHanh, Me.btnKiemTraSuKien, Me.btnThemSuKien, Me.btnXemLichLopHanhChinh, Me.btnKiemTraSoTinChi, Me.btnKiemTraTinChiToanBo, Me.btnSaoChepLopTinChi, Me.btnXoaNhieuLop, Me.btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao, Me.btnThemSuKienChungChoNhieuLopTinChi, Me.btnDuBaoTrungLichChoSinhVien, Me.btnChuanHoaMonTinChi, Me.btnHuyLopTinChi, Me.btnQuetTaiChinh, Me.BarSubItem1, Me.BarButtonItem1, Me.BarButtonItem2, Me.btnKiemTraSoTietVoiKeHoachMon, Me.btnChoPhepHienThiTrenCong, Me.btnAnLopTrenCong, Me.btnHienThiCacLopLenCong, Me.btnChuyenTinhChatLopSangLT, Me.btnChuyenTinhChatLopSangTH, Me.btnChuyenCacLopTinChiSangMonKhac, Me.btnQuetSinhVienChuaDongHocPhiTheoDot, Me.btnChuyenTinhChatLopHocLai, Me.btnXoaTinhChatLopHocLai, Me.btnQuetUpdateGiaoVienGiangDayTheoLich, Me.btnDangKyTuDongChoSinhVien, Me.btnQuetDanhSachDangKyNgoaiPhamVi, Me.btnXemDanhSachSinhVienDuBaoTrung, Me.btnTaoLopTinChiMonCon, Me.btnXuatExcelDanhSachHuyLopDaNopTien, Me.btnXuatDanhSachNopTienLopChuaHienThiTrenCong, Me.btnChuyenCoSoChoLop})
        Me.BarManager1.MaxItemId = 36
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1882, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 296)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1882, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 296)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1882, 0)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 296)
        '
        'btnXoaLopTinChi
        '
        Me.btnXoaLopTinChi.Caption = "Xóa lớp (xóa lớp tại dòng đang trỏ)"
        Me.btnXoaLopTinChi.Id = 0
        Me.btnXoaLopTinChi.ImageOptions.ImageUri.Uri = "Delete"
        Me.btnXoaLopTinChi.Name = "btnXoaLopTinChi"
        '
        'btnChiaNhomThucHanh
        '
        Me.btnChiaNhomThucHanh.Caption = "Chia nhóm thực hành cho lớp tín chỉ này"
        Me.btnChiaNhomThucHanh.Id = 1
        Me.btnChiaNhomThucHanh.ImageOptions.ImageUri.Uri = "Squeeze"
        Me.btnChiaNhomThucHanh.Name = "btnChiaNhomThucHanh"
        Me.btnChiaNhomThucHanh.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnKiemTraSuKien
        '
        Me.btnKiemTraSuKien.Caption = "Xem lịch theo lớp tín chỉ này"
        Me.btnKiemTraSuKien.Id = 2
        Me.btnKiemTraSuKien.ImageOptions.ImageUri.Uri = "Today"
        Me.btnKiemTraSuKien.Name = "btnKiemTraSuKien"
        Me.btnKiemTraSuKien.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnThemSuKien
        '
        Me.btnThemSuKien.Caption = "Thêm sự kiện cho lớp tín chỉ này"
        Me.btnThemSuKien.Id = 3
        Me.btnThemSuKien.ImageOptions.ImageUri.Uri = "Add"
        Me.btnThemSuKien.Name = "btnThemSuKien"
        Me.btnThemSuKien.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnXemLichLopHanhChinh
        '
        Me.btnXemLichLopHanhChinh.Caption = "Xem lịch theo lớp hành chính (nhập tên lớp hành chỉnh ở combobox lớp)"
        Me.btnXemLichLopHanhChinh.Id = 4
        Me.btnXemLichLopHanhChinh.ImageOptions.ImageUri.Uri = "Today"
        Me.btnXemLichLopHanhChinh.Name = "btnXemLichLopHanhChinh"
        Me.btnXemLichLopHanhChinh.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnKiemTraSoTinChi
        '
        Me.btnKiemTraSoTinChi.Caption = "Kiểm tra tính đúng đắn số tín chỉ so với chương trình đào tạo của lớp tín chỉ n" &
    "ày"
        Me.btnKiemTraSoTinChi.Id = 5
        Me.btnKiemTraSoTinChi.ImageOptions.ImageUri.Uri = "Refresh"
        Me.btnKiemTraSoTinChi.Name = "btnKiemTraSoTinChi"
        Me.btnKiemTraSoTinChi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnKiemTraTinChiToanBo
        '
        Me.btnKiemTraTinChiToanBo.Caption = "Kiểm tra tính đúng đắn số tín chỉ toàn bộ lớp tín chỉ trên danh sách (quét toà" &
    "n bộ)"
        Me.btnKiemTraTinChiToanBo.Id = 6
        Me.btnKiemTraTinChiToanBo.ImageOptions.ImageUri.Uri = "Refresh"
        Me.btnKiemTraTinChiToanBo.Name = "btnKiemTraTinChiToanBo"
        Me.btnKiemTraTinChiToanBo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnSaoChepLopTinChi
        '
        Me.btnSaoChepLopTinChi.Caption = "Sao chép lớp tín chỉ này"
        Me.btnSaoChepLopTinChi.Id = 7
        Me.btnSaoChepLopTinChi.ImageOptions.ImageUri.Uri = "Replace"
        Me.btnSaoChepLopTinChi.Name = "btnSaoChepLopTinChi"
        '
        'btnXoaNhieuLop
        '
        Me.btnXoaNhieuLop.Caption = "Xóa lớp (tích chọn các lớp cần xóa)"
        Me.btnXoaNhieuLop.Id = 8
        Me.btnXoaNhieuLop.ImageOptions.ImageUri.Uri = "Delete"
        Me.btnXoaNhieuLop.Name = "btnXoaNhieuLop"
        '
        'btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao
        '
        Me.btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao.Caption = "Kiểm tra tính đúng đắn số tiết lý thuyết, thực hành, tổng tiết với chương trình đ" &
    "ào tạo (quét toàn bộ)"
        Me.btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao.Id = 9
        Me.btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao.ImageOptions.ImageUri.Uri = "Refresh"
        Me.btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao.Name = "btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao"
        Me.btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnThemSuKienChungChoNhieuLopTinChi
        '
        Me.btnThemSuKienChungChoNhieuLopTinChi.Caption = "Thêm sự kiện chung cho nhiều lớp tín chỉ (tích chọn các lớp cần thêm)"
        Me.btnThemSuKienChungChoNhieuLopTinChi.Id = 10
        Me.btnThemSuKienChungChoNhieuLopTinChi.ImageOptions.ImageUri.Uri = "Add"
        Me.btnThemSuKienChungChoNhieuLopTinChi.Name = "btnThemSuKienChungChoNhieuLopTinChi"
        Me.btnThemSuKienChungChoNhieuLopTinChi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnDuBaoTrungLichChoSinhVien
        '
        Me.btnDuBaoTrungLichChoSinhVien.Caption = "Quét dự báo trùng lịch cho sinh viên (tích chọn các lớp cần quét)"
        Me.btnDuBaoTrungLichChoSinhVien.Id = 11
        Me.btnDuBaoTrungLichChoSinhVien.ImageOptions.ImageUri.Uri = "SortAsc"
        Me.btnDuBaoTrungLichChoSinhVien.Name = "btnDuBaoTrungLichChoSinhVien"
        Me.btnDuBaoTrungLichChoSinhVien.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChuanHoaMonTinChi
        '
        Me.btnChuanHoaMonTinChi.Caption = "Quét chuẩn hóa môn tín chỉ (tích chọn các lớp cần quét)"
        Me.btnChuanHoaMonTinChi.Id = 12
        Me.btnChuanHoaMonTinChi.ImageOptions.ImageUri.Uri = "SortAsc"
        Me.btnChuanHoaMonTinChi.Name = "btnChuanHoaMonTinChi"
        Me.btnChuanHoaMonTinChi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnHuyLopTinChi
        '
        Me.btnHuyLopTinChi.Caption = "Hủy lớp (tích chọn các lớp cần hủy)"
        Me.btnHuyLopTinChi.Id = 13
        Me.btnHuyLopTinChi.ImageOptions.ImageUri.Uri = "Delete"
        Me.btnHuyLopTinChi.Name = "btnHuyLopTinChi"
        '
        'btnQuetTaiChinh
        '
        Me.btnQuetTaiChinh.Caption = "Quét update số tiền cho sinh viên chuyển lớp (tích chọn các lớp cần quét)"
        Me.btnQuetTaiChinh.Id = 14
        Me.btnQuetTaiChinh.ImageOptions.ImageUri.Uri = "SortAsc"
        Me.btnQuetTaiChinh.Name = "btnQuetTaiChinh"
        Me.btnQuetTaiChinh.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Trang 2 >>"
        Me.BarSubItem1.Id = 15
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAnLopTrenCong), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHienThiCacLopLenCong), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChuyenTinhChatLopSangLT), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChuyenTinhChatLopSangTH), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChuyenCacLopTinChiSangMonKhac), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChuyenCoSoChoLop), New DevExpress.XtraBars.LinkPersistInfo(Me.btnQuetSinhVienChuaDongHocPhiTheoDot), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXuatExcelDanhSachHuyLopDaNopTien), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXuatDanhSachNopTienLopChuaHienThiTrenCong), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChuyenTinhChatLopHocLai), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXoaTinhChatLopHocLai), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDangKyTuDongChoSinhVien), New DevExpress.XtraBars.LinkPersistInfo(Me.btnQuetDanhSachDangKyNgoaiPhamVi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDuBaoTrungLichChoSinhVien), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXemDanhSachSinhVienDuBaoTrung), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTaoLopTinChiMonCon)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Trang 3 >>"
        Me.BarButtonItem1.Id = 16
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'btnAnLopTrenCong
        '
        Me.btnAnLopTrenCong.Caption = "Ẩn lớp tín chỉ hiển thị trên cổng (tích chọn các lớp cần thao tác)"
        Me.btnAnLopTrenCong.Id = 20
        Me.btnAnLopTrenCong.ImageOptions.ImageUri.Uri = "Cancel"
        Me.btnAnLopTrenCong.Name = "btnAnLopTrenCong"
        Me.btnAnLopTrenCong.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnHienThiCacLopLenCong
        '
        Me.btnHienThiCacLopLenCong.Caption = "Hiển thị lớp tín chỉ trên cổng (tích chọn các lớp cần thao tác)"
        Me.btnHienThiCacLopLenCong.Id = 21
        Me.btnHienThiCacLopLenCong.ImageOptions.ImageUri.Uri = "Apply"
        Me.btnHienThiCacLopLenCong.Name = "btnHienThiCacLopLenCong"
        Me.btnHienThiCacLopLenCong.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChuyenTinhChatLopSangLT
        '
        Me.btnChuyenTinhChatLopSangLT.Caption = "Chuyển tính chất lớp tín chỉ này sang Lý thuyết"
        Me.btnChuyenTinhChatLopSangLT.Id = 22
        Me.btnChuyenTinhChatLopSangLT.ImageOptions.ImageUri.Uri = "DoubleNext"
        Me.btnChuyenTinhChatLopSangLT.Name = "btnChuyenTinhChatLopSangLT"
        Me.btnChuyenTinhChatLopSangLT.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChuyenTinhChatLopSangTH
        '
        Me.btnChuyenTinhChatLopSangTH.Caption = "Chuyển tính chất lớp tín chỉ này sang Thực hành"
        Me.btnChuyenTinhChatLopSangTH.Id = 23
        Me.btnChuyenTinhChatLopSangTH.ImageOptions.ImageUri.Uri = "DoublePrev"
        Me.btnChuyenTinhChatLopSangTH.Name = "btnChuyenTinhChatLopSangTH"
        Me.btnChuyenTinhChatLopSangTH.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChuyenCacLopTinChiSangMonKhac
        '
        Me.btnChuyenCacLopTinChiSangMonKhac.Caption = "Chuyển tính chất lớp tín chỉ sang môn khác (tích chọn các lớp tín chỉ)"
        Me.btnChuyenCacLopTinChiSangMonKhac.Id = 24
        Me.btnChuyenCacLopTinChiSangMonKhac.ImageOptions.ImageUri.Uri = "Replace"
        Me.btnChuyenCacLopTinChiSangMonKhac.Name = "btnChuyenCacLopTinChiSangMonKhac"
        Me.btnChuyenCacLopTinChiSangMonKhac.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChuyenCoSoChoLop
        '
        Me.btnChuyenCoSoChoLop.Caption = "Chuyển cơ sở cho lớp tín chỉ (tích chọn các lớp cần thao tác)"
        Me.btnChuyenCoSoChoLop.Id = 35
        Me.btnChuyenCoSoChoLop.ImageOptions.ImageUri.Uri = "Replace"
        Me.btnChuyenCoSoChoLop.Name = "btnChuyenCoSoChoLop"
        Me.btnChuyenCoSoChoLop.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnQuetSinhVienChuaDongHocPhiTheoDot
        '
        Me.btnQuetSinhVienChuaDongHocPhiTheoDot.Caption = "Quét danh sách sinh viên chưa đóng học phí theo đợt"
        Me.btnQuetSinhVienChuaDongHocPhiTheoDot.Id = 25
        Me.btnQuetSinhVienChuaDongHocPhiTheoDot.ImageOptions.ImageUri.Uri = "Zoom"
        Me.btnQuetSinhVienChuaDongHocPhiTheoDot.Name = "btnQuetSinhVienChuaDongHocPhiTheoDot"
        Me.btnQuetSinhVienChuaDongHocPhiTheoDot.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnXuatExcelDanhSachHuyLopDaNopTien
        '
        Me.btnXuatExcelDanhSachHuyLopDaNopTien.Caption = "Xuất excel danh sách sinh viên đã nộp tiền của lớp trạng thái hủy lớp trong đợt nà" &
    "y"
        Me.btnXuatExcelDanhSachHuyLopDaNopTien.Id = 33
        Me.btnXuatExcelDanhSachHuyLopDaNopTien.ImageOptions.ImageUri.Uri = "SendXLS"
        Me.btnXuatExcelDanhSachHuyLopDaNopTien.Name = "btnXuatExcelDanhSachHuyLopDaNopTien"
        Me.btnXuatExcelDanhSachHuyLopDaNopTien.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnXuatDanhSachNopTienLopChuaHienThiTrenCong
        '
        Me.btnXuatDanhSachNopTienLopChuaHienThiTrenCong.Caption = "Xuất excel danh sách sinh viên đã nộp tiền của lớp trạng thái chưa hiển thị trong " &
    "đợt này"
        Me.btnXuatDanhSachNopTienLopChuaHienThiTrenCong.Id = 34
        Me.btnXuatDanhSachNopTienLopChuaHienThiTrenCong.ImageOptions.ImageUri.Uri = "SendXLS"
        Me.btnXuatDanhSachNopTienLopChuaHienThiTrenCong.Name = "btnXuatDanhSachNopTienLopChuaHienThiTrenCong"
        Me.btnXuatDanhSachNopTienLopChuaHienThiTrenCong.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChuyenTinhChatLopHocLai
        '
        Me.btnChuyenTinhChatLopHocLai.Caption = "Chuyển tính chất lớp tín chỉ này sang Học lại"
        Me.btnChuyenTinhChatLopHocLai.Id = 26
        Me.btnChuyenTinhChatLopHocLai.ImageOptions.ImageUri.Uri = "Last"
        Me.btnChuyenTinhChatLopHocLai.Name = "btnChuyenTinhChatLopHocLai"
        Me.btnChuyenTinhChatLopHocLai.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnXoaTinhChatLopHocLai
        '
        Me.btnXoaTinhChatLopHocLai.Caption = "Xóa tính chất lớp Học lại của lớp tín chỉ này"
        Me.btnXoaTinhChatLopHocLai.Id = 27
        Me.btnXoaTinhChatLopHocLai.ImageOptions.ImageUri.Uri = "First"
        Me.btnXoaTinhChatLopHocLai.Name = "btnXoaTinhChatLopHocLai"
        Me.btnXoaTinhChatLopHocLai.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnDangKyTuDongChoSinhVien
        '
        Me.btnDangKyTuDongChoSinhVien.Caption = "Đăng ký sinh viên tự động theo phạm vi cho lớp tín chỉ (tích chọn các lớp tín chỉ" &
    ")"
        Me.btnDangKyTuDongChoSinhVien.Id = 29
        Me.btnDangKyTuDongChoSinhVien.ImageOptions.ImageUri.Uri = "Edit"
        Me.btnDangKyTuDongChoSinhVien.Name = "btnDangKyTuDongChoSinhVien"
        Me.btnDangKyTuDongChoSinhVien.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnQuetDanhSachDangKyNgoaiPhamVi
        '
        Me.btnQuetDanhSachDangKyNgoaiPhamVi.Caption = "Quét danh sách đăng ký không đúng phạm vi (tích chọn các lớp tín chỉ) "
        Me.btnQuetDanhSachDangKyNgoaiPhamVi.Id = 30
        Me.btnQuetDanhSachDangKyNgoaiPhamVi.ImageOptions.ImageUri.Uri = "SendBehindText"
        Me.btnQuetDanhSachDangKyNgoaiPhamVi.Name = "btnQuetDanhSachDangKyNgoaiPhamVi"
        Me.btnQuetDanhSachDangKyNgoaiPhamVi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnXemDanhSachSinhVienDuBaoTrung
        '
        Me.btnXemDanhSachSinhVienDuBaoTrung.Caption = "Xem danh sách sinh viên dự báo trùng lịch (tích chọn các lớp cần xem)"
        Me.btnXemDanhSachSinhVienDuBaoTrung.Id = 31
        Me.btnXemDanhSachSinhVienDuBaoTrung.ImageOptions.ImageUri.Uri = "InLineWithText"
        Me.btnXemDanhSachSinhVienDuBaoTrung.Name = "btnXemDanhSachSinhVienDuBaoTrung"
        Me.btnXemDanhSachSinhVienDuBaoTrung.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnTaoLopTinChiMonCon
        '
        Me.btnTaoLopTinChiMonCon.Caption = "Tạo lớp tín chỉ môn con cho lớp tín chỉ này"
        Me.btnTaoLopTinChiMonCon.Id = 32
        Me.btnTaoLopTinChiMonCon.ImageOptions.ImageUri.Uri = "ListMultilevel"
        Me.btnTaoLopTinChiMonCon.Name = "btnTaoLopTinChiMonCon"
        Me.btnTaoLopTinChiMonCon.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Chuyển lớp tín chỉ sang môn khác"
        Me.BarButtonItem2.Id = 17
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'btnKiemTraSoTietVoiKeHoachMon
        '
        Me.btnKiemTraSoTietVoiKeHoachMon.Caption = "Kiểm tra tính đúng đắn số tiết lý thuyết, thực hành, tổng tiết với kế hoạch môn (" &
    "quét toàn bộ)"
        Me.btnKiemTraSoTietVoiKeHoachMon.Id = 18
        Me.btnKiemTraSoTietVoiKeHoachMon.ImageOptions.ImageUri.Uri = "Refresh"
        Me.btnKiemTraSoTietVoiKeHoachMon.Name = "btnKiemTraSoTietVoiKeHoachMon"
        Me.btnKiemTraSoTietVoiKeHoachMon.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnQuetUpdateGiaoVienGiangDayTheoLich
        '
        Me.btnQuetUpdateGiaoVienGiangDayTheoLich.Caption = "Quét update giáo viên giảng dạy theo sự kiện đã xếp (tích chọn các lớp cần quét)"
        Me.btnQuetUpdateGiaoVienGiangDayTheoLich.Id = 28
        Me.btnQuetUpdateGiaoVienGiangDayTheoLich.ImageOptions.ImageUri.Uri = "SortAsc"
        Me.btnQuetUpdateGiaoVienGiangDayTheoLich.Name = "btnQuetUpdateGiaoVienGiangDayTheoLich"
        Me.btnQuetUpdateGiaoVienGiangDayTheoLich.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXoaNhieuLop), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHuyLopTinChi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaoChepLopTinChi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChiaNhomThucHanh), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKiemTraSuKien), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXemLichLopHanhChinh), New DevExpress.XtraBars.LinkPersistInfo(Me.btnThemSuKien), New DevExpress.XtraBars.LinkPersistInfo(Me.btnThemSuKienChungChoNhieuLopTinChi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKiemTraSoTinChi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKiemTraTinChiToanBo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKiemTraTinhDungDanTongTietVoiChuongTrinhDaoTao), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKiemTraSoTietVoiKeHoachMon), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChuanHoaMonTinChi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnQuetTaiChinh), New DevExpress.XtraBars.LinkPersistInfo(Me.btnQuetUpdateGiaoVienGiangDayTheoLich)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainerControl2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 38)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.Panel2)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(1882, 258)
        Me.SplitContainerControl2.SplitterPosition = 302
        Me.SplitContainerControl2.TabIndex = 139
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tabGiaoVien)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(302, 258)
        Me.Panel1.TabIndex = 11
        '
        'btnReload
        '
        Me.btnReload.Image = My.Resources.Resources.ThongKe
        Me.btnReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(117, 29)
        Me.btnReload.Text = "Tải dữ liệu"
        Me.btnReload.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'RepositoryItemButtonEditChon
        '
        Me.RepositoryItemButtonEditChon.AutoHeight = False
        Me.RepositoryItemButtonEditChon.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemButtonEditChon.Name = "RepositoryItemButtonEditChon"
        Me.RepositoryItemButtonEditChon.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnThoat, Me.cmbIn, Me.cmbChucNang, Me.btnXuatExcel, Me.btnSave, Me.btnReload})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(1882, 32)
        Me.ToolStrip1.TabIndex = 123
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnThoat
        '
        Me.btnThoat.Image = My.Resources.Resources.Cancel
        Me.btnThoat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(81, 29)
        Me.btnThoat.Text = "Thoát"
        Me.btnThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmbIn
        '
        Me.cmbIn.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDanhSachLopTinChi, Me.btnDanhSachLopTinChiKhongGv, Me.btnDanhSachLopHocPhanDuKienMo, Me.btnDanhSachLopTinChiKemTheoGio, Me.btnDanhSachDiemDanh, Me.btnThoiKhoaBieuLopTinChi})
        Me.cmbIn.Image = My.Resources.Resources.Print
        Me.cmbIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmbIn.Name = "cmbIn"
        Me.cmbIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbIn.Size = New System.Drawing.Size(68, 29)
        Me.cmbIn.Text = "In"
        '
        'btnDanhSachLopTinChi
        '
        Me.btnDanhSachLopTinChi.Name = "btnDanhSachLopTinChi"
        Me.btnDanhSachLopTinChi.Size = New System.Drawing.Size(495, 30)
        Me.btnDanhSachLopTinChi.Text = "Danh sách lớp tín chỉ"
        Me.btnDanhSachLopTinChi.Visible = False
        '
        'btnDanhSachLopTinChiKhongGv
        '
        Me.btnDanhSachLopTinChiKhongGv.Name = "btnDanhSachLopTinChiKhongGv"
        Me.btnDanhSachLopTinChiKhongGv.Size = New System.Drawing.Size(495, 30)
        Me.btnDanhSachLopTinChiKhongGv.Text = "Danh sách lớp tín chỉ (mẫu không gv)"
        Me.btnDanhSachLopTinChiKhongGv.Visible = False
        '
        'btnDanhSachLopHocPhanDuKienMo
        '
        Me.btnDanhSachLopHocPhanDuKienMo.Name = "btnDanhSachLopHocPhanDuKienMo"
        Me.btnDanhSachLopHocPhanDuKienMo.Size = New System.Drawing.Size(495, 30)
        Me.btnDanhSachLopHocPhanDuKienMo.Text = "Danh sách lớp tín chỉ dự kiến mở"
        Me.btnDanhSachLopHocPhanDuKienMo.Visible = False
        '
        'btnDanhSachLopTinChiKemTheoGio
        '
        Me.btnDanhSachLopTinChiKemTheoGio.Name = "btnDanhSachLopTinChiKemTheoGio"
        Me.btnDanhSachLopTinChiKemTheoGio.Size = New System.Drawing.Size(495, 30)
        Me.btnDanhSachLopTinChiKemTheoGio.Text = "Danh sách lớp tín chỉ (kèm theo giờ giảng)"
        Me.btnDanhSachLopTinChiKemTheoGio.Visible = False
        '
        'btnDanhSachDiemDanh
        '
        Me.btnDanhSachDiemDanh.Name = "btnDanhSachDiemDanh"
        Me.btnDanhSachDiemDanh.Size = New System.Drawing.Size(495, 30)
        Me.btnDanhSachDiemDanh.Text = "Danh sách điểm danh (tích chọn các lớp cần in)"
        Me.btnDanhSachDiemDanh.Visible = False
        '
        'btnThoiKhoaBieuLopTinChi
        '
        Me.btnThoiKhoaBieuLopTinChi.Name = "btnThoiKhoaBieuLopTinChi"
        Me.btnThoiKhoaBieuLopTinChi.Size = New System.Drawing.Size(495, 30)
        Me.btnThoiKhoaBieuLopTinChi.Text = "Thời khóa biểu lớp tín chỉ (tích chọn các lớp cần in)"
        Me.btnThoiKhoaBieuLopTinChi.Visible = False
        '
        'cmbChucNang
        '
        Me.cmbChucNang.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnXoaLop, Me.mnThemLop, Me.ThêmKếHoạchĐợtToolStripMenuItem, Me.mnChiaNhomTH, Me.mnThemDotDangKy, Me.mnTraLog, Me.mnPhanCaTheoKhoaHoc, Me.mnPhanPhamViTuDong, Me.mnTachLop})
        Me.cmbChucNang.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbChucNang.Image = My.Resources.Resources.edittask_16x16
        Me.cmbChucNang.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmbChucNang.Name = "cmbChucNang"
        Me.cmbChucNang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbChucNang.Size = New System.Drawing.Size(179, 29)
        Me.cmbChucNang.Text = "Chức năng khác"
        Me.cmbChucNang.ToolTipText = "Chức năng khác"
        '
        'mnXoaLop
        '
        Me.mnXoaLop.Image = My.Resources.Resources.Delete
        Me.mnXoaLop.Name = "mnXoaLop"
        Me.mnXoaLop.Size = New System.Drawing.Size(276, 30)
        Me.mnXoaLop.Text = "Xóa lớp"
        '
        'mnThemLop
        '
        Me.mnThemLop.Image = My.Resources.Resources.Add
        Me.mnThemLop.Name = "mnThemLop"
        Me.mnThemLop.Size = New System.Drawing.Size(276, 30)
        Me.mnThemLop.Text = "Thêm lớp"
        '
        'ThêmKếHoạchĐợtToolStripMenuItem
        '
        Me.ThêmKếHoạchĐợtToolStripMenuItem.Image = My.Resources.Resources.add_16x16
        Me.ThêmKếHoạchĐợtToolStripMenuItem.Name = "ThêmKếHoạchĐợtToolStripMenuItem"
        Me.ThêmKếHoạchĐợtToolStripMenuItem.Size = New System.Drawing.Size(276, 30)
        Me.ThêmKếHoạchĐợtToolStripMenuItem.Text = "Thêm kế hoạch đợt"
        '
        'mnChiaNhomTH
        '
        Me.mnChiaNhomTH.Name = "mnChiaNhomTH"
        Me.mnChiaNhomTH.Size = New System.Drawing.Size(276, 30)
        Me.mnChiaNhomTH.Text = "Chia nhóm TH"
        Me.mnChiaNhomTH.Visible = False
        '
        'mnThemDotDangKy
        '
        Me.mnThemDotDangKy.Name = "mnThemDotDangKy"
        Me.mnThemDotDangKy.Size = New System.Drawing.Size(276, 30)
        Me.mnThemDotDangKy.Text = "Thêm đợt đăng ký"
        Me.mnThemDotDangKy.Visible = False
        '
        'mnTraLog
        '
        Me.mnTraLog.Image = My.Resources.Resources.Search
        Me.mnTraLog.Name = "mnTraLog"
        Me.mnTraLog.Size = New System.Drawing.Size(276, 30)
        Me.mnTraLog.Text = "Tra log"
        '
        'mnPhanCaTheoKhoaHoc
        '
        Me.mnPhanCaTheoKhoaHoc.Name = "mnPhanCaTheoKhoaHoc"
        Me.mnPhanCaTheoKhoaHoc.Size = New System.Drawing.Size(276, 30)
        Me.mnPhanCaTheoKhoaHoc.Text = "Phân ca học theo khóa"
        Me.mnPhanCaTheoKhoaHoc.Visible = False
        '
        'mnPhanPhamViTuDong
        '
        Me.mnPhanPhamViTuDong.Name = "mnPhanPhamViTuDong"
        Me.mnPhanPhamViTuDong.Size = New System.Drawing.Size(276, 30)
        Me.mnPhanPhamViTuDong.Text = "Phân phạm vi tự động"
        Me.mnPhanPhamViTuDong.Visible = False
        '
        'mnTachLop
        '
        Me.mnTachLop.Name = "mnTachLop"
        Me.mnTachLop.Size = New System.Drawing.Size(276, 30)
        Me.mnTachLop.Text = "Tách lớp"
        Me.mnTachLop.Visible = False
        '
        'btnXuatExcel
        '
        Me.btnXuatExcel.Image = My.Resources.Resources.Excel
        Me.btnXuatExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnXuatExcel.Name = "btnXuatExcel"
        Me.btnXuatExcel.Size = New System.Drawing.Size(115, 29)
        Me.btnXuatExcel.Text = "Xuất excel"
        Me.btnXuatExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(65, 29)
        Me.btnSave.Text = "Lưu"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmbID_dot_tuyen
        '
        Me.cmbID_dot_tuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_dot_tuyen.Font = New System.Drawing.Font("Segoe UI", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cmbID_dot_tuyen.FormattingEnabled = True
        Me.cmbID_dot_tuyen.Location = New System.Drawing.Point(336, 5)
        Me.cmbID_dot_tuyen.Name = "cmbID_dot_tuyen"
        Me.cmbID_dot_tuyen.Size = New System.Drawing.Size(276, 31)
        Me.cmbID_dot_tuyen.TabIndex = 146
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(249, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 23)
        Me.Label4.TabIndex = 145
        Me.Label4.Text = "Đợt tuyển:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(618, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 23)
        Me.Label7.TabIndex = 149
        Me.Label7.Text = "(*)"
        '
        'cmbNam
        '
        Me.cmbNam.FormattingEnabled = True
        Me.cmbNam.Location = New System.Drawing.Point(137, 5)
        Me.cmbNam.Name = "cmbNam"
        Me.cmbNam.Size = New System.Drawing.Size(97, 30)
        Me.cmbNam.TabIndex = 154
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 23)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Năm tuyển sinh:"
        '
        'frmMoLopVaPhanPhong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 22.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1882, 296)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbNam)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbID_dot_tuyen)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SplitContainerControl2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmMoLopVaPhanPhong"
        Me.Text = "frmMoLopVaPhanPhong"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bgrvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.tabGiaoVien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGiaoVien.ResumeLayout(False)
        Me.tab_GiaoVien.ResumeLayout(False)
        Me.tab_GiaoVien.PerformLayout()
        CType(Me.grcGiaoVien, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvGiaoVien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_PhongHoc.ResumeLayout(False)
        CType(Me.grcPhongHoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvPhongHoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.RepositoryItemButtonEditChon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
