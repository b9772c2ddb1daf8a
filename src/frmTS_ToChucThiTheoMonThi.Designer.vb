Partial Class frmTS_ToChucThiTheoMonThi
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()


        Me.components = New System.ComponentModel.Container()
        Me.TreeView_TuyenSinh1 = New Admission_TuyenSinh.TreeView_TuyenSinh()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpNgay_thi = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtThoi_gian = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkRemove_KDK = New System.Windows.Forms.CheckBox()
        Me.chkRemove_MT = New System.Windows.Forms.CheckBox()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd_TS = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbID_mon = New System.Windows.Forms.ComboBox()
        Me.grcDanhSachPhongThi = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachPhongThi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_phong_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_thi_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Dia_diem_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_giam_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mID_Phong_Thi = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.grcDanhSachThiChon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachThiChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_phong_thi1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_bao_danh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCMND = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNhom_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMien_NN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbHinh_thuc_thi = New System.Windows.Forms.ComboBox()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_DT_Anh = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_TheDT = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_All = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintPhongThi = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintThu_All = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_GiayBaoDT = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExport = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_LenAnh = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpNgay_du_thi = New System.Windows.Forms.DateTimePicker()
        Me.cmdPrint_GDT_HoSo = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_TheDT_Nhieu = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_TheDT_NhieuP = New DevExpress.XtraEditors.SimpleButton()
        Me.chkPrint_TenMon = New System.Windows.Forms.CheckBox()
        Me.cmdUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCum_thi = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNgay_du_thi = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDia_diem_thi = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTieu_de_ten_bo = New System.Windows.Forms.TextBox()
        Me.txtTieu_de_ten_truong = New System.Windows.Forms.TextBox()
        Me.chkTachNganh = New System.Windows.Forms.CheckBox()
        Me.cmdSave_MT = New DevExpress.XtraEditors.SimpleButton()
        Me.chkChonPhong = New System.Windows.Forms.CheckBox()
        Me.cmdPrint_All1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_All3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_All4_Ky = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_ThuBai_TachNganh = New DevExpress.XtraEditors.SimpleButton()
        Me.txtThoi_gian_thi_mon1 = New System.Windows.Forms.Label()
        Me.txtThoi_gian_thi_mon = New System.Windows.Forms.TextBox()
        Me.cmdPrintSua_All = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSeting_CKS = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.chkInGB_TheoMHS = New System.Windows.Forms.CheckBox()
        Me.cmdCapNhatDSThi = New DevExpress.XtraEditors.SimpleButton()
        Me.DropDownButton1 = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdTheDuThiN = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTheDuThiT = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTheDuThiM = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTheDuThiMN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmdPrint_BD = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DBC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrintAll = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BDTL_TheoKy = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BDTL_TheoKyH10 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BGDH4 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BGTH4_Ky = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BD_TheoKy = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint1_Torsatra = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrintAll_Torsatra = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_TC3Nam = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_TCnNam = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BD_VUTM = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BD_VUTM_TT = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BD_VUTMTT = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.grcDanhSachPhongThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachPhongThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mID_Phong_Thi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeView_TuyenSinh1
        '
        Me.TreeView_TuyenSinh1.dt_tuyensinh = Nothing
        Me.TreeView_TuyenSinh1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.TreeView_TuyenSinh1.Location = New System.Drawing.Point(2, 3)
        Me.TreeView_TuyenSinh1.Name = "TreeView_TuyenSinh1"
        Me.TreeView_TuyenSinh1.Size = New System.Drawing.Size(249, 532)
        Me.TreeView_TuyenSinh1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(239, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 24)
        Me.Label5.TabIndex = 175
        Me.Label5.Text = "Môn thi:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_thi
        '
        Me.dtpNgay_thi.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_thi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_thi.Location = New System.Drawing.Point(704, 7)
        Me.dtpNgay_thi.Name = "dtpNgay_thi"
        Me.dtpNgay_thi.Size = New System.Drawing.Size(137, 26)
        Me.dtpNgay_thi.TabIndex = 182
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label4.Location = New System.Drawing.Point(619, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 24)
        Me.Label4.TabIndex = 181
        Me.Label4.Text = "Ngày thi:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(854, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 24)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "Thời gian thi:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThoi_gian
        '
        Me.txtThoi_gian.Location = New System.Drawing.Point(979, 8)
        Me.txtThoi_gian.MaxLength = 3
        Me.txtThoi_gian.Name = "txtThoi_gian"
        Me.txtThoi_gian.Size = New System.Drawing.Size(42, 26)
        Me.txtThoi_gian.TabIndex = 184
        Me.txtThoi_gian.Text = "90"
        Me.txtThoi_gian.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label6.Location = New System.Drawing.Point(1036, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 24)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "(phút)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(1100, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(117, 24)
        Me.Label10.TabIndex = 194
        Me.Label10.Text = "Hình thức thi:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRemove_KDK
        '
        Me.chkRemove_KDK.AutoSize = True
        Me.chkRemove_KDK.Location = New System.Drawing.Point(647, 129)
        Me.chkRemove_KDK.Name = "chkRemove_KDK"
        Me.chkRemove_KDK.Size = New System.Drawing.Size(259, 23)
        Me.chkRemove_KDK.TabIndex = 202
        Me.chkRemove_KDK.Text = "Loại sinh viên không đủ điều kiện"
        Me.chkRemove_KDK.UseVisualStyleBackColor = True
        Me.chkRemove_KDK.Visible = False
        '
        'chkRemove_MT
        '
        Me.chkRemove_MT.AutoSize = True
        Me.chkRemove_MT.Location = New System.Drawing.Point(801, 141)
        Me.chkRemove_MT.Name = "chkRemove_MT"
        Me.chkRemove_MT.Size = New System.Drawing.Size(186, 23)
        Me.chkRemove_MT.TabIndex = 202
        Me.chkRemove_MT.Text = "Loại sinh viên miễn thi"
        Me.chkRemove_MT.UseVisualStyleBackColor = True
        Me.chkRemove_MT.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Appearance.Options.UseFont = True
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.ImageIndex = 7
        Me.cmdSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSave.Location = New System.Drawing.Point(364, 518)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(175, 27)
        Me.cmdSave.TabIndex = 198
        Me.cmdSave.Text = "Lưu tổ chức thi"
        '
        'cmdAdd_TS
        '
        Me.cmdAdd_TS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd_TS.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd_TS.Appearance.Options.UseFont = True
        Me.cmdAdd_TS.Image = My.Resources.Resources.Add
        Me.cmdAdd_TS.ImageIndex = 7
        Me.cmdAdd_TS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAdd_TS.Location = New System.Drawing.Point(546, 518)
        Me.cmdAdd_TS.Name = "cmdAdd_TS"
        Me.cmdAdd_TS.Size = New System.Drawing.Size(221, 27)
        Me.cmdAdd_TS.TabIndex = 173
        Me.cmdAdd_TS.Text = "Lấy DS phòng thi và thí sinh"
        '
        'cmbID_mon
        '
        Me.cmbID_mon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_mon.FormattingEnabled = True
        Me.cmbID_mon.Location = New System.Drawing.Point(320, 7)
        Me.cmbID_mon.Name = "cmbID_mon"
        Me.cmbID_mon.Size = New System.Drawing.Size(293, 27)
        Me.cmbID_mon.TabIndex = 203
        '
        'grcDanhSachPhongThi
        '
        Me.grcDanhSachPhongThi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachPhongThi.Location = New System.Drawing.Point(257, 156)
        Me.grcDanhSachPhongThi.MainView = Me.grvDanhSachPhongThi
        Me.grcDanhSachPhongThi.Name = "grcDanhSachPhongThi"
        Me.grcDanhSachPhongThi.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.mID_Phong_Thi})
        Me.grcDanhSachPhongThi.Size = New System.Drawing.Size(293, 356)
        Me.grcDanhSachPhongThi.TabIndex = 205
        Me.grcDanhSachPhongThi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachPhongThi})
        '
        'grvDanhSachPhongThi
        '
        Me.grvDanhSachPhongThi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colTen_phong_thi, Me.colSo_thi_sinh, Me.Dia_diem_thi, Me.colSo_giam_thi})
        Me.grvDanhSachPhongThi.GridControl = Me.grcDanhSachPhongThi
        Me.grvDanhSachPhongThi.Name = "grvDanhSachPhongThi"
        Me.grvDanhSachPhongThi.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvDanhSachPhongThi.OptionsSelection.MultiSelect = True
        Me.grvDanhSachPhongThi.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachPhongThi.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachPhongThi.OptionsView.ShowViewCaption = True
        Me.grvDanhSachPhongThi.ViewCaption = "DANH SÁCH PHÒNG THI CỦA MÔN THI"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 63
        '
        'colTen_phong_thi
        '
        Me.colTen_phong_thi.Caption = "Phòng thi"
        Me.colTen_phong_thi.FieldName = "Ten_phong_thi"
        Me.colTen_phong_thi.Name = "colTen_phong_thi"
        Me.colTen_phong_thi.OptionsColumn.ReadOnly = True
        Me.colTen_phong_thi.Visible = True
        Me.colTen_phong_thi.VisibleIndex = 1
        Me.colTen_phong_thi.Width = 91
        '
        'colSo_thi_sinh
        '
        Me.colSo_thi_sinh.Caption = "Số TS"
        Me.colSo_thi_sinh.FieldName = "So_thi_sinh"
        Me.colSo_thi_sinh.Name = "colSo_thi_sinh"
        Me.colSo_thi_sinh.Visible = True
        Me.colSo_thi_sinh.VisibleIndex = 2
        Me.colSo_thi_sinh.Width = 62
        '
        'Dia_diem_thi
        '
        Me.Dia_diem_thi.Caption = "Địa điểm thi"
        Me.Dia_diem_thi.FieldName = "Dia_diem_thi"
        Me.Dia_diem_thi.Name = "Dia_diem_thi"
        Me.Dia_diem_thi.Visible = True
        Me.Dia_diem_thi.VisibleIndex = 3
        Me.Dia_diem_thi.Width = 119
        '
        'colSo_giam_thi
        '
        Me.colSo_giam_thi.Caption = "Số giám thị"
        Me.colSo_giam_thi.FieldName = "So_giam_thi"
        Me.colSo_giam_thi.Name = "colSo_giam_thi"
        Me.colSo_giam_thi.OptionsColumn.ReadOnly = True
        Me.colSo_giam_thi.Width = 62
        '
        'mID_Phong_Thi
        '
        Me.mID_Phong_Thi.AutoHeight = False
        Me.mID_Phong_Thi.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.mID_Phong_Thi.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID_phong", "ID_phong"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_phong", "Địa điểm")})
        Me.mID_Phong_Thi.Name = "mID_Phong_Thi"
        '
        'grcDanhSachThiChon
        '
        Me.grcDanhSachThiChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachThiChon.Location = New System.Drawing.Point(556, 126)
        Me.grcDanhSachThiChon.MainView = Me.grvDanhSachThiChon
        Me.grcDanhSachThiChon.Name = "grcDanhSachThiChon"
        Me.grcDanhSachThiChon.Size = New System.Drawing.Size(867, 386)
        Me.grcDanhSachThiChon.TabIndex = 204
        Me.grcDanhSachThiChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachThiChon})
        '
        'grvDanhSachThiChon
        '
        Me.grvDanhSachThiChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn7, Me.colTen_phong_thi1, Me.colSo_bao_danh, Me.colCMND, Me.colNhom_thi, Me.colMien_NN})
        Me.grvDanhSachThiChon.GridControl = Me.grcDanhSachThiChon
        Me.grvDanhSachThiChon.Name = "grvDanhSachThiChon"
        Me.grvDanhSachThiChon.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvDanhSachThiChon.OptionsSelection.MultiSelect = True
        Me.grvDanhSachThiChon.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachThiChon.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachThiChon.OptionsView.ShowViewCaption = True
        Me.grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH THAM GIA DỰ THI"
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
        'colCMND
        '
        Me.colCMND.Caption = "Số CMND"
        Me.colCMND.FieldName = "CMND"
        Me.colCMND.Name = "colCMND"
        Me.colCMND.Visible = True
        Me.colCMND.VisibleIndex = 6
        '
        'colNhom_thi
        '
        Me.colNhom_thi.Caption = "Nhóm thi"
        Me.colNhom_thi.FieldName = "Nhom_thi"
        Me.colNhom_thi.Name = "colNhom_thi"
        Me.colNhom_thi.OptionsColumn.AllowEdit = False
        Me.colNhom_thi.Visible = True
        Me.colNhom_thi.VisibleIndex = 7
        '
        'colMien_NN
        '
        Me.colMien_NN.Caption = "Miễn NN"
        Me.colMien_NN.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colMien_NN.FieldName = "isMienThiNN"
        Me.colMien_NN.Name = "colMien_NN"
        Me.colMien_NN.Visible = True
        Me.colMien_NN.VisibleIndex = 8
        '
        'cmbHinh_thuc_thi
        '
        Me.cmbHinh_thuc_thi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHinh_thuc_thi.FormattingEnabled = True
        Me.cmbHinh_thuc_thi.Location = New System.Drawing.Point(1223, 7)
        Me.cmbHinh_thuc_thi.Name = "cmbHinh_thuc_thi"
        Me.cmbHinh_thuc_thi.Size = New System.Drawing.Size(158, 27)
        Me.cmbHinh_thuc_thi.TabIndex = 203
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(1540, 554)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(71, 23)
        Me.cmdClose.TabIndex = 229
        Me.cmdClose.Text = "Thoát"
        '
        'cmdPrint_DT_Anh
        '
        Me.cmdPrint_DT_Anh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_DT_Anh.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_DT_Anh.Appearance.Options.UseFont = True
        Me.cmdPrint_DT_Anh.Image = My.Resources.Resources.Print
        Me.cmdPrint_DT_Anh.ImageIndex = 7
        Me.cmdPrint_DT_Anh.Location = New System.Drawing.Point(1240, 548)
        Me.cmdPrint_DT_Anh.Name = "cmdPrint_DT_Anh"
        Me.cmdPrint_DT_Anh.Size = New System.Drawing.Size(182, 27)
        Me.cmdPrint_DT_Anh.TabIndex = 230
        Me.cmdPrint_DT_Anh.Text = "In phiếu dự thi Ảnh"
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Appearance.Options.UseFont = True
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageIndex = 7
        Me.cmdPrint.Location = New System.Drawing.Point(706, 299)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(277, 27)
        Me.cmdPrint.TabIndex = 231
        Me.cmdPrint.Text = "In danh sách thu bài theo phòng"
        Me.cmdPrint.Visible = False
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.Appearance.Options.UseFont = True
        Me.cmdRemove.Image = My.Resources.Resources.Delete
        Me.cmdRemove.ImageIndex = 7
        Me.cmdRemove.Location = New System.Drawing.Point(773, 518)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(119, 27)
        Me.cmdRemove.TabIndex = 232
        Me.cmdRemove.Text = "Xóa môn thi"
        '
        'cmdPrint_TheDT
        '
        Me.cmdPrint_TheDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_TheDT.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_TheDT.Appearance.Options.UseFont = True
        Me.cmdPrint_TheDT.Image = My.Resources.Resources.Print
        Me.cmdPrint_TheDT.ImageIndex = 7
        Me.cmdPrint_TheDT.Location = New System.Drawing.Point(1259, 463)
        Me.cmdPrint_TheDT.Name = "cmdPrint_TheDT"
        Me.cmdPrint_TheDT.Size = New System.Drawing.Size(152, 27)
        Me.cmdPrint_TheDT.TabIndex = 230
        Me.cmdPrint_TheDT.Text = "In thẻ dự thi"
        '
        'cmdPrint_All
        '
        Me.cmdPrint_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_All.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_All.Appearance.Options.UseFont = True
        Me.cmdPrint_All.Image = My.Resources.Resources.Print
        Me.cmdPrint_All.ImageIndex = 7
        Me.cmdPrint_All.Location = New System.Drawing.Point(824, 345)
        Me.cmdPrint_All.Name = "cmdPrint_All"
        Me.cmdPrint_All.Size = New System.Drawing.Size(273, 27)
        Me.cmdPrint_All.TabIndex = 231
        Me.cmdPrint_All.Text = "In danh sách thu bài (Nhiều phòng)"
        '
        'cmdPrintPhongThi
        '
        Me.cmdPrintPhongThi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintPhongThi.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintPhongThi.Appearance.Options.UseFont = True
        Me.cmdPrintPhongThi.Image = My.Resources.Resources.Print
        Me.cmdPrintPhongThi.ImageIndex = 7
        Me.cmdPrintPhongThi.Location = New System.Drawing.Point(365, 548)
        Me.cmdPrintPhongThi.Name = "cmdPrintPhongThi"
        Me.cmdPrintPhongThi.Size = New System.Drawing.Size(175, 27)
        Me.cmdPrintPhongThi.TabIndex = 231
        Me.cmdPrintPhongThi.Text = "In danh sách phòng thi"
        '
        'cmdPrintThu_All
        '
        Me.cmdPrintThu_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintThu_All.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintThu_All.Appearance.Options.UseFont = True
        Me.cmdPrintThu_All.Image = My.Resources.Resources.Print
        Me.cmdPrintThu_All.ImageIndex = 7
        Me.cmdPrintThu_All.Location = New System.Drawing.Point(546, 548)
        Me.cmdPrintThu_All.Name = "cmdPrintThu_All"
        Me.cmdPrintThu_All.Size = New System.Drawing.Size(175, 27)
        Me.cmdPrintThu_All.TabIndex = 231
        Me.cmdPrintThu_All.Text = "In danh sách thu bài"
        '
        'cmdPrint_GiayBaoDT
        '
        Me.cmdPrint_GiayBaoDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_GiayBaoDT.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_GiayBaoDT.Appearance.Options.UseFont = True
        Me.cmdPrint_GiayBaoDT.Image = My.Resources.Resources.Print
        Me.cmdPrint_GiayBaoDT.ImageIndex = 7
        Me.cmdPrint_GiayBaoDT.Location = New System.Drawing.Point(908, 548)
        Me.cmdPrint_GiayBaoDT.Name = "cmdPrint_GiayBaoDT"
        Me.cmdPrint_GiayBaoDT.Size = New System.Drawing.Size(168, 27)
        Me.cmdPrint_GiayBaoDT.TabIndex = 233
        Me.cmdPrint_GiayBaoDT.Text = "In giấy báo dự thi"
        '
        'cmdExport
        '
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Appearance.Options.UseFont = True
        Me.cmdExport.Image = My.Resources.Resources.Excel
        Me.cmdExport.ImageIndex = 0
        Me.cmdExport.Location = New System.Drawing.Point(1085, 518)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(136, 27)
        Me.cmdExport.TabIndex = 234
        Me.cmdExport.Text = "Xuất Excel"
        '
        'cmdPrint_LenAnh
        '
        Me.cmdPrint_LenAnh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_LenAnh.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_LenAnh.Appearance.Options.UseFont = True
        Me.cmdPrint_LenAnh.Image = My.Resources.Resources.Print
        Me.cmdPrint_LenAnh.ImageIndex = 7
        Me.cmdPrint_LenAnh.Location = New System.Drawing.Point(706, 271)
        Me.cmdPrint_LenAnh.Name = "cmdPrint_LenAnh"
        Me.cmdPrint_LenAnh.Size = New System.Drawing.Size(277, 27)
        Me.cmdPrint_LenAnh.TabIndex = 235
        Me.cmdPrint_LenAnh.Text = "In danh sách lên ảnh (Nhiều phòng)"
        Me.cmdPrint_LenAnh.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(679, 253)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 24)
        Me.Label1.TabIndex = 181
        Me.Label1.Text = "Ngày làm thủ tục dự thi:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
        '
        'dtpNgay_du_thi
        '
        Me.dtpNgay_du_thi.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_du_thi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_du_thi.Location = New System.Drawing.Point(761, 239)
        Me.dtpNgay_du_thi.Name = "dtpNgay_du_thi"
        Me.dtpNgay_du_thi.Size = New System.Drawing.Size(106, 26)
        Me.dtpNgay_du_thi.TabIndex = 182
        Me.dtpNgay_du_thi.Value = New Date(2019, 9, 14, 0, 0, 0, 0)
        '
        'cmdPrint_GDT_HoSo
        '
        Me.cmdPrint_GDT_HoSo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_GDT_HoSo.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_GDT_HoSo.Appearance.Options.UseFont = True
        Me.cmdPrint_GDT_HoSo.Image = My.Resources.Resources.Print
        Me.cmdPrint_GDT_HoSo.ImageIndex = 7
        Me.cmdPrint_GDT_HoSo.Location = New System.Drawing.Point(704, 240)
        Me.cmdPrint_GDT_HoSo.Name = "cmdPrint_GDT_HoSo"
        Me.cmdPrint_GDT_HoSo.Size = New System.Drawing.Size(279, 27)
        Me.cmdPrint_GDT_HoSo.TabIndex = 233
        Me.cmdPrint_GDT_HoSo.Text = "In giấy báo dự thi (Theo Hồ sơ)"
        Me.cmdPrint_GDT_HoSo.Visible = False
        '
        'cmdPrint_TheDT_Nhieu
        '
        Me.cmdPrint_TheDT_Nhieu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_TheDT_Nhieu.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_TheDT_Nhieu.Appearance.Options.UseFont = True
        Me.cmdPrint_TheDT_Nhieu.Image = My.Resources.Resources.Print
        Me.cmdPrint_TheDT_Nhieu.ImageIndex = 7
        Me.cmdPrint_TheDT_Nhieu.Location = New System.Drawing.Point(647, 296)
        Me.cmdPrint_TheDT_Nhieu.Name = "cmdPrint_TheDT_Nhieu"
        Me.cmdPrint_TheDT_Nhieu.Size = New System.Drawing.Size(277, 27)
        Me.cmdPrint_TheDT_Nhieu.TabIndex = 236
        Me.cmdPrint_TheDT_Nhieu.Text = "In thẻ dự thi (Hồ sơ)"
        Me.cmdPrint_TheDT_Nhieu.Visible = False
        '
        'cmdPrint_TheDT_NhieuP
        '
        Me.cmdPrint_TheDT_NhieuP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_TheDT_NhieuP.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_TheDT_NhieuP.Appearance.Options.UseFont = True
        Me.cmdPrint_TheDT_NhieuP.Image = My.Resources.Resources.Print
        Me.cmdPrint_TheDT_NhieuP.ImageIndex = 7
        Me.cmdPrint_TheDT_NhieuP.Location = New System.Drawing.Point(824, 404)
        Me.cmdPrint_TheDT_NhieuP.Name = "cmdPrint_TheDT_NhieuP"
        Me.cmdPrint_TheDT_NhieuP.Size = New System.Drawing.Size(238, 27)
        Me.cmdPrint_TheDT_NhieuP.TabIndex = 237
        Me.cmdPrint_TheDT_NhieuP.Text = "In thẻ dự thi (theo SBD)"
        '
        'chkPrint_TenMon
        '
        Me.chkPrint_TenMon.AutoSize = True
        Me.chkPrint_TenMon.Location = New System.Drawing.Point(628, 99)
        Me.chkPrint_TenMon.Name = "chkPrint_TenMon"
        Me.chkPrint_TenMon.Size = New System.Drawing.Size(234, 23)
        Me.chkPrint_TenMon.TabIndex = 238
        Me.chkPrint_TenMon.Text = "Gán tên môn và ngày thi khi In"
        Me.chkPrint_TenMon.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Appearance.Options.UseFont = True
        Me.cmdUpdate.Image = My.Resources.Resources.Save
        Me.cmdUpdate.ImageIndex = 7
        Me.cmdUpdate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdUpdate.Location = New System.Drawing.Point(1169, 93)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(212, 27)
        Me.cmdUpdate.TabIndex = 239
        Me.cmdUpdate.Text = "Cập nhật thông tin môn thi"
        '
        'txtCum_thi
        '
        Me.txtCum_thi.Location = New System.Drawing.Point(389, 94)
        Me.txtCum_thi.MaxLength = 1000
        Me.txtCum_thi.Name = "txtCum_thi"
        Me.txtCum_thi.Size = New System.Drawing.Size(224, 26)
        Me.txtCum_thi.TabIndex = 241
        Me.txtCum_thi.Text = "Viện Ví Dụ"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(257, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 24)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "Địa điểm dự thi:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNgay_du_thi
        '
        Me.txtNgay_du_thi.Location = New System.Drawing.Point(1155, 41)
        Me.txtNgay_du_thi.MaxLength = 1000
        Me.txtNgay_du_thi.Name = "txtNgay_du_thi"
        Me.txtNgay_du_thi.Size = New System.Drawing.Size(226, 26)
        Me.txtNgay_du_thi.TabIndex = 243
        Me.txtNgay_du_thi.Text = "9h00 ngày 20 tháng 8 năm 2021"
        Me.txtNgay_du_thi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(952, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(173, 22)
        Me.Label7.TabIndex = 242
        Me.Label7.Text = "Thời gian làm thủ tục:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDia_diem_thi
        '
        Me.txtDia_diem_thi.Location = New System.Drawing.Point(706, 68)
        Me.txtDia_diem_thi.MaxLength = 1000
        Me.txtDia_diem_thi.Name = "txtDia_diem_thi"
        Me.txtDia_diem_thi.Size = New System.Drawing.Size(675, 26)
        Me.txtDia_diem_thi.TabIndex = 245
        Me.txtDia_diem_thi.Text = "Số 1 Đường Mẫu, Quận Mẫu"
        Me.txtDia_diem_thi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(616, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 22)
        Me.Label8.TabIndex = 244
        Me.Label8.Text = "Địa chỉ thi:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTieu_de_ten_bo
        '
        Me.txtTieu_de_ten_bo.Location = New System.Drawing.Point(263, 36)
        Me.txtTieu_de_ten_bo.MaxLength = 1000
        Me.txtTieu_de_ten_bo.Name = "txtTieu_de_ten_bo"
        Me.txtTieu_de_ten_bo.Size = New System.Drawing.Size(350, 26)
        Me.txtTieu_de_ten_bo.TabIndex = 246
        Me.txtTieu_de_ten_bo.Text = "VIỆN VÍ DỤ"
        Me.txtTieu_de_ten_bo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTieu_de_ten_truong
        '
        Me.txtTieu_de_ten_truong.Location = New System.Drawing.Point(263, 65)
        Me.txtTieu_de_ten_truong.MaxLength = 1000
        Me.txtTieu_de_ten_truong.Name = "txtTieu_de_ten_truong"
        Me.txtTieu_de_ten_truong.Size = New System.Drawing.Size(350, 26)
        Me.txtTieu_de_ten_truong.TabIndex = 247
        Me.txtTieu_de_ten_truong.Text = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
        Me.txtTieu_de_ten_truong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkTachNganh
        '
        Me.chkTachNganh.AutoSize = True
        Me.chkTachNganh.Location = New System.Drawing.Point(628, 129)
        Me.chkTachNganh.Name = "chkTachNganh"
        Me.chkTachNganh.Size = New System.Drawing.Size(266, 23)
        Me.chkTachNganh.TabIndex = 248
        Me.chkTachNganh.Text = "Tách ngành khi in danh sách thu bài"
        Me.chkTachNganh.UseVisualStyleBackColor = True
        '
        'cmdSave_MT
        '
        Me.cmdSave_MT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave_MT.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave_MT.Appearance.Options.UseFont = True
        Me.cmdSave_MT.Image = My.Resources.Resources.Save
        Me.cmdSave_MT.ImageIndex = 7
        Me.cmdSave_MT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSave_MT.Location = New System.Drawing.Point(898, 518)
        Me.cmdSave_MT.Name = "cmdSave_MT"
        Me.cmdSave_MT.Size = New System.Drawing.Size(181, 27)
        Me.cmdSave_MT.TabIndex = 249
        Me.cmdSave_MT.Text = "Cập nhật miễn thi NN"
        '
        'chkChonPhong
        '
        Me.chkChonPhong.AutoSize = True
        Me.chkChonPhong.Location = New System.Drawing.Point(261, 129)
        Me.chkChonPhong.Name = "chkChonPhong"
        Me.chkChonPhong.Size = New System.Drawing.Size(107, 23)
        Me.chkChonPhong.TabIndex = 250
        Me.chkChonPhong.Text = "Chọn tất cả"
        Me.chkChonPhong.UseVisualStyleBackColor = True
        '
        'cmdPrint_All1
        '
        Me.cmdPrint_All1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_All1.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_All1.Appearance.Options.UseFont = True
        Me.cmdPrint_All1.Image = My.Resources.Resources.Print
        Me.cmdPrint_All1.ImageIndex = 7
        Me.cmdPrint_All1.Location = New System.Drawing.Point(824, 376)
        Me.cmdPrint_All1.Name = "cmdPrint_All1"
        Me.cmdPrint_All1.Size = New System.Drawing.Size(270, 27)
        Me.cmdPrint_All1.TabIndex = 251
        Me.cmdPrint_All1.Text = "In danh sách thi 2(Nhiều phòng)"
        '
        'cmdPrint_All3
        '
        Me.cmdPrint_All3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_All3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_All3.Appearance.Options.UseFont = True
        Me.cmdPrint_All3.Image = My.Resources.Resources.Print
        Me.cmdPrint_All3.ImageIndex = 7
        Me.cmdPrint_All3.Location = New System.Drawing.Point(647, 265)
        Me.cmdPrint_All3.Name = "cmdPrint_All3"
        Me.cmdPrint_All3.Size = New System.Drawing.Size(277, 27)
        Me.cmdPrint_All3.TabIndex = 251
        Me.cmdPrint_All3.Text = "In danh sách thi 3(In gộp DS)"
        '
        'cmdPrint_All4_Ky
        '
        Me.cmdPrint_All4_Ky.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_All4_Ky.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_All4_Ky.Appearance.Options.UseFont = True
        Me.cmdPrint_All4_Ky.Image = My.Resources.Resources.Print
        Me.cmdPrint_All4_Ky.ImageIndex = 7
        Me.cmdPrint_All4_Ky.Location = New System.Drawing.Point(706, 332)
        Me.cmdPrint_All4_Ky.Name = "cmdPrint_All4_Ky"
        Me.cmdPrint_All4_Ky.Size = New System.Drawing.Size(311, 27)
        Me.cmdPrint_All4_Ky.TabIndex = 252
        Me.cmdPrint_All4_Ky.Text = "In danh sách thi 4(In gộp DS - Ký)"
        Me.cmdPrint_All4_Ky.Visible = False
        '
        'cmdPrint_ThuBai_TachNganh
        '
        Me.cmdPrint_ThuBai_TachNganh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_ThuBai_TachNganh.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_ThuBai_TachNganh.Appearance.Options.UseFont = True
        Me.cmdPrint_ThuBai_TachNganh.Image = My.Resources.Resources.Print
        Me.cmdPrint_ThuBai_TachNganh.ImageIndex = 7
        Me.cmdPrint_ThuBai_TachNganh.Location = New System.Drawing.Point(740, 365)
        Me.cmdPrint_ThuBai_TachNganh.Name = "cmdPrint_ThuBai_TachNganh"
        Me.cmdPrint_ThuBai_TachNganh.Size = New System.Drawing.Size(351, 27)
        Me.cmdPrint_ThuBai_TachNganh.TabIndex = 253
        Me.cmdPrint_ThuBai_TachNganh.Text = "In danh sách thu bài - Tách ngành (Nhiều phòng)"
        '
        'txtThoi_gian_thi_mon1
        '
        Me.txtThoi_gian_thi_mon1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.txtThoi_gian_thi_mon1.Location = New System.Drawing.Point(624, 41)
        Me.txtThoi_gian_thi_mon1.Name = "txtThoi_gian_thi_mon1"
        Me.txtThoi_gian_thi_mon1.Size = New System.Drawing.Size(96, 22)
        Me.txtThoi_gian_thi_mon1.TabIndex = 242
        Me.txtThoi_gian_thi_mon1.Text = "Thời gian:"
        Me.txtThoi_gian_thi_mon1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThoi_gian_thi_mon
        '
        Me.txtThoi_gian_thi_mon.Location = New System.Drawing.Point(726, 40)
        Me.txtThoi_gian_thi_mon.MaxLength = 1000
        Me.txtThoi_gian_thi_mon.Name = "txtThoi_gian_thi_mon"
        Me.txtThoi_gian_thi_mon.Size = New System.Drawing.Size(221, 26)
        Me.txtThoi_gian_thi_mon.TabIndex = 243
        Me.txtThoi_gian_thi_mon.Text = "Sáng 21/8/2021"
        Me.txtThoi_gian_thi_mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdPrintSua_All
        '
        Me.cmdPrintSua_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintSua_All.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintSua_All.Appearance.Options.UseFont = True
        Me.cmdPrintSua_All.Image = My.Resources.Resources.Print
        Me.cmdPrintSua_All.ImageIndex = 7
        Me.cmdPrintSua_All.Location = New System.Drawing.Point(727, 548)
        Me.cmdPrintSua_All.Name = "cmdPrintSua_All"
        Me.cmdPrintSua_All.Size = New System.Drawing.Size(175, 27)
        Me.cmdPrintSua_All.TabIndex = 231
        Me.cmdPrintSua_All.Text = "In danh sách sửa chữa"
        '
        'cmdSeting_CKS
        '
        Me.cmdSeting_CKS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSeting_CKS.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSeting_CKS.Appearance.Options.UseFont = True
        Me.cmdSeting_CKS.Image = My.Resources.Resources.Import
        Me.cmdSeting_CKS.ImageIndex = 0
        Me.cmdSeting_CKS.Location = New System.Drawing.Point(1227, 518)
        Me.cmdSeting_CKS.Name = "cmdSeting_CKS"
        Me.cmdSeting_CKS.Size = New System.Drawing.Size(196, 27)
        Me.cmdSeting_CKS.TabIndex = 234
        Me.cmdSeting_CKS.Text = "Thiết lập chữ ký số"
        '
        'chkInGB_TheoMHS
        '
        Me.chkInGB_TheoMHS.AutoSize = True
        Me.chkInGB_TheoMHS.Location = New System.Drawing.Point(891, 99)
        Me.chkInGB_TheoMHS.Name = "chkInGB_TheoMHS"
        Me.chkInGB_TheoMHS.Size = New System.Drawing.Size(207, 23)
        Me.chkInGB_TheoMHS.TabIndex = 238
        Me.chkInGB_TheoMHS.Text = "In giấy báo theo mã Hồ sơ"
        Me.chkInGB_TheoMHS.UseVisualStyleBackColor = True
        '
        'cmdCapNhatDSThi
        '
        Me.cmdCapNhatDSThi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCapNhatDSThi.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapNhatDSThi.Appearance.Options.UseFont = True
        Me.cmdCapNhatDSThi.Image = My.Resources.Resources.Save
        Me.cmdCapNhatDSThi.ImageIndex = 7
        Me.cmdCapNhatDSThi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCapNhatDSThi.Location = New System.Drawing.Point(110, 548)
        Me.cmdCapNhatDSThi.Name = "cmdCapNhatDSThi"
        Me.cmdCapNhatDSThi.Size = New System.Drawing.Size(249, 27)
        Me.cmdCapNhatDSThi.TabIndex = 254
        Me.cmdCapNhatDSThi.Text = "Cập nhật danh sách thi bổ sung"
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DropDownButton1.DropDownControl = Me.PopupMenu1
        Me.DropDownButton1.Location = New System.Drawing.Point(1082, 548)
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Size = New System.Drawing.Size(152, 27)
        Me.DropDownButton1.TabIndex = 255
        Me.DropDownButton1.Text = "In phiếu dự thi"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdTheDuThiN), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdTheDuThiT), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdTheDuThiM), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdTheDuThiMN)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdTheDuThiN
        '
        Me.cmdTheDuThiN.Caption = "Thẻ dự thi N"
        Me.cmdTheDuThiN.Id = 19
        Me.cmdTheDuThiN.Name = "cmdTheDuThiN"
        '
        'cmdTheDuThiT
        '
        Me.cmdTheDuThiT.Caption = "Thẻ dự thi T"
        Me.cmdTheDuThiT.Id = 20
        Me.cmdTheDuThiT.Name = "cmdTheDuThiT"
        '
        'cmdTheDuThiM
        '
        Me.cmdTheDuThiM.Caption = "Thẻ dự thi M"
        Me.cmdTheDuThiM.Id = 21
        Me.cmdTheDuThiM.Name = "cmdTheDuThiM"
        '
        'cmdTheDuThiMN
        '
        Me.cmdTheDuThiMN.Caption = "Thẻ dự thi "
        Me.cmdTheDuThiMN.Id = 22
        Me.cmdTheDuThiMN.Name = "cmdTheDuThiMN"
        '
        'BarManager1
        '
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("PopupMenu", New System.Guid("e259ec3f-8673-4306-bb4f-94322df1890e"))})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint_BD, Me.cmdPrint_DBC, Me.cmdPrint1, Me.cmdPrintAll, Me.cmdPrint_BDTL_TheoKy, Me.cmdPrint_BDTL_TheoKyH10, Me.cmdPrint_BGDH4, Me.cmdPrint_BGTH4_Ky, Me.cmdPrint_BD_TheoKy, Me.cmdPrint1_Torsatra, Me.cmdPrintAll_Torsatra, Me.cmdPrint_TC3Nam, Me.cmdPrint_TCnNam, Me.cmdPrint_BD_VUTM, Me.cmdPrint_BD_VUTM_TT, Me.cmdPrint_BD_VUTMTT, Me.cmdTheDuThiN, Me.cmdTheDuThiT, Me.cmdTheDuThiM, Me.cmdTheDuThiMN})
        Me.BarManager1.MaxItemId = 23
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1435, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 581)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1435, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 581)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1435, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 581)
        '
        'cmdPrint_BD
        '
        Me.cmdPrint_BD.Caption = "Xem trước khi in bảng điểm (Mẫu 1)"
        Me.cmdPrint_BD.Id = 2
        Me.cmdPrint_BD.ImageIndex = 16
        Me.cmdPrint_BD.Name = "cmdPrint_BD"
        Me.cmdPrint_BD.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DBC
        '
        Me.cmdPrint_DBC.Caption = "In bảng điểm chọn (Mẫu 1)"
        Me.cmdPrint_DBC.Id = 3
        Me.cmdPrint_DBC.ImageIndex = 16
        Me.cmdPrint_DBC.Name = "cmdPrint_DBC"
        Me.cmdPrint_DBC.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint1
        '
        Me.cmdPrint1.Caption = "Xem trước khi in bảng điểm (3 thang điểm)"
        Me.cmdPrint1.Id = 5
        Me.cmdPrint1.ImageIndex = 16
        Me.cmdPrint1.Name = "cmdPrint1"
        Me.cmdPrint1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrintAll
        '
        Me.cmdPrintAll.Caption = "In bảng điểm chọn (3 thang điểm)"
        Me.cmdPrintAll.Id = 6
        Me.cmdPrintAll.ImageIndex = 16
        Me.cmdPrintAll.Name = "cmdPrintAll"
        Me.cmdPrintAll.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_BDTL_TheoKy
        '
        Me.cmdPrint_BDTL_TheoKy.Caption = "In bảng điểm theo kỳ (Tích lũy)"
        Me.cmdPrint_BDTL_TheoKy.Id = 7
        Me.cmdPrint_BDTL_TheoKy.ImageIndex = 16
        Me.cmdPrint_BDTL_TheoKy.Name = "cmdPrint_BDTL_TheoKy"
        '
        'cmdPrint_BDTL_TheoKyH10
        '
        Me.cmdPrint_BDTL_TheoKyH10.Caption = "In bảng ghi điểm thi (Hệ 10-Tích lũy)"
        Me.cmdPrint_BDTL_TheoKyH10.Id = 8
        Me.cmdPrint_BDTL_TheoKyH10.ImageIndex = 16
        Me.cmdPrint_BDTL_TheoKyH10.Name = "cmdPrint_BDTL_TheoKyH10"
        Me.cmdPrint_BDTL_TheoKyH10.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_BGDH4
        '
        Me.cmdPrint_BGDH4.Caption = "In bảng ghi điểm thi (Hệ 4 - Tích lũy)"
        Me.cmdPrint_BGDH4.Id = 9
        Me.cmdPrint_BGDH4.ImageIndex = 16
        Me.cmdPrint_BGDH4.Name = "cmdPrint_BGDH4"
        Me.cmdPrint_BGDH4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_BGTH4_Ky
        '
        Me.cmdPrint_BGTH4_Ky.Caption = "In bảng ghi điểm thi (Hê 4 -Theo kỳ)"
        Me.cmdPrint_BGTH4_Ky.Id = 10
        Me.cmdPrint_BGTH4_Ky.ImageIndex = 16
        Me.cmdPrint_BGTH4_Ky.Name = "cmdPrint_BGTH4_Ky"
        Me.cmdPrint_BGTH4_Ky.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_BD_TheoKy
        '
        Me.cmdPrint_BD_TheoKy.Caption = "In bảng điểm theo kỳ"
        Me.cmdPrint_BD_TheoKy.Hint = "0"
        Me.cmdPrint_BD_TheoKy.Id = 11
        Me.cmdPrint_BD_TheoKy.ImageIndex = 16
        Me.cmdPrint_BD_TheoKy.Name = "cmdPrint_BD_TheoKy"
        '
        'cmdPrint1_Torsatra
        '
        Me.cmdPrint1_Torsatra.Caption = "Xem trước khi in bảng điểm"
        Me.cmdPrint1_Torsatra.Id = 12
        Me.cmdPrint1_Torsatra.ImageIndex = 16
        Me.cmdPrint1_Torsatra.Name = "cmdPrint1_Torsatra"
        Me.cmdPrint1_Torsatra.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrintAll_Torsatra
        '
        Me.cmdPrintAll_Torsatra.Caption = "In bảng điểm chọn"
        Me.cmdPrintAll_Torsatra.Id = 13
        Me.cmdPrintAll_Torsatra.ImageIndex = 16
        Me.cmdPrintAll_Torsatra.Name = "cmdPrintAll_Torsatra"
        Me.cmdPrintAll_Torsatra.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_TC3Nam
        '
        Me.cmdPrint_TC3Nam.Caption = "Xem trước khi in bảng điểm"
        Me.cmdPrint_TC3Nam.Id = 14
        Me.cmdPrint_TC3Nam.ImageIndex = 16
        Me.cmdPrint_TC3Nam.Name = "cmdPrint_TC3Nam"
        '
        'cmdPrint_TCnNam
        '
        Me.cmdPrint_TCnNam.Caption = "Xem và In bảng điểm chọn"
        Me.cmdPrint_TCnNam.Id = 15
        Me.cmdPrint_TCnNam.ImageIndex = 16
        Me.cmdPrint_TCnNam.Name = "cmdPrint_TCnNam"
        '
        'cmdPrint_BD_VUTM
        '
        Me.cmdPrint_BD_VUTM.Caption = "Xem và In bảng điểm"
        Me.cmdPrint_BD_VUTM.Id = 16
        Me.cmdPrint_BD_VUTM.ImageIndex = 16
        Me.cmdPrint_BD_VUTM.Name = "cmdPrint_BD_VUTM"
        '
        'cmdPrint_BD_VUTM_TT
        '
        Me.cmdPrint_BD_VUTM_TT.Caption = "Xem và In bảng điểm (Tạm thời)"
        Me.cmdPrint_BD_VUTM_TT.Id = 17
        Me.cmdPrint_BD_VUTM_TT.ImageIndex = 16
        Me.cmdPrint_BD_VUTM_TT.Name = "cmdPrint_BD_VUTM_TT"
        Me.cmdPrint_BD_VUTM_TT.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_BD_VUTMTT
        '
        Me.cmdPrint_BD_VUTMTT.Caption = "Xem và In bảng điểm - Thiên tân"
        Me.cmdPrint_BD_VUTMTT.Id = 18
        Me.cmdPrint_BD_VUTMTT.ImageIndex = 16
        Me.cmdPrint_BD_VUTMTT.Name = "cmdPrint_BD_VUTMTT"
        '
        'frmTS_ToChucThiTheoMonThi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1435, 581)
        Me.Controls.Add(Me.grcDanhSachThiChon)
        Me.Controls.Add(Me.DropDownButton1)
        Me.Controls.Add(Me.cmdCapNhatDSThi)
        Me.Controls.Add(Me.chkChonPhong)
        Me.Controls.Add(Me.cmdSave_MT)
        Me.Controls.Add(Me.grcDanhSachPhongThi)
        Me.Controls.Add(Me.txtTieu_de_ten_truong)
        Me.Controls.Add(Me.txtTieu_de_ten_bo)
        Me.Controls.Add(Me.txtDia_diem_thi)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtThoi_gian_thi_mon)
        Me.Controls.Add(Me.txtThoi_gian_thi_mon1)
        Me.Controls.Add(Me.txtNgay_du_thi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCum_thi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.chkInGB_TheoMHS)
        Me.Controls.Add(Me.chkPrint_TenMon)
        Me.Controls.Add(Me.cmdSeting_CKS)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdPrint_GiayBaoDT)
        Me.Controls.Add(Me.cmdPrint_TheDT)
        Me.Controls.Add(Me.cmdPrint_DT_Anh)
        Me.Controls.Add(Me.cmdPrintSua_All)
        Me.Controls.Add(Me.cmdPrintThu_All)
        Me.Controls.Add(Me.cmdPrintPhongThi)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmbHinh_thuc_thi)
        Me.Controls.Add(Me.cmbID_mon)
        Me.Controls.Add(Me.chkRemove_MT)
        Me.Controls.Add(Me.chkRemove_KDK)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtThoi_gian)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpNgay_du_thi)
        Me.Controls.Add(Me.dtpNgay_thi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdAdd_TS)
        Me.Controls.Add(Me.TreeView_TuyenSinh1)
        Me.Controls.Add(Me.cmdPrint_LenAnh)
        Me.Controls.Add(Me.cmdPrint_TheDT_Nhieu)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdPrint_GDT_HoSo)
        Me.Controls.Add(Me.cmdPrint_All3)
        Me.Controls.Add(Me.cmdPrint_All)
        Me.Controls.Add(Me.cmdPrint_All1)
        Me.Controls.Add(Me.cmdPrint_ThuBai_TachNganh)
        Me.Controls.Add(Me.cmdPrint_All4_Ky)
        Me.Controls.Add(Me.cmdPrint_TheDT_NhieuP)
        Me.Controls.Add(Me.chkTachNganh)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTS_ToChucThiTheoMonThi"
        Me.Text = "TỔ CHỨC THI MÔN THI"
        CType(Me.grcDanhSachPhongThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachPhongThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mID_Phong_Thi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
