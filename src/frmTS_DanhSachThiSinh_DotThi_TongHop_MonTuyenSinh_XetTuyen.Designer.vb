Partial Class frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TreeView_TuyenSinh1 = New Admission_TuyenSinh.TreeView_TuyenSinh()
        Me.grcDanhSachThiChon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachThiChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGioi_tinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDan_toc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_doi_tuong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_doi_tuong_NN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_dia_diem_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_tinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_bao_danh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUu_tien = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMienNN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkSort_Tong_diem = New System.Windows.Forms.CheckBox()
        Me.cmdPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_SDA3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTong_diem_2Mon = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDiem_TA = New System.Windows.Forms.TextBox()
        Me.cmdPrint_DSTT = New DevExpress.XtraEditors.SimpleButton()
        Me.chkPrint_TongDiem = New System.Windows.Forms.CheckBox()
        Me.cmdPrint_Sort_chung = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_Sort_nganh = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintKQTS = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDiem_dat = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdPrintDS_TrungTuyen = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDiem_khongdat = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdPrint_DS_Duoi5 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_PhieuBD = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTieu_de_ten_truong = New System.Windows.Forms.TextBox()
        Me.txtTieu_de_ten_bo = New System.Windows.Forms.TextBox()
        Me.cmdPrint_KQTT = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKQTT = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKQTT_CT = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKQTT2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_KQTT3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_KQTT_ChiTiet = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKQTT_CTRG = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKQTT_CTRG1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_KQTT_RGCK1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_KQTT_RGCK2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKQTT2_CK2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKQTT_CT_KCD = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintKQTS_RG = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'TreeView_TuyenSinh1
        Me.TreeView_TuyenSinh1.dt_tuyensinh = Nothing
        Me.TreeView_TuyenSinh1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.TreeView_TuyenSinh1.Location = New System.Drawing.Point(-3, 6)
        Me.TreeView_TuyenSinh1.Name = "TreeView_TuyenSinh1"
        Me.TreeView_TuyenSinh1.Size = New System.Drawing.Size(264, 466)
        Me.TreeView_TuyenSinh1.TabIndex = 0
        'grcDanhSachThiChon
        Me.grcDanhSachThiChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachThiChon.Location = New System.Drawing.Point(259, 60)
        Me.grcDanhSachThiChon.MainView = Me.grvDanhSachThiChon
        Me.grcDanhSachThiChon.Name = "grcDanhSachThiChon"
        Me.grcDanhSachThiChon.Size = New System.Drawing.Size(1112, 412)
        Me.grcDanhSachThiChon.TabIndex = 154
        Me.grcDanhSachThiChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachThiChon})
        'grvDanhSachThiChon
        Me.grvDanhSachThiChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.colGioi_tinh, Me.colDan_toc, Me.colTen_doi_tuong, Me.colTen_doi_tuong_NN, Me.colTen_dia_diem_thi, Me.colTen_tinh, Me.GridColumn7, Me.colSo_bao_danh, Me.colUu_tien, Me.colMienNN})
        Me.grvDanhSachThiChon.GridControl = Me.grcDanhSachThiChon
        Me.grvDanhSachThiChon.Name = "grvDanhSachThiChon"
        Me.grvDanhSachThiChon.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.[Default]
        Me.grvDanhSachThiChon.OptionsSelection.MultiSelect = True
        Me.grvDanhSachThiChon.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachThiChon.OptionsView.ShowFooter = True
        Me.grvDanhSachThiChon.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachThiChon.OptionsView.ShowViewCaption = True
        Me.grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH THAM GIA DỰ THI"
        'GridColumn2
        Me.GridColumn2.Caption = "Mã hồ sơ"
        Me.GridColumn2.FieldName = "Ma_ho_so"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 85
        'GridColumn3
        Me.GridColumn3.Caption = "Họ tên"
        Me.GridColumn3.FieldName = "Ho_ten"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 152
        'GridColumn4
        Me.GridColumn4.Caption = "Ngày sinh"
        Me.GridColumn4.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn4.FieldName = "Ngay_sinh"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 112
        'colGioi_tinh
        Me.colGioi_tinh.Caption = "Giới tính"
        Me.colGioi_tinh.FieldName = "Gioi_tinh"
        Me.colGioi_tinh.Name = "colGioi_tinh"
        Me.colGioi_tinh.Visible = True
        Me.colGioi_tinh.VisibleIndex = 3
        'colDan_toc
        Me.colDan_toc.Caption = "Dân tộc"
        Me.colDan_toc.FieldName = "Dan_toc"
        Me.colDan_toc.Name = "colDan_toc"
        Me.colDan_toc.Visible = True
        Me.colDan_toc.VisibleIndex = 4
        'colTen_doi_tuong
        Me.colTen_doi_tuong.Caption = "Ưu tiên (Lý do UT)"
        Me.colTen_doi_tuong.FieldName = "Ten_doi_tuong"
        Me.colTen_doi_tuong.Name = "colTen_doi_tuong"
        Me.colTen_doi_tuong.Visible = True
        Me.colTen_doi_tuong.VisibleIndex = 5
        'colTen_doi_tuong_NN
        Me.colTen_doi_tuong_NN.Caption = "Ưu tiên (Lý do UT NN)"
        Me.colTen_doi_tuong_NN.FieldName = "Ten_doi_tuong_NN"
        Me.colTen_doi_tuong_NN.Name = "colTen_doi_tuong_NN"
        Me.colTen_doi_tuong_NN.Visible = True
        Me.colTen_doi_tuong_NN.VisibleIndex = 6
        'colTen_dia_diem_thi
        Me.colTen_dia_diem_thi.Caption = "Địa điểm thi"
        Me.colTen_dia_diem_thi.FieldName = "Ten_dia_diem_thi"
        Me.colTen_dia_diem_thi.Name = "colTen_dia_diem_thi"
        Me.colTen_dia_diem_thi.Visible = True
        Me.colTen_dia_diem_thi.VisibleIndex = 7
        Me.colTen_dia_diem_thi.Width = 97
        'colTen_tinh
        Me.colTen_tinh.Caption = "Nơi sinh"
        Me.colTen_tinh.FieldName = "Ten_tinh"
        Me.colTen_tinh.Name = "colTen_tinh"
        Me.colTen_tinh.Visible = True
        Me.colTen_tinh.VisibleIndex = 8
        Me.colTen_tinh.Width = 69
        'GridColumn7
        Me.GridColumn7.Caption = "Ngành tuyển sinh"
        Me.GridColumn7.FieldName = "Chuyen_nganh"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 9
        Me.GridColumn7.Width = 125
        'colSo_bao_danh
        Me.colSo_bao_danh.Caption = "Số báo danh"
        Me.colSo_bao_danh.FieldName = "So_bao_danh"
        Me.colSo_bao_danh.Name = "colSo_bao_danh"
        Me.colSo_bao_danh.Visible = True
        Me.colSo_bao_danh.VisibleIndex = 10
        Me.colSo_bao_danh.Width = 69
        'colUu_tien
        Me.colUu_tien.Caption = "ĐT ưu tiên"
        Me.colUu_tien.FieldName = "isDoiTuongUuTien"
        Me.colUu_tien.Name = "colUu_tien"
        'colMienNN
        Me.colMienNN.Caption = "Miễn thi NN"
        Me.colMienNN.FieldName = "isMienThiNN"
        Me.colMienNN.Name = "colMienNN"
        Me.colMienNN.Visible = True
        Me.colMienNN.VisibleIndex = 11
        Me.colMienNN.Width = 83
        'SimpleButton1
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Image = My.Resources.Resources.Excel
        Me.SimpleButton1.ImageIndex = 7
        Me.SimpleButton1.Location = New System.Drawing.Point(1172, 511)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(119, 27)
        Me.SimpleButton1.TabIndex = 206
        Me.SimpleButton1.Text = "Xuất excel"
        'SimpleButton3
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Image = My.Resources.Resources.DoiChieuDuLieu
        Me.SimpleButton3.ImageIndex = 7
        Me.SimpleButton3.Location = New System.Drawing.Point(12, 478)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(113, 27)
        Me.SimpleButton3.TabIndex = 231
        Me.SimpleButton3.Text = "Tổng hợp"
        'SimpleButton2
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Image = My.Resources.Resources.Close
        Me.SimpleButton2.ImageIndex = 7
        Me.SimpleButton2.Location = New System.Drawing.Point(1297, 511)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(67, 27)
        Me.SimpleButton2.TabIndex = 232
        Me.SimpleButton2.Text = "Thoát"
        'chkSort_Tong_diem
        Me.chkSort_Tong_diem.AutoSize = True
        Me.chkSort_Tong_diem.Location = New System.Drawing.Point(286, 164)
        Me.chkSort_Tong_diem.Name = "chkSort_Tong_diem"
        Me.chkSort_Tong_diem.Size = New System.Drawing.Size(190, 23)
        Me.chkSort_Tong_diem.TabIndex = 233
        Me.chkSort_Tong_diem.Text = "Sắp xếp theo tổng điểm"
        Me.chkSort_Tong_diem.UseVisualStyleBackColor = True
        'cmdPrint
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Appearance.Options.UseFont = True
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageIndex = 7
        Me.cmdPrint.Location = New System.Drawing.Point(369, 355)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(195, 27)
        Me.cmdPrint.TabIndex = 234
        Me.cmdPrint.Text = "In Sổ điểm tuyển sinh"
        Me.cmdPrint.Visible = False
        'cmdPrint_SDA3
        Me.cmdPrint_SDA3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_SDA3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_SDA3.Appearance.Options.UseFont = True
        Me.cmdPrint_SDA3.Image = My.Resources.Resources.Print
        Me.cmdPrint_SDA3.ImageIndex = 7
        Me.cmdPrint_SDA3.Location = New System.Drawing.Point(801, 357)
        Me.cmdPrint_SDA3.Name = "cmdPrint_SDA3"
        Me.cmdPrint_SDA3.Size = New System.Drawing.Size(279, 27)
        Me.cmdPrint_SDA3.TabIndex = 234
        Me.cmdPrint_SDA3.Text = "In Sổ điểm tuyển sinh (Khổ giấy A3)"
        Me.cmdPrint_SDA3.Visible = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(267, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 19)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "Tổng điểm 2 môn >="
        'txtTong_diem_2Mon
        Me.txtTong_diem_2Mon.Location = New System.Drawing.Point(420, 7)
        Me.txtTong_diem_2Mon.Name = "txtTong_diem_2Mon"
        Me.txtTong_diem_2Mon.Size = New System.Drawing.Size(55, 26)
        Me.txtTong_diem_2Mon.TabIndex = 236
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(481, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 19)
        Me.Label2.TabIndex = 235
        Me.Label2.Text = "Điểm môn ngoại ngữ >="
        'txtDiem_TA
        Me.txtDiem_TA.Location = New System.Drawing.Point(662, 7)
        Me.txtDiem_TA.Name = "txtDiem_TA"
        Me.txtDiem_TA.Size = New System.Drawing.Size(56, 26)
        Me.txtDiem_TA.TabIndex = 236
        'cmdPrint_DSTT
        Me.cmdPrint_DSTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_DSTT.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_DSTT.Appearance.Options.UseFont = True
        Me.cmdPrint_DSTT.Image = My.Resources.Resources.Print
        Me.cmdPrint_DSTT.ImageIndex = 7
        Me.cmdPrint_DSTT.Location = New System.Drawing.Point(570, 355)
        Me.cmdPrint_DSTT.Name = "cmdPrint_DSTT"
        Me.cmdPrint_DSTT.Size = New System.Drawing.Size(225, 27)
        Me.cmdPrint_DSTT.TabIndex = 234
        Me.cmdPrint_DSTT.Text = "In Danh sách trúng tuyển"
        Me.cmdPrint_DSTT.Visible = False
        'chkPrint_TongDiem
        Me.chkPrint_TongDiem.AutoSize = True
        Me.chkPrint_TongDiem.Location = New System.Drawing.Point(911, 164)
        Me.chkPrint_TongDiem.Name = "chkPrint_TongDiem"
        Me.chkPrint_TongDiem.Size = New System.Drawing.Size(248, 23)
        Me.chkPrint_TongDiem.TabIndex = 233
        Me.chkPrint_TongDiem.Text = "In sổ điểm chỉ có cột tổng điểm"
        Me.chkPrint_TongDiem.UseVisualStyleBackColor = True
        'cmdPrint_Sort_chung
        Me.cmdPrint_Sort_chung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_Sort_chung.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_Sort_chung.Appearance.Options.UseFont = True
        Me.cmdPrint_Sort_chung.Image = My.Resources.Resources.Print
        Me.cmdPrint_Sort_chung.ImageIndex = 7
        Me.cmdPrint_Sort_chung.Location = New System.Drawing.Point(729, 427)
        Me.cmdPrint_Sort_chung.Name = "cmdPrint_Sort_chung"
        Me.cmdPrint_Sort_chung.Size = New System.Drawing.Size(201, 27)
        Me.cmdPrint_Sort_chung.TabIndex = 237
        Me.cmdPrint_Sort_chung.Text = "In kết quả sắp xếp chung"
        'cmdPrint_Sort_nganh
        Me.cmdPrint_Sort_nganh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_Sort_nganh.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_Sort_nganh.Appearance.Options.UseFont = True
        Me.cmdPrint_Sort_nganh.Image = My.Resources.Resources.Print
        Me.cmdPrint_Sort_nganh.ImageIndex = 7
        Me.cmdPrint_Sort_nganh.Location = New System.Drawing.Point(503, 427)
        Me.cmdPrint_Sort_nganh.Name = "cmdPrint_Sort_nganh"
        Me.cmdPrint_Sort_nganh.Size = New System.Drawing.Size(226, 27)
        Me.cmdPrint_Sort_nganh.TabIndex = 238
        Me.cmdPrint_Sort_nganh.Text = "In kết quả sắp xếp theo ngành"
        'cmdPrintKQTS
        Me.cmdPrintKQTS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintKQTS.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintKQTS.Appearance.Options.UseFont = True
        Me.cmdPrintKQTS.Image = My.Resources.Resources.Print
        Me.cmdPrintKQTS.ImageIndex = 7
        Me.cmdPrintKQTS.Location = New System.Drawing.Point(166, 511)
        Me.cmdPrintKQTS.Name = "cmdPrintKQTS"
        Me.cmdPrintKQTS.Size = New System.Drawing.Size(185, 27)
        Me.cmdPrintKQTS.TabIndex = 239
        Me.cmdPrintKQTS.Text = "In kết quả tuyển sinh"
        'txtDiem_dat
        Me.txtDiem_dat.Location = New System.Drawing.Point(891, 7)
        Me.txtDiem_dat.Name = "txtDiem_dat"
        Me.txtDiem_dat.Size = New System.Drawing.Size(64, 26)
        Me.txtDiem_dat.TabIndex = 243
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(724, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 19)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "Điểm đạt mỗi môn >="
        'cmdPrintDS_TrungTuyen
        Me.cmdPrintDS_TrungTuyen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintDS_TrungTuyen.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintDS_TrungTuyen.Appearance.Options.UseFont = True
        Me.cmdPrintDS_TrungTuyen.Image = My.Resources.Resources.Print
        Me.cmdPrintDS_TrungTuyen.ImageIndex = 7
        Me.cmdPrintDS_TrungTuyen.Location = New System.Drawing.Point(638, 355)
        Me.cmdPrintDS_TrungTuyen.Name = "cmdPrintDS_TrungTuyen"
        Me.cmdPrintDS_TrungTuyen.Size = New System.Drawing.Size(194, 27)
        Me.cmdPrintDS_TrungTuyen.TabIndex = 244
        Me.cmdPrintDS_TrungTuyen.Text = "In danh sách trúng tuyển"
        'txtDiem_khongdat
        Me.txtDiem_khongdat.Location = New System.Drawing.Point(1114, 7)
        Me.txtDiem_khongdat.Name = "txtDiem_khongdat"
        Me.txtDiem_khongdat.Size = New System.Drawing.Size(56, 26)
        Me.txtDiem_khongdat.TabIndex = 246
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(961, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 19)
        Me.Label3.TabIndex = 245
        Me.Label3.Text = "Có điểm mỗi môn <"
        'cmdPrint_DS_Duoi5
        Me.cmdPrint_DS_Duoi5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_DS_Duoi5.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_DS_Duoi5.Appearance.Options.UseFont = True
        Me.cmdPrint_DS_Duoi5.Image = My.Resources.Resources.Print
        Me.cmdPrint_DS_Duoi5.ImageIndex = 7
        Me.cmdPrint_DS_Duoi5.Location = New System.Drawing.Point(933, 427)
        Me.cmdPrint_DS_Duoi5.Name = "cmdPrint_DS_Duoi5"
        Me.cmdPrint_DS_Duoi5.Size = New System.Drawing.Size(210, 27)
        Me.cmdPrint_DS_Duoi5.TabIndex = 247
        Me.cmdPrint_DS_Duoi5.Text = "In kết quả điểm môn <5"
        'cmdPrint_PhieuBD
        Me.cmdPrint_PhieuBD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_PhieuBD.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_PhieuBD.Appearance.Options.UseFont = True
        Me.cmdPrint_PhieuBD.Image = My.Resources.Resources.Print
        Me.cmdPrint_PhieuBD.ImageIndex = 7
        Me.cmdPrint_PhieuBD.Location = New System.Drawing.Point(1095, 355)
        Me.cmdPrint_PhieuBD.Name = "cmdPrint_PhieuBD"
        Me.cmdPrint_PhieuBD.Size = New System.Drawing.Size(170, 27)
        Me.cmdPrint_PhieuBD.TabIndex = 248
        Me.cmdPrint_PhieuBD.Text = "In Phiếu báo điểm"
        'txtTieu_de_ten_truong
        Me.txtTieu_de_ten_truong.Location = New System.Drawing.Point(787, 35)
        Me.txtTieu_de_ten_truong.MaxLength = 1000
        Me.txtTieu_de_ten_truong.Name = "txtTieu_de_ten_truong"
        Me.txtTieu_de_ten_truong.Size = New System.Drawing.Size(485, 26)
        Me.txtTieu_de_ten_truong.TabIndex = 253
        Me.txtTieu_de_ten_truong.Text = "HĐTS ĐÀO TẠO TRÌNH ĐỘ THẠC SĨ"
        Me.txtTieu_de_ten_truong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtTieu_de_ten_bo
        Me.txtTieu_de_ten_bo.Location = New System.Drawing.Point(268, 35)
        Me.txtTieu_de_ten_bo.MaxLength = 1000
        Me.txtTieu_de_ten_bo.Name = "txtTieu_de_ten_bo"
        Me.txtTieu_de_ten_bo.Size = New System.Drawing.Size(501, 26)
        Me.txtTieu_de_ten_bo.TabIndex = 252
        Me.txtTieu_de_ten_bo.Text = "ĐƠN VỊ ĐÀO TẠO MẪU"
        Me.txtTieu_de_ten_bo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmdPrint_KQTT
        Me.cmdPrint_KQTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_KQTT.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_KQTT.Appearance.Options.UseFont = True
        Me.cmdPrint_KQTT.Image = My.Resources.Resources.Print
        Me.cmdPrint_KQTT.ImageIndex = 7
        Me.cmdPrint_KQTT.Location = New System.Drawing.Point(407, 382)
        Me.cmdPrint_KQTT.Name = "cmdPrint_KQTT"
        Me.cmdPrint_KQTT.Size = New System.Drawing.Size(218, 27)
        Me.cmdPrint_KQTT.TabIndex = 244
        Me.cmdPrint_KQTT.Text = "In kết quả trúng tuyển"
        Me.cmdPrint_KQTT.Visible = False
        'cmdKQTT
        Me.cmdKQTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKQTT.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKQTT.Appearance.Options.UseFont = True
        Me.cmdKQTT.Image = My.Resources.Resources.Print
        Me.cmdKQTT.ImageIndex = 7
        Me.cmdKQTT.Location = New System.Drawing.Point(357, 511)
        Me.cmdKQTT.Name = "cmdKQTT"
        Me.cmdKQTT.Size = New System.Drawing.Size(210, 27)
        Me.cmdKQTT.TabIndex = 239
        Me.cmdKQTT.Text = "In danh sách TT chi tiết"
        'cmdKQTT_CT
        Me.cmdKQTT_CT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKQTT_CT.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKQTT_CT.Appearance.Options.UseFont = True
        Me.cmdKQTT_CT.Image = My.Resources.Resources.Print
        Me.cmdKQTT_CT.ImageIndex = 7
        Me.cmdKQTT_CT.Location = New System.Drawing.Point(578, 511)
        Me.cmdKQTT_CT.Name = "cmdKQTT_CT"
        Me.cmdKQTT_CT.Size = New System.Drawing.Size(217, 27)
        Me.cmdKQTT_CT.TabIndex = 239
        Me.cmdKQTT_CT.Text = "In danh sách TT rút gọn"
        'cmdKQTT2
        Me.cmdKQTT2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKQTT2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKQTT2.Appearance.Options.UseFont = True
        Me.cmdKQTT2.Image = My.Resources.Resources.Print
        Me.cmdKQTT2.ImageIndex = 7
        Me.cmdKQTT2.Location = New System.Drawing.Point(412, 478)
        Me.cmdKQTT2.Name = "cmdKQTT2"
        Me.cmdKQTT2.Size = New System.Drawing.Size(238, 27)
        Me.cmdKQTT2.TabIndex = 254
        Me.cmdKQTT2.Text = "In danh sách TT chi tiết (CKI)"
        'cmdPrint_KQTT3
        Me.cmdPrint_KQTT3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_KQTT3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_KQTT3.Appearance.Options.UseFont = True
        Me.cmdPrint_KQTT3.Image = My.Resources.Resources.Print
        Me.cmdPrint_KQTT3.ImageIndex = 7
        Me.cmdPrint_KQTT3.Location = New System.Drawing.Point(642, 193)
        Me.cmdPrint_KQTT3.Name = "cmdPrint_KQTT3"
        Me.cmdPrint_KQTT3.Size = New System.Drawing.Size(299, 27)
        Me.cmdPrint_KQTT3.TabIndex = 255
        Me.cmdPrint_KQTT3.Text = "In danh sách trúng tuyển rút gọn (M2)"
        Me.cmdPrint_KQTT3.Visible = False
        'cmdPrint_KQTT_ChiTiet
        Me.cmdPrint_KQTT_ChiTiet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_KQTT_ChiTiet.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_KQTT_ChiTiet.Appearance.Options.UseFont = True
        Me.cmdPrint_KQTT_ChiTiet.Image = My.Resources.Resources.Print
        Me.cmdPrint_KQTT_ChiTiet.ImageIndex = 7
        Me.cmdPrint_KQTT_ChiTiet.Location = New System.Drawing.Point(348, 193)
        Me.cmdPrint_KQTT_ChiTiet.Name = "cmdPrint_KQTT_ChiTiet"
        Me.cmdPrint_KQTT_ChiTiet.Size = New System.Drawing.Size(287, 27)
        Me.cmdPrint_KQTT_ChiTiet.TabIndex = 256
        Me.cmdPrint_KQTT_ChiTiet.Text = "In danh sách trúng tuyển chi tiết (M1)"
        Me.cmdPrint_KQTT_ChiTiet.Visible = False
        'cmdKQTT_CTRG
        Me.cmdKQTT_CTRG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdKQTT_CTRG.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKQTT_CTRG.Appearance.Options.UseFont = True
        Me.cmdKQTT_CTRG.Image = My.Resources.Resources.Print
        Me.cmdKQTT_CTRG.ImageIndex = 7
        Me.cmdKQTT_CTRG.Location = New System.Drawing.Point(947, 193)
        Me.cmdKQTT_CTRG.Name = "cmdKQTT_CTRG"
        Me.cmdKQTT_CTRG.Size = New System.Drawing.Size(286, 27)
        Me.cmdKQTT_CTRG.TabIndex = 257
        Me.cmdKQTT_CTRG.Text = "In danh sách trúng tuyển rút gọn (M4)"
        Me.cmdKQTT_CTRG.Visible = False
        'cmdKQTT_CTRG1
        Me.cmdKQTT_CTRG1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdKQTT_CTRG1.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKQTT_CTRG1.Appearance.Options.UseFont = True
        Me.cmdKQTT_CTRG1.Image = My.Resources.Resources.Print
        Me.cmdKQTT_CTRG1.ImageIndex = 7
        Me.cmdKQTT_CTRG1.Location = New System.Drawing.Point(357, 241)
        Me.cmdKQTT_CTRG1.Name = "cmdKQTT_CTRG1"
        Me.cmdKQTT_CTRG1.Size = New System.Drawing.Size(299, 27)
        Me.cmdKQTT_CTRG1.TabIndex = 258
        Me.cmdKQTT_CTRG1.Text = "In danh sách trúng tuyển rút gọn (M5)"
        Me.cmdKQTT_CTRG1.Visible = False
        'cmdPrint_KQTT_RGCK1
        Me.cmdPrint_KQTT_RGCK1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_KQTT_RGCK1.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_KQTT_RGCK1.Appearance.Options.UseFont = True
        Me.cmdPrint_KQTT_RGCK1.Image = My.Resources.Resources.Print
        Me.cmdPrint_KQTT_RGCK1.ImageIndex = 7
        Me.cmdPrint_KQTT_RGCK1.Location = New System.Drawing.Point(656, 478)
        Me.cmdPrint_KQTT_RGCK1.Name = "cmdPrint_KQTT_RGCK1"
        Me.cmdPrint_KQTT_RGCK1.Size = New System.Drawing.Size(229, 27)
        Me.cmdPrint_KQTT_RGCK1.TabIndex = 259
        Me.cmdPrint_KQTT_RGCK1.Text = "In danh sách TT rút gọn (CKI)"
        'cmdPrint_KQTT_RGCK2
        Me.cmdPrint_KQTT_RGCK2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_KQTT_RGCK2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_KQTT_RGCK2.Appearance.Options.UseFont = True
        Me.cmdPrint_KQTT_RGCK2.Image = My.Resources.Resources.Print
        Me.cmdPrint_KQTT_RGCK2.ImageIndex = 7
        Me.cmdPrint_KQTT_RGCK2.Location = New System.Drawing.Point(1131, 478)
        Me.cmdPrint_KQTT_RGCK2.Name = "cmdPrint_KQTT_RGCK2"
        Me.cmdPrint_KQTT_RGCK2.Size = New System.Drawing.Size(233, 27)
        Me.cmdPrint_KQTT_RGCK2.TabIndex = 261
        Me.cmdPrint_KQTT_RGCK2.Text = "In danh sách TT rút gọn (CKII)"
        'cmdKQTT2_CK2
        Me.cmdKQTT2_CK2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKQTT2_CK2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKQTT2_CK2.Appearance.Options.UseFont = True
        Me.cmdKQTT2_CK2.Image = My.Resources.Resources.Print
        Me.cmdKQTT2_CK2.ImageIndex = 7
        Me.cmdKQTT2_CK2.Location = New System.Drawing.Point(891, 478)
        Me.cmdKQTT2_CK2.Name = "cmdKQTT2_CK2"
        Me.cmdKQTT2_CK2.Size = New System.Drawing.Size(234, 27)
        Me.cmdKQTT2_CK2.TabIndex = 260
        Me.cmdKQTT2_CK2.Text = "In danh sách TT chi tiết (CKII)"
        'cmdKQTT_CT_KCD
        Me.cmdKQTT_CT_KCD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKQTT_CT_KCD.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKQTT_CT_KCD.Appearance.Options.UseFont = True
        Me.cmdKQTT_CT_KCD.Image = My.Resources.Resources.Print
        Me.cmdKQTT_CT_KCD.ImageIndex = 7
        Me.cmdKQTT_CT_KCD.Location = New System.Drawing.Point(801, 511)
        Me.cmdKQTT_CT_KCD.Name = "cmdKQTT_CT_KCD"
        Me.cmdKQTT_CT_KCD.Size = New System.Drawing.Size(358, 27)
        Me.cmdKQTT_CT_KCD.TabIndex = 262
        Me.cmdKQTT_CT_KCD.Text = "In danh sách TT rút gọn (Không cộng điểm ƯT)"
        'cmdPrintKQTS_RG
        Me.cmdPrintKQTS_RG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintKQTS_RG.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintKQTS_RG.Appearance.Options.UseFont = True
        Me.cmdPrintKQTS_RG.Image = My.Resources.Resources.Print
        Me.cmdPrintKQTS_RG.ImageIndex = 7
        Me.cmdPrintKQTS_RG.Location = New System.Drawing.Point(131, 478)
        Me.cmdPrintKQTS_RG.Name = "cmdPrintKQTS_RG"
        Me.cmdPrintKQTS_RG.Size = New System.Drawing.Size(275, 27)
        Me.cmdPrintKQTS_RG.TabIndex = 263
        Me.cmdPrintKQTS_RG.Text = "In kết quả tuyển sinh (Rút gọn)"
        'frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1372, 542)
        Me.Controls.Add(Me.cmdPrintKQTS_RG)
        Me.Controls.Add(Me.cmdKQTT_CT_KCD)
        Me.Controls.Add(Me.cmdPrint_KQTT_RGCK2)
        Me.Controls.Add(Me.cmdKQTT2_CK2)
        Me.Controls.Add(Me.cmdPrint_KQTT_RGCK1)
        Me.Controls.Add(Me.grcDanhSachThiChon)
        Me.Controls.Add(Me.cmdKQTT_CTRG1)
        Me.Controls.Add(Me.cmdKQTT_CTRG)
        Me.Controls.Add(Me.cmdPrint_KQTT_ChiTiet)
        Me.Controls.Add(Me.cmdKQTT2)
        Me.Controls.Add(Me.txtTieu_de_ten_truong)
        Me.Controls.Add(Me.txtTieu_de_ten_bo)
        Me.Controls.Add(Me.cmdPrint_PhieuBD)
        Me.Controls.Add(Me.cmdPrint_DS_Duoi5)
        Me.Controls.Add(Me.txtDiem_khongdat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdPrint_KQTT)
        Me.Controls.Add(Me.cmdPrintDS_TrungTuyen)
        Me.Controls.Add(Me.txtDiem_dat)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdPrint_Sort_chung)
        Me.Controls.Add(Me.cmdPrint_Sort_nganh)
        Me.Controls.Add(Me.cmdKQTT_CT)
        Me.Controls.Add(Me.cmdKQTT)
        Me.Controls.Add(Me.cmdPrintKQTS)
        Me.Controls.Add(Me.txtDiem_TA)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTong_diem_2Mon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkSort_Tong_diem)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.TreeView_TuyenSinh1)
        Me.Controls.Add(Me.cmdPrint_SDA3)
        Me.Controls.Add(Me.cmdPrint_DSTT)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.chkPrint_TongDiem)
        Me.Controls.Add(Me.cmdPrint_KQTT3)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen"
        Me.Text = "XÉT TUYỂN SINH"
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
