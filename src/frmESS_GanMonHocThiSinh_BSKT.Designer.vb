<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESS_GanMonHocThiSinh_BSKT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmESS_GanMonHocThiSinh_BSKT))
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.grcDanhSachThiSinh = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachThiSinh = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.cmdThem = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdXoa = New DevExpress.XtraEditors.SimpleButton()
        Me.grcDanhSachMon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachMon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grcDanhSachMonChon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachMonChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TreeView_TuyenSinh1 = New Admission_TuyenSinh.TreeView_TuyenSinhTheoDotTuyen()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grcDanhSachThiSinh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachThiSinh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.grcDanhSachMon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachMon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachMonChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachMonChon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(296, 0)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grcDanhSachThiSinh)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.ShowSplitGlyph = DevExpress.Utils.DefaultBoolean.[True]
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1316, 708)
        Me.SplitContainerControl1.SplitterPosition = 483
        Me.SplitContainerControl1.TabIndex = 0
        '
        'grcDanhSachThiSinh
        '
        Me.grcDanhSachThiSinh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grcDanhSachThiSinh.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grcDanhSachThiSinh.Location = New System.Drawing.Point(0, 0)
        Me.grcDanhSachThiSinh.MainView = Me.grvDanhSachThiSinh
        Me.grcDanhSachThiSinh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grcDanhSachThiSinh.Name = "grcDanhSachThiSinh"
        Me.grcDanhSachThiSinh.Size = New System.Drawing.Size(483, 708)
        Me.grcDanhSachThiSinh.TabIndex = 0
        Me.grcDanhSachThiSinh.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachThiSinh})
        '
        'grvDanhSachThiSinh
        '
        Me.grvDanhSachThiSinh.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn17, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn20, Me.GridColumn4})
        Me.grvDanhSachThiSinh.DetailHeight = 385
        Me.grvDanhSachThiSinh.GridControl = Me.grcDanhSachThiSinh
        Me.grvDanhSachThiSinh.Name = "grvDanhSachThiSinh"
        Me.grvDanhSachThiSinh.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachThiSinh.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachThiSinh.OptionsView.ShowViewCaption = True
        Me.grvDanhSachThiSinh.ViewCaption = "DANH SÁCH THÍ SINH"
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Chọn"
        Me.GridColumn17.FieldName = "Chon"
        Me.GridColumn17.MinWidth = 30
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 0
        Me.GridColumn17.Width = 112
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Mã hồ sơ"
        Me.GridColumn1.FieldName = "Ma_ho_so"
        Me.GridColumn1.MinWidth = 30
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 112
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Họ tên"
        Me.GridColumn2.FieldName = "Ho_ten"
        Me.GridColumn2.MinWidth = 30
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 112
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Ngày sinh"
        Me.GridColumn3.FieldName = "Ngay_sinh"
        Me.GridColumn3.MinWidth = 30
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 112
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Thuộc ngành"
        Me.GridColumn4.FieldName = "Thuoc_nganh"
        Me.GridColumn4.MinWidth = 30
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        Me.GridColumn4.Width = 112
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.cmdThem)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.cmdXoa)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.grcDanhSachMon)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grcDanhSachMonChon)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.ShowSplitGlyph = DevExpress.Utils.DefaultBoolean.[True]
        Me.SplitContainerControl2.Size = New System.Drawing.Size(818, 708)
        Me.SplitContainerControl2.SplitterPosition = 319
        Me.SplitContainerControl2.TabIndex = 0
        '
        'cmdThem
        '
        Me.cmdThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdThem.ImageOptions.Image = CType(resources.GetObject("cmdThem.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdThem.Location = New System.Drawing.Point(583, 279)
        Me.cmdThem.Name = "cmdThem"
        Me.cmdThem.Size = New System.Drawing.Size(112, 34)
        Me.cmdThem.TabIndex = 3
        Me.cmdThem.Text = "Thêm"
        '
        'cmdXoa
        '
        Me.cmdXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXoa.ImageOptions.Image = CType(resources.GetObject("cmdXoa.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdXoa.Location = New System.Drawing.Point(702, 279)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(112, 34)
        Me.cmdXoa.TabIndex = 2
        Me.cmdXoa.Text = "Xóa"
        '
        'grcDanhSachMon
        '
        Me.grcDanhSachMon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachMon.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grcDanhSachMon.Location = New System.Drawing.Point(0, 3)
        Me.grcDanhSachMon.MainView = Me.grvDanhSachMon
        Me.grcDanhSachMon.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grcDanhSachMon.Name = "grcDanhSachMon"
        Me.grcDanhSachMon.Size = New System.Drawing.Size(814, 275)
        Me.grcDanhSachMon.TabIndex = 1
        Me.grcDanhSachMon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachMon})
        '
        'grvDanhSachMon
        '
        Me.grvDanhSachMon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn18, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn10, Me.GridColumn11})
        Me.grvDanhSachMon.DetailHeight = 385
        Me.grvDanhSachMon.GridControl = Me.grcDanhSachMon
        Me.grvDanhSachMon.Name = "grvDanhSachMon"
        Me.grvDanhSachMon.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachMon.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachMon.OptionsView.ShowViewCaption = True
        Me.grvDanhSachMon.ViewCaption = "DANH SÁCH MÔN"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Chọn"
        Me.GridColumn18.FieldName = "Chon"
        Me.GridColumn18.MinWidth = 30
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 0
        Me.GridColumn18.Width = 112
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Ký hiệu"
        Me.GridColumn5.FieldName = "Ky_hieu"
        Me.GridColumn5.MinWidth = 30
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 1
        Me.GridColumn5.Width = 112
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Tên môn"
        Me.GridColumn6.FieldName = "Ten_mon"
        Me.GridColumn6.MinWidth = 30
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 2
        Me.GridColumn6.Width = 112
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Số tín chỉ"
        Me.GridColumn7.FieldName = "So_hoc_trinh"
        Me.GridColumn7.MinWidth = 30
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 3
        Me.GridColumn7.Width = 112
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Lý thuyết"
        Me.GridColumn10.FieldName = "Ly_thuyet"
        Me.GridColumn10.MinWidth = 30
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 4
        Me.GridColumn10.Width = 112
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Thực hành"
        Me.GridColumn11.FieldName = "Thuc_hanh"
        Me.GridColumn11.MinWidth = 30
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 5
        Me.GridColumn11.Width = 112
        '
        'grcDanhSachMonChon
        '
        Me.grcDanhSachMonChon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grcDanhSachMonChon.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grcDanhSachMonChon.Location = New System.Drawing.Point(0, 0)
        Me.grcDanhSachMonChon.MainView = Me.grvDanhSachMonChon
        Me.grcDanhSachMonChon.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grcDanhSachMonChon.Name = "grcDanhSachMonChon"
        Me.grcDanhSachMonChon.Size = New System.Drawing.Size(818, 374)
        Me.grcDanhSachMonChon.TabIndex = 2
        Me.grcDanhSachMonChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachMonChon})
        '
        'grvDanhSachMonChon
        '
        Me.grvDanhSachMonChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn19, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16})
        Me.grvDanhSachMonChon.DetailHeight = 385
        Me.grvDanhSachMonChon.GridControl = Me.grcDanhSachMonChon
        Me.grvDanhSachMonChon.Name = "grvDanhSachMonChon"
        Me.grvDanhSachMonChon.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachMonChon.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachMonChon.OptionsView.ShowViewCaption = True
        Me.grvDanhSachMonChon.ViewCaption = "DANH SÁCH MÔN HỌC THÍ SINH"
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Chọn"
        Me.GridColumn19.FieldName = "Chon"
        Me.GridColumn19.MinWidth = 30
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 0
        Me.GridColumn19.Width = 112
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Ký hiệu"
        Me.GridColumn12.FieldName = "Ky_hieu"
        Me.GridColumn12.MinWidth = 30
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 1
        Me.GridColumn12.Width = 112
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Tên môn"
        Me.GridColumn13.FieldName = "Ten_mon"
        Me.GridColumn13.MinWidth = 30
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 2
        Me.GridColumn13.Width = 112
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Số tín chỉ"
        Me.GridColumn14.FieldName = "So_hoc_trinh"
        Me.GridColumn14.MinWidth = 30
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 3
        Me.GridColumn14.Width = 112
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Lý thuyết"
        Me.GridColumn15.FieldName = "Ly_thuyet"
        Me.GridColumn15.MinWidth = 30
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 4
        Me.GridColumn15.Width = 112
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Thực hành"
        Me.GridColumn16.FieldName = "Thuc_hanh"
        Me.GridColumn16.MinWidth = 30
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 5
        Me.GridColumn16.Width = 112
        '
        'TreeView_TuyenSinh1
        '
        Me.TreeView_TuyenSinh1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView_TuyenSinh1.dt_tuyensinh = Nothing
        Me.TreeView_TuyenSinh1.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView_TuyenSinh1.Location = New System.Drawing.Point(1, 0)
        Me.TreeView_TuyenSinh1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TreeView_TuyenSinh1.Name = "TreeView_TuyenSinh1"
        Me.TreeView_TuyenSinh1.Size = New System.Drawing.Size(288, 695)
        Me.TreeView_TuyenSinh1.TabIndex = 233
        '
        'GridColumn8
        '
        Me.GridColumn8.Name = "GridColumn8"
        '
        'GridColumn9
        '
        Me.GridColumn9.Name = "GridColumn9"
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Chuyên ngành"
        Me.GridColumn20.FieldName = "Chuyen_nganh"
        Me.GridColumn20.MinWidth = 30
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 4
        Me.GridColumn20.Width = 112
        '
        'frmESS_GanMonHocThiSinh_BSKT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 22.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1612, 708)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.TreeView_TuyenSinh1)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmESS_GanMonHocThiSinh_BSKT"
        Me.Text = "frmESS_GanMonHocThiSinh_BSKT"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grcDanhSachThiSinh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachThiSinh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.grcDanhSachMon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachMon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachMonChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachMonChon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grcDanhSachThiSinh As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachThiSinh As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grcDanhSachMon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachMon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TreeView_TuyenSinh1 As Admission_TuyenSinh.TreeView_TuyenSinhTheoDotTuyen
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcDanhSachMonChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachMonChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
End Class
