<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTS_DanhSachThiSinh_DotThi_TongHop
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
        Me.TreeView_TuyenSinh1 = New Admission_TuyenSinh.TreeView_TuyenSinh()
        Me.grcDanhSachThiChon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachThiChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_bao_danh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDiem_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMien_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGhi_chu_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbID_mon = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblBang_tinh = New System.Windows.Forms.Label()
        Me.cmbChonFile = New System.Windows.Forms.ComboBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbMa_ho_so = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbCMND = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbHo_ten = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbDiem_thi = New System.Windows.Forms.ComboBox()
        Me.optHienThi_MonThi_QuocGia = New System.Windows.Forms.CheckBox()
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeView_TuyenSinh1
        '
        Me.TreeView_TuyenSinh1.dt_tuyensinh = Nothing
        Me.TreeView_TuyenSinh1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.TreeView_TuyenSinh1.Location = New System.Drawing.Point(-3, 6)
        Me.TreeView_TuyenSinh1.Name = "TreeView_TuyenSinh1"
        Me.TreeView_TuyenSinh1.Size = New System.Drawing.Size(264, 557)
        Me.TreeView_TuyenSinh1.TabIndex = 0
        '
        'grcDanhSachThiChon
        '
        Me.grcDanhSachThiChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachThiChon.Location = New System.Drawing.Point(259, 97)
        Me.grcDanhSachThiChon.MainView = Me.grvDanhSachThiChon
        Me.grcDanhSachThiChon.Name = "grcDanhSachThiChon"
        Me.grcDanhSachThiChon.Size = New System.Drawing.Size(996, 435)
        Me.grcDanhSachThiChon.TabIndex = 154
        Me.grcDanhSachThiChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachThiChon})
        '
        'grvDanhSachThiChon
        '
        Me.grvDanhSachThiChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn7, Me.colSo_bao_danh, Me.colDiem_thi, Me.colMien_thi, Me.colGhi_chu_thi})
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
        Me.GridColumn2.Width = 84
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Họ tên"
        Me.GridColumn3.FieldName = "Ho_ten"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 151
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
        Me.GridColumn4.Width = 111
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Số CMND"
        Me.GridColumn5.FieldName = "CMND"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 72
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Ngành tuyển sinh"
        Me.GridColumn7.FieldName = "Chuyen_nganh"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 133
        '
        'colSo_bao_danh
        '
        Me.colSo_bao_danh.Caption = "Số báo danh"
        Me.colSo_bao_danh.FieldName = "So_bao_danh"
        Me.colSo_bao_danh.Name = "colSo_bao_danh"
        Me.colSo_bao_danh.Visible = True
        Me.colSo_bao_danh.VisibleIndex = 5
        '
        'colDiem_thi
        '
        Me.colDiem_thi.Caption = "Điểm thi"
        Me.colDiem_thi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDiem_thi.FieldName = "Diem_thi"
        Me.colDiem_thi.Name = "colDiem_thi"
        Me.colDiem_thi.Visible = True
        Me.colDiem_thi.VisibleIndex = 6
        '
        'colMien_thi
        '
        Me.colMien_thi.Caption = "Miễn thi"
        Me.colMien_thi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colMien_thi.FieldName = "Mien_thi"
        Me.colMien_thi.Name = "colMien_thi"
        Me.colMien_thi.Visible = True
        Me.colMien_thi.VisibleIndex = 7
        '
        'colGhi_chu_thi
        '
        Me.colGhi_chu_thi.Caption = "Ghi chú"
        Me.colGhi_chu_thi.FieldName = "Ghi_chu_thi"
        Me.colGhi_chu_thi.Name = "colGhi_chu_thi"
        Me.colGhi_chu_thi.Visible = True
        Me.colGhi_chu_thi.VisibleIndex = 8
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.Appearance.Options.UseFont = True
        Me.cmdRemove.Image = My.Resources.Resources.Remove
        Me.cmdRemove.ImageIndex = 7
        Me.cmdRemove.Location = New System.Drawing.Point(1030, 3)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(80, 22)
        Me.cmdRemove.TabIndex = 168
        Me.cmdRemove.Text = "Xóa"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.Appearance.Options.UseFont = True
        Me.cmdAdd.Image = My.Resources.Resources.Add
        Me.cmdAdd.ImageIndex = 7
        Me.cmdAdd.Location = New System.Drawing.Point(943, 3)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(80, 22)
        Me.cmdAdd.TabIndex = 169
        Me.cmdAdd.Text = "Lưu"
        '
        'cmbID_mon
        '
        Me.cmbID_mon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_mon.FormattingEnabled = True
        Me.cmbID_mon.Location = New System.Drawing.Point(347, 2)
        Me.cmbID_mon.Name = "cmbID_mon"
        Me.cmbID_mon.Size = New System.Drawing.Size(353, 27)
        Me.cmbID_mon.TabIndex = 205
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(267, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 204
        Me.Label5.Text = "Môn thi:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Image = My.Resources.Resources.Excel
        Me.SimpleButton1.ImageIndex = 7
        Me.SimpleButton1.Location = New System.Drawing.Point(1116, 2)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(118, 22)
        Me.SimpleButton1.TabIndex = 206
        Me.SimpleButton1.Text = "Xuất excel"
        '
        'lblBang_tinh
        '
        Me.lblBang_tinh.BackColor = System.Drawing.Color.Transparent
        Me.lblBang_tinh.Location = New System.Drawing.Point(267, 31)
        Me.lblBang_tinh.Name = "lblBang_tinh"
        Me.lblBang_tinh.Size = New System.Drawing.Size(112, 24)
        Me.lblBang_tinh.TabIndex = 229
        Me.lblBang_tinh.Text = "Chọn Sheet:"
        Me.lblBang_tinh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbChonFile
        '
        Me.cmbChonFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChonFile.Location = New System.Drawing.Point(379, 31)
        Me.cmbChonFile.Name = "cmbChonFile"
        Me.cmbChonFile.Size = New System.Drawing.Size(190, 27)
        Me.cmbChonFile.TabIndex = 228
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Image = My.Resources.Resources.Folder
        Me.SimpleButton2.ImageIndex = 7
        Me.SimpleButton2.Location = New System.Drawing.Point(573, 32)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(94, 26)
        Me.SimpleButton2.TabIndex = 230
        Me.SimpleButton2.Text = "Chọn file"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Image = My.Resources.Resources.DoiChieuDuLieu
        Me.SimpleButton3.ImageIndex = 7
        Me.SimpleButton3.Location = New System.Drawing.Point(984, 60)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(167, 22)
        Me.SimpleButton3.TabIndex = 231
        Me.SimpleButton3.Text = "Đồng bộ dữ liệu"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(319, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 24)
        Me.Label1.TabIndex = 233
        Me.Label1.Text = "Mã hồ sơ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMa_ho_so
        '
        Me.cmbMa_ho_so.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMa_ho_so.Location = New System.Drawing.Point(380, 60)
        Me.cmbMa_ho_so.Name = "cmbMa_ho_so"
        Me.cmbMa_ho_so.Size = New System.Drawing.Size(121, 27)
        Me.cmbMa_ho_so.TabIndex = 232
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(506, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 235
        Me.Label2.Text = "Số CMND"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCMND
        '
        Me.cmbCMND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCMND.Location = New System.Drawing.Point(595, 60)
        Me.cmbCMND.Name = "cmbCMND"
        Me.cmbCMND.Size = New System.Drawing.Size(105, 27)
        Me.cmbCMND.TabIndex = 234
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(709, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 237
        Me.Label3.Text = "Hộ và tên"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbHo_ten
        '
        Me.cmbHo_ten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHo_ten.Location = New System.Drawing.Point(798, 60)
        Me.cmbHo_ten.Name = "cmbHo_ten"
        Me.cmbHo_ten.Size = New System.Drawing.Size(132, 27)
        Me.cmbHo_ten.TabIndex = 236
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(713, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 24)
        Me.Label4.TabIndex = 239
        Me.Label4.Text = "Cột điểm môn thi Tuyển sinh"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDiem_thi
        '
        Me.cmbDiem_thi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiem_thi.Location = New System.Drawing.Point(879, 31)
        Me.cmbDiem_thi.Name = "cmbDiem_thi"
        Me.cmbDiem_thi.Size = New System.Drawing.Size(163, 27)
        Me.cmbDiem_thi.TabIndex = 238
        '
        'optHienThi_MonThi_QuocGia
        '
        Me.optHienThi_MonThi_QuocGia.AutoSize = True
        Me.optHienThi_MonThi_QuocGia.Checked = True
        Me.optHienThi_MonThi_QuocGia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optHienThi_MonThi_QuocGia.Location = New System.Drawing.Point(705, 4)
        Me.optHienThi_MonThi_QuocGia.Name = "optHienThi_MonThi_QuocGia"
        Me.optHienThi_MonThi_QuocGia.Size = New System.Drawing.Size(290, 23)
        Me.optHienThi_MonThi_QuocGia.TabIndex = 240
        Me.optHienThi_MonThi_QuocGia.Text = "Chỉ hiển thị môn thi ở Kỳ thi Quốc gia"
        Me.optHienThi_MonThi_QuocGia.UseVisualStyleBackColor = True
        '
        'frmTS_DanhSachThiSinh_DotThi_TongHop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1254, 561)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbDiem_thi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbHo_ten)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbCMND)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbMa_ho_so)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.lblBang_tinh)
        Me.Controls.Add(Me.cmbChonFile)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.cmbID_mon)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.grcDanhSachThiChon)
        Me.Controls.Add(Me.TreeView_TuyenSinh1)
        Me.Controls.Add(Me.optHienThi_MonThi_QuocGia)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTS_DanhSachThiSinh_DotThi_TongHop"
        Me.Text = "DANH SÁCH THÍ SINH THEO NHÓM THI"
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents TreeView_TuyenSinh1 As TreeView_TuyenSinh
    Friend WithEvents grcDanhSachThiChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachThiChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGhi_chu_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colSo_bao_danh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbID_mon As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents colDiem_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMien_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblBang_tinh As System.Windows.Forms.Label
    Friend WithEvents cmbChonFile As System.Windows.Forms.ComboBox
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbMa_ho_so As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCMND As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbHo_ten As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbDiem_thi As System.Windows.Forms.ComboBox
    Friend WithEvents optHienThi_MonThi_QuocGia As System.Windows.Forms.CheckBox
End Class
