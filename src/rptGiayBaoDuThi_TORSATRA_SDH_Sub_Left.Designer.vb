<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptGiayBaoDuThi_TORSATRA_SDH_Sub_Left
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the XtraReport Designer
    'It can be modified using the XtraReport Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ma_ho_so = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngoai_ngu = New DevExpress.XtraReports.UI.XRLabel()
        Me.Truong_dh_tn = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Du_thi_nganh = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Khu_vuc = New DevExpress.XtraReports.UI.XRLabel()
        Me.Gioi_tinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ten_phong_thi = New DevExpress.XtraReports.UI.XRLabel()
        Me.So_bao_danh = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ghi_chu = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ten_khoa = New DevExpress.XtraReports.UI.XRLabel()
        Me.Du_thi_nganh1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ho_ten = New DevExpress.XtraReports.UI.XRLabel()
        Me.The_du_thi_title = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine2, Me.XrPanel1})
        Me.Detail.Dpi = 100.0!
        Me.Detail.HeightF = 373.3334!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLine2
        '
        Me.XrLine2.BorderDashStyle = DevExpress.XtraPrinting.BorderDashStyle.DashDotDot
        Me.XrLine2.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrLine2.Dpi = 100.0!
        Me.XrLine2.LocationFloat = New DevExpress.Utils.PointFloat(5.0!, 354.5!)
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.SizeF = New System.Drawing.SizeF(734.0!, 2.0!)
        Me.XrLine2.StylePriority.UseBorderDashStyle = False
        Me.XrLine2.StylePriority.UseBorders = False
        '
        'XrPanel1
        '
        Me.XrPanel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel9, Me.XrLabel4, Me.Ma_ho_so, Me.XrLine1, Me.XrLabel5, Me.Ngoai_ngu, Me.Truong_dh_tn, Me.XrLabel3, Me.Tieu_de_ten_truong, Me.XrLabel7, Me.Du_thi_nganh, Me.XrLabel8, Me.Khu_vuc, Me.Gioi_tinh, Me.XrLabel6, Me.Ten_phong_thi, Me.So_bao_danh, Me.Ghi_chu, Me.Tieu_de_ten_bo, Me.XrLabel2, Me.Ma_sv, Me.Ten_khoa, Me.Du_thi_nganh1, Me.Ngay_sinh, Me.Ho_ten, Me.The_du_thi_title, Me.XrLabel1})
        Me.XrPanel1.Dpi = 100.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(5.000003!, 10.00001!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(734.0!, 337.5!)
        Me.XrPanel1.StylePriority.UseBorders = False
        '
        'XrLabel9
        '
        Me.XrLabel9.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel9.Dpi = 100.0!
        Me.XrLabel9.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Italic)
        Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(32.33347!, 249.375!)
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel9.SizeF = New System.Drawing.SizeF(416.2118!, 23.0!)
        Me.XrLabel9.StylePriority.UseBorders = False
        Me.XrLabel9.StylePriority.UseFont = False
        Me.XrLabel9.StylePriority.UseTextAlignment = False
        Me.XrLabel9.Text = "(Chú ý: Khi đến dự thi cần mang theo Chứng minh thư hoặc Hộ chiếu)"
        Me.XrLabel9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel4
        '
        Me.XrLabel4.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel4.Dpi = 100.0!
        Me.XrLabel4.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(32.33347!, 94.37498!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(406.4098!, 23.00001!)
        Me.XrLabel4.StylePriority.UseBorders = False
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "TRƯỜNG ĐẠI HỌC AN BÌNH"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ma_ho_so
        '
        Me.Ma_ho_so.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ma_ho_so.Dpi = 100.0!
        Me.Ma_ho_so.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Ma_ho_so.LocationFloat = New DevExpress.Utils.PointFloat(560.314!, 92.58334!)
        Me.Ma_ho_so.Name = "Ma_ho_so"
        Me.Ma_ho_so.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ma_ho_so.SizeF = New System.Drawing.SizeF(123.4966!, 22.99998!)
        Me.Ma_ho_so.StylePriority.UseBorders = False
        Me.Ma_ho_so.StylePriority.UseFont = False
        Me.Ma_ho_so.StylePriority.UseTextAlignment = False
        Me.Ma_ho_so.Text = "Số: CQL  .01"
        Me.Ma_ho_so.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLine1
        '
        Me.XrLine1.Dpi = 100.0!
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(485.9132!, 52.58332!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(152.6667!, 2.000008!)
        '
        'XrLabel5
        '
        Me.XrLabel5.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel5.Dpi = 100.0!
        Me.XrLabel5.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(529.2048!, 186.375!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(78.32986!, 23.00002!)
        Me.XrLabel5.StylePriority.UseBorders = False
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "Ngoại ngữ:"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ngoai_ngu
        '
        Me.Ngoai_ngu.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ngoai_ngu.Dpi = 100.0!
        Me.Ngoai_ngu.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Ngoai_ngu.LocationFloat = New DevExpress.Utils.PointFloat(607.5345!, 186.375!)
        Me.Ngoai_ngu.Name = "Ngoai_ngu"
        Me.Ngoai_ngu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngoai_ngu.SizeF = New System.Drawing.SizeF(76.276!, 23.00002!)
        Me.Ngoai_ngu.StylePriority.UseBorders = False
        Me.Ngoai_ngu.StylePriority.UseFont = False
        Me.Ngoai_ngu.StylePriority.UseTextAlignment = False
        Me.Ngoai_ngu.Text = "Anh"
        Me.Ngoai_ngu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Truong_dh_tn
        '
        Me.Truong_dh_tn.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Truong_dh_tn.Dpi = 100.0!
        Me.Truong_dh_tn.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Truong_dh_tn.LocationFloat = New DevExpress.Utils.PointFloat(230.118!, 140.375!)
        Me.Truong_dh_tn.Name = "Truong_dh_tn"
        Me.Truong_dh_tn.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Truong_dh_tn.SizeF = New System.Drawing.SizeF(498.882!, 23.00002!)
        Me.Truong_dh_tn.StylePriority.UseBorders = False
        Me.Truong_dh_tn.StylePriority.UseFont = False
        Me.Truong_dh_tn.StylePriority.UseTextAlignment = False
        Me.Truong_dh_tn.Text = "Đại học Công nghệ - ĐHQG Hà Nội - Ngành: CNTT"
        Me.Truong_dh_tn.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel3
        '
        Me.XrLabel3.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel3.Dpi = 100.0!
        Me.XrLabel3.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(32.33337!, 140.375!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(197.7846!, 22.99998!)
        Me.XrLabel3.StylePriority.UseBorders = False
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Trường/ Ngành tốt nghiệp ĐH: "
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieu_de_ten_truong
        '
        Me.Tieu_de_ten_truong.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Tieu_de_ten_truong.Dpi = 100.0!
        Me.Tieu_de_ten_truong.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Tieu_de_ten_truong.LocationFloat = New DevExpress.Utils.PointFloat(10.0!, 29.58332!)
        Me.Tieu_de_ten_truong.Name = "Tieu_de_ten_truong"
        Me.Tieu_de_ten_truong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_truong.SizeF = New System.Drawing.SizeF(383.8491!, 24.58335!)
        Me.Tieu_de_ten_truong.StylePriority.UseBorders = False
        Me.Tieu_de_ten_truong.StylePriority.UseFont = False
        Me.Tieu_de_ten_truong.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_truong.Text = "TRƯỜNG ĐẠI HỌC AN BÌNH"
        Me.Tieu_de_ten_truong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel7
        '
        Me.XrLabel7.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel7.Dpi = 100.0!
        Me.XrLabel7.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(32.33347!, 117.375!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(154.7565!, 23.0!)
        Me.XrLabel7.StylePriority.UseBorders = False
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "Báo cho anh (chị): "
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Du_thi_nganh
        '
        Me.Du_thi_nganh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Du_thi_nganh.Dpi = 100.0!
        Me.Du_thi_nganh.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Du_thi_nganh.LocationFloat = New DevExpress.Utils.PointFloat(175.6316!, 163.3749!)
        Me.Du_thi_nganh.Name = "Du_thi_nganh"
        Me.Du_thi_nganh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Du_thi_nganh.SizeF = New System.Drawing.SizeF(326.1564!, 23.0!)
        Me.Du_thi_nganh.StylePriority.UseBorders = False
        Me.Du_thi_nganh.StylePriority.UseFont = False
        Me.Du_thi_nganh.StylePriority.UseTextAlignment = False
        Me.Du_thi_nganh.Text = "QUẢN LÝ ĐÔ THỊ VÀ C. TRÌNH"
        Me.Du_thi_nganh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel8
        '
        Me.XrLabel8.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel8.Dpi = 100.0!
        Me.XrLabel8.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(317.7689!, 299.0!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(366.0417!, 21.0!)
        Me.XrLabel8.StylePriority.UseBorders = False
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "TRƯỜNG ĐẠI HỌC AN BÌNH"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Khu_vuc
        '
        Me.Khu_vuc.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Khu_vuc.Dpi = 100.0!
        Me.Khu_vuc.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Khu_vuc.LocationFloat = New DevExpress.Utils.PointFloat(81.33337!, 307.0!)
        Me.Khu_vuc.Name = "Khu_vuc"
        Me.Khu_vuc.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Khu_vuc.SizeF = New System.Drawing.SizeF(76.37482!, 22.99997!)
        Me.Khu_vuc.StylePriority.UseBorders = False
        Me.Khu_vuc.StylePriority.UseFont = False
        Me.Khu_vuc.StylePriority.UseTextAlignment = False
        Me.Khu_vuc.Text = "Khu vực: 2NT"
        Me.Khu_vuc.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Khu_vuc.Visible = False
        '
        'Gioi_tinh
        '
        Me.Gioi_tinh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Gioi_tinh.Dpi = 100.0!
        Me.Gioi_tinh.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Gioi_tinh.LocationFloat = New DevExpress.Utils.PointFloat(81.33337!, 284.0!)
        Me.Gioi_tinh.Name = "Gioi_tinh"
        Me.Gioi_tinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Gioi_tinh.SizeF = New System.Drawing.SizeF(76.37482!, 23.00002!)
        Me.Gioi_tinh.StylePriority.UseBorders = False
        Me.Gioi_tinh.StylePriority.UseFont = False
        Me.Gioi_tinh.StylePriority.UseTextAlignment = False
        Me.Gioi_tinh.Text = "Giới tính: Nam"
        Me.Gioi_tinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Gioi_tinh.Visible = False
        '
        'XrLabel6
        '
        Me.XrLabel6.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel6.Dpi = 100.0!
        Me.XrLabel6.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(529.205!, 163.375!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(78.32986!, 23.00002!)
        Me.XrLabel6.StylePriority.UseBorders = False
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "Phòng thi:"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ten_phong_thi
        '
        Me.Ten_phong_thi.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ten_phong_thi.Dpi = 100.0!
        Me.Ten_phong_thi.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Ten_phong_thi.LocationFloat = New DevExpress.Utils.PointFloat(607.5347!, 163.375!)
        Me.Ten_phong_thi.Name = "Ten_phong_thi"
        Me.Ten_phong_thi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ten_phong_thi.SizeF = New System.Drawing.SizeF(76.27588!, 23.00002!)
        Me.Ten_phong_thi.StylePriority.UseBorders = False
        Me.Ten_phong_thi.StylePriority.UseFont = False
        Me.Ten_phong_thi.StylePriority.UseTextAlignment = False
        Me.Ten_phong_thi.Text = "01"
        Me.Ten_phong_thi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'So_bao_danh
        '
        Me.So_bao_danh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.So_bao_danh.Dpi = 100.0!
        Me.So_bao_danh.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.So_bao_danh.LocationFloat = New DevExpress.Utils.PointFloat(123.7082!, 186.375!)
        Me.So_bao_danh.Name = "So_bao_danh"
        Me.So_bao_danh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.So_bao_danh.SizeF = New System.Drawing.SizeF(106.4098!, 23.0!)
        Me.So_bao_danh.StylePriority.UseBorders = False
        Me.So_bao_danh.StylePriority.UseFont = False
        Me.So_bao_danh.StylePriority.UseTextAlignment = False
        Me.So_bao_danh.Text = "083"
        Me.So_bao_danh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ghi_chu
        '
        Me.Ghi_chu.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ghi_chu.Dpi = 100.0!
        Me.Ghi_chu.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Ghi_chu.LocationFloat = New DevExpress.Utils.PointFloat(32.33337!, 209.375!)
        Me.Ghi_chu.Multiline = True
        Me.Ghi_chu.Name = "Ghi_chu"
        Me.Ghi_chu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ghi_chu.SizeF = New System.Drawing.SizeF(651.4772!, 40.0!)
        Me.Ghi_chu.StylePriority.UseBorders = False
        Me.Ghi_chu.StylePriority.UseFont = False
        Me.Ghi_chu.StylePriority.UseTextAlignment = False
        Me.Ghi_chu.Text = "Đúng 8h00 ngày 19/09/2019 có mặt tại Phòng thi Trường Đại học Bình Minh (Nhà " &
    "A) để nghe phổ biến quy chế và thi môn đầu tiên."
        Me.Ghi_chu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieu_de_ten_bo
        '
        Me.Tieu_de_ten_bo.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Tieu_de_ten_bo.Dpi = 100.0!
        Me.Tieu_de_ten_bo.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Tieu_de_ten_bo.LocationFloat = New DevExpress.Utils.PointFloat(10.0!, 4.999987!)
        Me.Tieu_de_ten_bo.Name = "Tieu_de_ten_bo"
        Me.Tieu_de_ten_bo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_bo.SizeF = New System.Drawing.SizeF(383.8492!, 24.58334!)
        Me.Tieu_de_ten_bo.StylePriority.UseBorders = False
        Me.Tieu_de_ten_bo.StylePriority.UseFont = False
        Me.Tieu_de_ten_bo.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_bo.Text = "UBND TỈNH HÒA AN"
        Me.Tieu_de_ten_bo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel2
        '
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel2.Dpi = 100.0!
        Me.XrLabel2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(433.9132!, 29.58332!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(256.6667!, 23.0!)
        Me.XrLabel2.StylePriority.UseBorders = False
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Độc lập - Tự do - Hạnh phúc"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Ma_sv
        '
        Me.Ma_sv.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ma_sv.Dpi = 100.0!
        Me.Ma_sv.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Ma_sv.LocationFloat = New DevExpress.Utils.PointFloat(317.7689!, 278.0!)
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ma_sv.SizeF = New System.Drawing.SizeF(366.0417!, 21.0!)
        Me.Ma_sv.StylePriority.UseBorders = False
        Me.Ma_sv.StylePriority.UseFont = False
        Me.Ma_sv.StylePriority.UseTextAlignment = False
        Me.Ma_sv.Text = "Hội đồng Tuyển sinh"
        Me.Ma_sv.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Ten_khoa
        '
        Me.Ten_khoa.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ten_khoa.Dpi = 100.0!
        Me.Ten_khoa.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Ten_khoa.LocationFloat = New DevExpress.Utils.PointFloat(32.33337!, 186.375!)
        Me.Ten_khoa.Name = "Ten_khoa"
        Me.Ten_khoa.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ten_khoa.SizeF = New System.Drawing.SizeF(91.37481!, 23.0!)
        Me.Ten_khoa.StylePriority.UseBorders = False
        Me.Ten_khoa.StylePriority.UseFont = False
        Me.Ten_khoa.StylePriority.UseTextAlignment = False
        Me.Ten_khoa.Text = "Số báo danh:"
        Me.Ten_khoa.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Du_thi_nganh1
        '
        Me.Du_thi_nganh1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Du_thi_nganh1.Dpi = 100.0!
        Me.Du_thi_nganh1.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Du_thi_nganh1.LocationFloat = New DevExpress.Utils.PointFloat(32.33337!, 163.3749!)
        Me.Du_thi_nganh1.Name = "Du_thi_nganh1"
        Me.Du_thi_nganh1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Du_thi_nganh1.SizeF = New System.Drawing.SizeF(143.2982!, 23.0!)
        Me.Du_thi_nganh1.StylePriority.UseBorders = False
        Me.Du_thi_nganh1.StylePriority.UseFont = False
        Me.Du_thi_nganh1.StylePriority.UseTextAlignment = False
        Me.Du_thi_nganh1.Text = "Chuyên ngành dự thi:"
        Me.Du_thi_nganh1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ngay_sinh
        '
        Me.Ngay_sinh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ngay_sinh.Dpi = 100.0!
        Me.Ngay_sinh.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Ngay_sinh.LocationFloat = New DevExpress.Utils.PointFloat(529.2048!, 117.375!)
        Me.Ngay_sinh.Name = "Ngay_sinh"
        Me.Ngay_sinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay_sinh.SizeF = New System.Drawing.SizeF(154.6057!, 23.00002!)
        Me.Ngay_sinh.StylePriority.UseBorders = False
        Me.Ngay_sinh.StylePriority.UseFont = False
        Me.Ngay_sinh.StylePriority.UseTextAlignment = False
        Me.Ngay_sinh.Text = "Ngày sinh: 18/02/1983"
        Me.Ngay_sinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ho_ten
        '
        Me.Ho_ten.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ho_ten.Dpi = 100.0!
        Me.Ho_ten.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Ho_ten.LocationFloat = New DevExpress.Utils.PointFloat(187.09!, 117.375!)
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ho_ten.SizeF = New System.Drawing.SizeF(220.8784!, 23.0!)
        Me.Ho_ten.StylePriority.UseBorders = False
        Me.Ho_ten.StylePriority.UseFont = False
        Me.Ho_ten.StylePriority.UseTextAlignment = False
        Me.Ho_ten.Text = "Nguyễn Văn A"
        Me.Ho_ten.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'The_du_thi_title
        '
        Me.The_du_thi_title.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.The_du_thi_title.Dpi = 100.0!
        Me.The_du_thi_title.Font = New System.Drawing.Font("Times New Roman", 15.0!)
        Me.The_du_thi_title.ForeColor = System.Drawing.Color.Red
        Me.The_du_thi_title.LocationFloat = New DevExpress.Utils.PointFloat(166.7082!, 62.58333!)
        Me.The_du_thi_title.Name = "The_du_thi_title"
        Me.The_du_thi_title.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.The_du_thi_title.SizeF = New System.Drawing.SizeF(428.7499!, 27.0!)
        Me.The_du_thi_title.StylePriority.UseBorderColor = False
        Me.The_du_thi_title.StylePriority.UseBorders = False
        Me.The_du_thi_title.StylePriority.UseFont = False
        Me.The_du_thi_title.StylePriority.UseForeColor = False
        Me.The_du_thi_title.StylePriority.UseTextAlignment = False
        Me.The_du_thi_title.Text = "GIẤY BÁO DỰ THI CAO HỌC 2019"
        Me.The_du_thi_title.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel1
        '
        Me.XrLabel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel1.Dpi = 100.0!
        Me.XrLabel1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.XrLabel1.ForeColor = System.Drawing.Color.Black
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(393.6824!, 4.999987!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(337.1282!, 24.58334!)
        Me.XrLabel1.StylePriority.UseBorderColor = False
        Me.XrLabel1.StylePriority.UseBorders = False
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseForeColor = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "CỘNG HÒA XÃ HỘI CHỦ NGHĨA VIỆT NAM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 100.0!
        Me.TopMargin.HeightF = 22.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 100.0!
        Me.BottomMargin.HeightF = 24.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'rptGiayBaoDuThi_TORSATRA_SDH_Sub_Left
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Margins = New System.Drawing.Printing.Margins(11, 95, 22, 24)
        Me.Version = "16.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents The_du_thi_title As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_khoa As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Du_thi_nganh1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ghi_chu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ho_ten As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents So_bao_danh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_phong_thi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Khu_vuc As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Gioi_tinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Du_thi_nganh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Truong_dh_tn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngoai_ngu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents Ma_ho_so As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
End Class
