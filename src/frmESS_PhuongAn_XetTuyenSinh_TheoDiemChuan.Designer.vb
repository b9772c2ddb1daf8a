Partial Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grcDanhSachChonThiSinh = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachChonThiSinh = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMa_ho_so = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbPhuong_An = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grcNganh_PhuongAn = New DevExpress.XtraGrid.GridControl()
        Me.grvNganh_PhuongAn = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbNam_tuyen_sinh = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdXuatExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrinThongKe = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImportExcell = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdFolder = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.cmbChonFile = New System.Windows.Forms.ComboBox()
        Me.lblBang_tinh = New System.Windows.Forms.Label()
        Me.cmbCot_CMTND = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cmdTrung_THPTQG = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNhapHoc = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.optCheckNganh = New System.Windows.Forms.CheckBox()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmbDot_tuyen = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.optXetTheo_TrungHocPTQG = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnThoat = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdXacNhanDenNhapHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdBoXacNhanDenNhapHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdKeThua_CheckIn = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsdKeHoachThiBoMon = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnTKBTuan = New System.Windows.Forms.ToolStripMenuItem()
        Me.printDanhSachDo = New System.Windows.Forms.ToolStripMenuItem()
        Me.printChuaXacNhan_NhapHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.printThiSinhTruot = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrint_DanhSachTheoNganh = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdMauTuyenSinh_BGD = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnXetTuyen_BoSung = New System.Windows.Forms.ToolStripButton()
        Me.btnKhoaPhuongAn = New System.Windows.Forms.ToolStripButton()
        Me.btnXoaPhuongAn = New System.Windows.Forms.ToolStripButton()
        Me.btnXetTuyen = New System.Windows.Forms.ToolStripButton()
        Me.btnLuuDiemChuan = New System.Windows.Forms.ToolStripButton()
        CType(Me.grcDanhSachChonThiSinh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachChonThiSinh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcNganh_PhuongAn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvNganh_PhuongAn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grcDanhSachChonThiSinh
        '
        Me.grcDanhSachChonThiSinh.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachChonThiSinh.Location = New System.Drawing.Point(1, 353)
        Me.grcDanhSachChonThiSinh.MainView = Me.grvDanhSachChonThiSinh
        Me.grcDanhSachChonThiSinh.Name = "grcDanhSachChonThiSinh"
        Me.grcDanhSachChonThiSinh.Size = New System.Drawing.Size(953, 169)
        Me.grcDanhSachChonThiSinh.TabIndex = 156
        Me.grcDanhSachChonThiSinh.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachChonThiSinh})
        '
        'grvDanhSachChonThiSinh
        '
        Me.grvDanhSachChonThiSinh.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn18, Me.colChon, Me.colMa_ho_so, Me.colHo_ten, Me.colNgay_sinh, Me.GridColumn16, Me.GridColumn8, Me.GridColumn13, Me.GridColumn12, Me.GridColumn10, Me.GridColumn15, Me.GridColumn9, Me.GridColumn11, Me.GridColumn14, Me.GridColumn17})
        Me.grvDanhSachChonThiSinh.GridControl = Me.grcDanhSachChonThiSinh
        Me.grvDanhSachChonThiSinh.Name = "grvDanhSachChonThiSinh"
        Me.grvDanhSachChonThiSinh.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.[Default]
        Me.grvDanhSachChonThiSinh.OptionsSelection.MultiSelect = True
        Me.grvDanhSachChonThiSinh.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachChonThiSinh.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachChonThiSinh.OptionsView.ShowViewCaption = True
        Me.grvDanhSachChonThiSinh.ViewCaption = "DANH SÁCH THÍ SINH"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "CheckIn"
        Me.GridColumn18.FieldName = "Da_nhap_hoc"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 0
        Me.GridColumn18.Width = 47
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 1
        Me.colChon.Width = 27
        '
        'colMa_ho_so
        '
        Me.colMa_ho_so.Caption = "Mã hồ sơ"
        Me.colMa_ho_so.FieldName = "Ma_ho_so"
        Me.colMa_ho_so.Name = "colMa_ho_so"
        Me.colMa_ho_so.OptionsColumn.AllowEdit = False
        Me.colMa_ho_so.Visible = True
        Me.colMa_ho_so.VisibleIndex = 2
        Me.colMa_ho_so.Width = 49
        '
        'colHo_ten
        '
        Me.colHo_ten.Caption = "Họ tên"
        Me.colHo_ten.FieldName = "Ho_ten"
        Me.colHo_ten.Name = "colHo_ten"
        Me.colHo_ten.OptionsColumn.AllowEdit = False
        Me.colHo_ten.Visible = True
        Me.colHo_ten.VisibleIndex = 3
        Me.colHo_ten.Width = 129
        '
        'colNgay_sinh
        '
        Me.colNgay_sinh.Caption = "Ngày sinh"
        Me.colNgay_sinh.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colNgay_sinh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colNgay_sinh.FieldName = "Ngay_sinh"
        Me.colNgay_sinh.Name = "colNgay_sinh"
        Me.colNgay_sinh.OptionsColumn.AllowEdit = False
        Me.colNgay_sinh.Visible = True
        Me.colNgay_sinh.VisibleIndex = 4
        Me.colNgay_sinh.Width = 62
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "CMTND"
        Me.GridColumn16.FieldName = "CMND"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 5
        Me.GridColumn16.Width = 59
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Nguyện vọng"
        Me.GridColumn8.FieldName = "Nguyen_vong"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        Me.GridColumn8.Width = 60
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Tổ hợp môn"
        Me.GridColumn13.FieldName = "To_hop_mon"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 8
        Me.GridColumn13.Width = 87
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Điểm TH môn"
        Me.GridColumn12.FieldName = "Diem_chi_tiet"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 9
        Me.GridColumn12.Width = 61
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Điểm tổ hợp"
        Me.GridColumn10.FieldName = "Diem"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 10
        Me.GridColumn10.Width = 53
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Điểm chênh TH"
        Me.GridColumn15.FieldName = "Diem_chenh_to_hop"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 7
        Me.GridColumn15.Width = 70
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Ưu tiên KhV"
        Me.GridColumn9.FieldName = "Diem_Uu_tien_khuvuc"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 11
        Me.GridColumn9.Width = 52
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Ưu tiên ĐT"
        Me.GridColumn11.FieldName = "Diem_Uu_tien_doituong"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 12
        Me.GridColumn11.Width = 42
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Tổng điểm"
        Me.GridColumn14.FieldName = "Tong_diem"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 13
        Me.GridColumn14.Width = 60
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Ngành TS theo BGD"
        Me.GridColumn17.FieldName = "Nganh_BGD"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 14
        Me.GridColumn17.Width = 77
        '
        'cmbPhuong_An
        '
        Me.cmbPhuong_An.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPhuong_An.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbPhuong_An.Location = New System.Drawing.Point(247, 29)
        Me.cmbPhuong_An.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPhuong_An.Name = "cmbPhuong_An"
        Me.cmbPhuong_An.Size = New System.Drawing.Size(45, 21)
        Me.cmbPhuong_An.TabIndex = 223
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(184, 30)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 19)
        Me.Label4.TabIndex = 222
        Me.Label4.Text = "Phương án:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grcNganh_PhuongAn
        '
        Me.grcNganh_PhuongAn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcNganh_PhuongAn.Location = New System.Drawing.Point(1, 108)
        Me.grcNganh_PhuongAn.MainView = Me.grvNganh_PhuongAn
        Me.grcNganh_PhuongAn.Name = "grcNganh_PhuongAn"
        Me.grcNganh_PhuongAn.Size = New System.Drawing.Size(953, 242)
        Me.grcNganh_PhuongAn.TabIndex = 227
        Me.grcNganh_PhuongAn.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvNganh_PhuongAn})
        '
        'grvNganh_PhuongAn
        '
        Me.grvNganh_PhuongAn.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn6, Me.GridColumn7, Me.GridColumn4})
        Me.grvNganh_PhuongAn.GridControl = Me.grcNganh_PhuongAn
        Me.grvNganh_PhuongAn.Name = "grvNganh_PhuongAn"
        Me.grvNganh_PhuongAn.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.[Default]
        Me.grvNganh_PhuongAn.OptionsSelection.MultiSelect = True
        Me.grvNganh_PhuongAn.OptionsView.ShowAutoFilterRow = True
        Me.grvNganh_PhuongAn.OptionsView.ShowGroupPanel = False
        Me.grvNganh_PhuongAn.OptionsView.ShowViewCaption = True
        Me.grvNganh_PhuongAn.ViewCaption = "CÁC PHƯƠNG ÁN XÉT TUYỂN"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Chọn"
        Me.GridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn1.FieldName = "Chon"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 41
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Mã ngành"
        Me.GridColumn2.FieldName = "Ma_nganh"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 73
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Ngành tuyển sinh"
        Me.GridColumn3.FieldName = "Ten_nganh"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 184
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Chỉ tiêu sau xét"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "So_thi_sinh_trung_tuyen"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 104
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Điểm chuẩn"
        Me.GridColumn7.DisplayFormat.FormatString = "#.##"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn7.FieldName = "Diem_chuan"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 117
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Khóa phương án"
        Me.GridColumn4.FieldName = "Lock"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        '
        'cmbNam_tuyen_sinh
        '
        Me.cmbNam_tuyen_sinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_tuyen_sinh.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbNam_tuyen_sinh.Location = New System.Drawing.Point(87, 29)
        Me.cmbNam_tuyen_sinh.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbNam_tuyen_sinh.Name = "cmbNam_tuyen_sinh"
        Me.cmbNam_tuyen_sinh.Size = New System.Drawing.Size(89, 21)
        Me.cmbNam_tuyen_sinh.TabIndex = 229
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 30)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 19)
        Me.Label3.TabIndex = 228
        Me.Label3.Text = "Năm tuyển sinh:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Image = My.Resources.Resources.DangNhap
        Me.SimpleButton3.ImageIndex = 0
        Me.SimpleButton3.Location = New System.Drawing.Point(695, 78)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(116, 30)
        Me.SimpleButton3.TabIndex = 233
        Me.SimpleButton3.Text = "Mở phương án"
        '
        'cmdXuatExcel
        '
        Me.cmdXuatExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXuatExcel.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXuatExcel.Appearance.Options.UseFont = True
        Me.cmdXuatExcel.Image = My.Resources.Resources.Excel
        Me.cmdXuatExcel.ImageIndex = 0
        Me.cmdXuatExcel.Location = New System.Drawing.Point(815, 80)
        Me.cmdXuatExcel.Name = "cmdXuatExcel"
        Me.cmdXuatExcel.Size = New System.Drawing.Size(104, 27)
        Me.cmdXuatExcel.TabIndex = 234
        Me.cmdXuatExcel.Text = "Xuất Excel"
        '
        'cmdPrinThongKe
        '
        Me.cmdPrinThongKe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrinThongKe.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrinThongKe.Appearance.Options.UseFont = True
        Me.cmdPrinThongKe.Image = My.Resources.Resources.Print
        Me.cmdPrinThongKe.ImageIndex = 0
        Me.cmdPrinThongKe.Location = New System.Drawing.Point(861, 51)
        Me.cmdPrinThongKe.Name = "cmdPrinThongKe"
        Me.cmdPrinThongKe.Size = New System.Drawing.Size(92, 27)
        Me.cmdPrinThongKe.TabIndex = 236
        Me.cmdPrinThongKe.Text = "In thống kê"
        '
        'cmdImportExcell
        '
        Me.cmdImportExcell.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportExcell.Appearance.Options.UseFont = True
        Me.cmdImportExcell.Image = My.Resources.Resources.Save
        Me.cmdImportExcell.ImageIndex = 0
        Me.cmdImportExcell.Location = New System.Drawing.Point(366, 51)
        Me.cmdImportExcell.Name = "cmdImportExcell"
        Me.cmdImportExcell.Size = New System.Drawing.Size(174, 27)
        Me.cmdImportExcell.TabIndex = 238
        Me.cmdImportExcell.Text = "Import kết quả thi THPT QG"
        '
        'cmdFolder
        '
        Me.cmdFolder.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFolder.Appearance.Options.UseFont = True
        Me.cmdFolder.Image = My.Resources.Resources.Folder
        Me.cmdFolder.ImageIndex = 0
        Me.cmdFolder.Location = New System.Drawing.Point(196, 51)
        Me.cmdFolder.Name = "cmdFolder"
        Me.cmdFolder.Size = New System.Drawing.Size(37, 27)
        Me.cmdFolder.TabIndex = 239
        Me.cmdFolder.Text = "..."
        '
        'cmbChonFile
        '
        Me.cmbChonFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChonFile.Location = New System.Drawing.Point(86, 54)
        Me.cmbChonFile.Name = "cmbChonFile"
        Me.cmbChonFile.Size = New System.Drawing.Size(107, 21)
        Me.cmbChonFile.TabIndex = 240
        '
        'lblBang_tinh
        '
        Me.lblBang_tinh.Location = New System.Drawing.Point(-12, 53)
        Me.lblBang_tinh.Name = "lblBang_tinh"
        Me.lblBang_tinh.Size = New System.Drawing.Size(92, 24)
        Me.lblBang_tinh.TabIndex = 241
        Me.lblBang_tinh.Text = "Chọn Sheet:"
        Me.lblBang_tinh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCot_CMTND
        '
        Me.cmbCot_CMTND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCot_CMTND.Location = New System.Drawing.Point(280, 54)
        Me.cmbCot_CMTND.Name = "cmbCot_CMTND"
        Me.cmbCot_CMTND.Size = New System.Drawing.Size(86, 21)
        Me.cmbCot_CMTND.TabIndex = 242
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(235, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 24)
        Me.Label1.TabIndex = 243
        Me.Label1.Text = "CMTND"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'cmdTrung_THPTQG
        '
        Me.cmdTrung_THPTQG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTrung_THPTQG.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrung_THPTQG.Appearance.Options.UseFont = True
        Me.cmdTrung_THPTQG.Image = My.Resources.Resources.Print
        Me.cmdTrung_THPTQG.ImageIndex = 0
        Me.cmdTrung_THPTQG.Location = New System.Drawing.Point(739, 51)
        Me.cmdTrung_THPTQG.Name = "cmdTrung_THPTQG"
        Me.cmdTrung_THPTQG.Size = New System.Drawing.Size(122, 27)
        Me.cmdTrung_THPTQG.TabIndex = 247
        Me.cmdTrung_THPTQG.Text = "Trùng data THPT"
        '
        'cmdNhapHoc
        '
        Me.cmdNhapHoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNhapHoc.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNhapHoc.Appearance.Options.UseFont = True
        Me.cmdNhapHoc.Image = My.Resources.Resources.RaTruong
        Me.cmdNhapHoc.ImageIndex = 0
        Me.cmdNhapHoc.Location = New System.Drawing.Point(562, 80)
        Me.cmdNhapHoc.Name = "cmdNhapHoc"
        Me.cmdNhapHoc.Size = New System.Drawing.Size(129, 27)
        Me.cmdNhapHoc.TabIndex = 248
        Me.cmdNhapHoc.Text = "Xác nhận nhập học"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Image = My.Resources.Resources.Print
        Me.SimpleButton2.ImageIndex = 0
        Me.SimpleButton2.Location = New System.Drawing.Point(671, 51)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(69, 27)
        Me.SimpleButton2.TabIndex = 249
        Me.SimpleButton2.Text = "CheckIn"
        '
        'optCheckNganh
        '
        Me.optCheckNganh.AutoSize = True
        Me.optCheckNganh.ForeColor = System.Drawing.SystemColors.Highlight
        Me.optCheckNganh.Location = New System.Drawing.Point(86, 57)
        Me.optCheckNganh.Name = "optCheckNganh"
        Me.optCheckNganh.Size = New System.Drawing.Size(383, 17)
        Me.optCheckNganh.TabIndex = 252
        Me.optCheckNganh.Text = "Kiểm tra Học lực và điểm Điểm tốt nghiệp với ngành (7720601 và 7720603)"
        Me.optCheckNganh.UseVisualStyleBackColor = True
        Me.optCheckNganh.Visible = False
        '
        'PopupMenu1
        '
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.MaxItemId = 0
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(954, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 523)
        Me.barDockControlBottom.Size = New System.Drawing.Size(954, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 523)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(954, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 523)
        '
        'cmbDot_tuyen
        '
        Me.cmbDot_tuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_tuyen.Location = New System.Drawing.Point(390, 28)
        Me.cmbDot_tuyen.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDot_tuyen.Name = "cmbDot_tuyen"
        Me.cmbDot_tuyen.Size = New System.Drawing.Size(398, 21)
        Me.cmbDot_tuyen.TabIndex = 270
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(330, 29)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 19)
        Me.Label2.TabIndex = 269
        Me.Label2.Text = "Đợt tuyển:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optXetTheo_TrungHocPTQG
        '
        Me.optXetTheo_TrungHocPTQG.AutoSize = True
        Me.optXetTheo_TrungHocPTQG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.optXetTheo_TrungHocPTQG.Location = New System.Drawing.Point(618, 56)
        Me.optXetTheo_TrungHocPTQG.Name = "optXetTheo_TrungHocPTQG"
        Me.optXetTheo_TrungHocPTQG.Size = New System.Drawing.Size(170, 17)
        Me.optXetTheo_TrungHocPTQG.TabIndex = 271
        Me.optXetTheo_TrungHocPTQG.Text = "Xét theo điểm THPT Quốc gia"
        Me.optXetTheo_TrungHocPTQG.UseVisualStyleBackColor = True
        Me.optXetTheo_TrungHocPTQG.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnThoat, Me.ToolStripDropDownButton1, Me.tsdKeHoachThiBoMon, Me.btnXetTuyen_BoSung, Me.btnKhoaPhuongAn, Me.btnXoaPhuongAn, Me.btnXetTuyen, Me.btnLuuDiemChuan})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(954, 27)
        Me.ToolStrip1.TabIndex = 276
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnThoat
        '
        Me.btnThoat.Image = My.Resources.Resources.Close
        Me.btnThoat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(61, 24)
        Me.btnThoat.Text = "Thoát"
        Me.btnThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdXacNhanDenNhapHoc, Me.cmdBoXacNhanDenNhapHoc, Me.cmdKeThua_CheckIn})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.RangBuocMonHoc
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(92, 24)
        Me.ToolStripDropDownButton1.Text = "Nhập học"
        Me.ToolStripDropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmdXacNhanDenNhapHoc
        '
        Me.cmdXacNhanDenNhapHoc.Image = My.Resources.Resources.Import
        Me.cmdXacNhanDenNhapHoc.Name = "cmdXacNhanDenNhapHoc"
        Me.cmdXacNhanDenNhapHoc.Size = New System.Drawing.Size(266, 22)
        Me.cmdXacNhanDenNhapHoc.Text = "Cập nhật Xác nhận đến nhập học"
        '
        'cmdBoXacNhanDenNhapHoc
        '
        Me.cmdBoXacNhanDenNhapHoc.Image = My.Resources.Resources.RaTruong
        Me.cmdBoXacNhanDenNhapHoc.Name = "cmdBoXacNhanDenNhapHoc"
        Me.cmdBoXacNhanDenNhapHoc.Size = New System.Drawing.Size(266, 22)
        Me.cmdBoXacNhanDenNhapHoc.Text = "Cập nhật Bỏ xác nhận đến nhập học"
        '
        'cmdKeThua_CheckIn
        '
        Me.cmdKeThua_CheckIn.Image = My.Resources.Resources.NhapTruong
        Me.cmdKeThua_CheckIn.Name = "cmdKeThua_CheckIn"
        Me.cmdKeThua_CheckIn.Size = New System.Drawing.Size(266, 22)
        Me.cmdKeThua_CheckIn.Text = "Kế thừa checkin từ phương án trước"
        '
        'tsdKeHoachThiBoMon
        '
        Me.tsdKeHoachThiBoMon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTKBTuan, Me.printDanhSachDo, Me.printChuaXacNhan_NhapHoc, Me.printThiSinhTruot, Me.btnPrint_DanhSachTheoNganh, Me.cmdMauTuyenSinh_BGD})
        Me.tsdKeHoachThiBoMon.Image = My.Resources.Resources.Print
        Me.tsdKeHoachThiBoMon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsdKeHoachThiBoMon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdKeHoachThiBoMon.Name = "tsdKeHoachThiBoMon"
        Me.tsdKeHoachThiBoMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsdKeHoachThiBoMon.Size = New System.Drawing.Size(153, 24)
        Me.tsdKeHoachThiBoMon.Text = "In Báo cáo tuyển sinh"
        Me.tsdKeHoachThiBoMon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsdKeHoachThiBoMon.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnTKBTuan
        '
        Me.btnTKBTuan.Name = "btnTKBTuan"
        Me.btnTKBTuan.Size = New System.Drawing.Size(274, 22)
        Me.btnTKBTuan.Text = "In danh sách đầy đủ (Đỗ và Trượt)"
        '
        'printDanhSachDo
        '
        Me.printDanhSachDo.Name = "printDanhSachDo"
        Me.printDanhSachDo.Size = New System.Drawing.Size(274, 22)
        Me.printDanhSachDo.Text = "In danh sách thí sinh đỗ"
        '
        'printChuaXacNhan_NhapHoc
        '
        Me.printChuaXacNhan_NhapHoc.Name = "printChuaXacNhan_NhapHoc"
        Me.printChuaXacNhan_NhapHoc.Size = New System.Drawing.Size(274, 22)
        Me.printChuaXacNhan_NhapHoc.Text = "In danh sách chưa xác nhận nhập học"
        '
        'printThiSinhTruot
        '
        Me.printThiSinhTruot.Name = "printThiSinhTruot"
        Me.printThiSinhTruot.Size = New System.Drawing.Size(274, 22)
        Me.printThiSinhTruot.Text = "In danh sách thí sinh trượt"
        '
        'btnPrint_DanhSachTheoNganh
        '
        Me.btnPrint_DanhSachTheoNganh.Name = "btnPrint_DanhSachTheoNganh"
        Me.btnPrint_DanhSachTheoNganh.Size = New System.Drawing.Size(274, 22)
        Me.btnPrint_DanhSachTheoNganh.Text = "In danh sách theo Ngành tuyển sinh"
        '
        'cmdMauTuyenSinh_BGD
        '
        Me.cmdMauTuyenSinh_BGD.Name = "cmdMauTuyenSinh_BGD"
        Me.cmdMauTuyenSinh_BGD.Size = New System.Drawing.Size(274, 22)
        Me.cmdMauTuyenSinh_BGD.Text = "In báo cáo Tuyển sinh - Mẫu BGD"
        '
        'btnXetTuyen_BoSung
        '
        Me.btnXetTuyen_BoSung.Image = My.Resources.Resources.XetDuyet
        Me.btnXetTuyen_BoSung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnXetTuyen_BoSung.Name = "btnXetTuyen_BoSung"
        Me.btnXetTuyen_BoSung.Size = New System.Drawing.Size(127, 24)
        Me.btnXetTuyen_BoSung.Text = "Xét tuyển bổ sung"
        Me.btnXetTuyen_BoSung.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnKhoaPhuongAn
        '
        Me.btnKhoaPhuongAn.Image = My.Resources.Resources.Locked
        Me.btnKhoaPhuongAn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnKhoaPhuongAn.Name = "btnKhoaPhuongAn"
        Me.btnKhoaPhuongAn.Size = New System.Drawing.Size(119, 24)
        Me.btnKhoaPhuongAn.Text = "Khóa phương án"
        Me.btnKhoaPhuongAn.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnXoaPhuongAn
        '
        Me.btnXoaPhuongAn.Image = My.Resources.Resources.DoiChieuDuLieu
        Me.btnXoaPhuongAn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnXoaPhuongAn.Name = "btnXoaPhuongAn"
        Me.btnXoaPhuongAn.Size = New System.Drawing.Size(112, 24)
        Me.btnXoaPhuongAn.Text = "Xóa phương án"
        Me.btnXoaPhuongAn.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnXetTuyen
        '
        Me.btnXetTuyen.Image = My.Resources.Resources.XetDuyet
        Me.btnXetTuyen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnXetTuyen.Name = "btnXetTuyen"
        Me.btnXetTuyen.Size = New System.Drawing.Size(81, 24)
        Me.btnXetTuyen.Text = "Xét tuyển"
        Me.btnXetTuyen.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnLuuDiemChuan
        '
        Me.btnLuuDiemChuan.Image = My.Resources.Resources.Save
        Me.btnLuuDiemChuan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLuuDiemChuan.Name = "btnLuuDiemChuan"
        Me.btnLuuDiemChuan.Size = New System.Drawing.Size(146, 24)
        Me.btnLuuDiemChuan.Text = "Cập nhật Điểm chuẩn"
        Me.btnLuuDiemChuan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 523)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.optXetTheo_TrungHocPTQG)
        Me.Controls.Add(Me.cmbDot_tuyen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.optCheckNganh)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.cmdNhapHoc)
        Me.Controls.Add(Me.cmdTrung_THPTQG)
        Me.Controls.Add(Me.cmbCot_CMTND)
        Me.Controls.Add(Me.cmbChonFile)
        Me.Controls.Add(Me.lblBang_tinh)
        Me.Controls.Add(Me.cmdFolder)
        Me.Controls.Add(Me.cmdImportExcell)
        Me.Controls.Add(Me.cmdPrinThongKe)
        Me.Controls.Add(Me.cmdXuatExcel)
        Me.Controls.Add(Me.cmbNam_tuyen_sinh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grcNganh_PhuongAn)
        Me.Controls.Add(Me.cmbPhuong_An)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grcDanhSachChonThiSinh)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan"
        Me.Text = "XÉT DUYỆT PHƯƠNG ÁN TUYỂN SINH"
        CType(Me.grcDanhSachChonThiSinh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachChonThiSinh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcNganh_PhuongAn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvNganh_PhuongAn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
