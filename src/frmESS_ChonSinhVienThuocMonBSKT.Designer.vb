<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESS_ChonSinhVienThuocMonBSKT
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
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMa_sv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_Dem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChuyen_nganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_khoa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNoi_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdADD = New DevExpress.XtraEditors.SimpleButton()
        Me.chkChon = New System.Windows.Forms.CheckBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.chkDungNganh = New System.Windows.Forms.CheckBox()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grcDanhSach.Location = New System.Drawing.Point(4, 67)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(978, 297)
        Me.grcDanhSach.TabIndex = 153
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTT, Me.colChon, Me.colMa_sv, Me.colHo_ten, Me.colHo_Dem, Me.colTen, Me.colNgay_sinh, Me.colChuyen_nganh, Me.GridColumn1, Me.colTen_khoa, Me.colNoi_sinh, Me.GridColumn2})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Classic
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN"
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
        Me.colTT.Width = 49
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 32
        '
        'colMa_sv
        '
        Me.colMa_sv.Caption = "Mã hồ sơ"
        Me.colMa_sv.FieldName = "Ma_ho_so"
        Me.colMa_sv.Name = "colMa_sv"
        Me.colMa_sv.OptionsColumn.ReadOnly = True
        Me.colMa_sv.Visible = True
        Me.colMa_sv.VisibleIndex = 2
        Me.colMa_sv.Width = 105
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
        Me.colHo_Dem.Width = 157
        '
        'colTen
        '
        Me.colTen.Caption = "Tên"
        Me.colTen.FieldName = "Ten"
        Me.colTen.Name = "colTen"
        Me.colTen.Visible = True
        Me.colTen.VisibleIndex = 4
        Me.colTen.Width = 84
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
        Me.colNgay_sinh.Width = 96
        '
        'colChuyen_nganh
        '
        Me.colChuyen_nganh.Caption = "Chuyên ngành tốt nghiệp"
        Me.colChuyen_nganh.FieldName = "Chuyen_nganh_tot_nghiep"
        Me.colChuyen_nganh.Name = "colChuyen_nganh"
        Me.colChuyen_nganh.Visible = True
        Me.colChuyen_nganh.VisibleIndex = 8
        Me.colChuyen_nganh.Width = 130
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Thuộc ngành"
        Me.GridColumn1.FieldName = "Thuoc_nganh"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 9
        Me.GridColumn1.Width = 125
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
        Me.colNoi_sinh.Width = 82
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Ngành dự thi"
        Me.GridColumn2.FieldName = "Chuyen_nganh"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 7
        Me.GridColumn2.Width = 98
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Image = My.Resources.Resources.Cancel
        Me.SimpleButton1.Location = New System.Drawing.Point(869, 371)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(109, 29)
        Me.SimpleButton1.TabIndex = 154
        Me.SimpleButton1.Text = "Thoát"
        '
        'cmdADD
        '
        Me.cmdADD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdADD.Appearance.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdADD.Appearance.Options.UseFont = True
        Me.cmdADD.Image = My.Resources.Resources.Add
        Me.cmdADD.Location = New System.Drawing.Point(754, 371)
        Me.cmdADD.Name = "cmdADD"
        Me.cmdADD.Size = New System.Drawing.Size(109, 29)
        Me.cmdADD.TabIndex = 155
        Me.cmdADD.Text = "Thêm"
        '
        'chkChon
        '
        Me.chkChon.AutoSize = True
        Me.chkChon.Location = New System.Drawing.Point(14, 37)
        Me.chkChon.Name = "chkChon"
        Me.chkChon.Size = New System.Drawing.Size(130, 27)
        Me.chkChon.TabIndex = 156
        Me.chkChon.Text = "Chọn tất cả"
        Me.chkChon.UseVisualStyleBackColor = True
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblHeader.Size = New System.Drawing.Size(985, 34)
        Me.lblHeader.TabIndex = 157
        Me.lblHeader.Text = "THÊM SINH VIÊN CHO LỚP BỔ SUNG KIẾN THỨC:"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDungNganh
        '
        Me.chkDungNganh.AutoSize = True
        Me.chkDungNganh.Checked = True
        Me.chkDungNganh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDungNganh.Location = New System.Drawing.Point(127, 37)
        Me.chkDungNganh.Name = "chkDungNganh"
        Me.chkDungNganh.Size = New System.Drawing.Size(310, 27)
        Me.chkDungNganh.TabIndex = 158
        Me.chkDungNganh.Text = "Chỉ hiển thị sv đúng ngành dự thi"
        Me.chkDungNganh.UseVisualStyleBackColor = True
        '
        'frmESS_ChonSinhVienThuocMonBSKT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 22.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(985, 404)
        Me.Controls.Add(Me.chkDungNganh)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.chkChon)
        Me.Controls.Add(Me.cmdADD)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmESS_ChonSinhVienThuocMonBSKT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CHỌN THÍ SINH THUỘC HỌC MÔN HỌC BỔ SUNG KIẾN THỨC"
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMa_sv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_Dem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChuyen_nganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_khoa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNoi_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdADD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkChon As CheckBox
    Friend WithEvents lblHeader As Label
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkDungNganh As CheckBox
End Class
