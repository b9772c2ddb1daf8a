Partial Class frmESS_PhuongAn_XetTuyenSinh
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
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
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbNam_tuyen_sinh = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdXetTuyen = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKhoaPhuongAn = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdXoaPhuongAn = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdXuatExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdUpdate_ChiTieu = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrinThongKe = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_DanhSachThiSinh_TheoNganh = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImportExcell = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdFolder = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.cmbChonFile = New System.Windows.Forms.ComboBox()
        Me.lblBang_tinh = New System.Windows.Forms.Label()
        Me.cmbCot_CMTND = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cmdPrint_Full = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdFull = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdTrung_THPTQG = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNhapHoc = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.optCheckNganh = New System.Windows.Forms.CheckBox()
        Me.cmdChoGoi_NhapHoc = New DevExpress.XtraEditors.SimpleButton()
        Me.optXetTheo_TrungHocPTQG = New System.Windows.Forms.CheckBox()
        Me.cmbDot_tuyen = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbLoai_Tuyen = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.optPhiChinhQuy10 = New System.Windows.Forms.CheckBox()
        Me.optPhiChinhQuyDiem4 = New System.Windows.Forms.CheckBox()
        CType(Me.grcDanhSachChonThiSinh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachChonThiSinh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcNganh_PhuongAn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvNganh_PhuongAn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grcDanhSachChonThiSinh
        '
        Me.grcDanhSachChonThiSinh.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachChonThiSinh.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grcDanhSachChonThiSinh.Location = New System.Drawing.Point(1, 560)
        Me.grcDanhSachChonThiSinh.MainView = Me.grvDanhSachChonThiSinh
        Me.grcDanhSachChonThiSinh.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grcDanhSachChonThiSinh.Name = "grcDanhSachChonThiSinh"
        Me.grcDanhSachChonThiSinh.Size = New System.Drawing.Size(1611, 244)
        Me.grcDanhSachChonThiSinh.TabIndex = 156
        Me.grcDanhSachChonThiSinh.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachChonThiSinh})
        '
        'grvDanhSachChonThiSinh
        '
        Me.grvDanhSachChonThiSinh.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn18, Me.colChon, Me.colMa_ho_so, Me.colHo_ten, Me.colNgay_sinh, Me.GridColumn16, Me.GridColumn8, Me.GridColumn13, Me.GridColumn12, Me.GridColumn10, Me.GridColumn15, Me.GridColumn9, Me.GridColumn11, Me.GridColumn14, Me.GridColumn17})
        Me.grvDanhSachChonThiSinh.GridControl = Me.grcDanhSachChonThiSinh
        Me.grvDanhSachChonThiSinh.Name = "grvDanhSachChonThiSinh"
        Me.grvDanhSachChonThiSinh.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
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
        Me.cmbPhuong_An.Location = New System.Drawing.Point(334, 45)
        Me.cmbPhuong_An.Margin = New System.Windows.Forms.Padding(6)
        Me.cmbPhuong_An.Name = "cmbPhuong_An"
        Me.cmbPhuong_An.Size = New System.Drawing.Size(66, 28)
        Me.cmbPhuong_An.TabIndex = 223
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(240, 46)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 29)
        Me.Label4.TabIndex = 222
        Me.Label4.Text = "Phương án:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grcNganh_PhuongAn
        '
        Me.grcNganh_PhuongAn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcNganh_PhuongAn.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grcNganh_PhuongAn.Location = New System.Drawing.Point(1, 125)
        Me.grcNganh_PhuongAn.MainView = Me.grvNganh_PhuongAn
        Me.grcNganh_PhuongAn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grcNganh_PhuongAn.Name = "grcNganh_PhuongAn"
        Me.grcNganh_PhuongAn.Size = New System.Drawing.Size(1611, 379)
        Me.grcNganh_PhuongAn.TabIndex = 227
        Me.grcNganh_PhuongAn.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvNganh_PhuongAn})
        '
        'grvNganh_PhuongAn
        '
        Me.grvNganh_PhuongAn.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn4})
        Me.grvNganh_PhuongAn.GridControl = Me.grcNganh_PhuongAn
        Me.grvNganh_PhuongAn.Name = "grvNganh_PhuongAn"
        Me.grvNganh_PhuongAn.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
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
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Chỉ tiêu"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "Chi_tieu"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 114
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Chỉ tiêu sau xét"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "So_thi_sinh_trung_tuyen"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 104
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Điểm chuẩn"
        Me.GridColumn7.DisplayFormat.FormatString = "#.##"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn7.FieldName = "Diem_chuan"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 117
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Khóa phương án"
        Me.GridColumn4.FieldName = "Lock"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 6
        '
        'cmbNam_tuyen_sinh
        '
        Me.cmbNam_tuyen_sinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_tuyen_sinh.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbNam_tuyen_sinh.Location = New System.Drawing.Point(130, 45)
        Me.cmbNam_tuyen_sinh.Margin = New System.Windows.Forms.Padding(6)
        Me.cmbNam_tuyen_sinh.Name = "cmbNam_tuyen_sinh"
        Me.cmbNam_tuyen_sinh.Size = New System.Drawing.Size(102, 28)
        Me.cmbNam_tuyen_sinh.TabIndex = 229
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 46)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 29)
        Me.Label3.TabIndex = 228
        Me.Label3.Text = "Năm tuyển sinh:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdXetTuyen
        '
        Me.cmdXetTuyen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXetTuyen.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXetTuyen.Appearance.Options.UseFont = True
        Me.cmdXetTuyen.Image = Global.Admission_TuyenSinh.My.Resources.Resources.XetDuyet
        Me.cmdXetTuyen.ImageIndex = 0
        Me.cmdXetTuyen.Location = New System.Drawing.Point(681, -1)
        Me.cmdXetTuyen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdXetTuyen.Name = "cmdXetTuyen"
        Me.cmdXetTuyen.Size = New System.Drawing.Size(127, 41)
        Me.cmdXetTuyen.TabIndex = 230
        Me.cmdXetTuyen.Text = "Xét tuyển"
        '
        'cmdKhoaPhuongAn
        '
        Me.cmdKhoaPhuongAn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKhoaPhuongAn.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKhoaPhuongAn.Appearance.Options.UseFont = True
        Me.cmdKhoaPhuongAn.Image = Global.Admission_TuyenSinh.My.Resources.Resources.KhoaDuLieu
        Me.cmdKhoaPhuongAn.ImageIndex = 0
        Me.cmdKhoaPhuongAn.Location = New System.Drawing.Point(912, -1)
        Me.cmdKhoaPhuongAn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdKhoaPhuongAn.Name = "cmdKhoaPhuongAn"
        Me.cmdKhoaPhuongAn.Size = New System.Drawing.Size(123, 41)
        Me.cmdKhoaPhuongAn.TabIndex = 231
        Me.cmdKhoaPhuongAn.Text = "Khóa PA"
        '
        'cmdXoaPhuongAn
        '
        Me.cmdXoaPhuongAn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXoaPhuongAn.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXoaPhuongAn.Appearance.Options.UseFont = True
        Me.cmdXoaPhuongAn.Image = Global.Admission_TuyenSinh.My.Resources.Resources.DoiChieuDuLieu
        Me.cmdXoaPhuongAn.ImageIndex = 0
        Me.cmdXoaPhuongAn.Location = New System.Drawing.Point(810, -1)
        Me.cmdXoaPhuongAn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdXoaPhuongAn.Name = "cmdXoaPhuongAn"
        Me.cmdXoaPhuongAn.Size = New System.Drawing.Size(102, 41)
        Me.cmdXoaPhuongAn.TabIndex = 232
        Me.cmdXoaPhuongAn.Text = "Xóa PA"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Image = Global.Admission_TuyenSinh.My.Resources.Resources.DangNhap
        Me.SimpleButton3.ImageIndex = 0
        Me.SimpleButton3.Location = New System.Drawing.Point(320, -1)
        Me.SimpleButton3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(174, 46)
        Me.SimpleButton3.TabIndex = 233
        Me.SimpleButton3.Text = "Mở phương án"
        '
        'cmdXuatExcel
        '
        Me.cmdXuatExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXuatExcel.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXuatExcel.Appearance.Options.UseFont = True
        Me.cmdXuatExcel.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Excel
        Me.cmdXuatExcel.ImageIndex = 0
        Me.cmdXuatExcel.Location = New System.Drawing.Point(1112, 506)
        Me.cmdXuatExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdXuatExcel.Name = "cmdXuatExcel"
        Me.cmdXuatExcel.Size = New System.Drawing.Size(156, 41)
        Me.cmdXuatExcel.TabIndex = 234
        Me.cmdXuatExcel.Text = "Xuất Excel"
        '
        'cmdUpdate_ChiTieu
        '
        Me.cmdUpdate_ChiTieu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate_ChiTieu.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate_ChiTieu.Appearance.Options.UseFont = True
        Me.cmdUpdate_ChiTieu.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Save
        Me.cmdUpdate_ChiTieu.ImageIndex = 0
        Me.cmdUpdate_ChiTieu.Location = New System.Drawing.Point(497, 0)
        Me.cmdUpdate_ChiTieu.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdUpdate_ChiTieu.Name = "cmdUpdate_ChiTieu"
        Me.cmdUpdate_ChiTieu.Size = New System.Drawing.Size(174, 41)
        Me.cmdUpdate_ChiTieu.TabIndex = 235
        Me.cmdUpdate_ChiTieu.Text = "Cập nhật chỉ tiêu"
        '
        'cmdPrinThongKe
        '
        Me.cmdPrinThongKe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrinThongKe.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrinThongKe.Appearance.Options.UseFont = True
        Me.cmdPrinThongKe.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Print
        Me.cmdPrinThongKe.ImageIndex = 0
        Me.cmdPrinThongKe.Location = New System.Drawing.Point(1474, -1)
        Me.cmdPrinThongKe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdPrinThongKe.Name = "cmdPrinThongKe"
        Me.cmdPrinThongKe.Size = New System.Drawing.Size(138, 41)
        Me.cmdPrinThongKe.TabIndex = 236
        Me.cmdPrinThongKe.Text = "In thống kê"
        '
        'cmdPrint_DanhSachThiSinh_TheoNganh
        '
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Appearance.Options.UseFont = True
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Print
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.ImageIndex = 0
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Location = New System.Drawing.Point(1272, 506)
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Name = "cmdPrint_DanhSachThiSinh_TheoNganh"
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Size = New System.Drawing.Size(318, 41)
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.TabIndex = 237
        Me.cmdPrint_DanhSachThiSinh_TheoNganh.Text = "In thí sinh theo Ngành tuyển sinh"
        '
        'cmdImportExcell
        '
        Me.cmdImportExcell.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportExcell.Appearance.Options.UseFont = True
        Me.cmdImportExcell.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Save
        Me.cmdImportExcell.ImageIndex = 0
        Me.cmdImportExcell.Location = New System.Drawing.Point(567, 514)
        Me.cmdImportExcell.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdImportExcell.Name = "cmdImportExcell"
        Me.cmdImportExcell.Size = New System.Drawing.Size(231, 41)
        Me.cmdImportExcell.TabIndex = 238
        Me.cmdImportExcell.Text = "Import KQ thi THPT QG"
        '
        'cmdFolder
        '
        Me.cmdFolder.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFolder.Appearance.Options.UseFont = True
        Me.cmdFolder.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Folder
        Me.cmdFolder.ImageIndex = 0
        Me.cmdFolder.Location = New System.Drawing.Point(305, 515)
        Me.cmdFolder.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdFolder.Name = "cmdFolder"
        Me.cmdFolder.Size = New System.Drawing.Size(55, 41)
        Me.cmdFolder.TabIndex = 239
        Me.cmdFolder.Text = "..."
        '
        'cmbChonFile
        '
        Me.cmbChonFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChonFile.Location = New System.Drawing.Point(141, 521)
        Me.cmbChonFile.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbChonFile.Name = "cmbChonFile"
        Me.cmbChonFile.Size = New System.Drawing.Size(158, 28)
        Me.cmbChonFile.TabIndex = 240
        '
        'lblBang_tinh
        '
        Me.lblBang_tinh.Location = New System.Drawing.Point(-7, 520)
        Me.lblBang_tinh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBang_tinh.Name = "lblBang_tinh"
        Me.lblBang_tinh.Size = New System.Drawing.Size(138, 38)
        Me.lblBang_tinh.TabIndex = 241
        Me.lblBang_tinh.Text = "Chọn Sheet:"
        Me.lblBang_tinh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCot_CMTND
        '
        Me.cmbCot_CMTND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCot_CMTND.Location = New System.Drawing.Point(431, 520)
        Me.cmbCot_CMTND.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbCot_CMTND.Name = "cmbCot_CMTND"
        Me.cmbCot_CMTND.Size = New System.Drawing.Size(127, 28)
        Me.cmbCot_CMTND.TabIndex = 242
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(363, 516)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 38)
        Me.Label1.TabIndex = 243
        Me.Label1.Text = "CMTND"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'cmdPrint_Full
        '
        Me.cmdPrint_Full.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_Full.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_Full.Appearance.Options.UseFont = True
        Me.cmdPrint_Full.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Print
        Me.cmdPrint_Full.ImageIndex = 0
        Me.cmdPrint_Full.Location = New System.Drawing.Point(1333, -1)
        Me.cmdPrint_Full.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdPrint_Full.Name = "cmdPrint_Full"
        Me.cmdPrint_Full.Size = New System.Drawing.Size(132, 41)
        Me.cmdPrint_Full.TabIndex = 244
        Me.cmdPrint_Full.Text = "In data Đỗ"
        '
        'cmdFull
        '
        Me.cmdFull.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFull.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFull.Appearance.Options.UseFont = True
        Me.cmdFull.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Print
        Me.cmdFull.ImageIndex = 0
        Me.cmdFull.Location = New System.Drawing.Point(1044, -1)
        Me.cmdFull.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdFull.Name = "cmdFull"
        Me.cmdFull.Size = New System.Drawing.Size(111, 41)
        Me.cmdFull.TabIndex = 245
        Me.cmdFull.Text = "In Full data"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Print
        Me.SimpleButton1.ImageIndex = 0
        Me.SimpleButton1.Location = New System.Drawing.Point(1161, -1)
        Me.SimpleButton1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(165, 41)
        Me.SimpleButton1.TabIndex = 246
        Me.SimpleButton1.Text = "In data Trượt"
        Me.SimpleButton1.Visible = False
        '
        'cmdTrung_THPTQG
        '
        Me.cmdTrung_THPTQG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTrung_THPTQG.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrung_THPTQG.Appearance.Options.UseFont = True
        Me.cmdTrung_THPTQG.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Print
        Me.cmdTrung_THPTQG.ImageIndex = 0
        Me.cmdTrung_THPTQG.Location = New System.Drawing.Point(130, -1)
        Me.cmdTrung_THPTQG.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdTrung_THPTQG.Name = "cmdTrung_THPTQG"
        Me.cmdTrung_THPTQG.Size = New System.Drawing.Size(183, 41)
        Me.cmdTrung_THPTQG.TabIndex = 247
        Me.cmdTrung_THPTQG.Text = "Trùng data THPT"
        '
        'cmdNhapHoc
        '
        Me.cmdNhapHoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNhapHoc.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNhapHoc.Appearance.Options.UseFont = True
        Me.cmdNhapHoc.Image = Global.Admission_TuyenSinh.My.Resources.Resources.RaTruong
        Me.cmdNhapHoc.ImageIndex = 0
        Me.cmdNhapHoc.Location = New System.Drawing.Point(806, 508)
        Me.cmdNhapHoc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdNhapHoc.Name = "cmdNhapHoc"
        Me.cmdNhapHoc.Size = New System.Drawing.Size(194, 41)
        Me.cmdNhapHoc.TabIndex = 248
        Me.cmdNhapHoc.Text = "Xác nhận nhập học"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Print
        Me.SimpleButton2.ImageIndex = 0
        Me.SimpleButton2.Location = New System.Drawing.Point(1004, 506)
        Me.SimpleButton2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(104, 41)
        Me.SimpleButton2.TabIndex = 249
        Me.SimpleButton2.Text = "CheckIn"
        '
        'optCheckNganh
        '
        Me.optCheckNganh.AutoSize = True
        Me.optCheckNganh.ForeColor = System.Drawing.SystemColors.Highlight
        Me.optCheckNganh.Location = New System.Drawing.Point(130, 92)
        Me.optCheckNganh.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optCheckNganh.Name = "optCheckNganh"
        Me.optCheckNganh.Size = New System.Drawing.Size(560, 24)
        Me.optCheckNganh.TabIndex = 253
        Me.optCheckNganh.Text = "Kiểm tra Học lực và điểm Điểm tốt nghiệp với ngành (7720601 và 7720603)"
        Me.optCheckNganh.UseVisualStyleBackColor = True
        Me.optCheckNganh.Visible = False
        '
        'cmdChoGoi_NhapHoc
        '
        Me.cmdChoGoi_NhapHoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChoGoi_NhapHoc.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChoGoi_NhapHoc.Appearance.Options.UseFont = True
        Me.cmdChoGoi_NhapHoc.Image = Global.Admission_TuyenSinh.My.Resources.Resources.DoiChieuDuLieu
        Me.cmdChoGoi_NhapHoc.ImageIndex = 0
        Me.cmdChoGoi_NhapHoc.Location = New System.Drawing.Point(1134, 506)
        Me.cmdChoGoi_NhapHoc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdChoGoi_NhapHoc.Name = "cmdChoGoi_NhapHoc"
        Me.cmdChoGoi_NhapHoc.Size = New System.Drawing.Size(192, 41)
        Me.cmdChoGoi_NhapHoc.TabIndex = 254
        Me.cmdChoGoi_NhapHoc.Text = "Chờ Gọi nhập học"
        Me.cmdChoGoi_NhapHoc.Visible = False
        '
        'optXetTheo_TrungHocPTQG
        '
        Me.optXetTheo_TrungHocPTQG.AutoSize = True
        Me.optXetTheo_TrungHocPTQG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.optXetTheo_TrungHocPTQG.Location = New System.Drawing.Point(849, 92)
        Me.optXetTheo_TrungHocPTQG.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optXetTheo_TrungHocPTQG.Name = "optXetTheo_TrungHocPTQG"
        Me.optXetTheo_TrungHocPTQG.Size = New System.Drawing.Size(245, 24)
        Me.optXetTheo_TrungHocPTQG.TabIndex = 255
        Me.optXetTheo_TrungHocPTQG.Text = "Xét theo điểm THPT Quốc gia"
        Me.optXetTheo_TrungHocPTQG.UseVisualStyleBackColor = True
        Me.optXetTheo_TrungHocPTQG.Visible = False
        '
        'cmbDot_tuyen
        '
        Me.cmbDot_tuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_tuyen.Location = New System.Drawing.Point(490, 45)
        Me.cmbDot_tuyen.Margin = New System.Windows.Forms.Padding(6)
        Me.cmbDot_tuyen.Name = "cmbDot_tuyen"
        Me.cmbDot_tuyen.Size = New System.Drawing.Size(394, 28)
        Me.cmbDot_tuyen.TabIndex = 257
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(400, 46)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 29)
        Me.Label2.TabIndex = 256
        Me.Label2.Text = "Đợt tuyển:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLoai_Tuyen
        '
        Me.cmbLoai_Tuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoai_Tuyen.Location = New System.Drawing.Point(983, 45)
        Me.cmbLoai_Tuyen.Margin = New System.Windows.Forms.Padding(6)
        Me.cmbLoai_Tuyen.Name = "cmbLoai_Tuyen"
        Me.cmbLoai_Tuyen.Size = New System.Drawing.Size(620, 28)
        Me.cmbLoai_Tuyen.TabIndex = 284
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(894, 45)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 29)
        Me.Label5.TabIndex = 283
        Me.Label5.Text = "Loại tuyển:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optPhiChinhQuy10
        '
        Me.optPhiChinhQuy10.AutoSize = True
        Me.optPhiChinhQuy10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.optPhiChinhQuy10.Location = New System.Drawing.Point(305, 92)
        Me.optPhiChinhQuy10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optPhiChinhQuy10.Name = "optPhiChinhQuy10"
        Me.optPhiChinhQuy10.Size = New System.Drawing.Size(403, 24)
        Me.optPhiChinhQuy10.TabIndex = 285
        Me.optPhiChinhQuy10.Text = "Theo điểm tốt nghiệp CĐ, liên thông (thang điểm 10)"
        Me.optPhiChinhQuy10.UseVisualStyleBackColor = True
        '
        'optPhiChinhQuyDiem4
        '
        Me.optPhiChinhQuyDiem4.AutoSize = True
        Me.optPhiChinhQuyDiem4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.optPhiChinhQuyDiem4.Location = New System.Drawing.Point(837, 92)
        Me.optPhiChinhQuyDiem4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.optPhiChinhQuyDiem4.Name = "optPhiChinhQuyDiem4"
        Me.optPhiChinhQuyDiem4.Size = New System.Drawing.Size(394, 24)
        Me.optPhiChinhQuyDiem4.TabIndex = 286
        Me.optPhiChinhQuyDiem4.Text = "Theo điểm tốt nghiệp CĐ, liên thông (thang điểm 4)"
        Me.optPhiChinhQuyDiem4.UseVisualStyleBackColor = True
        '
        'frmESS_PhuongAn_XetTuyenSinh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1613, 805)
        Me.Controls.Add(Me.optPhiChinhQuyDiem4)
        Me.Controls.Add(Me.optPhiChinhQuy10)
        Me.Controls.Add(Me.cmbLoai_Tuyen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbDot_tuyen)
        Me.Controls.Add(Me.optXetTheo_TrungHocPTQG)
        Me.Controls.Add(Me.cmdChoGoi_NhapHoc)
        Me.Controls.Add(Me.optCheckNganh)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.cmdNhapHoc)
        Me.Controls.Add(Me.cmdTrung_THPTQG)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.cmdFull)
        Me.Controls.Add(Me.cmdPrint_Full)
        Me.Controls.Add(Me.cmbCot_CMTND)
        Me.Controls.Add(Me.cmbChonFile)
        Me.Controls.Add(Me.lblBang_tinh)
        Me.Controls.Add(Me.cmdFolder)
        Me.Controls.Add(Me.cmdImportExcell)
        Me.Controls.Add(Me.cmdPrint_DanhSachThiSinh_TheoNganh)
        Me.Controls.Add(Me.cmdPrinThongKe)
        Me.Controls.Add(Me.cmdUpdate_ChiTieu)
        Me.Controls.Add(Me.cmdXuatExcel)
        Me.Controls.Add(Me.cmdXoaPhuongAn)
        Me.Controls.Add(Me.cmdKhoaPhuongAn)
        Me.Controls.Add(Me.cmdXetTuyen)
        Me.Controls.Add(Me.cmbNam_tuyen_sinh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grcNganh_PhuongAn)
        Me.Controls.Add(Me.cmbPhuong_An)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grcDanhSachChonThiSinh)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmESS_PhuongAn_XetTuyenSinh"
        Me.Text = "XÉT DUYỆT PHƯƠNG ÁN TUYỂN SINH"
        CType(Me.grcDanhSachChonThiSinh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachChonThiSinh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcNganh_PhuongAn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvNganh_PhuongAn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
