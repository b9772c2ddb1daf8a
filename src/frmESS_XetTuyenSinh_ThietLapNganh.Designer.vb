<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESS_XetTuyenSinh_ThietLapNganh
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
        Me.components = New System.ComponentModel.Container()
        Me.grcDanhSachNganhGoc = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachNganhGoc = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grcNganh_PhuongAn = New DevExpress.XtraGrid.GridControl()
        Me.grvNganh_PhuongAn = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbNam_tuyen_sinh = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmbDot_tuyen = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnThoat = New System.Windows.Forms.ToolStripButton()
        Me.tsdKeHoachThiBoMon = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnTKBTuan = New System.Windows.Forms.ToolStripMenuItem()
        Me.printDanhSachDo = New System.Windows.Forms.ToolStripMenuItem()
        Me.printChuaXacNhan_NhapHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.printThiSinhTruot = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrint_DanhSachTheoNganh = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdMauTuyenSinh_BGD = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnKhoaPhuongAn = New System.Windows.Forms.ToolStripButton()
        Me.btnLuuDiemChuan = New System.Windows.Forms.ToolStripButton()
        Me.cmdHinhThucXet = New System.Windows.Forms.ToolStripButton()
        Me.grcNganh = New DevExpress.XtraGrid.GridControl()
        Me.grvNganh = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grcToHop = New DevExpress.XtraGrid.GridControl()
        Me.grvToHop = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        CType(Me.grcDanhSachNganhGoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachNganhGoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcNganh_PhuongAn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvNganh_PhuongAn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grcNganh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvNganh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcToHop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvToHop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grcDanhSachNganhGoc
        '
        Me.grcDanhSachNganhGoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachNganhGoc.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grcDanhSachNganhGoc.Location = New System.Drawing.Point(1, 372)
        Me.grcDanhSachNganhGoc.MainView = Me.grvDanhSachNganhGoc
        Me.grcDanhSachNganhGoc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grcDanhSachNganhGoc.Name = "grcDanhSachNganhGoc"
        Me.grcDanhSachNganhGoc.Size = New System.Drawing.Size(609, 273)
        Me.grcDanhSachNganhGoc.TabIndex = 156
        Me.grcDanhSachNganhGoc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachNganhGoc})
        '
        'grvDanhSachNganhGoc
        '
        Me.grvDanhSachNganhGoc.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.GridColumn10, Me.GridColumn15})
        Me.grvDanhSachNganhGoc.GridControl = Me.grcDanhSachNganhGoc
        Me.grvDanhSachNganhGoc.Name = "grvDanhSachNganhGoc"
        Me.grvDanhSachNganhGoc.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvDanhSachNganhGoc.OptionsSelection.MultiSelect = True
        Me.grvDanhSachNganhGoc.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachNganhGoc.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachNganhGoc.OptionsView.ShowViewCaption = True
        Me.grvDanhSachNganhGoc.ViewCaption = "DANH SÁCH NGÀNH"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 29
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Mã ngành"
        Me.GridColumn10.FieldName = "Ma_nganh"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 78
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Tên ngành"
        Me.GridColumn15.FieldName = "Ten_nganh"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 2
        Me.GridColumn15.Width = 214
        '
        'grcNganh_PhuongAn
        '
        Me.grcNganh_PhuongAn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcNganh_PhuongAn.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grcNganh_PhuongAn.Location = New System.Drawing.Point(1, 63)
        Me.grcNganh_PhuongAn.MainView = Me.grvNganh_PhuongAn
        Me.grcNganh_PhuongAn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grcNganh_PhuongAn.Name = "grcNganh_PhuongAn"
        Me.grcNganh_PhuongAn.Size = New System.Drawing.Size(512, 303)
        Me.grcNganh_PhuongAn.TabIndex = 227
        Me.grcNganh_PhuongAn.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvNganh_PhuongAn})
        '
        'grvNganh_PhuongAn
        '
        Me.grvNganh_PhuongAn.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn6, Me.GridColumn7})
        Me.grvNganh_PhuongAn.GridControl = Me.grcNganh_PhuongAn
        Me.grvNganh_PhuongAn.Name = "grvNganh_PhuongAn"
        Me.grvNganh_PhuongAn.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvNganh_PhuongAn.OptionsSelection.MultiSelect = True
        Me.grvNganh_PhuongAn.OptionsView.ShowAutoFilterRow = True
        Me.grvNganh_PhuongAn.OptionsView.ShowGroupPanel = False
        Me.grvNganh_PhuongAn.OptionsView.ShowViewCaption = True
        Me.grvNganh_PhuongAn.ViewCaption = "DANH SÁCH CÁC HÌNH THỨC XÉT TUYỂN SINH"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Tên hình thức xét tuyển"
        Me.GridColumn2.FieldName = "Ten_hinh_thuc"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 306
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Chỉ tiêu"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "Chi_tieu"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.Width = 46
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Điểm chuẩn"
        Me.GridColumn7.DisplayFormat.FormatString = "#.##"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn7.FieldName = "Diem_chuan"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Width = 117
        '
        'cmbNam_tuyen_sinh
        '
        Me.cmbNam_tuyen_sinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_tuyen_sinh.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbNam_tuyen_sinh.Location = New System.Drawing.Point(116, 34)
        Me.cmbNam_tuyen_sinh.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.cmbNam_tuyen_sinh.Name = "cmbNam_tuyen_sinh"
        Me.cmbNam_tuyen_sinh.Size = New System.Drawing.Size(117, 24)
        Me.cmbNam_tuyen_sinh.TabIndex = 229
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 36)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 23)
        Me.Label3.TabIndex = 228
        Me.Label3.Text = "Năm tuyển sinh:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdPrinThongKe
        '
        Me.cmdPrinThongKe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrinThongKe.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrinThongKe.Appearance.Options.UseFont = True
        Me.cmdPrinThongKe.Image = My.Resources.Resources.Print
        Me.cmdPrinThongKe.ImageIndex = 0
        Me.cmdPrinThongKe.Location = New System.Drawing.Point(1184, -4)
        Me.cmdPrinThongKe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdPrinThongKe.Name = "cmdPrinThongKe"
        Me.cmdPrinThongKe.Size = New System.Drawing.Size(123, 33)
        Me.cmdPrinThongKe.TabIndex = 236
        Me.cmdPrinThongKe.Text = "In thống kê"
        '
        'cmdImportExcell
        '
        Me.cmdImportExcell.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportExcell.Appearance.Options.UseFont = True
        Me.cmdImportExcell.Image = My.Resources.Resources.Save
        Me.cmdImportExcell.ImageIndex = 0
        Me.cmdImportExcell.Location = New System.Drawing.Point(488, 0)
        Me.cmdImportExcell.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdImportExcell.Name = "cmdImportExcell"
        Me.cmdImportExcell.Size = New System.Drawing.Size(232, 33)
        Me.cmdImportExcell.TabIndex = 238
        Me.cmdImportExcell.Text = "Import kết quả thi THPT QG"
        '
        'cmdFolder
        '
        Me.cmdFolder.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFolder.Appearance.Options.UseFont = True
        Me.cmdFolder.Image = My.Resources.Resources.Folder
        Me.cmdFolder.ImageIndex = 0
        Me.cmdFolder.Location = New System.Drawing.Point(261, 0)
        Me.cmdFolder.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdFolder.Name = "cmdFolder"
        Me.cmdFolder.Size = New System.Drawing.Size(49, 33)
        Me.cmdFolder.TabIndex = 239
        Me.cmdFolder.Text = "..."
        '
        'cmbChonFile
        '
        Me.cmbChonFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChonFile.Location = New System.Drawing.Point(115, 5)
        Me.cmbChonFile.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbChonFile.Name = "cmbChonFile"
        Me.cmbChonFile.Size = New System.Drawing.Size(141, 24)
        Me.cmbChonFile.TabIndex = 240
        '
        'lblBang_tinh
        '
        Me.lblBang_tinh.Location = New System.Drawing.Point(-16, 4)
        Me.lblBang_tinh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBang_tinh.Name = "lblBang_tinh"
        Me.lblBang_tinh.Size = New System.Drawing.Size(123, 30)
        Me.lblBang_tinh.TabIndex = 241
        Me.lblBang_tinh.Text = "Chọn Sheet:"
        Me.lblBang_tinh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCot_CMTND
        '
        Me.cmbCot_CMTND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCot_CMTND.Location = New System.Drawing.Point(373, 4)
        Me.cmbCot_CMTND.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbCot_CMTND.Name = "cmbCot_CMTND"
        Me.cmbCot_CMTND.Size = New System.Drawing.Size(113, 24)
        Me.cmbCot_CMTND.TabIndex = 242
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(313, 1)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 30)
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
        Me.cmdTrung_THPTQG.Location = New System.Drawing.Point(1021, -1)
        Me.cmdTrung_THPTQG.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdTrung_THPTQG.Name = "cmdTrung_THPTQG"
        Me.cmdTrung_THPTQG.Size = New System.Drawing.Size(163, 33)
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
        Me.cmdNhapHoc.Location = New System.Drawing.Point(757, 0)
        Me.cmdNhapHoc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdNhapHoc.Name = "cmdNhapHoc"
        Me.cmdNhapHoc.Size = New System.Drawing.Size(172, 33)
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
        Me.SimpleButton2.Location = New System.Drawing.Point(931, -1)
        Me.SimpleButton2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(92, 33)
        Me.SimpleButton2.TabIndex = 249
        Me.SimpleButton2.Text = "CheckIn"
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
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1308, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 644)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1308, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 644)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1308, 0)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 644)
        '
        'cmbDot_tuyen
        '
        Me.cmbDot_tuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_tuyen.Location = New System.Drawing.Point(520, 33)
        Me.cmbDot_tuyen.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.cmbDot_tuyen.Name = "cmbDot_tuyen"
        Me.cmbDot_tuyen.Size = New System.Drawing.Size(529, 24)
        Me.cmbDot_tuyen.TabIndex = 270
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(440, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 23)
        Me.Label2.TabIndex = 269
        Me.Label2.Text = "Đợt tuyển:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnThoat, Me.tsdKeHoachThiBoMon, Me.btnKhoaPhuongAn, Me.btnLuuDiemChuan, Me.cmdHinhThucXet})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(1308, 27)
        Me.ToolStrip1.TabIndex = 276
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnThoat
        '
        Me.btnThoat.Image = My.Resources.Resources.Close
        Me.btnThoat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(71, 24)
        Me.btnThoat.Text = "Thoát"
        Me.btnThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tsdKeHoachThiBoMon
        '
        Me.tsdKeHoachThiBoMon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTKBTuan, Me.printDanhSachDo, Me.printChuaXacNhan_NhapHoc, Me.printThiSinhTruot, Me.btnPrint_DanhSachTheoNganh, Me.cmdMauTuyenSinh_BGD})
        Me.tsdKeHoachThiBoMon.Image = My.Resources.Resources.Print
        Me.tsdKeHoachThiBoMon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsdKeHoachThiBoMon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdKeHoachThiBoMon.Name = "tsdKeHoachThiBoMon"
        Me.tsdKeHoachThiBoMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsdKeHoachThiBoMon.Size = New System.Drawing.Size(183, 24)
        Me.tsdKeHoachThiBoMon.Text = "In Báo cáo tuyển sinh"
        Me.tsdKeHoachThiBoMon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsdKeHoachThiBoMon.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnTKBTuan
        '
        Me.btnTKBTuan.Name = "btnTKBTuan"
        Me.btnTKBTuan.Size = New System.Drawing.Size(329, 26)
        Me.btnTKBTuan.Text = "In danh sách đầy đủ (Đỗ và Trượt)"
        '
        'printDanhSachDo
        '
        Me.printDanhSachDo.Name = "printDanhSachDo"
        Me.printDanhSachDo.Size = New System.Drawing.Size(329, 26)
        Me.printDanhSachDo.Text = "In danh sách thí sinh đỗ"
        '
        'printChuaXacNhan_NhapHoc
        '
        Me.printChuaXacNhan_NhapHoc.Name = "printChuaXacNhan_NhapHoc"
        Me.printChuaXacNhan_NhapHoc.Size = New System.Drawing.Size(329, 26)
        Me.printChuaXacNhan_NhapHoc.Text = "In danh sách chưa xác nhận nhập học"
        '
        'printThiSinhTruot
        '
        Me.printThiSinhTruot.Name = "printThiSinhTruot"
        Me.printThiSinhTruot.Size = New System.Drawing.Size(329, 26)
        Me.printThiSinhTruot.Text = "In danh sách thí sinh trượt"
        '
        'btnPrint_DanhSachTheoNganh
        '
        Me.btnPrint_DanhSachTheoNganh.Name = "btnPrint_DanhSachTheoNganh"
        Me.btnPrint_DanhSachTheoNganh.Size = New System.Drawing.Size(329, 26)
        Me.btnPrint_DanhSachTheoNganh.Text = "In danh sách theo Ngành tuyển sinh"
        '
        'cmdMauTuyenSinh_BGD
        '
        Me.cmdMauTuyenSinh_BGD.Name = "cmdMauTuyenSinh_BGD"
        Me.cmdMauTuyenSinh_BGD.Size = New System.Drawing.Size(329, 26)
        Me.cmdMauTuyenSinh_BGD.Text = "In báo cáo Tuyển sinh - Mẫu BGD"
        '
        'btnKhoaPhuongAn
        '
        Me.btnKhoaPhuongAn.Image = My.Resources.Resources.Locked
        Me.btnKhoaPhuongAn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnKhoaPhuongAn.Name = "btnKhoaPhuongAn"
        Me.btnKhoaPhuongAn.Size = New System.Drawing.Size(143, 24)
        Me.btnKhoaPhuongAn.Text = "Khóa phương án"
        Me.btnKhoaPhuongAn.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnLuuDiemChuan
        '
        Me.btnLuuDiemChuan.Image = My.Resources.Resources.Save
        Me.btnLuuDiemChuan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLuuDiemChuan.Name = "btnLuuDiemChuan"
        Me.btnLuuDiemChuan.Size = New System.Drawing.Size(175, 24)
        Me.btnLuuDiemChuan.Text = "Cập nhật Điểm chuẩn"
        Me.btnLuuDiemChuan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmdHinhThucXet
        '
        Me.cmdHinhThucXet.Image = My.Resources.Resources.HosoSV
        Me.cmdHinhThucXet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdHinhThucXet.Name = "cmdHinhThucXet"
        Me.cmdHinhThucXet.Size = New System.Drawing.Size(363, 24)
        Me.cmdHinhThucXet.Text = "Định nghĩa các hình thức xét tuyển theo Đợt tuyển"
        '
        'grcNganh
        '
        Me.grcNganh.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcNganh.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grcNganh.Location = New System.Drawing.Point(691, 372)
        Me.grcNganh.MainView = Me.grvNganh
        Me.grcNganh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grcNganh.Name = "grcNganh"
        Me.grcNganh.Size = New System.Drawing.Size(616, 273)
        Me.grcNganh.TabIndex = 281
        Me.grcNganh.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvNganh})
        '
        'grvNganh
        '
        Me.grvNganh.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn5, Me.GridColumn8, Me.GridColumn9})
        Me.grvNganh.GridControl = Me.grcNganh
        Me.grvNganh.Name = "grvNganh"
        Me.grvNganh.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvNganh.OptionsSelection.MultiSelect = True
        Me.grvNganh.OptionsView.ShowAutoFilterRow = True
        Me.grvNganh.OptionsView.ShowGroupPanel = False
        Me.grvNganh.OptionsView.ShowViewCaption = True
        Me.grvNganh.ViewCaption = "DANH SÁCH NGÀNH TUYỂN SINH"
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Chọn"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn5.FieldName = "Chon"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 0
        Me.GridColumn5.Width = 30
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Mã ngành tuyển sinh"
        Me.GridColumn8.FieldName = "Ma_nganh"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 1
        Me.GridColumn8.Width = 108
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Tên ngành tuyển sinh"
        Me.GridColumn9.FieldName = "Ten_nganh"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 2
        Me.GridColumn9.Width = 190
        '
        'grcToHop
        '
        Me.grcToHop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcToHop.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grcToHop.Location = New System.Drawing.Point(520, 63)
        Me.grcToHop.MainView = Me.grvToHop
        Me.grcToHop.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grcToHop.Name = "grcToHop"
        Me.grcToHop.Size = New System.Drawing.Size(784, 303)
        Me.grcToHop.TabIndex = 282
        Me.grcToHop.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvToHop})
        '
        'grvToHop
        '
        Me.grvToHop.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn14, Me.GridColumn16, Me.GridColumn1, Me.GridColumn3})
        Me.grvToHop.GridControl = Me.grcToHop
        Me.grvToHop.Name = "grvToHop"
        Me.grvToHop.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvToHop.OptionsSelection.MultiSelect = True
        Me.grvToHop.OptionsView.ShowAutoFilterRow = True
        Me.grvToHop.OptionsView.ShowGroupPanel = False
        Me.grvToHop.OptionsView.ShowViewCaption = True
        Me.grvToHop.ViewCaption = "DANH SÁCH CÁC TỔ HỢP"
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Mã tổ hợp"
        Me.GridColumn14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn14.FieldName = "Ma_to_hop"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 0
        Me.GridColumn14.Width = 66
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Tên tổ hợp"
        Me.GridColumn16.FieldName = "To_hop_mon"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 1
        Me.GridColumn16.Width = 204
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Môn UT1"
        Me.GridColumn1.FieldName = "Mon_uu_tien1"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 109
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Môn UT2"
        Me.GridColumn3.FieldName = "Mon_uu_tien2"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 118
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = My.Resources.Resources.Add
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(617, 470)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(69, 28)
        Me.btnAdd.TabIndex = 287
        Me.btnAdd.Text = "=>>"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Image = My.Resources.Resources.Remove
        Me.btnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDel.Location = New System.Drawing.Point(617, 510)
        Me.btnDel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(69, 28)
        Me.btnDel.TabIndex = 288
        Me.btnDel.Text = "<<="
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'frmESS_XetTuyenSinh_ThietLapNganh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1308, 644)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grcToHop)
        Me.Controls.Add(Me.grcNganh)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.cmbDot_tuyen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.cmdNhapHoc)
        Me.Controls.Add(Me.cmdTrung_THPTQG)
        Me.Controls.Add(Me.cmbCot_CMTND)
        Me.Controls.Add(Me.cmbChonFile)
        Me.Controls.Add(Me.lblBang_tinh)
        Me.Controls.Add(Me.cmdFolder)
        Me.Controls.Add(Me.cmdImportExcell)
        Me.Controls.Add(Me.cmdPrinThongKe)
        Me.Controls.Add(Me.cmbNam_tuyen_sinh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grcNganh_PhuongAn)
        Me.Controls.Add(Me.grcDanhSachNganhGoc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmESS_XetTuyenSinh_ThietLapNganh"
        Me.Text = "XÉT DUYỆT PHƯƠNG ÁN TUYỂN SINH"
        CType(Me.grcDanhSachNganhGoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachNganhGoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcNganh_PhuongAn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvNganh_PhuongAn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grcNganh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvNganh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcToHop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvToHop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grcDanhSachNganhGoc As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachNganhGoc As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcNganh_PhuongAn As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvNganh_PhuongAn As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbNam_tuyen_sinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrinThongKe As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdImportExcell As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdFolder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmbChonFile As System.Windows.Forms.ComboBox
    Friend WithEvents lblBang_tinh As System.Windows.Forms.Label
    Friend WithEvents cmbCot_CMTND As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmdTrung_THPTQG As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdNhapHoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents cmbDot_tuyen As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnThoat As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsdKeHoachThiBoMon As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnTKBTuan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printDanhSachDo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printChuaXacNhan_NhapHoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printThiSinhTruot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint_DanhSachTheoNganh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnKhoaPhuongAn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLuuDiemChuan As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMauTuyenSinh_BGD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grcToHop As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvToHop As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcNganh As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvNganh As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cmdHinhThucXet As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
End Class
