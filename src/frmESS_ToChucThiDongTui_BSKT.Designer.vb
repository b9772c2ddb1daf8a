Partial Class frmESS_ToChucThiDongTui_BSKT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.luID_loai_doi_tuong_thi = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnThemToChucThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSuaToChucThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXoaToChucThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnThemPhong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSuaPhong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXoaPhong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportExcel = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXoaSinhVien = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDanhSoBaoDanh = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachDanPhongThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachLuanVanVanDap = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInMauDanhSachMauTracNhiemTuLuan = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuetGhiChuThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuetGhiChuThi_HocTap = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuetGhiChuThi_HocPhi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnUFLDanhSachDuThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInBienBanBanGiaoDuThi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachDuThiKetThucHocPhan = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachDuThiKetThucHocPhan_RENLANOR = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachDuThiKetThucHocPhan_VELVORIA = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachDuThiKetThucHocPhan_PELRINO = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachKetThucHocPhanCDR_PELRINO = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachKetQuaThiLan1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachKetQuaThiLan2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInDanhSachKetQuaThiLai = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInMauXacNhanDe = New DevExpress.XtraBars.BarButtonItem()
        Me.tgLocDanhSachCoGhiChuThi = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.tgHienThiDanhSachGhiChuThi = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.tgInLocBoSinhVienGhiChuThi = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.btnInDanhSachDuThiTheoPhong = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSapXepTheo = New DevExpress.XtraBars.BarEditItem()
        Me.btnQuetGhiChuThi_LePhi = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_InDanhSachDuThi = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_PhieuChamThi_SoPhach = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BangDoiChieuSBD_Phach = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu()
        Me.popupTuyChon = New DevExpress.XtraBars.PopupMenu()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbDot_thi = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbID_he = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbID_dot_tuyen = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbNam_tuyen_sinh = New System.Windows.Forms.ComboBox()
        Me.chkChonTatCaMon = New DevExpress.XtraEditors.CheckEdit()
        Me.btnLeft = New DevExpress.XtraEditors.SimpleButton()
        Me.splitDanhSach = New DevExpress.XtraEditors.SplitContainerControl()
        Me.btnRight = New DevExpress.XtraEditors.SimpleButton()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.chkChonTatCaPhong = New DevExpress.XtraEditors.CheckEdit()
        Me.btnDown = New DevExpress.XtraEditors.SimpleButton()
        Me.grcDanhSachPhong = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachPhong = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnUp = New DevExpress.XtraEditors.SimpleButton()
        Me.splitDanhSachChiTiet = New DevExpress.XtraEditors.SplitContainerControl()
        Me.cmdDongTuiTheoSoLuongPhong = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdXoaDongTui = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbTui_thi = New System.Windows.Forms.ComboBox()
        Me.DropDownButton2 = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupPrint = New DevExpress.XtraBars.PopupMenu()
        Me.cmdDong_tui = New DevExpress.XtraEditors.SimpleButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkChonTatCaSinhVien = New DevExpress.XtraEditors.CheckEdit()
        Me.labelTong_sv = New System.Windows.Forms.Label()
        Me.grcDanhSachChiTiet = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachChiTiet = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.PopupMenu3 = New DevExpress.XtraBars.PopupMenu()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        CType(Me.luID_loai_doi_tuong_thi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupTuyChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChonTatCaMon.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitDanhSach.SuspendLayout()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChonTatCaPhong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachPhong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachPhong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitDanhSachChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitDanhSachChiTiet.SuspendLayout()
        CType(Me.PopupPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChonTatCaSinhVien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'GridColumn18
        Me.GridColumn18.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn18.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn18.Caption = "Họ tên"
        Me.GridColumn18.FieldName = "Ho_ten"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.OptionsColumn.AllowEdit = False
        Me.GridColumn18.OptionsColumn.ReadOnly = True
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 2
        Me.GridColumn18.Width = 71
        'GridColumn20
        Me.GridColumn20.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn20.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn20.Caption = "Ngành dự thi"
        Me.GridColumn20.FieldName = "Chuyen_nganh"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.OptionsColumn.AllowEdit = False
        Me.GridColumn20.OptionsColumn.ReadOnly = True
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 4
        Me.GridColumn20.Width = 71
        'GridColumn21
        Me.GridColumn21.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn21.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn21.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn21.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn21.Caption = "Số báo danh"
        Me.GridColumn21.FieldName = "So_bao_danh"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 6
        Me.GridColumn21.Width = 71
        'GridColumn22
        Me.GridColumn22.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn22.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn22.Caption = "Ghi chú"
        Me.GridColumn22.FieldName = "Ghi_chu_thi"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 10
        Me.GridColumn22.Width = 71
        'luID_loai_doi_tuong_thi
        Me.luID_loai_doi_tuong_thi.AutoHeight = False
        Me.luID_loai_doi_tuong_thi.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luID_loai_doi_tuong_thi.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_loai_doi_tuong", "Loại đối tượng")})
        Me.luID_loai_doi_tuong_thi.DisplayMember = "Ten_loai_doi_tuong"
        Me.luID_loai_doi_tuong_thi.Name = "luID_loai_doi_tuong_thi"
        Me.luID_loai_doi_tuong_thi.ValueMember = "ID_loai_doi_tuong_thi"
        'PopupMenu1
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        'BarManager1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnThemToChucThi, Me.btnSuaToChucThi, Me.btnXoaToChucThi, Me.btnThemPhong, Me.btnSuaPhong, Me.btnXoaPhong, Me.btnImportExcel, Me.btnXoaSinhVien, Me.btnDanhSoBaoDanh, Me.btnInDanhSachDanPhongThi, Me.btnInDanhSachLuanVanVanDap, Me.BarButtonItem1, Me.BarButtonItem2, Me.btnInMauDanhSachMauTracNhiemTuLuan, Me.btnQuet, Me.btnQuetGhiChuThi, Me.btnQuetGhiChuThi_HocTap, Me.btnQuetGhiChuThi_HocPhi, Me.BarSubItem1, Me.btnInBienBanBanGiaoDuThi, Me.btnUFLDanhSachDuThi, Me.btnInDanhSachDuThiKetThucHocPhan, Me.btnInDanhSachKetQuaThiLan1, Me.btnInDanhSachKetQuaThiLan2, Me.tgLocDanhSachCoGhiChuThi, Me.tgHienThiDanhSachGhiChuThi, Me.tgInLocBoSinhVienGhiChuThi, Me.btnInDanhSachDuThiTheoPhong, Me.btnSapXepTheo, Me.btnInDanhSachDuThiKetThucHocPhan_VELVORIA, Me.btnInDanhSachDuThiKetThucHocPhan_PELRINO, Me.btnInDanhSachDuThiKetThucHocPhan_RENLANOR, Me.btnInMauXacNhanDe, Me.btnQuetGhiChuThi_LePhi, Me.btnInDanhSachKetThucHocPhanCDR_PELRINO, Me.btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA, Me.btnInDanhSachKetQuaThiLai, Me.cmdPrint_InDanhSachDuThi, Me.cmdPrint_PhieuChamThi_SoPhach, Me.cmdPrint_BangDoiChieuSBD_Phach})
        Me.BarManager1.MaxItemId = 41
        'barDockControlTop
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1147, 0)
        'barDockControlBottom
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 511)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1147, 0)
        'barDockControlLeft
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 511)
        'barDockControlRight
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1147, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 511)
        'btnThemToChucThi
        Me.btnThemToChucThi.Caption = "Thêm tổ chức thi"
        Me.btnThemToChucThi.Id = 0
        Me.btnThemToChucThi.Name = "btnThemToChucThi"
        'btnSuaToChucThi
        Me.btnSuaToChucThi.Caption = "Sửa tổ chức thi"
        Me.btnSuaToChucThi.Id = 1
        Me.btnSuaToChucThi.Name = "btnSuaToChucThi"
        'btnXoaToChucThi
        Me.btnXoaToChucThi.Caption = "Xóa tổ chức thi"
        Me.btnXoaToChucThi.Id = 2
        Me.btnXoaToChucThi.Name = "btnXoaToChucThi"
        'btnThemPhong
        Me.btnThemPhong.Caption = "Thêm phòng"
        Me.btnThemPhong.Id = 3
        Me.btnThemPhong.Name = "btnThemPhong"
        'btnSuaPhong
        Me.btnSuaPhong.Caption = "Sửa phòng"
        Me.btnSuaPhong.Id = 4
        Me.btnSuaPhong.Name = "btnSuaPhong"
        'btnXoaPhong
        Me.btnXoaPhong.Caption = "Xóa phòng"
        Me.btnXoaPhong.Id = 5
        Me.btnXoaPhong.Name = "btnXoaPhong"
        'btnImportExcel
        Me.btnImportExcel.Caption = "Import danh sách từ excel"
        Me.btnImportExcel.Id = 6
        Me.btnImportExcel.Name = "btnImportExcel"
        'btnXoaSinhVien
        Me.btnXoaSinhVien.Caption = "Xóa sinh viên khỏi phòng (tích chọn sinh viên cần xóa)"
        Me.btnXoaSinhVien.Id = 7
        Me.btnXoaSinhVien.Name = "btnXoaSinhVien"
        'btnDanhSoBaoDanh
        Me.btnDanhSoBaoDanh.Caption = "Đánh số báo danh cho các phòng ( tích chọn các phòng cần đánh)"
        Me.btnDanhSoBaoDanh.Id = 9
        Me.btnDanhSoBaoDanh.Name = "btnDanhSoBaoDanh"
        'btnInDanhSachDanPhongThi
        Me.btnInDanhSachDanPhongThi.Caption = "In danh sách dự thi ( tích chọn các phòng cần in)"
        Me.btnInDanhSachDanPhongThi.Id = 10
        Me.btnInDanhSachDanPhongThi.Name = "btnInDanhSachDanPhongThi"
        'btnInDanhSachLuanVanVanDap
        Me.btnInDanhSachLuanVanVanDap.Caption = "In danh sách dự thi"
        Me.btnInDanhSachLuanVanVanDap.Id = 11
        Me.btnInDanhSachLuanVanVanDap.Name = "btnInDanhSachLuanVanVanDap"
        'BarButtonItem1
        Me.BarButtonItem1.Caption = "In danh sách mẫu tiểu luận "
        Me.BarButtonItem1.Id = 12
        Me.BarButtonItem1.Name = "BarButtonItem1"
        'BarButtonItem2
        Me.BarButtonItem2.Caption = "In danh sách mẫu chuyên cần, kiểm tra"
        Me.BarButtonItem2.Id = 13
        Me.BarButtonItem2.Name = "BarButtonItem2"
        'btnInMauDanhSachMauTracNhiemTuLuan
        Me.btnInMauDanhSachMauTracNhiemTuLuan.Caption = "In danh sách dự thi mẫu vấn đáp, tự luận, trắc nhiệm (tích chọn các phòng cần in)"
        Me.btnInMauDanhSachMauTracNhiemTuLuan.Id = 14
        Me.btnInMauDanhSachMauTracNhiemTuLuan.Name = "btnInMauDanhSachMauTracNhiemTuLuan"
        'btnQuet
        Me.btnQuet.Caption = "Quét tổ chức thi mất ds phòng"
        Me.btnQuet.Id = 15
        Me.btnQuet.Name = "btnQuet"
        Me.btnQuet.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'btnQuetGhiChuThi
        Me.btnQuetGhiChuThi.Caption = "Quét ghi chú thi học tập, học phí (tích chọn các môn cần thao tác)"
        Me.btnQuetGhiChuThi.Id = 16
        Me.btnQuetGhiChuThi.Name = "btnQuetGhiChuThi"
        'btnQuetGhiChuThi_HocTap
        Me.btnQuetGhiChuThi_HocTap.Caption = "Quét ghi chú thi học tập (tích chọn các môn cần thao tác)"
        Me.btnQuetGhiChuThi_HocTap.Id = 162
        Me.btnQuetGhiChuThi_HocTap.Name = "btnQuetGhiChuThi_HocTap"
        'btnQuetGhiChuThi_HocPhi
        Me.btnQuetGhiChuThi_HocPhi.Caption = "Quét ghi chú thi học phí (tích chọn các môn cần thao tác)"
        Me.btnQuetGhiChuThi_HocPhi.Id = 163
        Me.btnQuetGhiChuThi_HocPhi.Name = "btnQuetGhiChuThi_HocPhi"
        'BarSubItem1
        Me.BarSubItem1.Caption = "In (tích chọn các môn cần thao tác)"
        Me.BarSubItem1.Id = 18
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachLuanVanVanDap), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUFLDanhSachDuThi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInBienBanBanGiaoDuThi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachDuThiKetThucHocPhan), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachDuThiKetThucHocPhan_RENLANOR), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachDuThiKetThucHocPhan_VELVORIA), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachDuThiKetThucHocPhan_PELRINO), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachKetThucHocPhanCDR_PELRINO), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachKetQuaThiLan1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachKetQuaThiLan2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachKetQuaThiLai), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInMauXacNhanDe)})
        Me.BarSubItem1.Name = "BarSubItem1"
        'btnUFLDanhSachDuThi
        Me.btnUFLDanhSachDuThi.Caption = "In danh sách dự thi (mã đề)"
        Me.btnUFLDanhSachDuThi.Id = 20
        Me.btnUFLDanhSachDuThi.Name = "btnUFLDanhSachDuThi"
        'btnInBienBanBanGiaoDuThi
        Me.btnInBienBanBanGiaoDuThi.Caption = "In biên bản bàn giao dự thi"
        Me.btnInBienBanBanGiaoDuThi.Id = 19
        Me.btnInBienBanBanGiaoDuThi.Name = "btnInBienBanBanGiaoDuThi"
        'btnInDanhSachDuThiKetThucHocPhan
        Me.btnInDanhSachDuThiKetThucHocPhan.Caption = "In danh sách dự thi kết thúc học phần"
        Me.btnInDanhSachDuThiKetThucHocPhan.Id = 21
        Me.btnInDanhSachDuThiKetThucHocPhan.Name = "btnInDanhSachDuThiKetThucHocPhan"
        Me.btnInDanhSachDuThiKetThucHocPhan.Tag = "PRITELIX"
        'btnInDanhSachDuThiKetThucHocPhan_RENLANOR
        Me.btnInDanhSachDuThiKetThucHocPhan_RENLANOR.Caption = "In danh sách dự thi kết thúc học phần"
        Me.btnInDanhSachDuThiKetThucHocPhan_RENLANOR.Id = 30
        Me.btnInDanhSachDuThiKetThucHocPhan_RENLANOR.Name = "btnInDanhSachDuThiKetThucHocPhan_RENLANOR"
        Me.btnInDanhSachDuThiKetThucHocPhan_RENLANOR.Tag = "RENLANOR"
        'btnInDanhSachDuThiKetThucHocPhan_VELVORIA
        Me.btnInDanhSachDuThiKetThucHocPhan_VELVORIA.Caption = "In danh sách dự thi kết thúc học phần (giảng đường)"
        Me.btnInDanhSachDuThiKetThucHocPhan_VELVORIA.Id = 29
        Me.btnInDanhSachDuThiKetThucHocPhan_VELVORIA.Name = "btnInDanhSachDuThiKetThucHocPhan_VELVORIA"
        Me.btnInDanhSachDuThiKetThucHocPhan_VELVORIA.Tag = "VELVORIA"
        'btnInDanhSachDuThiKetThucHocPhan_PELRINO
        Me.btnInDanhSachDuThiKetThucHocPhan_PELRINO.Caption = "In danh sách dự thi kết thúc học phần"
        Me.btnInDanhSachDuThiKetThucHocPhan_PELRINO.Id = 30
        Me.btnInDanhSachDuThiKetThucHocPhan_PELRINO.Name = "btnInDanhSachDuThiKetThucHocPhan_PELRINO"
        Me.btnInDanhSachDuThiKetThucHocPhan_PELRINO.Tag = "PELRINO"
        'btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA
        Me.btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA.Caption = "In danh sách dự thi kết thúc học phần (phòng máy)"
        Me.btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA.Id = 35
        Me.btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA.Name = "btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA"
        Me.btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA.Tag = "VELVORIA"
        'btnInDanhSachKetThucHocPhanCDR_PELRINO
        Me.btnInDanhSachKetThucHocPhanCDR_PELRINO.Caption = "In danh sách dự thi kết thúc học phần (CDR)"
        Me.btnInDanhSachKetThucHocPhanCDR_PELRINO.Id = 34
        Me.btnInDanhSachKetThucHocPhanCDR_PELRINO.Name = "btnInDanhSachKetThucHocPhanCDR_PELRINO"
        Me.btnInDanhSachKetThucHocPhanCDR_PELRINO.Tag = "PELRINO"
        'btnInDanhSachKetQuaThiLan1
        Me.btnInDanhSachKetQuaThiLan1.Caption = "In danh sách kết quả thi lần 1"
        Me.btnInDanhSachKetQuaThiLan1.Id = 22
        Me.btnInDanhSachKetQuaThiLan1.Name = "btnInDanhSachKetQuaThiLan1"
        Me.btnInDanhSachKetQuaThiLan1.Tag = "PRITELIX"
        'btnInDanhSachKetQuaThiLan2
        Me.btnInDanhSachKetQuaThiLan2.Caption = "In danh sách vào điểm lần 1"
        Me.btnInDanhSachKetQuaThiLan2.Id = 23
        Me.btnInDanhSachKetQuaThiLan2.Name = "btnInDanhSachKetQuaThiLan2"
        Me.btnInDanhSachKetQuaThiLan2.Tag = "PRITELIX"
        'btnInDanhSachKetQuaThiLai
        Me.btnInDanhSachKetQuaThiLai.Caption = "In danh sách vào điểm lần 2"
        Me.btnInDanhSachKetQuaThiLai.Id = 37
        Me.btnInDanhSachKetQuaThiLai.Name = "btnInDanhSachKetQuaThiLai"
        Me.btnInDanhSachKetQuaThiLai.Tag = "PRITELIX"
        'btnInMauXacNhanDe
        Me.btnInMauXacNhanDe.Caption = "In giấy xác nhận hiện trạng đề"
        Me.btnInMauXacNhanDe.Id = 32
        Me.btnInMauXacNhanDe.Name = "btnInMauXacNhanDe"
        'tgLocDanhSachCoGhiChuThi
        Me.tgLocDanhSachCoGhiChuThi.Caption = "Khi hiển thị, lọc bỏ sinh viên không đủ điều kiện dự thi"
        Me.tgLocDanhSachCoGhiChuThi.Id = 24
        Me.tgLocDanhSachCoGhiChuThi.Name = "tgLocDanhSachCoGhiChuThi"
        'tgHienThiDanhSachGhiChuThi
        Me.tgHienThiDanhSachGhiChuThi.Caption = "Hiển thị sinh viên có ghi chú thi"
        Me.tgHienThiDanhSachGhiChuThi.Id = 25
        Me.tgHienThiDanhSachGhiChuThi.Name = "tgHienThiDanhSachGhiChuThi"
        'tgInLocBoSinhVienGhiChuThi
        Me.tgInLocBoSinhVienGhiChuThi.Caption = "Khi in, lọc bỏ sinh viên không đủ điều kiện dự thi"
        Me.tgInLocBoSinhVienGhiChuThi.Id = 26
        Me.tgInLocBoSinhVienGhiChuThi.Name = "tgInLocBoSinhVienGhiChuThi"
        'btnInDanhSachDuThiTheoPhong
        Me.btnInDanhSachDuThiTheoPhong.Caption = "In danh sách dự thi kết thúc học phần (tích chọn các phòng cần in)"
        Me.btnInDanhSachDuThiTheoPhong.Id = 27
        Me.btnInDanhSachDuThiTheoPhong.Name = "btnInDanhSachDuThiTheoPhong"
        'btnSapXepTheo
        Me.btnSapXepTheo.AutoFillWidthInMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnSapXepTheo.Caption = "Sắp xếp theo"
        Me.btnSapXepTheo.Edit = Nothing
        Me.btnSapXepTheo.EditWidth = 100
        Me.btnSapXepTheo.Id = 28
        Me.btnSapXepTheo.Name = "btnSapXepTheo"
        'btnQuetGhiChuThi_LePhi
        Me.btnQuetGhiChuThi_LePhi.Caption = "Quét ghi chú thi lệ phí (tích chọn các môn cần thao tác)"
        Me.btnQuetGhiChuThi_LePhi.Id = 33
        Me.btnQuetGhiChuThi_LePhi.Name = "btnQuetGhiChuThi_LePhi"
        'cmdPrint_InDanhSachDuThi
        Me.cmdPrint_InDanhSachDuThi.Caption = "Danh sách dự thi"
        Me.cmdPrint_InDanhSachDuThi.Id = 38
        Me.cmdPrint_InDanhSachDuThi.Name = "cmdPrint_InDanhSachDuThi"
        'cmdPrint_PhieuChamThi_SoPhach
        Me.cmdPrint_PhieuChamThi_SoPhach.Caption = "PHIÊU CHẤM THI THEO SỐ PHÁCH"
        Me.cmdPrint_PhieuChamThi_SoPhach.Id = 39
        Me.cmdPrint_PhieuChamThi_SoPhach.Name = "cmdPrint_PhieuChamThi_SoPhach"
        'cmdPrint_BangDoiChieuSBD_Phach
        Me.cmdPrint_BangDoiChieuSBD_Phach.Caption = "BẢNG ĐỐI CHIẾU SBD _ PHÁCH"
        Me.cmdPrint_BangDoiChieuSBD_Phach.Id = 40
        Me.cmdPrint_BangDoiChieuSBD_Phach.Name = "cmdPrint_BangDoiChieuSBD_Phach"
        'PopupMenu2
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnInDanhSachDanPhongThi, True)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        'popupTuyChon
        Me.popupTuyChon.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tgLocDanhSachCoGhiChuThi), New DevExpress.XtraBars.LinkPersistInfo(Me.tgHienThiDanhSachGhiChuThi), New DevExpress.XtraBars.LinkPersistInfo(Me.tgInLocBoSinhVienGhiChuThi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSapXepTheo)})
        Me.popupTuyChon.Manager = Me.BarManager1
        Me.popupTuyChon.Name = "popupTuyChon"
        'GridColumn19
        Me.GridColumn19.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn19.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn19.Caption = "Ngày sinh"
        Me.GridColumn19.FieldName = "Ngay_sinh"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.OptionsColumn.AllowEdit = False
        Me.GridColumn19.OptionsColumn.ReadOnly = True
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 3
        Me.GridColumn19.Width = 71
        'GridColumn17
        Me.GridColumn17.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn17.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn17.Caption = "Mã hồ sơ"
        Me.GridColumn17.FieldName = "Ma_ho_so"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.ReadOnly = True
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 1
        Me.GridColumn17.Width = 71
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(690, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 19)
        Me.Label8.TabIndex = 221
        Me.Label8.Text = "(*)"
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(588, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 25)
        Me.Label4.TabIndex = 220
        Me.Label4.Text = "Đợt thi:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbDot_thi
        Me.cmbDot_thi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_thi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbDot_thi.ItemHeight = 19
        Me.cmbDot_thi.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbDot_thi.Location = New System.Drawing.Point(648, 3)
        Me.cmbDot_thi.Name = "cmbDot_thi"
        Me.cmbDot_thi.Size = New System.Drawing.Size(36, 27)
        Me.cmbDot_thi.TabIndex = 219
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(560, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 19)
        Me.Label6.TabIndex = 218
        Me.Label6.Text = "(*)"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(332, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 19)
        Me.Label5.TabIndex = 217
        Me.Label5.Text = "(*)"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(149, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 19)
        Me.Label1.TabIndex = 216
        Me.Label1.Text = "(*)"
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 25)
        Me.Label2.TabIndex = 215
        Me.Label2.Text = "Hệ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbID_he
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_he.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_he.ItemHeight = 19
        Me.cmbID_he.Location = New System.Drawing.Point(31, 3)
        Me.cmbID_he.Name = "cmbID_he"
        Me.cmbID_he.Size = New System.Drawing.Size(113, 27)
        Me.cmbID_he.TabIndex = 214
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(360, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 25)
        Me.Label3.TabIndex = 213
        Me.Label3.Text = "Đợt tuyển sinh:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbID_dot_tuyen
        Me.cmbID_dot_tuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_dot_tuyen.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_dot_tuyen.ItemHeight = 19
        Me.cmbID_dot_tuyen.Location = New System.Drawing.Point(460, 3)
        Me.cmbID_dot_tuyen.Name = "cmbID_dot_tuyen"
        Me.cmbID_dot_tuyen.Size = New System.Drawing.Size(95, 27)
        Me.cmbID_dot_tuyen.TabIndex = 212
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(172, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 25)
        Me.Label7.TabIndex = 211
        Me.Label7.Text = "Năm tuyển sinh:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbNam_tuyen_sinh
        Me.cmbNam_tuyen_sinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_tuyen_sinh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbNam_tuyen_sinh.ItemHeight = 19
        Me.cmbNam_tuyen_sinh.Location = New System.Drawing.Point(274, 3)
        Me.cmbNam_tuyen_sinh.Name = "cmbNam_tuyen_sinh"
        Me.cmbNam_tuyen_sinh.Size = New System.Drawing.Size(54, 27)
        Me.cmbNam_tuyen_sinh.TabIndex = 210
        'chkChonTatCaMon
        Me.chkChonTatCaMon.Location = New System.Drawing.Point(2, 31)
        Me.chkChonTatCaMon.Name = "chkChonTatCaMon"
        Me.chkChonTatCaMon.Properties.Caption = "Chọn tất cả"
        Me.chkChonTatCaMon.Size = New System.Drawing.Size(97, 23)
        Me.chkChonTatCaMon.TabIndex = 5
        'btnLeft
        Me.btnLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLeft.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnLeft.Image = My.Resources.Resources.prev_16x16
        Me.btnLeft.Location = New System.Drawing.Point(833, 6)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(18, 19)
        Me.btnLeft.TabIndex = 3
        Me.btnLeft.ToolTip = "Mở rộng"
        'splitDanhSach
        Me.splitDanhSach.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitDanhSach.Location = New System.Drawing.Point(0, 0)
        Me.splitDanhSach.Name = "splitDanhSach"
        'splitDanhSach.Panel1
        Me.splitDanhSach.Panel1.Controls.Add(Me.Label8)
        Me.splitDanhSach.Panel1.Controls.Add(Me.Label4)
        Me.splitDanhSach.Panel1.Controls.Add(Me.cmbDot_thi)
        Me.splitDanhSach.Panel1.Controls.Add(Me.Label6)
        Me.splitDanhSach.Panel1.Controls.Add(Me.Label5)
        Me.splitDanhSach.Panel1.Controls.Add(Me.Label1)
        Me.splitDanhSach.Panel1.Controls.Add(Me.Label2)
        Me.splitDanhSach.Panel1.Controls.Add(Me.cmbID_he)
        Me.splitDanhSach.Panel1.Controls.Add(Me.Label3)
        Me.splitDanhSach.Panel1.Controls.Add(Me.cmbID_dot_tuyen)
        Me.splitDanhSach.Panel1.Controls.Add(Me.Label7)
        Me.splitDanhSach.Panel1.Controls.Add(Me.cmbNam_tuyen_sinh)
        Me.splitDanhSach.Panel1.Controls.Add(Me.chkChonTatCaMon)
        Me.splitDanhSach.Panel1.Controls.Add(Me.btnRight)
        Me.splitDanhSach.Panel1.Controls.Add(Me.btnLeft)
        Me.splitDanhSach.Panel1.Controls.Add(Me.grcDanhSach)
        Me.splitDanhSach.Panel1.Text = "Panel1"
        'splitDanhSach.Panel2
        Me.splitDanhSach.Panel2.Controls.Add(Me.chkChonTatCaPhong)
        Me.splitDanhSach.Panel2.Controls.Add(Me.btnDown)
        Me.splitDanhSach.Panel2.Controls.Add(Me.grcDanhSachPhong)
        Me.splitDanhSach.Panel2.Controls.Add(Me.btnUp)
        Me.splitDanhSach.Panel2.Text = "Panel2"
        Me.splitDanhSach.Size = New System.Drawing.Size(1147, 282)
        Me.splitDanhSach.SplitterPosition = 880
        Me.splitDanhSach.TabIndex = 1
        Me.splitDanhSach.Text = "SplitContainerControl2"
        'btnRight
        Me.btnRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRight.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnRight.Image = My.Resources.Resources.next_16x16
        Me.btnRight.Location = New System.Drawing.Point(856, 6)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(18, 19)
        Me.btnRight.TabIndex = 3
        Me.btnRight.ToolTip = "Thu hẹp"
        'grcDanhSach
        Me.grcDanhSach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grcDanhSach.Location = New System.Drawing.Point(3, 52)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(871, 227)
        Me.grcDanhSach.TabIndex = 2
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        'grvDanhSach
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn24, Me.GridColumn25, Me.GridColumn26, Me.GridColumn28})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        'GridColumn1
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Tên môn"
        Me.GridColumn1.FieldName = "Ten_mon"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 3
        Me.GridColumn1.Width = 347
        'GridColumn3
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Đợt thi"
        Me.GridColumn3.FieldName = "Dot_thi"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 6
        Me.GridColumn3.Width = 76
        'GridColumn4
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Ký hiệu"
        Me.GridColumn4.FieldName = "Ky_hieu"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 91
        'GridColumn5
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "Chọn"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "Chon"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 0
        Me.GridColumn5.Width = 40
        'GridColumn24
        Me.GridColumn24.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn24.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn24.Caption = "Ngày thi"
        Me.GridColumn24.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn24.DisplayFormat.FormatType = DevExpress.Utils.FormatType.[DateTime]
        Me.GridColumn24.FieldName = "Ngay_thi"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 5
        Me.GridColumn24.Width = 74
        'GridColumn25
        Me.GridColumn25.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn25.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn25.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn25.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn25.Caption = "TT"
        Me.GridColumn25.FieldName = "STT"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 1
        'GridColumn26
        Me.GridColumn26.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn26.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn26.Caption = "Hình thức thi"
        Me.GridColumn26.FieldName = "Ten_hinh_thuc"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 4
        'GridColumn28
        Me.GridColumn28.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn28.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn28.Caption = "Ghi chú"
        Me.GridColumn28.FieldName = "Ghi_chu"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 7
        'chkChonTatCaPhong
        Me.chkChonTatCaPhong.Location = New System.Drawing.Point(4, 31)
        Me.chkChonTatCaPhong.Name = "chkChonTatCaPhong"
        Me.chkChonTatCaPhong.Properties.Caption = "Chọn tất cả"
        Me.chkChonTatCaPhong.Size = New System.Drawing.Size(100, 23)
        Me.chkChonTatCaPhong.TabIndex = 5
        'btnDown
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDown.Image = My.Resources.Resources.movedown_16x16
        Me.btnDown.Location = New System.Drawing.Point(234, 4)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(18, 19)
        Me.btnDown.TabIndex = 3
        Me.btnDown.ToolTip = "Thu hẹp"
        'grcDanhSachPhong
        Me.grcDanhSachPhong.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachPhong.Location = New System.Drawing.Point(4, 52)
        Me.grcDanhSachPhong.MainView = Me.grvDanhSachPhong
        Me.grcDanhSachPhong.Name = "grcDanhSachPhong"
        Me.grcDanhSachPhong.Size = New System.Drawing.Size(252, 223)
        Me.grcDanhSachPhong.TabIndex = 3
        Me.grcDanhSachPhong.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachPhong})
        'grvDanhSachPhong
        Me.grvDanhSachPhong.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn10, Me.GridColumn29})
        Me.grvDanhSachPhong.GridControl = Me.grcDanhSachPhong
        Me.grvDanhSachPhong.Name = "grvDanhSachPhong"
        Me.grvDanhSachPhong.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvDanhSachPhong.OptionsSelection.MultiSelect = True
        Me.grvDanhSachPhong.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachPhong.OptionsView.ShowGroupPanel = False
        'GridColumn6
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "Chọn"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "Chon"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 0
        Me.GridColumn6.Width = 44
        'GridColumn7
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "Tên phòng"
        Me.GridColumn7.FieldName = "Ten_phong"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.ReadOnly = True
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 1
        Me.GridColumn7.Width = 71
        'GridColumn8
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "Số phòng"
        Me.GridColumn8.FieldName = "So_phong"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.ReadOnly = True
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 2
        Me.GridColumn8.Width = 71
        'GridColumn10
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.Caption = "Số sinh viên đã chia"
        Me.GridColumn10.FieldName = "So_sv_da_chia"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 3
        Me.GridColumn10.Width = 71
        'GridColumn29
        Me.GridColumn29.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn29.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn29.Caption = "Ghi chú"
        Me.GridColumn29.FieldName = "Ghi_chu"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 4
        'btnUp
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnUp.Image = My.Resources.Resources.moveup_16x16
        Me.btnUp.Location = New System.Drawing.Point(211, 3)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(18, 19)
        Me.btnUp.TabIndex = 3
        Me.btnUp.ToolTip = "Mở rộng"
        'splitDanhSachChiTiet
        Me.splitDanhSachChiTiet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitDanhSachChiTiet.Horizontal = False
        Me.splitDanhSachChiTiet.Location = New System.Drawing.Point(0, 0)
        Me.splitDanhSachChiTiet.Name = "splitDanhSachChiTiet"
        'splitDanhSachChiTiet.Panel1
        Me.splitDanhSachChiTiet.Panel1.Controls.Add(Me.splitDanhSach)
        Me.splitDanhSachChiTiet.Panel1.Text = "Panel1"
        'splitDanhSachChiTiet.Panel2
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.cmdDongTuiTheoSoLuongPhong)
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.cmdXoaDongTui)
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.cmbTui_thi)
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.DropDownButton2)
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.cmdDong_tui)
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.Label9)
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.chkChonTatCaSinhVien)
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.labelTong_sv)
        Me.splitDanhSachChiTiet.Panel2.Controls.Add(Me.grcDanhSachChiTiet)
        Me.splitDanhSachChiTiet.Panel2.Text = "Panel2"
        Me.splitDanhSachChiTiet.Size = New System.Drawing.Size(1147, 511)
        Me.splitDanhSachChiTiet.SplitterPosition = 282
        Me.splitDanhSachChiTiet.TabIndex = 5
        Me.splitDanhSachChiTiet.Text = "SplitContainerControl1"
        'cmdDongTuiTheoSoLuongPhong
        Me.cmdDongTuiTheoSoLuongPhong.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmdDongTuiTheoSoLuongPhong.Appearance.Options.UseFont = True
        Me.cmdDongTuiTheoSoLuongPhong.Image = My.Resources.Resources.Save
        Me.cmdDongTuiTheoSoLuongPhong.Location = New System.Drawing.Point(380, 3)
        Me.cmdDongTuiTheoSoLuongPhong.Name = "cmdDongTuiTheoSoLuongPhong"
        Me.cmdDongTuiTheoSoLuongPhong.Size = New System.Drawing.Size(263, 25)
        Me.cmdDongTuiTheoSoLuongPhong.TabIndex = 252
        Me.cmdDongTuiTheoSoLuongPhong.Text = "Đóng túi thi chọn số lượng theo phòng"
        'cmdXoaDongTui
        Me.cmdXoaDongTui.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmdXoaDongTui.Appearance.Options.UseFont = True
        Me.cmdXoaDongTui.Image = My.Resources.Resources.Delete
        Me.cmdXoaDongTui.Location = New System.Drawing.Point(647, 3)
        Me.cmdXoaDongTui.Name = "cmdXoaDongTui"
        Me.cmdXoaDongTui.Size = New System.Drawing.Size(96, 25)
        Me.cmdXoaDongTui.TabIndex = 250
        Me.cmdXoaDongTui.Text = "Xóa túi thi"
        'cmbTui_thi
        Me.cmbTui_thi.FormattingEnabled = True
        Me.cmbTui_thi.Location = New System.Drawing.Point(178, 0)
        Me.cmbTui_thi.Name = "cmbTui_thi"
        Me.cmbTui_thi.Size = New System.Drawing.Size(80, 27)
        Me.cmbTui_thi.TabIndex = 249
        'DropDownButton2
        Me.DropDownButton2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.DropDownButton2.Appearance.Options.UseFont = True
        Me.DropDownButton2.DropDownControl = Me.PopupPrint
        Me.DropDownButton2.Image = My.Resources.Resources.Print
        Me.DropDownButton2.Location = New System.Drawing.Point(749, 4)
        Me.DropDownButton2.MenuManager = Me.BarManager1
        Me.DropDownButton2.Name = "DropDownButton2"
        Me.DropDownButton2.Size = New System.Drawing.Size(130, 24)
        Me.DropDownButton2.TabIndex = 248
        Me.DropDownButton2.Text = "In danh sách"
        'PopupPrint
        Me.PopupPrint.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_PhieuChamThi_SoPhach), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BangDoiChieuSBD_Phach)})
        Me.PopupPrint.Manager = Me.BarManager1
        Me.PopupPrint.Name = "PopupPrint"
        'cmdDong_tui
        Me.cmdDong_tui.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmdDong_tui.Appearance.Options.UseFont = True
        Me.cmdDong_tui.Image = My.Resources.Resources.Save
        Me.cmdDong_tui.Location = New System.Drawing.Point(263, 2)
        Me.cmdDong_tui.Name = "cmdDong_tui"
        Me.cmdDong_tui.Size = New System.Drawing.Size(111, 25)
        Me.cmdDong_tui.TabIndex = 247
        Me.cmdDong_tui.Text = "Đóng túi thi"
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(103, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 22)
        Me.Label9.TabIndex = 246
        Me.Label9.Text = "Túi thí số:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkChonTatCaSinhVien
        Me.chkChonTatCaSinhVien.Location = New System.Drawing.Point(5, 2)
        Me.chkChonTatCaSinhVien.MenuManager = Me.BarManager1
        Me.chkChonTatCaSinhVien.Name = "chkChonTatCaSinhVien"
        Me.chkChonTatCaSinhVien.Properties.Caption = "Chọn tất cả"
        Me.chkChonTatCaSinhVien.Size = New System.Drawing.Size(97, 23)
        Me.chkChonTatCaSinhVien.TabIndex = 5
        'labelTong_sv
        Me.labelTong_sv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelTong_sv.AutoSize = True
        Me.labelTong_sv.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTong_sv.Location = New System.Drawing.Point(1021, 5)
        Me.labelTong_sv.Name = "labelTong_sv"
        Me.labelTong_sv.Size = New System.Drawing.Size(120, 19)
        Me.labelTong_sv.TabIndex = 6
        Me.labelTong_sv.Text = "Tổng số SV: 2"
        'grcDanhSachChiTiet
        Me.grcDanhSachChiTiet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachChiTiet.Location = New System.Drawing.Point(0, 31)
        Me.grcDanhSachChiTiet.MainView = Me.grvDanhSachChiTiet
        Me.grcDanhSachChiTiet.Name = "grcDanhSachChiTiet"
        Me.grcDanhSachChiTiet.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.luID_loai_doi_tuong_thi})
        Me.grcDanhSachChiTiet.Size = New System.Drawing.Size(1142, 206)
        Me.grcDanhSachChiTiet.TabIndex = 4
        Me.grcDanhSachChiTiet.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachChiTiet})
        'grvDanhSachChiTiet
        Me.grvDanhSachChiTiet.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn12, Me.GridColumn21, Me.GridColumn9, Me.GridColumn2, Me.GridColumn11, Me.GridColumn22})
        Me.grvDanhSachChiTiet.GridControl = Me.grcDanhSachChiTiet
        Me.grvDanhSachChiTiet.Name = "grvDanhSachChiTiet"
        Me.grvDanhSachChiTiet.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvDanhSachChiTiet.OptionsSelection.MultiSelect = True
        Me.grvDanhSachChiTiet.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachChiTiet.OptionsView.ShowGroupPanel = False
        'GridColumn16
        Me.GridColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn16.Caption = "Chọn"
        Me.GridColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn16.FieldName = "Chon"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.FixedWidth = True
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 0
        Me.GridColumn16.Width = 44
        'GridColumn12
        Me.GridColumn12.Caption = "Tên phòng"
        Me.GridColumn12.FieldName = "Ten_phong"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 5
        'GridColumn9
        Me.GridColumn9.Caption = "Số phách"
        Me.GridColumn9.FieldName = "So_phach"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        'GridColumn2
        Me.GridColumn2.Caption = "Số báo danh"
        Me.GridColumn2.FieldName = "So_bao_danh"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 8
        'GridColumn11
        Me.GridColumn11.Caption = "Túi số"
        Me.GridColumn11.FieldName = "Tui_so"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 9
        'RepositoryItemCheckEdit1
        Me.RepositoryItemCheckEdit1.Caption = "Chọn tất cả"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        'PopupMenu3
        Me.PopupMenu3.Manager = Me.BarManager1
        Me.PopupMenu3.Name = "PopupMenu3"
        'RepositoryItemCheckEdit2
        Me.RepositoryItemCheckEdit2.Caption = "Chọn tất cả"
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        'frmESS_ToChucThiDongTui_BSKT
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1147, 511)
        Me.Controls.Add(Me.splitDanhSachChiTiet)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Times New Roman", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmESS_ToChucThiDongTui_BSKT"
        Me.Text = "frmESS_ToChucThiDongTui_BSKT"
        CType(Me.luID_loai_doi_tuong_thi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupTuyChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChonTatCaMon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDanhSach.ResumeLayout(False)
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChonTatCaPhong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachPhong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachPhong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitDanhSachChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDanhSachChiTiet.ResumeLayout(False)
        CType(Me.PopupPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChonTatCaSinhVien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
