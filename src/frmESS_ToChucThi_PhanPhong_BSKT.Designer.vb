Partial Class frmESS_ToChucThi_PhanPhong_BSKT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnChiTheoSoLuongTichNhieu = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXemDanhSachThiSinh = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXoaPhongThi = New DevExpress.XtraBars.BarButtonItem()
        Me.mneChiaPhongTheoSoPhong = New DevExpress.XtraBars.BarButtonItem()
        Me.mneChiaPhongTheoSoLuong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGenToChuThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMoKhoa = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKhoa = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChiaTheoSoPhongTichNhieu = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnKhoaNhieu = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMoKhoaNhieu = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGenNhieu = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChiaThuCong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChiaTuDong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDanhSoBaoDanh = New DevExpress.XtraBars.BarButtonItem()
        Me.btnThayDoiSiSoDuKien = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXoaNhieu = New DevExpress.XtraBars.BarButtonItem()
        Me.btnThuHoiLaiToChucThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChiaPhongTheoTichPhong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnThuHoiToChucThiNhieu = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuetGhiChuThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChiaTuDong_ThiLaiCaiThien = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDanhSoBaoDanhCacMon = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChiaTuDongLoaiBoGhiChuThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCapNhatThongTinGiaoVienChoMonDaGen = New DevExpress.XtraBars.BarButtonItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.chkChonAllLop = New DevExpress.XtraEditors.CheckEdit()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.band = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.GridColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.lueHinhThucThi = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.GridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.GridColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.btnChiaPhongTheoSoPhong = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.btnChiaPhongTheoSoLuong = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.btnDuyetSinhVienCaiThien = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.chkChonTatCaPhong = New DevExpress.XtraEditors.CheckEdit()
        Me.grcDanhSachPhong = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachPhong = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lueGiao_vien = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnXoa = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.dtpGio_bat_dau_code = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbID_he = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbID_dot_tuyen = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbNam_tuyen_sinh = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbDot_thi = New System.Windows.Forms.ComboBox()
        Me.cmdPrint_InLichThi = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.chkChonAllLop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueHinhThucThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnChiaPhongTheoSoPhong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnChiaPhongTheoSoLuong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDuyetSinhVienCaiThien, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChonTatCaPhong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachPhong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachPhong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueGiao_vien, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnXoa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpGio_bat_dau_code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpGio_bat_dau_code.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnChiTheoSoLuongTichNhieu
        '
        Me.btnChiTheoSoLuongTichNhieu.Caption = "Chia phòng theo số lượng (tích chọn các môn cần thao tác)"
        Me.btnChiTheoSoLuongTichNhieu.Id = 8
        Me.btnChiTheoSoLuongTichNhieu.Name = "btnChiTheoSoLuongTichNhieu"
        Me.btnChiTheoSoLuongTichNhieu.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnXemDanhSachThiSinh
        '
        Me.btnXemDanhSachThiSinh.Caption = "Xem danh sách thí sinh của phòng này đã gen sang tổ chức thi"
        Me.btnXemDanhSachThiSinh.Id = 7
        Me.btnXemDanhSachThiSinh.Name = "btnXemDanhSachThiSinh"
        Me.btnXemDanhSachThiSinh.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnXoaPhongThi
        '
        Me.btnXoaPhongThi.Caption = "Xóa phòng thi này"
        Me.btnXoaPhongThi.Id = 6
        Me.btnXoaPhongThi.Name = "btnXoaPhongThi"
        Me.btnXoaPhongThi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mneChiaPhongTheoSoPhong
        '
        Me.mneChiaPhongTheoSoPhong.Caption = "Chia phòng theo số phòng"
        Me.mneChiaPhongTheoSoPhong.Id = 5
        Me.mneChiaPhongTheoSoPhong.Name = "mneChiaPhongTheoSoPhong"
        Me.mneChiaPhongTheoSoPhong.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mneChiaPhongTheoSoLuong
        '
        Me.mneChiaPhongTheoSoLuong.Caption = "Chia phòng theo số lượng"
        Me.mneChiaPhongTheoSoLuong.Id = 4
        Me.mneChiaPhongTheoSoLuong.Name = "mneChiaPhongTheoSoLuong"
        Me.mneChiaPhongTheoSoLuong.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnGenToChuThi
        '
        Me.btnGenToChuThi.Caption = "Gen sang tổ chức thi"
        Me.btnGenToChuThi.Id = 2
        Me.btnGenToChuThi.ImageUri.Uri = "Redo"
        Me.btnGenToChuThi.Name = "btnGenToChuThi"
        '
        'btnMoKhoa
        '
        Me.btnMoKhoa.Caption = "Mở khóa"
        Me.btnMoKhoa.Id = 1
        Me.btnMoKhoa.Name = "btnMoKhoa"
        Me.btnMoKhoa.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnKhoa
        '
        Me.btnKhoa.Caption = "Khóa"
        Me.btnKhoa.Id = 0
        Me.btnKhoa.Name = "btnKhoa"
        Me.btnKhoa.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChiaTheoSoPhongTichNhieu
        '
        Me.btnChiaTheoSoPhongTichNhieu.Caption = "Chia phòng theo số phòng (tích chọn các môn cần thao tác)"
        Me.btnChiaTheoSoPhongTichNhieu.Id = 9
        Me.btnChiaTheoSoPhongTichNhieu.Name = "btnChiaTheoSoPhongTichNhieu"
        Me.btnChiaTheoSoPhongTichNhieu.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 722)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1214, 0)
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKhoa, Me.btnMoKhoa, Me.btnGenToChuThi, Me.mneChiaPhongTheoSoLuong, Me.mneChiaPhongTheoSoPhong, Me.btnXoaPhongThi, Me.btnXemDanhSachThiSinh, Me.btnChiTheoSoLuongTichNhieu, Me.btnChiaTheoSoPhongTichNhieu, Me.btnKhoaNhieu, Me.btnMoKhoaNhieu, Me.btnGenNhieu, Me.btnChiaThuCong, Me.btnChiaTuDong, Me.btnDanhSoBaoDanh, Me.btnThayDoiSiSoDuKien, Me.btnXoaNhieu, Me.btnThuHoiLaiToChucThi, Me.btnChiaPhongTheoTichPhong, Me.btnThuHoiToChucThiNhieu, Me.btnQuetGhiChuThi, Me.btnChiaTuDong_ThiLaiCaiThien, Me.btnDanhSoBaoDanhCacMon, Me.btnChiaTuDongLoaiBoGhiChuThi, Me.btnCapNhatThongTinGiaoVienChoMonDaGen, Me.cmdPrint_InLichThi})
        Me.BarManager1.MaxItemId = 27
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1214, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 722)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1214, 0)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 722)
        '
        'btnKhoaNhieu
        '
        Me.btnKhoaNhieu.Caption = "Khóa (tích chọn các môn cần thao tác)"
        Me.btnKhoaNhieu.Id = 10
        Me.btnKhoaNhieu.Name = "btnKhoaNhieu"
        Me.btnKhoaNhieu.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnMoKhoaNhieu
        '
        Me.btnMoKhoaNhieu.Caption = "Mở khóa (tích chọn các môn cần thao tác)"
        Me.btnMoKhoaNhieu.Id = 11
        Me.btnMoKhoaNhieu.Name = "btnMoKhoaNhieu"
        Me.btnMoKhoaNhieu.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnGenNhieu
        '
        Me.btnGenNhieu.Caption = "Gen tổ chức thi (tích chọn các môn cần thao tác)"
        Me.btnGenNhieu.Id = 12
        Me.btnGenNhieu.Name = "btnGenNhieu"
        Me.btnGenNhieu.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChiaThuCong
        '
        Me.btnChiaThuCong.Caption = "Xem danh sách phòng và chia sinh viên thủ công"
        Me.btnChiaThuCong.Id = 13
        Me.btnChiaThuCong.ImageUri.Uri = "Show"
        Me.btnChiaThuCong.Name = "btnChiaThuCong"
        '
        'btnChiaTuDong
        '
        Me.btnChiaTuDong.Caption = "Chia sinh viên tự động cho tất cả các phòng"
        Me.btnChiaTuDong.Id = 14
        Me.btnChiaTuDong.ImageUri.Uri = "SnapToCells"
        Me.btnChiaTuDong.Name = "btnChiaTuDong"
        '
        'btnDanhSoBaoDanh
        '
        Me.btnDanhSoBaoDanh.Caption = "Đánh số báo danh (tích chọn các phòng cần đánh)"
        Me.btnDanhSoBaoDanh.Id = 15
        Me.btnDanhSoBaoDanh.ImageUri.Uri = "SpellCheckAsYouType"
        Me.btnDanhSoBaoDanh.Name = "btnDanhSoBaoDanh"
        '
        'btnThayDoiSiSoDuKien
        '
        Me.btnThayDoiSiSoDuKien.Caption = "Thay đổi sĩ số dự kiến của phòng này"
        Me.btnThayDoiSiSoDuKien.Id = 16
        Me.btnThayDoiSiSoDuKien.Name = "btnThayDoiSiSoDuKien"
        Me.btnThayDoiSiSoDuKien.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnXoaNhieu
        '
        Me.btnXoaNhieu.Caption = "Xóa nhiều phòng (tích chọn các phòng cần xóa)"
        Me.btnXoaNhieu.Id = 17
        Me.btnXoaNhieu.Name = "btnXoaNhieu"
        Me.btnXoaNhieu.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnThuHoiLaiToChucThi
        '
        Me.btnThuHoiLaiToChucThi.Caption = "Thu hồi lại tổ chức thi đã gen"
        Me.btnThuHoiLaiToChucThi.Id = 18
        Me.btnThuHoiLaiToChucThi.ImageUri.Uri = "Clear"
        Me.btnThuHoiLaiToChucThi.Name = "btnThuHoiLaiToChucThi"
        '
        'btnChiaPhongTheoTichPhong
        '
        Me.btnChiaPhongTheoTichPhong.Caption = "Chia phòng"
        Me.btnChiaPhongTheoTichPhong.Id = 19
        Me.btnChiaPhongTheoTichPhong.ImageUri.Uri = "BringToFront"
        Me.btnChiaPhongTheoTichPhong.Name = "btnChiaPhongTheoTichPhong"
        '
        'btnThuHoiToChucThiNhieu
        '
        Me.btnThuHoiToChucThiNhieu.Caption = "Thu hồi lại tổ chức thi đã gen (tích chọn các môn cần thao tác)"
        Me.btnThuHoiToChucThiNhieu.Id = 20
        Me.btnThuHoiToChucThiNhieu.Name = "btnThuHoiToChucThiNhieu"
        Me.btnThuHoiToChucThiNhieu.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnQuetGhiChuThi
        '
        Me.btnQuetGhiChuThi.Caption = "Quét ghi chú thi (tích chọn các môn cần thao tác)"
        Me.btnQuetGhiChuThi.Id = 21
        Me.btnQuetGhiChuThi.Name = "btnQuetGhiChuThi"
        Me.btnQuetGhiChuThi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChiaTuDong_ThiLaiCaiThien
        '
        Me.btnChiaTuDong_ThiLaiCaiThien.Caption = "Chia sinh viên tự động thi lại, cải thiện cho tất cả các phòng"
        Me.btnChiaTuDong_ThiLaiCaiThien.Id = 22
        Me.btnChiaTuDong_ThiLaiCaiThien.Name = "btnChiaTuDong_ThiLaiCaiThien"
        Me.btnChiaTuDong_ThiLaiCaiThien.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnDanhSoBaoDanhCacMon
        '
        Me.btnDanhSoBaoDanhCacMon.Caption = "Đánh số báo danh (tích chọn các môn cần thao tác)"
        Me.btnDanhSoBaoDanhCacMon.Id = 23
        Me.btnDanhSoBaoDanhCacMon.Name = "btnDanhSoBaoDanhCacMon"
        Me.btnDanhSoBaoDanhCacMon.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChiaTuDongLoaiBoGhiChuThi
        '
        Me.btnChiaTuDongLoaiBoGhiChuThi.Caption = "Chia sinh viên tự động cho tất cả các phòng (loại sinh viên không đủ đk thi)"
        Me.btnChiaTuDongLoaiBoGhiChuThi.Id = 24
        Me.btnChiaTuDongLoaiBoGhiChuThi.Name = "btnChiaTuDongLoaiBoGhiChuThi"
        Me.btnChiaTuDongLoaiBoGhiChuThi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnCapNhatThongTinGiaoVienChoMonDaGen
        '
        Me.btnCapNhatThongTinGiaoVienChoMonDaGen.Caption = "Cập nhật thông tin cho phòng thi với môn đã gen lịch (tích chọn các môn cần thao " &
    "tác)"
        Me.btnCapNhatThongTinGiaoVienChoMonDaGen.Id = 25
        Me.btnCapNhatThongTinGiaoVienChoMonDaGen.Name = "btnCapNhatThongTinGiaoVienChoMo" &
    "nDaGen"
        Me.btnCapNhatThongTinGiaoVienChoMonDaGen.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 38)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkChonAllLop)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grcDanhSach)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.chkChonTatCaPhong)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grcDanhSachPhong)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1206, 678)
        Me.SplitContainerControl1.SplitterPosition = 308
        Me.SplitContainerControl1.TabIndex = 130
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'chkChonAllLop
        '
        Me.chkChonAllLop.Location = New System.Drawing.Point(0, 4)
        Me.chkChonAllLop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkChonAllLop.MenuManager = Me.BarManager1
        Me.chkChonAllLop.Name = "chkChonAllLop"
        Me.chkChonAllLop.Properties.Caption = "Chọn tất cả"
        Me.chkChonAllLop.Size = New System.Drawing.Size(98, 21)
        Me.chkChonAllLop.TabIndex = 17
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.grcDanhSach.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grcDanhSach.Location = New System.Drawing.Point(0, 26)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnChiaPhongTheoSoPhong, Me.btnChiaPhongTheoSoLuong, Me.btnDuyetSinhVienCaiThien, Me.lueHinhThucThi})
        Me.grcDanhSach.Size = New System.Drawing.Size(1206, 278)
        Me.grcDanhSach.TabIndex = 16
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.band, Me.gridBand2, Me.gridBand1})
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.GridColumn7, Me.GridColumn22, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn21, Me.GridColumn23, Me.GridColumn28, Me.GridColumn29, Me.GridColumn30, Me.BandedGridColumn1, Me.BandedGridColumn3, Me.BandedGridColumn4})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Embedded
        Me.grvDanhSach.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "DANH SÁCH MÔN"
        '
        'band
        '
        Me.band.AppearanceHeader.Options.UseTextOptions = True
        Me.band.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.band.Caption = "Môn thi"
        Me.band.Columns.Add(Me.GridColumn7)
        Me.band.Columns.Add(Me.GridColumn22)
        Me.band.Columns.Add(Me.GridColumn2)
        Me.band.Columns.Add(Me.GridColumn1)
        Me.band.Columns.Add(Me.GridColumn21)
        Me.band.Columns.Add(Me.BandedGridColumn4)
        Me.band.Columns.Add(Me.GridColumn23)
        Me.band.Columns.Add(Me.BandedGridColumn1)
        Me.band.Name = "band"
        Me.band.VisibleIndex = 0
        Me.band.Width = 590
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "Chọn"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn7.FieldName = "Chon"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.Width = 33
        '
        'GridColumn22
        '
        Me.GridColumn22.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn22.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn22.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn22.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn22.Caption = "TT"
        Me.GridColumn22.FieldName = "TT"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.Width = 32
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "Mã học phần"
        Me.GridColumn2.FieldName = "Ky_hieu"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.Width = 51
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Tên môn"
        Me.GridColumn1.FieldName = "Ten_mon"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.Width = 180
        '
        'GridColumn21
        '
        Me.GridColumn21.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn21.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn21.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn21.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn21.Caption = "Ngành"
        Me.GridColumn21.FieldName = "Chuyen_nganh"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.Width = 119
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.Caption = "Số tín chỉ"
        Me.BandedGridColumn4.FieldName = "So_tin_chi"
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        Me.BandedGridColumn4.Visible = True
        '
        'GridColumn23
        '
        Me.GridColumn23.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn23.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn23.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn23.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn23.Caption = "Hình thức thi"
        Me.GridColumn23.ColumnEdit = Me.lueHinhThucThi
        Me.GridColumn23.FieldName = "ID_hinh_thuc_thi"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.Width = 100
        '
        'lueHinhThucThi
        '
        Me.lueHinhThucThi.AutoHeight = False
        Me.lueHinhThucThi.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueHinhThucThi.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_hinh_thuc", "Hình thức thi")})
        Me.lueHinhThucThi.DisplayMember = "Ten_hinh_thuc"
        Me.lueHinhThucThi.Name = "lueHinhThucThi"
        Me.lueHinhThucThi.NullText = ""
        Me.lueHinhThucThi.ValueMember = "ID_hinh_thuc"
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "Giờ thi"
        Me.BandedGridColumn1.FieldName = "Gio_thi"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.Width = 114
        '
        'gridBand2
        '
        Me.gridBand2.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand2.Caption = "Tính chất"
        Me.gridBand2.Columns.Add(Me.GridColumn4)
        Me.gridBand2.Columns.Add(Me.GridColumn3)
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.VisibleIndex = 1
        Me.gridBand2.Width = 163
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Số lượng phòng"
        Me.GridColumn4.FieldName = "So_luong_phong"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.Width = 61
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Số lượng thi sinh tối đa / phòng"
        Me.GridColumn3.FieldName = "Si_so_max"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.Width = 102
        '
        'gridBand1
        '
        Me.gridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand1.Caption = "Sinh viên"
        Me.gridBand1.Columns.Add(Me.GridColumn5)
        Me.gridBand1.Columns.Add(Me.GridColumn28)
        Me.gridBand1.Columns.Add(Me.GridColumn30)
        Me.gridBand1.Columns.Add(Me.GridColumn29)
        Me.gridBand1.Columns.Add(Me.BandedGridColumn3)
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.VisibleIndex = 2
        Me.gridBand1.Width = 349
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "Tổng số"
        Me.GridColumn5.FieldName = "Tong_so"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Visible = True
        Me.GridColumn5.Width = 68
        '
        'GridColumn28
        '
        Me.GridColumn28.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn28.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn28.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn28.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn28.Caption = "Số lượng chưa chia phòng"
        Me.GridColumn28.FieldName = "So_luong_sv_chua_chia_phong"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.Visible = True
        Me.GridColumn28.Width = 66
        '
        'GridColumn30
        '
        Me.GridColumn30.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn30.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn30.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn30.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn30.Caption = "Số lượng đã chia phòng"
        Me.GridColumn30.FieldName = "So_luong_sv_da_chia_phong"
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.Visible = True
        Me.GridColumn30.Width = 66
        '
        'GridColumn29
        '
        Me.GridColumn29.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn29.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn29.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn29.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn29.Caption = "Số lượng sinh viên chưa lập SBD"
        Me.GridColumn29.FieldName = "So_luong_sv_chua_lap_sbd"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.Width = 74
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.Caption = "Đã lưu tổ chức thi"
        Me.BandedGridColumn3.FieldName = "isGen"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn3.Visible = True
        '
        'btnChiaPhongTheoSoPhong
        '
        Me.btnChiaPhongTheoSoPhong.AutoHeight = False
        Me.btnChiaPhongTheoSoPhong.Name = "btnChiaPhongTheoSoPhong"
        Me.btnChiaPhongTheoSoPhong.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'btnChiaPhongTheoSoLuong
        '
        Me.btnChiaPhongTheoSoLuong.AutoHeight = False
        Me.btnChiaPhongTheoSoLuong.Name = "btnChiaPhongTheoSoLuong"
        Me.btnChiaPhongTheoSoLuong.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'btnDuyetSinhVienCaiThien
        '
        Me.btnDuyetSinhVienCaiThien.AutoHeight = False
        Me.btnDuyetSinhVienCaiThien.Name = "btnDuyetSinhVienCaiThien"
        Me.btnDuyetSinhVienCaiThien.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'chkChonTatCaPhong
        '
        Me.chkChonTatCaPhong.Location = New System.Drawing.Point(0, 4)
        Me.chkChonTatCaPhong.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkChonTatCaPhong.MenuManager = Me.BarManager1
        Me.chkChonTatCaPhong.Name = "chkChonTatCaPhong"
        Me.chkChonTatCaPhong.Properties.Caption = "Chọn tất cả"
        Me.chkChonTatCaPhong.Size = New System.Drawing.Size(98, 21)
        Me.chkChonTatCaPhong.TabIndex = 18
        '
        'grcDanhSachPhong
        '
        Me.grcDanhSachPhong.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.grcDanhSachPhong.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grcDanhSachPhong.Location = New System.Drawing.Point(0, 33)
        Me.grcDanhSachPhong.MainView = Me.grvDanhSachPhong
        Me.grcDanhSachPhong.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grcDanhSachPhong.Name = "grcDanhSachPhong"
        Me.grcDanhSachPhong.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnXoa, Me.dtpGio_bat_dau_code, Me.RepositoryItemTimeEdit1, Me.lueGiao_vien})
        Me.grcDanhSachPhong.Size = New System.Drawing.Size(1206, 329)
        Me.grcDanhSachPhong.TabIndex = 16
        Me.grcDanhSachPhong.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachPhong})
        '
        'grvDanhSachPhong
        '
        Me.grvDanhSachPhong.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn16, Me.GridColumn20, Me.GridColumn14, Me.GridColumn6, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13})
        Me.grvDanhSachPhong.GridControl = Me.grcDanhSachPhong
        Me.grvDanhSachPhong.Name = "grvDanhSachPhong"
        Me.grvDanhSachPhong.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Embedded
        Me.grvDanhSachPhong.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.grvDanhSachPhong.OptionsSelection.MultiSelect = True
        Me.grvDanhSachPhong.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachPhong.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachPhong.OptionsView.ShowViewCaption = True
        Me.grvDanhSachPhong.ViewCaption = "DANH SÁCH PHÒNG"
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "Chọn"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.FieldName = "Chon"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 0
        Me.GridColumn8.Width = 41
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "Tên phòng"
        Me.GridColumn9.FieldName = "Ten_phong"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.ReadOnly = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 1
        Me.GridColumn9.Width = 84
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.Caption = "Sĩ số dự kiến"
        Me.GridColumn10.FieldName = "Si_so"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 2
        Me.GridColumn10.Width = 72
        '
        'GridColumn16
        '
        Me.GridColumn16.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn16.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn16.Caption = "Số phòng"
        Me.GridColumn16.FieldName = "So_phong"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.OptionsColumn.ReadOnly = True
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 4
        Me.GridColumn16.Width = 62
        '
        'GridColumn20
        '
        Me.GridColumn20.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn20.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn20.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn20.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn20.Caption = "Sĩ số đã chia"
        Me.GridColumn20.FieldName = "So_luong"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.OptionsColumn.AllowEdit = False
        Me.GridColumn20.OptionsColumn.ReadOnly = True
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 3
        Me.GridColumn20.Width = 74
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ngày thi"
        Me.GridColumn14.FieldName = "Ngay_thi"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 5
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Giờ bắt đầu"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemTimeEdit1
        Me.GridColumn6.DisplayFormat.FormatString = "HH:mm"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn6.FieldName = "Gio_bat_dau_code"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 6
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.AutoHeight = False
        Me.RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemTimeEdit1.DisplayFormat.FormatString = "HH:mm"
        Me.RepositoryItemTimeEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemTimeEdit1.EditFormat.FormatString = "HH:mm"
        Me.RepositoryItemTimeEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemTimeEdit1.Mask.EditMask = "HH:mm"
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        Me.RepositoryItemTimeEdit1.TimeEditStyle = DevExpress.XtraEditors.Repository.TimeEditStyle.TouchUI
        Me.RepositoryItemTimeEdit1.TouchUIMaxValue = New Date(2024, 4, 21, 23, 59, 0, 0)
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Giờ kết thúc"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemTimeEdit1
        Me.GridColumn11.DisplayFormat.FormatString = "HH:mm"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn11.FieldName = "Gio_ket_thuc_code"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 7
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Cán bộ coi thi 1"
        Me.GridColumn12.ColumnEdit = Me.lueGiao_vien
        Me.GridColumn12.FieldName = "ID_can_bo_coi_thi1"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 8
        '
        'lueGiao_vien
        '
        Me.lueGiao_vien.AutoHeight = False
        Me.lueGiao_vien.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueGiao_vien.DisplayMember = "Ho_ten"
        Me.lueGiao_vien.Name = "lueGiao_vien"
        Me.lueGiao_vien.ValueMember = "ID_cb"
        Me.lueGiao_vien.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn15, Me.GridColumn17})
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Embedded
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowAutoFilterRow = True
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Mã cb"
        Me.GridColumn15.FieldName = "Ma_cb"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 0
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Họ tên"
        Me.GridColumn17.FieldName = "Ho_ten"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 1
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Cán bộ coi thi 2"
        Me.GridColumn13.ColumnEdit = Me.lueGiao_vien
        Me.GridColumn13.FieldName = "ID_can_bo_coi_thi2"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 9
        '
        'btnXoa
        '
        Me.btnXoa.AutoHeight = False
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'dtpGio_bat_dau_code
        '
        Me.dtpGio_bat_dau_code.AutoHeight = False
        Me.dtpGio_bat_dau_code.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpGio_bat_dau_code.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpGio_bat_dau_code.DisplayFormat.FormatString = "HH:mm"
        Me.dtpGio_bat_dau_code.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpGio_bat_dau_code.Name = "dtpGio_bat_dau_code"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnXoaPhongThi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXoaNhieu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChiaThuCong), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChiaTuDong), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDanhSoBaoDanh), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChiaTuDongLoaiBoGhiChuThi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChiaTuDong_ThiLaiCaiThien), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXemDanhSachThiSinh), New DevExpress.XtraBars.LinkPersistInfo(Me.btnThayDoiSiSoDuKien)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnGenToChuThi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnThuHoiLaiToChucThi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChiaPhongTheoTichPhong), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_InLichThi, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKhoa), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMoKhoa), New DevExpress.XtraBars.LinkPersistInfo(Me.mneChiaPhongTheoSoLuong), New DevExpress.XtraBars.LinkPersistInfo(Me.mneChiaPhongTheoSoPhong), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKhoaNhieu, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMoKhoaNhieu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGenNhieu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnThuHoiToChucThiNhieu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChiTheoSoLuongTichNhieu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChiaTheoSoPhongTichNhieu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnQuetGhiChuThi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDanhSoBaoDanhCacMon), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCapNhatThongTinGiaoVienChoMonDaGen)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(949, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 19)
        Me.Label6.TabIndex = 202
        Me.Label6.Text = "(*)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(518, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 19)
        Me.Label5.TabIndex = 201
        Me.Label5.Text = "(*)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(284, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 19)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = "(*)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(1, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 27)
        Me.Label2.TabIndex = 199
        Me.Label2.Text = "Hệ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_he
        '
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_he.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_he.ItemHeight = 19
        Me.cmbID_he.Location = New System.Drawing.Point(50, 7)
        Me.cmbID_he.Name = "cmbID_he"
        Me.cmbID_he.Size = New System.Drawing.Size(228, 27)
        Me.cmbID_he.TabIndex = 198
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(554, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 27)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "Đợt tuyển sinh:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_dot_tuyen
        '
        Me.cmbID_dot_tuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_dot_tuyen.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_dot_tuyen.ItemHeight = 19
        Me.cmbID_dot_tuyen.Location = New System.Drawing.Point(677, 6)
        Me.cmbID_dot_tuyen.Name = "cmbID_dot_tuyen"
        Me.cmbID_dot_tuyen.Size = New System.Drawing.Size(262, 27)
        Me.cmbID_dot_tuyen.TabIndex = 196
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(320, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 27)
        Me.Label7.TabIndex = 195
        Me.Label7.Text = "Năm tuyển sinh:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbNam_tuyen_sinh
        '
        Me.cmbNam_tuyen_sinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_tuyen_sinh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbNam_tuyen_sinh.ItemHeight = 19
        Me.cmbNam_tuyen_sinh.Location = New System.Drawing.Point(452, 8)
        Me.cmbNam_tuyen_sinh.Name = "cmbNam_tuyen_sinh"
        Me.cmbNam_tuyen_sinh.Size = New System.Drawing.Size(61, 27)
        Me.cmbNam_tuyen_sinh.TabIndex = 194
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(1140, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 19)
        Me.Label8.TabIndex = 209
        Me.Label8.Text = "(*)"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(996, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 27)
        Me.Label4.TabIndex = 208
        Me.Label4.Text = "Đợt thi:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDot_thi
        '
        Me.cmbDot_thi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_thi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbDot_thi.ItemHeight = 19
        Me.cmbDot_thi.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbDot_thi.Location = New System.Drawing.Point(1074, 6)
        Me.cmbDot_thi.Name = "cmbDot_thi"
        Me.cmbDot_thi.Size = New System.Drawing.Size(60, 27)
        Me.cmbDot_thi.TabIndex = 207
        '
        'cmdPrint_InLichThi
        '
        Me.cmdPrint_InLichThi.Caption = "IN LỊCH THI"
        Me.cmdPrint_InLichThi.Id = 26
        Me.cmdPrint_InLichThi.ImageUri.Uri = "SendCSV"
        Me.cmdPrint_InLichThi.Name = "cmdPrint_InLichThi"
        '
        'frmESS_ToChucThi_PhanPhong_BSKT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1214, 722)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbDot_thi)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbID_he)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbID_dot_tuyen)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbNam_tuyen_sinh)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmESS_ToChucThi_PhanPhong_BSKT"
        Me.Text = "frmESS_ToChucThi_BSKT_New"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.chkChonAllLop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueHinhThucThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnChiaPhongTheoSoPhong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnChiaPhongTheoSoLuong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDuyetSinhVienCaiThien, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChonTatCaPhong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachPhong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachPhong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueGiao_vien, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnXoa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpGio_bat_dau_code.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpGio_bat_dau_code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
