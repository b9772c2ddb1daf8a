<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXepThoiKhoaBieu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.luDot = New DevExpress.XtraEditors.LookUpEdit()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbID_chuyen_nganh = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbNamHoc = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mnKiemTraLichTrung = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbChucNang = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnKhoa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnKiemTraLichBanPhong = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnElearning = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLichMoPhong = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnChuanHoaBuoiHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnXepTuDongMonChung = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnImportThoiKhoaBieu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDangKyTuDong = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImportDangKyExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnXepList = New System.Windows.Forms.ToolStripButton()
        Me.PhânEmailChoZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInTienDo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInTheoGiaoVien = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInTheoPhong = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInLichTuNgayDenNgay = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInTkbTheoNgay = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrintAllKy = New System.Windows.Forms.ToolStripMenuItem()
        Me.printToanTruong = New System.Windows.Forms.ToolStripMenuItem()
        Me.printTheoNganh = New System.Windows.Forms.ToolStripMenuItem()
        Me.printTheoBoMon = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTKBTuan = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsdKeHoachThiBoMon = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnInTheoLop = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnThoat = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnReload = New System.Windows.Forms.ToolStripButton()
        Me.btnLuu = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplashScreenManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.Admission_TuyenSinh.waitForm), True, True)
        CType(Me.luDot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(519, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 19)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = "(*)"
        '
        'luDot
        '
        Me.luDot.Location = New System.Drawing.Point(274, 2)
        Me.luDot.Name = "luDot"
        Me.luDot.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.luDot.Properties.Appearance.Options.UseFont = True
        Me.luDot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luDot.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID_dot_tuyen", "ID_dot_tuyen", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_dot", "Đợt"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Nam_hoc", "Năm học"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_he", "Tên hệ", 20, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tu_tuan", "Từ tuần"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Den_tuan", "Đến tuần")})
        Me.luDot.Properties.DisplayMember = "Hien_thi"
        Me.luDot.Properties.ValueMember = "ID_dot_tuyen"
        Me.luDot.Size = New System.Drawing.Size(239, 26)
        Me.luDot.TabIndex = 128
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grcDanhSach)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 68)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1370, 448)
        Me.Panel2.TabIndex = 127
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grcDanhSach.Location = New System.Drawing.Point(0, 0)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(1367, 448)
        Me.grcDanhSach.TabIndex = 5
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grvDanhSach.Appearance.OddRow.Options.UseBackColor = True
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn9, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn1, Me.GridColumn7, Me.GridColumn8})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsBehavior.ReadOnly = True
        Me.grvDanhSach.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.[Default]
        Me.grvDanhSach.OptionsView.AllowCellMerge = True
        Me.grvDanhSach.OptionsView.EnableAppearanceOddRow = True
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "STT"
        Me.GridColumn9.FieldName = "STT"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.FixedWidth = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 60
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "Tên học phần"
        Me.GridColumn2.FieldName = "Ten_mon"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 147
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Số tín chỉ"
        Me.GridColumn3.FieldName = "So_tin_chi"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 147
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Tên lớp tín chỉ"
        Me.GridColumn4.FieldName = "Ten_lop_bskt"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 147
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "Thời gian"
        Me.GridColumn5.FieldName = "Thoi_gian"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 178
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "Thứ"
        Me.GridColumn6.FieldName = "Thu"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 102
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Tiết"
        Me.GridColumn1.FieldName = "Tiet"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 6
        Me.GridColumn1.Width = 152
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "Phòng"
        Me.GridColumn7.FieldName = "Phong"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 7
        Me.GridColumn7.Width = 152
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "Giáo viên"
        Me.GridColumn8.FieldName = "Ho_ten"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 8
        Me.GridColumn8.Width = 169
        '
        'cmbID_chuyen_nganh
        '
        Me.cmbID_chuyen_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_chuyen_nganh.Font = New System.Drawing.Font("Segoe UI", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cmbID_chuyen_nganh.FormattingEnabled = True
        Me.cmbID_chuyen_nganh.Location = New System.Drawing.Point(90, 3)
        Me.cmbID_chuyen_nganh.Name = "cmbID_chuyen_nganh"
        Me.cmbID_chuyen_nganh.Size = New System.Drawing.Size(242, 27)
        Me.cmbID_chuyen_nganh.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 19)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Ngành TS:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbID_chuyen_nganh)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1370, 41)
        Me.Panel1.TabIndex = 126
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(231, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 19)
        Me.Label4.TabIndex = 125
        Me.Label4.Text = "Đợt:"
        '
        'cmbNamHoc
        '
        Me.cmbNamHoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNamHoc.Font = New System.Drawing.Font("Segoe UI", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cmbNamHoc.FormattingEnabled = True
        Me.cmbNamHoc.Location = New System.Drawing.Point(90, 2)
        Me.cmbNamHoc.Name = "cmbNamHoc"
        Me.cmbNamHoc.Size = New System.Drawing.Size(106, 27)
        Me.cmbNamHoc.TabIndex = 124
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 19)
        Me.Label2.TabIndex = 123
        Me.Label2.Text = "Năm học:"
        '
        'mnKiemTraLichTrung
        '
        Me.mnKiemTraLichTrung.Image = Global.Admission_TuyenSinh.My.Resources.Resources.edittask_16x16
        Me.mnKiemTraLichTrung.Name = "mnKiemTraLichTrung"
        Me.mnKiemTraLichTrung.Size = New System.Drawing.Size(292, 26)
        Me.mnKiemTraLichTrung.Text = "Kiểm tra lịch trùng"
        '
        'cmbChucNang
        '
        Me.cmbChucNang.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnKhoa, Me.mnKiemTraLichTrung, Me.mnKiemTraLichBanPhong, Me.mnElearning, Me.mnLichMoPhong, Me.mnChuanHoaBuoiHoc, Me.mnXepTuDongMonChung, Me.mnImportThoiKhoaBieu, Me.mnDangKyTuDong, Me.btnImportDangKyExcel})
        Me.cmbChucNang.Image = Global.Admission_TuyenSinh.My.Resources.Resources.DanhMuc
        Me.cmbChucNang.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmbChucNang.Name = "cmbChucNang"
        Me.cmbChucNang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbChucNang.Size = New System.Drawing.Size(113, 24)
        Me.cmbChucNang.Text = "Chức năng"
        Me.cmbChucNang.Visible = False
        '
        'mnKhoa
        '
        Me.mnKhoa.Image = Global.Admission_TuyenSinh.My.Resources.Resources.DangNhap
        Me.mnKhoa.Name = "mnKhoa"
        Me.mnKhoa.Size = New System.Drawing.Size(292, 26)
        Me.mnKhoa.Text = "Khoá"
        '
        'mnKiemTraLichBanPhong
        '
        Me.mnKiemTraLichBanPhong.Image = Global.Admission_TuyenSinh.My.Resources.Resources.edittask_16x16
        Me.mnKiemTraLichBanPhong.Name = "mnKiemTraLichBanPhong"
        Me.mnKiemTraLichBanPhong.Size = New System.Drawing.Size(292, 26)
        Me.mnKiemTraLichBanPhong.Text = "Kiểm tra lịch bận phòng"
        '
        'mnElearning
        '
        Me.mnElearning.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Save
        Me.mnElearning.Name = "mnElearning"
        Me.mnElearning.Size = New System.Drawing.Size(292, 26)
        Me.mnElearning.Text = "Tạo Elearning"
        '
        'mnLichMoPhong
        '
        Me.mnLichMoPhong.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Save
        Me.mnLichMoPhong.Name = "mnLichMoPhong"
        Me.mnLichMoPhong.Size = New System.Drawing.Size(292, 26)
        Me.mnLichMoPhong.Text = "Lịch mở phòng"
        '
        'mnChuanHoaBuoiHoc
        '
        Me.mnChuanHoaBuoiHoc.Image = Global.Admission_TuyenSinh.My.Resources.Resources.ChuyenLop
        Me.mnChuanHoaBuoiHoc.Name = "mnChuanHoaBuoiHoc"
        Me.mnChuanHoaBuoiHoc.Size = New System.Drawing.Size(292, 26)
        Me.mnChuanHoaBuoiHoc.Text = "Chuẩn hoá buổi học"
        Me.mnChuanHoaBuoiHoc.Visible = False
        '
        'mnXepTuDongMonChung
        '
        Me.mnXepTuDongMonChung.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Save
        Me.mnXepTuDongMonChung.Name = "mnXepTuDongMonChung"
        Me.mnXepTuDongMonChung.Size = New System.Drawing.Size(292, 26)
        Me.mnXepTuDongMonChung.Text = "Xếp lịch tự động môn chung"
        Me.mnXepTuDongMonChung.Visible = False
        '
        'mnImportThoiKhoaBieu
        '
        Me.mnImportThoiKhoaBieu.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Excel
        Me.mnImportThoiKhoaBieu.Name = "mnImportThoiKhoaBieu"
        Me.mnImportThoiKhoaBieu.Size = New System.Drawing.Size(292, 26)
        Me.mnImportThoiKhoaBieu.Text = "Import thời khóa biểu"
        '
        'mnDangKyTuDong
        '
        Me.mnDangKyTuDong.Image = Global.Admission_TuyenSinh.My.Resources.Resources.XetDuyet
        Me.mnDangKyTuDong.Name = "mnDangKyTuDong"
        Me.mnDangKyTuDong.Size = New System.Drawing.Size(292, 26)
        Me.mnDangKyTuDong.Text = "Đăng ký tự động theo phạm vi"
        '
        'btnImportDangKyExcel
        '
        Me.btnImportDangKyExcel.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Import
        Me.btnImportDangKyExcel.Name = "btnImportDangKyExcel"
        Me.btnImportDangKyExcel.Size = New System.Drawing.Size(292, 26)
        Me.btnImportDangKyExcel.Text = "Đăng ký tự động theo file excel"
        '
        'btnXepList
        '
        Me.btnXepList.Image = Global.Admission_TuyenSinh.My.Resources.Resources.ChuongTrinhDaoTao
        Me.btnXepList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnXepList.Name = "btnXepList"
        Me.btnXepList.Size = New System.Drawing.Size(116, 24)
        Me.btnXepList.Text = "Xếp theo DS"
        Me.btnXepList.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'PhânEmailChoZoomToolStripMenuItem
        '
        Me.PhânEmailChoZoomToolStripMenuItem.Name = "PhânEmailChoZoomToolStripMenuItem"
        Me.PhânEmailChoZoomToolStripMenuItem.Size = New System.Drawing.Size(249, 26)
        Me.PhânEmailChoZoomToolStripMenuItem.Text = "Phân Email cho Zoom"
        Me.PhânEmailChoZoomToolStripMenuItem.Visible = False
        '
        'btnInTienDo
        '
        Me.btnInTienDo.Name = "btnInTienDo"
        Me.btnInTienDo.Size = New System.Drawing.Size(249, 26)
        Me.btnInTienDo.Text = "In tiến độ đào tạo"
        Me.btnInTienDo.Visible = False
        '
        'btnInTheoGiaoVien
        '
        Me.btnInTheoGiaoVien.Name = "btnInTheoGiaoVien"
        Me.btnInTheoGiaoVien.Size = New System.Drawing.Size(249, 26)
        Me.btnInTheoGiaoVien.Text = "In theo giáo viên"
        Me.btnInTheoGiaoVien.Visible = False
        '
        'btnInTheoPhong
        '
        Me.btnInTheoPhong.Name = "btnInTheoPhong"
        Me.btnInTheoPhong.Size = New System.Drawing.Size(249, 26)
        Me.btnInTheoPhong.Text = "In theo phòng"
        Me.btnInTheoPhong.Visible = False
        '
        'btnInLichTuNgayDenNgay
        '
        Me.btnInLichTuNgayDenNgay.Name = "btnInLichTuNgayDenNgay"
        Me.btnInLichTuNgayDenNgay.Size = New System.Drawing.Size(249, 26)
        Me.btnInLichTuNgayDenNgay.Text = "In theo từ ngày đến ngày"
        Me.btnInLichTuNgayDenNgay.Visible = False
        '
        'btnInTkbTheoNgay
        '
        Me.btnInTkbTheoNgay.Name = "btnInTkbTheoNgay"
        Me.btnInTkbTheoNgay.Size = New System.Drawing.Size(249, 26)
        Me.btnInTkbTheoNgay.Text = "In theo ngày"
        Me.btnInTkbTheoNgay.Visible = False
        '
        'btnPrintAllKy
        '
        Me.btnPrintAllKy.Name = "btnPrintAllKy"
        Me.btnPrintAllKy.Size = New System.Drawing.Size(249, 26)
        Me.btnPrintAllKy.Text = "In toàn trường cả kỳ"
        Me.btnPrintAllKy.Visible = False
        '
        'printToanTruong
        '
        Me.printToanTruong.Name = "printToanTruong"
        Me.printToanTruong.Size = New System.Drawing.Size(249, 26)
        Me.printToanTruong.Text = "In thời khóa biểu"
        '
        'printTheoNganh
        '
        Me.printTheoNganh.Name = "printTheoNganh"
        Me.printTheoNganh.Size = New System.Drawing.Size(249, 26)
        Me.printTheoNganh.Text = "In theo ngành"
        Me.printTheoNganh.Visible = False
        '
        'printTheoBoMon
        '
        Me.printTheoBoMon.Name = "printTheoBoMon"
        Me.printTheoBoMon.Size = New System.Drawing.Size(249, 26)
        Me.printTheoBoMon.Text = "In theo bộ môn"
        Me.printTheoBoMon.Visible = False
        '
        'btnTKBTuan
        '
        Me.btnTKBTuan.Name = "btnTKBTuan"
        Me.btnTKBTuan.Size = New System.Drawing.Size(249, 26)
        Me.btnTKBTuan.Text = "In TKB tuần "
        Me.btnTKBTuan.Visible = False
        '
        'tsdKeHoachThiBoMon
        '
        Me.tsdKeHoachThiBoMon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.printToanTruong, Me.printTheoNganh, Me.btnTKBTuan, Me.printTheoBoMon, Me.btnPrintAllKy, Me.btnInTheoLop, Me.btnInTkbTheoNgay, Me.btnInLichTuNgayDenNgay, Me.btnInTheoPhong, Me.btnInTheoGiaoVien, Me.btnInTienDo, Me.PhânEmailChoZoomToolStripMenuItem})
        Me.tsdKeHoachThiBoMon.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Print
        Me.tsdKeHoachThiBoMon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdKeHoachThiBoMon.Name = "tsdKeHoachThiBoMon"
        Me.tsdKeHoachThiBoMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsdKeHoachThiBoMon.Size = New System.Drawing.Size(55, 24)
        Me.tsdKeHoachThiBoMon.Text = "In"
        Me.tsdKeHoachThiBoMon.ToolTipText = "In"
        '
        'btnInTheoLop
        '
        Me.btnInTheoLop.Name = "btnInTheoLop"
        Me.btnInTheoLop.Size = New System.Drawing.Size(249, 26)
        Me.btnInTheoLop.Text = "In theo lớp"
        Me.btnInTheoLop.Visible = False
        '
        'btnThoat
        '
        Me.btnThoat.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Close
        Me.btnThoat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(71, 24)
        Me.btnThoat.Text = "Thoát"
        Me.btnThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnThoat, Me.tsdKeHoachThiBoMon, Me.btnXepList, Me.cmbChucNang, Me.btnReload, Me.btnLuu})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(1370, 27)
        Me.ToolStrip1.TabIndex = 122
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnReload
        '
        Me.btnReload.Image = Global.Admission_TuyenSinh.My.Resources.Resources.DoiChieuDuLieu
        Me.btnReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(103, 24)
        Me.btnReload.Text = "Tải dữ liệu"
        Me.btnReload.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnLuu
        '
        Me.btnLuu.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Save
        Me.btnLuu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLuu.Name = "btnLuu"
        Me.btnLuu.Size = New System.Drawing.Size(57, 24)
        Me.btnLuu.Text = "Lưu"
        Me.btnLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnLuu.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(202, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 19)
        Me.Label1.TabIndex = 129
        Me.Label1.Text = "(*)"
        '
        'SplashScreenManager
        '
        Me.SplashScreenManager.ClosingDelay = 500
        '
        'frmXepThoiKhoaBieu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 516)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.luDot)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbNamHoc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmXepThoiKhoaBieu"
        Me.Text = "frmXepThoiKhoaBieu"
        CType(Me.luDot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label5 As Label
    Friend WithEvents luDot As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Panel2 As Panel
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbID_chuyen_nganh As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbNamHoc As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents mnKiemTraLichTrung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbChucNang As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnKhoa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnKiemTraLichBanPhong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnElearning As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnLichMoPhong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnChuanHoaBuoiHoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnXepTuDongMonChung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnImportThoiKhoaBieu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDangKyTuDong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportDangKyExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnXepList As System.Windows.Forms.ToolStripButton
    Friend WithEvents PhânEmailChoZoomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInTienDo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInTheoGiaoVien As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInTheoPhong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInLichTuNgayDenNgay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInTkbTheoNgay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrintAllKy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printToanTruong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printTheoNganh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printTheoBoMon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTKBTuan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsdKeHoachThiBoMon As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnInTheoLop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnThoat As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnReload As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLuu As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents SplashScreenManager As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
