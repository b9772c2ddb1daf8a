Partial Class frmTS_ToChucThiTheoMonThi_DongTui_ThuCong
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.TreeView_TuyenSinh1 = New Admission_TuyenSinh.TreeView_TuyenSinh()
        Me.cmdPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDelete_Tui = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbID_mon = New System.Windows.Forms.ComboBox()
        Me.grcDanhSachTuiThi = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachTuiThi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChonTui = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTui_so = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTui_sua = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGhi_chu_tui = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grcDanhSachThiChon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachThiChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_phong_thi1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_bao_danh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_phach = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_phach_sua = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNot_dong_tui = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMien_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGhi_chu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtSophach_tu = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSo_sv_cat = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSo_sinhvien_Max = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTien_to = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_DonTui = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_BB_Cham = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdLock = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_BB_Cham_V2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintA3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_DonTuiA3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExport = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSave_Not_tui = New DevExpress.XtraEditors.SimpleButton()
        Me.chkViewAll = New System.Windows.Forms.CheckBox()
        Me.grcDanhSachThi = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachThi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdAdd_Tui = New DevExpress.XtraEditors.SimpleButton()
        Me.txtGia_tri_so_phach_sua = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAdd_So_phach_sua = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd_Tui_so_sua = New DevExpress.XtraEditors.SimpleButton()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.cmdAdd_tui_chon = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTu_tui = New System.Windows.Forms.TextBox()
        Me.chkPrint_Sua = New System.Windows.Forms.CheckBox()
        Me.chkChonTui_All = New System.Windows.Forms.CheckBox()
        Me.cmdDel_tui = New DevExpress.XtraEditors.SimpleButton()
        Me.chkPrint_PhachSua = New System.Windows.Forms.CheckBox()
        Me.cmdDel_SoPhachSua = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTieu_de_ten_truong = New System.Windows.Forms.TextBox()
        Me.txtTieu_de_ten_bo = New System.Windows.Forms.TextBox()
        Me.cmdDelete_TS = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.grcNganhDuThi = New DevExpress.XtraGrid.GridControl()
        Me.grvNganhDuThi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChonNganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChuyen_nganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_chuyen_nganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.chkRondom_SP = New System.Windows.Forms.CheckBox()
        Me.chkView_NotDongTui = New System.Windows.Forms.CheckBox()
        CType(Me.grcDanhSachTuiThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachTuiThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcNganhDuThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvNganhDuThi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeView_TuyenSinh1
        '
        Me.TreeView_TuyenSinh1.dt_tuyensinh = Nothing
        Me.TreeView_TuyenSinh1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.TreeView_TuyenSinh1.Location = New System.Drawing.Point(2, 3)
        Me.TreeView_TuyenSinh1.Name = "TreeView_TuyenSinh1"
        Me.TreeView_TuyenSinh1.Size = New System.Drawing.Size(259, 269)
        Me.TreeView_TuyenSinh1.TabIndex = 0
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Appearance.Options.UseFont = True
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageIndex = 7
        Me.cmdPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrint.Location = New System.Drawing.Point(571, 681)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(231, 23)
        Me.cmdPrint.TabIndex = 174
        Me.cmdPrint.Text = "Bảng đối chiếu phách - SBD"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(272, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 24)
        Me.Label5.TabIndex = 175
        Me.Label5.Text = "Môn thi:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Appearance.Options.UseFont = True
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.ImageIndex = 7
        Me.cmdSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSave.Location = New System.Drawing.Point(451, 652)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(144, 23)
        Me.cmdSave.TabIndex = 198
        Me.cmdSave.Text = "Đóng túi tự động"
        '
        'cmdDelete_Tui
        '
        Me.cmdDelete_Tui.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete_Tui.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete_Tui.Appearance.Options.UseFont = True
        Me.cmdDelete_Tui.Image = My.Resources.Resources.Delete
        Me.cmdDelete_Tui.ImageIndex = 7
        Me.cmdDelete_Tui.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDelete_Tui.Location = New System.Drawing.Point(808, 652)
        Me.cmdDelete_Tui.Name = "cmdDelete_Tui"
        Me.cmdDelete_Tui.Size = New System.Drawing.Size(129, 23)
        Me.cmdDelete_Tui.TabIndex = 173
        Me.cmdDelete_Tui.Text = "Xóa đóng túi"
        '
        'cmbID_mon
        '
        Me.cmbID_mon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_mon.FormattingEnabled = True
        Me.cmbID_mon.Location = New System.Drawing.Point(349, 10)
        Me.cmbID_mon.Name = "cmbID_mon"
        Me.cmbID_mon.Size = New System.Drawing.Size(220, 27)
        Me.cmbID_mon.TabIndex = 203
        '
        'grcDanhSachTuiThi
        '
        Me.grcDanhSachTuiThi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        GridLevelNode1.RelationName = "Level1"
        Me.grcDanhSachTuiThi.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grcDanhSachTuiThi.Location = New System.Drawing.Point(270, 105)
        Me.grcDanhSachTuiThi.MainView = Me.grvDanhSachTuiThi
        Me.grcDanhSachTuiThi.Name = "grcDanhSachTuiThi"
        Me.grcDanhSachTuiThi.Size = New System.Drawing.Size(252, 538)
        Me.grcDanhSachTuiThi.TabIndex = 205
        Me.grcDanhSachTuiThi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachTuiThi})
        '
        'grvDanhSachTuiThi
        '
        Me.grvDanhSachTuiThi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChonTui, Me.colTui_so, Me.colTui_sua, Me.colGhi_chu_tui})
        Me.grvDanhSachTuiThi.GridControl = Me.grcDanhSachTuiThi
        Me.grvDanhSachTuiThi.Name = "grvDanhSachTuiThi"
        Me.grvDanhSachTuiThi.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.[Default]
        Me.grvDanhSachTuiThi.OptionsSelection.MultiSelect = True
        Me.grvDanhSachTuiThi.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachTuiThi.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachTuiThi.OptionsView.ShowViewCaption = True
        Me.grvDanhSachTuiThi.ViewCaption = "DANH SÁCH TÚI THI CỦA MÔN THI"
        '
        'colChonTui
        '
        Me.colChonTui.Caption = "Chọn"
        Me.colChonTui.FieldName = "Chon"
        Me.colChonTui.Name = "colChonTui"
        Me.colChonTui.Visible = True
        Me.colChonTui.VisibleIndex = 0
        Me.colChonTui.Width = 50
        '
        'colTui_so
        '
        Me.colTui_so.Caption = "Túi số"
        Me.colTui_so.FieldName = "Tui_so"
        Me.colTui_so.Name = "colTui_so"
        Me.colTui_so.OptionsColumn.AllowEdit = False
        Me.colTui_so.OptionsColumn.ReadOnly = True
        Me.colTui_so.Visible = True
        Me.colTui_so.VisibleIndex = 1
        Me.colTui_so.Width = 49
        '
        'colTui_sua
        '
        Me.colTui_sua.Caption = "Túi sửa"
        Me.colTui_sua.FieldName = "Tui_so_sua"
        Me.colTui_sua.Name = "colTui_sua"
        Me.colTui_sua.Width = 65
        '
        'colGhi_chu_tui
        '
        Me.colGhi_chu_tui.Caption = "Ghi chú túi"
        Me.colGhi_chu_tui.FieldName = "Ghi_chu_tui"
        Me.colGhi_chu_tui.Name = "colGhi_chu_tui"
        Me.colGhi_chu_tui.Visible = True
        Me.colGhi_chu_tui.VisibleIndex = 2
        Me.colGhi_chu_tui.Width = 70
        '
        'grcDanhSachThiChon
        '
        Me.grcDanhSachThiChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachThiChon.Location = New System.Drawing.Point(528, 339)
        Me.grcDanhSachThiChon.MainView = Me.grvDanhSachThiChon
        Me.grcDanhSachThiChon.Name = "grcDanhSachThiChon"
        Me.grcDanhSachThiChon.Size = New System.Drawing.Size(859, 307)
        Me.grcDanhSachThiChon.TabIndex = 204
        Me.grcDanhSachThiChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachThiChon})
        '
        'grvDanhSachThiChon
        '
        Me.grvDanhSachThiChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn7, Me.colTen_phong_thi1, Me.colSo_bao_danh, Me.colSo_phach, Me.colSo_phach_sua, Me.colNot_dong_tui, Me.colMien_thi, Me.colGhi_chu})
        Me.grvDanhSachThiChon.GridControl = Me.grcDanhSachThiChon
        Me.grvDanhSachThiChon.Name = "grvDanhSachThiChon"
        Me.grvDanhSachThiChon.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.[Default]
        Me.grvDanhSachThiChon.OptionsSelection.MultiSelect = True
        Me.grvDanhSachThiChon.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachThiChon.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachThiChon.OptionsView.ShowViewCaption = True
        Me.grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH ĐÃ ĐÓNG - TÚI THI"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Mã hồ sơ"
        Me.GridColumn2.FieldName = "Ma_ho_so"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 64
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Họ tên"
        Me.GridColumn3.FieldName = "Ho_ten"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 116
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Ngày sinh"
        Me.GridColumn4.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn4.FieldName = "Ngay_sinh"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 61
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Ngành tuyển sinh"
        Me.GridColumn7.FieldName = "Chuyen_nganh"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 3
        Me.GridColumn7.Width = 90
        '
        'colTen_phong_thi1
        '
        Me.colTen_phong_thi1.Caption = "Phòng thi số"
        Me.colTen_phong_thi1.FieldName = "Ten_phong_thi"
        Me.colTen_phong_thi1.Name = "colTen_phong_thi1"
        Me.colTen_phong_thi1.Visible = True
        Me.colTen_phong_thi1.VisibleIndex = 4
        Me.colTen_phong_thi1.Width = 65
        '
        'colSo_bao_danh
        '
        Me.colSo_bao_danh.Caption = "Số báo danh"
        Me.colSo_bao_danh.FieldName = "So_bao_danh"
        Me.colSo_bao_danh.Name = "colSo_bao_danh"
        Me.colSo_bao_danh.Visible = True
        Me.colSo_bao_danh.VisibleIndex = 5
        Me.colSo_bao_danh.Width = 65
        '
        'colSo_phach
        '
        Me.colSo_phach.Caption = "Số phách"
        Me.colSo_phach.FieldName = "So_phach"
        Me.colSo_phach.Name = "colSo_phach"
        Me.colSo_phach.Visible = True
        Me.colSo_phach.VisibleIndex = 6
        '
        'colSo_phach_sua
        '
        Me.colSo_phach_sua.Caption = "Số phách sửa"
        Me.colSo_phach_sua.FieldName = "So_phach_sua"
        Me.colSo_phach_sua.Name = "colSo_phach_sua"
        Me.colSo_phach_sua.Visible = True
        Me.colSo_phach_sua.VisibleIndex = 7
        '
        'colNot_dong_tui
        '
        Me.colNot_dong_tui.Caption = "Không đóng túi"
        Me.colNot_dong_tui.FieldName = "Not_dong_tui"
        Me.colNot_dong_tui.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colNot_dong_tui.Name = "colNot_dong_tui"
        Me.colNot_dong_tui.OptionsColumn.AllowEdit = False
        Me.colNot_dong_tui.Visible = True
        Me.colNot_dong_tui.VisibleIndex = 8
        '
        'colMien_thi
        '
        Me.colMien_thi.Caption = "Miễn thi"
        Me.colMien_thi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colMien_thi.FieldName = "isMienThiNN"
        Me.colMien_thi.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colMien_thi.Name = "colMien_thi"
        Me.colMien_thi.OptionsColumn.AllowEdit = False
        Me.colMien_thi.Visible = True
        Me.colMien_thi.VisibleIndex = 9
        Me.colMien_thi.Width = 65
        '
        'colGhi_chu
        '
        Me.colGhi_chu.Caption = "Ghi chú"
        Me.colGhi_chu.FieldName = "Ghi_chu_thi"
        Me.colGhi_chu.Name = "colGhi_chu"
        Me.colGhi_chu.Visible = True
        Me.colGhi_chu.VisibleIndex = 10
        Me.colGhi_chu.Width = 74
        '
        'txtSophach_tu
        '
        Me.txtSophach_tu.Location = New System.Drawing.Point(920, 10)
        Me.txtSophach_tu.MaxLength = 4
        Me.txtSophach_tu.Name = "txtSophach_tu"
        Me.txtSophach_tu.Size = New System.Drawing.Size(30, 26)
        Me.txtSophach_tu.TabIndex = 226
        Me.txtSophach_tu.Text = "1"
        Me.txtSophach_tu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(822, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 24)
        Me.Label1.TabIndex = 225
        Me.Label1.Text = "Số phách từ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_sv_cat
        '
        Me.txtSo_sv_cat.Location = New System.Drawing.Point(1106, 10)
        Me.txtSo_sv_cat.MaxLength = 2
        Me.txtSo_sv_cat.Name = "txtSo_sv_cat"
        Me.txtSo_sv_cat.Size = New System.Drawing.Size(38, 26)
        Me.txtSo_sv_cat.TabIndex = 224
        Me.txtSo_sv_cat.Text = "4"
        Me.txtSo_sv_cat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(950, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 24)
        Me.Label3.TabIndex = 223
        Me.Label3.Text = "Cắt số bài thi/Phòng:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_sinhvien_Max
        '
        Me.txtSo_sinhvien_Max.Location = New System.Drawing.Point(1306, 10)
        Me.txtSo_sinhvien_Max.MaxLength = 2
        Me.txtSo_sinhvien_Max.Name = "txtSo_sinhvien_Max"
        Me.txtSo_sinhvien_Max.Size = New System.Drawing.Size(52, 26)
        Me.txtSo_sinhvien_Max.TabIndex = 222
        Me.txtSo_sinhvien_Max.Text = "46"
        Me.txtSo_sinhvien_Max.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(1144, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 24)
        Me.Label7.TabIndex = 221
        Me.Label7.Text = "Số bài thi tối đa/ 1 túi:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTien_to
        '
        Me.txtTien_to.Location = New System.Drawing.Point(773, 10)
        Me.txtTien_to.MaxLength = 8
        Me.txtTien_to.Name = "txtTien_to"
        Me.txtTien_to.Size = New System.Drawing.Size(49, 26)
        Me.txtTien_to.TabIndex = 220
        Me.txtTien_to.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(705, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 24)
        Me.Label8.TabIndex = 219
        Me.Label8.Text = "Tiền tố:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(1280, 652)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(104, 23)
        Me.cmdClose.TabIndex = 229
        Me.cmdClose.Text = "Thoát"
        '
        'cmdPrint_DonTui
        '
        Me.cmdPrint_DonTui.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_DonTui.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_DonTui.Appearance.Options.UseFont = True
        Me.cmdPrint_DonTui.Image = My.Resources.Resources.Print
        Me.cmdPrint_DonTui.ImageIndex = 7
        Me.cmdPrint_DonTui.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrint_DonTui.Location = New System.Drawing.Point(812, 681)
        Me.cmdPrint_DonTui.Name = "cmdPrint_DonTui"
        Me.cmdPrint_DonTui.Size = New System.Drawing.Size(187, 23)
        Me.cmdPrint_DonTui.TabIndex = 174
        Me.cmdPrint_DonTui.Text = "Bảng hướng dẫn dồn túi"
        '
        'cmdPrint_BB_Cham
        '
        Me.cmdPrint_BB_Cham.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_BB_Cham.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_BB_Cham.Appearance.Options.UseFont = True
        Me.cmdPrint_BB_Cham.Image = My.Resources.Resources.Print
        Me.cmdPrint_BB_Cham.ImageIndex = 7
        Me.cmdPrint_BB_Cham.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrint_BB_Cham.Location = New System.Drawing.Point(707, 591)
        Me.cmdPrint_BB_Cham.Name = "cmdPrint_BB_Cham"
        Me.cmdPrint_BB_Cham.Size = New System.Drawing.Size(301, 23)
        Me.cmdPrint_BB_Cham.TabIndex = 174
        Me.cmdPrint_BB_Cham.Text = "In biên bản chấm thi môn - A4 (V1)"
        '
        'cmdLock
        '
        Me.cmdLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLock.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLock.Appearance.Options.UseFont = True
        Me.cmdLock.Image = My.Resources.Resources.KhoaDuLieu
        Me.cmdLock.ImageIndex = 7
        Me.cmdLock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdLock.Location = New System.Drawing.Point(451, 681)
        Me.cmdLock.Name = "cmdLock"
        Me.cmdLock.Size = New System.Drawing.Size(114, 23)
        Me.cmdLock.TabIndex = 230
        Me.cmdLock.Text = "Khóa"
        Me.cmdLock.Visible = False
        '
        'cmdPrint_BB_Cham_V2
        '
        Me.cmdPrint_BB_Cham_V2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_BB_Cham_V2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_BB_Cham_V2.Appearance.Options.UseFont = True
        Me.cmdPrint_BB_Cham_V2.Image = My.Resources.Resources.Print
        Me.cmdPrint_BB_Cham_V2.ImageIndex = 7
        Me.cmdPrint_BB_Cham_V2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrint_BB_Cham_V2.Location = New System.Drawing.Point(1005, 681)
        Me.cmdPrint_BB_Cham_V2.Name = "cmdPrint_BB_Cham_V2"
        Me.cmdPrint_BB_Cham_V2.Size = New System.Drawing.Size(268, 23)
        Me.cmdPrint_BB_Cham_V2.TabIndex = 174
        Me.cmdPrint_BB_Cham_V2.Text = "In biên bản chấm thi môn  - B4"
        '
        'cmdPrintA3
        '
        Me.cmdPrintA3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintA3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintA3.Appearance.Options.UseFont = True
        Me.cmdPrintA3.Image = My.Resources.Resources.Print
        Me.cmdPrintA3.ImageIndex = 7
        Me.cmdPrintA3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrintA3.Location = New System.Drawing.Point(489, 572)
        Me.cmdPrintA3.Name = "cmdPrintA3"
        Me.cmdPrintA3.Size = New System.Drawing.Size(290, 23)
        Me.cmdPrintA3.TabIndex = 174
        Me.cmdPrintA3.Text = "In biên bản chấm thi môn  - A3 (V1)"
        '
        'cmdPrint_DonTuiA3
        '
        Me.cmdPrint_DonTuiA3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_DonTuiA3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_DonTuiA3.Appearance.Options.UseFont = True
        Me.cmdPrint_DonTuiA3.Image = My.Resources.Resources.Print
        Me.cmdPrint_DonTuiA3.ImageIndex = 7
        Me.cmdPrint_DonTuiA3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrint_DonTuiA3.Location = New System.Drawing.Point(655, 601)
        Me.cmdPrint_DonTuiA3.Name = "cmdPrint_DonTuiA3"
        Me.cmdPrint_DonTuiA3.Size = New System.Drawing.Size(290, 23)
        Me.cmdPrint_DonTuiA3.TabIndex = 174
        Me.cmdPrint_DonTuiA3.Text = "In biên bản chấm thi môn - A3 (V2) "
        '
        'cmdExport
        '
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Appearance.Options.UseFont = True
        Me.cmdExport.Image = My.Resources.Resources.Excel
        Me.cmdExport.ImageIndex = 0
        Me.cmdExport.Location = New System.Drawing.Point(1280, 682)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(104, 22)
        Me.cmdExport.TabIndex = 232
        Me.cmdExport.Text = "Xuất Excel"
        '
        'cmdSave_Not_tui
        '
        Me.cmdSave_Not_tui.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave_Not_tui.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave_Not_tui.Appearance.Options.UseFont = True
        Me.cmdSave_Not_tui.Image = My.Resources.Resources.Save
        Me.cmdSave_Not_tui.ImageIndex = 7
        Me.cmdSave_Not_tui.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSave_Not_tui.Location = New System.Drawing.Point(607, 652)
        Me.cmdSave_Not_tui.Name = "cmdSave_Not_tui"
        Me.cmdSave_Not_tui.Size = New System.Drawing.Size(190, 23)
        Me.cmdSave_Not_tui.TabIndex = 198
        Me.cmdSave_Not_tui.Text = "Lưu thí sinh không đóng túi"
        '
        'chkViewAll
        '
        Me.chkViewAll.AutoSize = True
        Me.chkViewAll.Location = New System.Drawing.Point(704, 130)
        Me.chkViewAll.Name = "chkViewAll"
        Me.chkViewAll.Size = New System.Drawing.Size(364, 23)
        Me.chkViewAll.TabIndex = 233
        Me.chkViewAll.Text = "Hiển thị tất cả thí sinh ( kể cả SV không đóng túi)"
        Me.chkViewAll.UseVisualStyleBackColor = True
        Me.chkViewAll.Visible = False
        '
        'grcDanhSachThi
        '
        Me.grcDanhSachThi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachThi.Location = New System.Drawing.Point(528, 105)
        Me.grcDanhSachThi.MainView = Me.grvDanhSachThi
        Me.grcDanhSachThi.Name = "grcDanhSachThi"
        Me.grcDanhSachThi.Size = New System.Drawing.Size(859, 228)
        Me.grcDanhSachThi.TabIndex = 234
        Me.grcDanhSachThi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachThi})
        '
        'grvDanhSachThi
        '
        Me.grvDanhSachThi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.GridColumn1, Me.GridColumn5, Me.GridColumn6, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14})
        Me.grvDanhSachThi.GridControl = Me.grcDanhSachThi
        Me.grvDanhSachThi.Name = "grvDanhSachThi"
        Me.grvDanhSachThi.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.[Default]
        Me.grvDanhSachThi.OptionsSelection.MultiSelect = True
        Me.grvDanhSachThi.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachThi.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachThi.OptionsView.ShowViewCaption = True
        Me.grvDanhSachThi.ViewCaption = "DANH SÁCH THÍ SINH CHƯA ĐÓNG TÚI"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 50
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Mã hồ sơ"
        Me.GridColumn1.FieldName = "Ma_ho_so"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 79
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Họ tên"
        Me.GridColumn5.FieldName = "Ho_ten"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 145
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Ngày sinh"
        Me.GridColumn6.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn6.FieldName = "Ngay_sinh"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.ReadOnly = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 76
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Ngành tuyển sinh"
        Me.GridColumn8.FieldName = "Chuyen_nganh"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 4
        Me.GridColumn8.Width = 112
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Phòng thi số"
        Me.GridColumn9.FieldName = "Ten_phong_thi"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 5
        Me.GridColumn9.Width = 81
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Số báo danh"
        Me.GridColumn10.FieldName = "So_bao_danh"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 6
        Me.GridColumn10.Width = 81
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Số phách"
        Me.GridColumn11.FieldName = "So_phach"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 7
        Me.GridColumn11.Width = 93
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Không đóng túi"
        Me.GridColumn12.FieldName = "Not_dong_tui"
        Me.GridColumn12.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 8
        Me.GridColumn12.Width = 93
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Miễn thi"
        Me.GridColumn13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn13.FieldName = "isMienThiNN"
        Me.GridColumn13.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 9
        Me.GridColumn13.Width = 81
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ghi chú"
        Me.GridColumn14.FieldName = "Ghi_chu_thi"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 10
        Me.GridColumn14.Width = 100
        '
        'cmdAdd_Tui
        '
        Me.cmdAdd_Tui.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd_Tui.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd_Tui.Appearance.Options.UseFont = True
        Me.cmdAdd_Tui.Image = My.Resources.Resources.Save
        Me.cmdAdd_Tui.ImageIndex = 7
        Me.cmdAdd_Tui.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAdd_Tui.Location = New System.Drawing.Point(594, 601)
        Me.cmdAdd_Tui.Name = "cmdAdd_Tui"
        Me.cmdAdd_Tui.Size = New System.Drawing.Size(137, 23)
        Me.cmdAdd_Tui.TabIndex = 198
        Me.cmdAdd_Tui.Text = "Đóng túi thủ công"
        '
        'txtGia_tri_so_phach_sua
        '
        Me.txtGia_tri_so_phach_sua.Location = New System.Drawing.Point(782, 203)
        Me.txtGia_tri_so_phach_sua.MaxLength = 2
        Me.txtGia_tri_so_phach_sua.Name = "txtGia_tri_so_phach_sua"
        Me.txtGia_tri_so_phach_sua.Size = New System.Drawing.Size(50, 26)
        Me.txtGia_tri_so_phach_sua.TabIndex = 236
        Me.txtGia_tri_so_phach_sua.Text = "5"
        Me.txtGia_tri_so_phach_sua.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGia_tri_so_phach_sua.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(579, 206)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(197, 24)
        Me.Label2.TabIndex = 235
        Me.Label2.Text = "Giá trị phách cần chỉnh sửa:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Visible = False
        '
        'cmdAdd_So_phach_sua
        '
        Me.cmdAdd_So_phach_sua.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd_So_phach_sua.Appearance.Options.UseFont = True
        Me.cmdAdd_So_phach_sua.Image = My.Resources.Resources.Save
        Me.cmdAdd_So_phach_sua.ImageIndex = 7
        Me.cmdAdd_So_phach_sua.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAdd_So_phach_sua.Location = New System.Drawing.Point(877, 206)
        Me.cmdAdd_So_phach_sua.Name = "cmdAdd_So_phach_sua"
        Me.cmdAdd_So_phach_sua.Size = New System.Drawing.Size(184, 23)
        Me.cmdAdd_So_phach_sua.TabIndex = 237
        Me.cmdAdd_So_phach_sua.Text = "Cập nhật số phách sửa"
        Me.cmdAdd_So_phach_sua.Visible = False
        '
        'cmdAdd_Tui_so_sua
        '
        Me.cmdAdd_Tui_so_sua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd_Tui_so_sua.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd_Tui_so_sua.Appearance.Options.UseFont = True
        Me.cmdAdd_Tui_so_sua.Image = My.Resources.Resources.Save
        Me.cmdAdd_Tui_so_sua.ImageIndex = 7
        Me.cmdAdd_Tui_so_sua.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAdd_Tui_so_sua.Location = New System.Drawing.Point(1083, 652)
        Me.cmdAdd_Tui_so_sua.Name = "cmdAdd_Tui_so_sua"
        Me.cmdAdd_Tui_so_sua.Size = New System.Drawing.Size(190, 23)
        Me.cmdAdd_Tui_so_sua.TabIndex = 238
        Me.cmdAdd_Tui_so_sua.Text = "Cập nhật TT Túi thi"
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(553, 76)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(107, 23)
        Me.chkAll.TabIndex = 239
        Me.chkAll.Text = "Chọn tất cả"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'cmdAdd_tui_chon
        '
        Me.cmdAdd_tui_chon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd_tui_chon.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd_tui_chon.Appearance.Options.UseFont = True
        Me.cmdAdd_tui_chon.Image = My.Resources.Resources.Save
        Me.cmdAdd_tui_chon.ImageIndex = 7
        Me.cmdAdd_tui_chon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAdd_tui_chon.Location = New System.Drawing.Point(337, 601)
        Me.cmdAdd_tui_chon.Name = "cmdAdd_tui_chon"
        Me.cmdAdd_tui_chon.Size = New System.Drawing.Size(177, 23)
        Me.cmdAdd_tui_chon.TabIndex = 240
        Me.cmdAdd_tui_chon.Text = "Đóng túi chọn thí sinh"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(569, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 24)
        Me.Label4.TabIndex = 225
        Me.Label4.Text = "Từ túi số:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTu_tui
        '
        Me.txtTu_tui.Location = New System.Drawing.Point(660, 10)
        Me.txtTu_tui.MaxLength = 4
        Me.txtTu_tui.Name = "txtTu_tui"
        Me.txtTu_tui.Size = New System.Drawing.Size(45, 26)
        Me.txtTu_tui.TabIndex = 226
        Me.txtTu_tui.Text = "1"
        Me.txtTu_tui.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkPrint_Sua
        '
        Me.chkPrint_Sua.AutoSize = True
        Me.chkPrint_Sua.Location = New System.Drawing.Point(740, 208)
        Me.chkPrint_Sua.Name = "chkPrint_Sua"
        Me.chkPrint_Sua.Size = New System.Drawing.Size(131, 23)
        Me.chkPrint_Sua.TabIndex = 241
        Me.chkPrint_Sua.Text = "In theo túi sửa "
        Me.chkPrint_Sua.UseVisualStyleBackColor = True
        Me.chkPrint_Sua.Visible = False
        '
        'chkChonTui_All
        '
        Me.chkChonTui_All.AutoSize = True
        Me.chkChonTui_All.Location = New System.Drawing.Point(296, 74)
        Me.chkChonTui_All.Name = "chkChonTui_All"
        Me.chkChonTui_All.Size = New System.Drawing.Size(107, 23)
        Me.chkChonTui_All.TabIndex = 242
        Me.chkChonTui_All.Text = "Chọn tất cả"
        Me.chkChonTui_All.UseVisualStyleBackColor = True
        '
        'cmdDel_tui
        '
        Me.cmdDel_tui.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDel_tui.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDel_tui.Appearance.Options.UseFont = True
        Me.cmdDel_tui.Image = My.Resources.Resources.Delete
        Me.cmdDel_tui.ImageIndex = 7
        Me.cmdDel_tui.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDel_tui.Location = New System.Drawing.Point(951, 652)
        Me.cmdDel_tui.Name = "cmdDel_tui"
        Me.cmdDel_tui.Size = New System.Drawing.Size(122, 23)
        Me.cmdDel_tui.TabIndex = 243
        Me.cmdDel_tui.Text = "Xóa túi chọn"
        '
        'chkPrint_PhachSua
        '
        Me.chkPrint_PhachSua.AutoSize = True
        Me.chkPrint_PhachSua.Location = New System.Drawing.Point(889, 208)
        Me.chkPrint_PhachSua.Name = "chkPrint_PhachSua"
        Me.chkPrint_PhachSua.Size = New System.Drawing.Size(172, 23)
        Me.chkPrint_PhachSua.TabIndex = 244
        Me.chkPrint_PhachSua.Text = "In theo số phách sửa "
        Me.chkPrint_PhachSua.UseVisualStyleBackColor = True
        Me.chkPrint_PhachSua.Visible = False
        '
        'cmdDel_SoPhachSua
        '
        Me.cmdDel_SoPhachSua.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDel_SoPhachSua.Appearance.Options.UseFont = True
        Me.cmdDel_SoPhachSua.Image = My.Resources.Resources.Delete
        Me.cmdDel_SoPhachSua.ImageIndex = 7
        Me.cmdDel_SoPhachSua.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDel_SoPhachSua.Location = New System.Drawing.Point(1061, 206)
        Me.cmdDel_SoPhachSua.Name = "cmdDel_SoPhachSua"
        Me.cmdDel_SoPhachSua.Size = New System.Drawing.Size(133, 23)
        Me.cmdDel_SoPhachSua.TabIndex = 245
        Me.cmdDel_SoPhachSua.Text = "Xóa số phách sửa"
        Me.cmdDel_SoPhachSua.Visible = False
        '
        'txtTieu_de_ten_truong
        '
        Me.txtTieu_de_ten_truong.Location = New System.Drawing.Point(666, 42)
        Me.txtTieu_de_ten_truong.MaxLength = 1000
        Me.txtTieu_de_ten_truong.Name = "txtTieu_de_ten_truong"
        Me.txtTieu_de_ten_truong.Size = New System.Drawing.Size(513, 26)
        Me.txtTieu_de_ten_truong.TabIndex = 249
        Me.txtTieu_de_ten_truong.Text = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
        Me.txtTieu_de_ten_truong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTieu_de_ten_bo
        '
        Me.txtTieu_de_ten_bo.Location = New System.Drawing.Point(289, 42)
        Me.txtTieu_de_ten_bo.MaxLength = 1000
        Me.txtTieu_de_ten_bo.Name = "txtTieu_de_ten_bo"
        Me.txtTieu_de_ten_bo.Size = New System.Drawing.Size(371, 26)
        Me.txtTieu_de_ten_bo.TabIndex = 248
        Me.txtTieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC MẪU"
        Me.txtTieu_de_ten_bo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdDelete_TS
        '
        Me.cmdDelete_TS.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete_TS.Appearance.Options.UseFont = True
        Me.cmdDelete_TS.Image = My.Resources.Resources.Delete
        Me.cmdDelete_TS.ImageIndex = 7
        Me.cmdDelete_TS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDelete_TS.Location = New System.Drawing.Point(1185, 42)
        Me.cmdDelete_TS.Name = "cmdDelete_TS"
        Me.cmdDelete_TS.Size = New System.Drawing.Size(177, 28)
        Me.cmdDelete_TS.TabIndex = 250
        Me.cmdDelete_TS.Text = "Xóa thí sinh trong túi thi"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Image = My.Resources.Resources.Excel
        Me.SimpleButton1.ImageIndex = 0
        Me.SimpleButton1.Location = New System.Drawing.Point(1231, 75)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(131, 22)
        Me.SimpleButton1.TabIndex = 251
        Me.SimpleButton1.Text = "Xuất Excel KT"
        '
        'grcNganhDuThi
        '
        Me.grcNganhDuThi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grcNganhDuThi.Location = New System.Drawing.Point(6, 278)
        Me.grcNganhDuThi.MainView = Me.grvNganhDuThi
        Me.grcNganhDuThi.Name = "grcNganhDuThi"
        Me.grcNganhDuThi.Size = New System.Drawing.Size(255, 418)
        Me.grcNganhDuThi.TabIndex = 253
        Me.grcNganhDuThi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvNganhDuThi})
        '
        'grvNganhDuThi
        '
        Me.grvNganhDuThi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChonNganh, Me.colChuyen_nganh, Me.colID_chuyen_nganh})
        Me.grvNganhDuThi.GridControl = Me.grcNganhDuThi
        Me.grvNganhDuThi.Name = "grvNganhDuThi"
        Me.grvNganhDuThi.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.[Default]
        Me.grvNganhDuThi.OptionsSelection.MultiSelect = True
        Me.grvNganhDuThi.OptionsView.ShowAutoFilterRow = True
        Me.grvNganhDuThi.OptionsView.ShowGroupPanel = False
        Me.grvNganhDuThi.OptionsView.ShowViewCaption = True
        Me.grvNganhDuThi.ViewCaption = "DANH SÁCH NGÀNH DỰ THI"
        '
        'colChonNganh
        '
        Me.colChonNganh.Caption = "Chọn"
        Me.colChonNganh.FieldName = "Chon"
        Me.colChonNganh.Name = "colChonNganh"
        Me.colChonNganh.Visible = True
        Me.colChonNganh.VisibleIndex = 0
        Me.colChonNganh.Width = 45
        '
        'colChuyen_nganh
        '
        Me.colChuyen_nganh.Caption = "Ngành dự thi"
        Me.colChuyen_nganh.FieldName = "Chuyen_nganh"
        Me.colChuyen_nganh.Name = "colChuyen_nganh"
        Me.colChuyen_nganh.Visible = True
        Me.colChuyen_nganh.VisibleIndex = 1
        Me.colChuyen_nganh.Width = 191
        '
        'colID_chuyen_nganh
        '
        Me.colID_chuyen_nganh.Caption = "ID_chuyen_nganh"
        Me.colID_chuyen_nganh.FieldName = "ID_chuyen_nganh"
        Me.colID_chuyen_nganh.Name = "colID_chuyen_nganh"
        '
        'chkRondom_SP
        '
        Me.chkRondom_SP.AutoSize = True
        Me.chkRondom_SP.Checked = True
        Me.chkRondom_SP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRondom_SP.Location = New System.Drawing.Point(675, 76)
        Me.chkRondom_SP.Name = "chkRondom_SP"
        Me.chkRondom_SP.Size = New System.Drawing.Size(269, 23)
        Me.chkRondom_SP.TabIndex = 239
        Me.chkRondom_SP.Text = "Cắt mỗi bài thi mỗi túi khi đóng túi"
        Me.chkRondom_SP.UseVisualStyleBackColor = True
        '
        'chkView_NotDongTui
        '
        Me.chkView_NotDongTui.AutoSize = True
        Me.chkView_NotDongTui.Location = New System.Drawing.Point(980, 75)
        Me.chkView_NotDongTui.Name = "chkView_NotDongTui"
        Me.chkView_NotDongTui.Size = New System.Drawing.Size(245, 23)
        Me.chkView_NotDongTui.TabIndex = 254
        Me.chkView_NotDongTui.Text = "Hiển thị thí sinh không đóng túi"
        Me.chkView_NotDongTui.UseVisualStyleBackColor = True
        Me.chkView_NotDongTui.Visible = False
        '
        'frmTS_ToChucThiTheoMonThi_DongTui_ThuCong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1391, 708)
        Me.Controls.Add(Me.chkView_NotDongTui)
        Me.Controls.Add(Me.grcNganhDuThi)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.cmdDelete_TS)
        Me.Controls.Add(Me.txtTieu_de_ten_truong)
        Me.Controls.Add(Me.txtTieu_de_ten_bo)
        Me.Controls.Add(Me.cmdDel_tui)
        Me.Controls.Add(Me.chkChonTui_All)
        Me.Controls.Add(Me.chkRondom_SP)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.cmdAdd_Tui_so_sua)
        Me.Controls.Add(Me.grcDanhSachThi)
        Me.Controls.Add(Me.chkViewAll)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdLock)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.txtTu_tui)
        Me.Controls.Add(Me.txtSophach_tu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSo_sv_cat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSo_sinhvien_Max)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTien_to)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.grcDanhSachTuiThi)
        Me.Controls.Add(Me.grcDanhSachThiChon)
        Me.Controls.Add(Me.cmbID_mon)
        Me.Controls.Add(Me.cmdSave_Not_tui)
        Me.Controls.Add(Me.cmdAdd_Tui)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdPrint_BB_Cham_V2)
        Me.Controls.Add(Me.cmdPrint_BB_Cham)
        Me.Controls.Add(Me.cmdPrint_DonTui)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdDelete_Tui)
        Me.Controls.Add(Me.TreeView_TuyenSinh1)
        Me.Controls.Add(Me.cmdPrint_DonTuiA3)
        Me.Controls.Add(Me.cmdPrintA3)
        Me.Controls.Add(Me.cmdAdd_tui_chon)
        Me.Controls.Add(Me.cmdDel_SoPhachSua)
        Me.Controls.Add(Me.cmdAdd_So_phach_sua)
        Me.Controls.Add(Me.txtGia_tri_so_phach_sua)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkPrint_PhachSua)
        Me.Controls.Add(Me.chkPrint_Sua)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTS_ToChucThiTheoMonThi_DongTui_ThuCong"
        Me.Text = "TỔ CHỨC THI MÔN THI"
        CType(Me.grcDanhSachTuiThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachTuiThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcNganhDuThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvNganhDuThi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
