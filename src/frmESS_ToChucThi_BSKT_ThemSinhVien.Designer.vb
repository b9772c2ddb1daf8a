<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESS_ToChucThi_BSKT_ThemSinhVien
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMa_sv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_Dem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChuyen_nganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_khoa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNoi_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint_DanhSach = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSLTC_Multi = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSDiemDanh = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DS_TH = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQTT = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQTT_Chon = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_Chon_BTD = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DanhSach_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DS_TH_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQTT_Chon_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_Chon_BTD_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.optAll = New System.Windows.Forms.CheckBox()
        Me.trvLop = New Admission_TuyenSinh.TreeView_LopBSKT()
        Me.cmdThemSV = New DevExpress.XtraEditors.SimpleButton()
        Me.grcDanhSachChon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.chkAll2 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachChon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Location = New System.Drawing.Point(272, 28)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(850, 212)
        Me.grcDanhSach.TabIndex = 152
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colTT, Me.colMa_sv, Me.colHo_ten, Me.colHo_Dem, Me.colTen, Me.colNgay_sinh, Me.colChuyen_nganh, Me.GridColumn1, Me.colTen_khoa, Me.colNoi_sinh})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Embedded
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "TỔNG SỐ THÍ SINH"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 37
        '
        'colTT
        '
        Me.colTT.AppearanceCell.Options.UseTextOptions = True
        Me.colTT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTT.AppearanceHeader.Options.UseTextOptions = True
        Me.colTT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTT.Caption = "STT"
        Me.colTT.FieldName = "STT"
        Me.colTT.Name = "colTT"
        Me.colTT.Visible = True
        Me.colTT.VisibleIndex = 1
        Me.colTT.Width = 35
        '
        'colMa_sv
        '
        Me.colMa_sv.Caption = "Mã hồ sơ"
        Me.colMa_sv.FieldName = "Ma_ho_so"
        Me.colMa_sv.Name = "colMa_sv"
        Me.colMa_sv.OptionsColumn.ReadOnly = True
        Me.colMa_sv.Visible = True
        Me.colMa_sv.VisibleIndex = 2
        Me.colMa_sv.Width = 74
        '
        'colHo_ten
        '
        Me.colHo_ten.Caption = "Họ tên"
        Me.colHo_ten.FieldName = "Ho_ten"
        Me.colHo_ten.Name = "colHo_ten"
        Me.colHo_ten.OptionsColumn.ReadOnly = True
        Me.colHo_ten.Width = 120
        '
        'colHo_Dem
        '
        Me.colHo_Dem.Caption = "Họ đệm"
        Me.colHo_Dem.FieldName = "Ho_Dem"
        Me.colHo_Dem.Name = "colHo_Dem"
        Me.colHo_Dem.Visible = True
        Me.colHo_Dem.VisibleIndex = 3
        Me.colHo_Dem.Width = 110
        '
        'colTen
        '
        Me.colTen.Caption = "Tên"
        Me.colTen.FieldName = "Ten"
        Me.colTen.Name = "colTen"
        Me.colTen.Visible = True
        Me.colTen.VisibleIndex = 4
        Me.colTen.Width = 59
        '
        'colNgay_sinh
        '
        Me.colNgay_sinh.Caption = "Ngày sinh"
        Me.colNgay_sinh.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colNgay_sinh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colNgay_sinh.FieldName = "Ngay_sinh"
        Me.colNgay_sinh.Name = "colNgay_sinh"
        Me.colNgay_sinh.OptionsColumn.ReadOnly = True
        Me.colNgay_sinh.Visible = True
        Me.colNgay_sinh.VisibleIndex = 5
        Me.colNgay_sinh.Width = 68
        '
        'colChuyen_nganh
        '
        Me.colChuyen_nganh.Caption = "Chuyên ngành tốt nghiệp"
        Me.colChuyen_nganh.FieldName = "Chuyen_nganh_tot_nghiep"
        Me.colChuyen_nganh.Name = "colChuyen_nganh"
        Me.colChuyen_nganh.Visible = True
        Me.colChuyen_nganh.VisibleIndex = 7
        Me.colChuyen_nganh.Width = 82
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Thuộc ngành"
        Me.GridColumn1.FieldName = "Thuoc_nganh"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 8
        '
        'colTen_khoa
        '
        Me.colTen_khoa.Caption = "Tên khoa"
        Me.colTen_khoa.FieldName = "Ten_khoa"
        Me.colTen_khoa.Name = "colTen_khoa"
        Me.colTen_khoa.Width = 163
        '
        'colNoi_sinh
        '
        Me.colNoi_sinh.Caption = "Nơi sinh"
        Me.colNoi_sinh.FieldName = "Noi_sinh"
        Me.colNoi_sinh.Name = "colNoi_sinh"
        Me.colNoi_sinh.Visible = True
        Me.colNoi_sinh.VisibleIndex = 6
        Me.colNoi_sinh.Width = 101
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DanhSach), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSLTC_Multi), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSDiemDanh), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DS_TH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQTT), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQTT_Chon), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_Chon_BTD), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DanhSach_TL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DS_TH_TL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQTT_Chon_TL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_Chon_BTD_TL)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdPrint_DanhSach
        '
        Me.cmdPrint_DanhSach.Caption = "DANH SÁCH LỚP TÍN CHỈ"
        Me.cmdPrint_DanhSach.Id = 0
        Me.cmdPrint_DanhSach.ImageIndex = 16
        Me.cmdPrint_DanhSach.Name = "cmdPrint_DanhSach"
        '
        'cmdPrint_DSLTC_Multi
        '
        Me.cmdPrint_DSLTC_Multi.Caption = "DANH SÁCH LỚP TÍN CHỈ (CHỌN)"
        Me.cmdPrint_DSLTC_Multi.Id = 11
        Me.cmdPrint_DSLTC_Multi.ImageIndex = 16
        Me.cmdPrint_DSLTC_Multi.Name = "cmdPrint_DSLTC_Multi"
        '
        'cmdPrint_DSDiemDanh
        '
        Me.cmdPrint_DSDiemDanh.Caption = "BẢNG ĐIỂM DANH"
        Me.cmdPrint_DSDiemDanh.CausesValidation = True
        Me.cmdPrint_DSDiemDanh.Id = 1
        Me.cmdPrint_DSDiemDanh.ImageIndex = 16
        Me.cmdPrint_DSDiemDanh.Name = "cmdPrint_DSDiemDanh"
        '
        'cmdPrint_DS_TH
        '
        Me.cmdPrint_DS_TH.Caption = "DANH SÁCH NHÓM THỰC HÀNH"
        Me.cmdPrint_DS_TH.Id = 6
        Me.cmdPrint_DS_TH.ImageIndex = 16
        Me.cmdPrint_DS_TH.Name = "cmdPrint_DS_TH"
        Me.cmdPrint_DS_TH.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQTT
        '
        Me.cmdPrint_KQTT.Caption = "DANH SÁCH KẾT QUẢ THỰC TẬP"
        Me.cmdPrint_KQTT.Id = 3
        Me.cmdPrint_KQTT.ImageIndex = 16
        Me.cmdPrint_KQTT.Name = "cmdPrint_KQTT"
        Me.cmdPrint_KQTT.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQTT_Chon
        '
        Me.cmdPrint_KQTT_Chon.Caption = "DANH SÁCH KẾT QUẢ THỰC TẬP (CHỌN)"
        Me.cmdPrint_KQTT_Chon.Id = 4
        Me.cmdPrint_KQTT_Chon.ImageIndex = 16
        Me.cmdPrint_KQTT_Chon.Name = "cmdPrint_KQTT_Chon"
        Me.cmdPrint_KQTT_Chon.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_Chon_BTD
        '
        Me.cmdPrint_Chon_BTD.Caption = "BẢNG THEO DÕI KẾT QUẢ HỌC TẬP (CHỌN)"
        Me.cmdPrint_Chon_BTD.Id = 5
        Me.cmdPrint_Chon_BTD.ImageIndex = 16
        Me.cmdPrint_Chon_BTD.Name = "cmdPrint_Chon_BTD"
        Me.cmdPrint_Chon_BTD.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DanhSach_TL
        '
        Me.cmdPrint_DanhSach_TL.Caption = "DANH SÁCH LỚP TÍN CHỈ - KỲ THI PHỤ"
        Me.cmdPrint_DanhSach_TL.Id = 7
        Me.cmdPrint_DanhSach_TL.ImageIndex = 16
        Me.cmdPrint_DanhSach_TL.Name = "cmdPrint_DanhSach_TL"
        Me.cmdPrint_DanhSach_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DS_TH_TL
        '
        Me.cmdPrint_DS_TH_TL.Caption = "DANH SÁCH NHÓM THỰC HÀNH - KỲ THI PHỤ"
        Me.cmdPrint_DS_TH_TL.Id = 8
        Me.cmdPrint_DS_TH_TL.ImageIndex = 16
        Me.cmdPrint_DS_TH_TL.Name = "cmdPrint_DS_TH_TL"
        Me.cmdPrint_DS_TH_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQTT_Chon_TL
        '
        Me.cmdPrint_KQTT_Chon_TL.Caption = "DANH SÁCH KẾT QUẢ THỰC TẬP - KỲ THI PHỤ (CHỌN)"
        Me.cmdPrint_KQTT_Chon_TL.Id = 9
        Me.cmdPrint_KQTT_Chon_TL.ImageIndex = 16
        Me.cmdPrint_KQTT_Chon_TL.Name = "cmdPrint_KQTT_Chon_TL"
        Me.cmdPrint_KQTT_Chon_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_Chon_BTD_TL
        '
        Me.cmdPrint_Chon_BTD_TL.Caption = "BẢNG THEO DÕI KẾT QUẢ HỌC TẬP - KỲ THI PHỤ (CHỌN)"
        Me.cmdPrint_Chon_BTD_TL.Id = 10
        Me.cmdPrint_Chon_BTD_TL.ImageIndex = 16
        Me.cmdPrint_Chon_BTD_TL.Name = "cmdPrint_Chon_BTD_TL"
        Me.cmdPrint_Chon_BTD_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarManager1
        '
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("PopupMenu", New System.Guid("e259ec3f-8673-4306-bb4f-94322df1890e"))})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint_DanhSach, Me.cmdPrint_DSDiemDanh, Me.BarButtonItem1, Me.cmdPrint_KQTT, Me.cmdPrint_KQTT_Chon, Me.cmdPrint_Chon_BTD, Me.cmdPrint_DS_TH, Me.cmdPrint_DanhSach_TL, Me.cmdPrint_DS_TH_TL, Me.cmdPrint_KQTT_Chon_TL, Me.cmdPrint_Chon_BTD_TL, Me.cmdPrint_DSLTC_Multi})
        Me.BarManager1.MaxItemId = 12
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1124, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 566)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1124, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 566)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1124, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 566)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 2
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.Image = My.Resources.Resources.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(1044, 532)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 29)
        Me.cmdClose.TabIndex = 158
        Me.cmdClose.Text = "Thoát"
        '
        'optAll
        '
        Me.optAll.BackColor = System.Drawing.Color.Transparent
        Me.optAll.Location = New System.Drawing.Point(272, 3)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(199, 21)
        Me.optAll.TabIndex = 180
        Me.optAll.Text = "Chọn tất cả"
        Me.optAll.UseVisualStyleBackColor = False
        '
        'trvLop
        '
        Me.trvLop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvLop.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trvLop.ID_chuyen_nganh = 0
        Me.trvLop.ID_lop_bskt = 0
        Me.trvLop.ID_mon = 0
        Me.trvLop.ID_mon_bskt = 0
        Me.trvLop.Location = New System.Drawing.Point(1, 3)
        Me.trvLop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.trvLop.Name = "trvLop"
        Me.trvLop.Size = New System.Drawing.Size(265, 554)
        Me.trvLop.TabIndex = 309
        Me.trvLop.Ten_lop_hp = ""
        Me.trvLop.Ten_mon = ""
        '
        'cmdThemSV
        '
        Me.cmdThemSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdThemSV.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThemSV.Appearance.Options.UseFont = True
        Me.cmdThemSV.Image = My.Resources.Resources.add_16x16
        Me.cmdThemSV.ImageIndex = 19
        Me.cmdThemSV.Location = New System.Drawing.Point(940, 533)
        Me.cmdThemSV.Name = "cmdThemSV"
        Me.cmdThemSV.Size = New System.Drawing.Size(98, 29)
        Me.cmdThemSV.TabIndex = 314
        Me.cmdThemSV.Text = "Lưu"
        '
        'grcDanhSachChon
        '
        Me.grcDanhSachChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachChon.Location = New System.Drawing.Point(272, 281)
        Me.grcDanhSachChon.MainView = Me.grvDanhSachChon
        Me.grcDanhSachChon.Name = "grcDanhSachChon"
        Me.grcDanhSachChon.Size = New System.Drawing.Size(850, 246)
        Me.grcDanhSachChon.TabIndex = 319
        Me.grcDanhSachChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachChon})
        '
        'grvDanhSachChon
        '
        Me.grvDanhSachChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12})
        Me.grvDanhSachChon.GridControl = Me.grcDanhSachChon
        Me.grvDanhSachChon.Name = "grvDanhSachChon"
        Me.grvDanhSachChon.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Embedded
        Me.grvDanhSachChon.OptionsSelection.MultiSelect = True
        Me.grvDanhSachChon.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachChon.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachChon.OptionsView.ShowViewCaption = True
        Me.grvDanhSachChon.ViewCaption = "TỔNG SỐ THÍ SINH"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Chọn"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "Chon"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 37
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "STT"
        Me.GridColumn3.FieldName = "STT"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 35
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Mã hồ sơ"
        Me.GridColumn4.FieldName = "Ma_ho_so"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 74
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Họ tên"
        Me.GridColumn5.FieldName = "Ho_ten"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Width = 120
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Họ đệm"
        Me.GridColumn6.FieldName = "Ho_Dem"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 110
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Tên"
        Me.GridColumn7.FieldName = "Ten"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 59
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Ngày sinh"
        Me.GridColumn8.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn8.FieldName = "Ngay_sinh"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.ReadOnly = True
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 5
        Me.GridColumn8.Width = 68
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Chuyên ngành tốt nghiệp"
        Me.GridColumn9.FieldName = "Chuyen_nganh_tot_nghiep"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 82
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Thuộc ngành"
        Me.GridColumn10.FieldName = "Thuoc_nganh"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 8
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Tên khoa"
        Me.GridColumn11.FieldName = "Ten_khoa"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Width = 163
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Nơi sinh"
        Me.GridColumn12.FieldName = "Noi_sinh"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 6
        Me.GridColumn12.Width = 101
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Image = My.Resources.Resources.Delete
        Me.cmdRemove.ImageIndex = 4
        Me.cmdRemove.Location = New System.Drawing.Point(1044, 246)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 29)
        Me.cmdRemove.TabIndex = 321
        Me.cmdRemove.Text = "Xóa"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Image = My.Resources.Resources.Add
        Me.cmdAdd.ImageIndex = 0
        Me.cmdAdd.Location = New System.Drawing.Point(963, 246)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 29)
        Me.cmdAdd.TabIndex = 320
        Me.cmdAdd.Text = "Thêm"
        '
        'chkAll2
        '
        Me.chkAll2.AutoSize = True
        Me.chkAll2.BackColor = System.Drawing.Color.Transparent
        Me.chkAll2.Location = New System.Drawing.Point(272, 252)
        Me.chkAll2.Name = "chkAll2"
        Me.chkAll2.Size = New System.Drawing.Size(124, 26)
        Me.chkAll2.TabIndex = 322
        Me.chkAll2.Text = "Chọn tất cả"
        Me.chkAll2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(706, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(505, 23)
        Me.Label1.TabIndex = 323
        Me.Label1.Text = "Lưu ý: Chọn đúng môn học Tổ chức thi mới hiện sinh viên"
        '
        'frmESS_ToChucThi_BSKT_ThemSinhVien
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1124, 566)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkAll2)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.grcDanhSachChon)
        Me.Controls.Add(Me.cmdThemSV)
        Me.Controls.Add(Me.trvLop)
        Me.Controls.Add(Me.optAll)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmESS_ToChucThi_BSKT_ThemSinhVien"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DANH SACH SINH VIEN LOP TIN CHI"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachChon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMa_sv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_khoa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNoi_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint_DanhSach As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents cmdPrint_DSDiemDanh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colChuyen_nganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrint_KQTT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQTT_Chon As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_Chon_BTD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents optAll As System.Windows.Forms.CheckBox
    Friend WithEvents colTT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrint_DS_TH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DanhSach_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DS_TH_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQTT_Chon_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_Chon_BTD_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colHo_Dem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrint_DSLTC_Multi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents trvLop As Admission_TuyenSinh.TreeView_LopBSKT
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdThemSV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grcDanhSachChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkAll2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
