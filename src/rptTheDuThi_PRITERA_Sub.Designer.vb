<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptTheDuThi_PRITERA_Sub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTheDuThi_PRITERA_Sub))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.picAnh = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.Uu_tien = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.THPT = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.Title2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Du_thi_nganh = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Khu_vuc = New DevExpress.XtraReports.UI.XRLabel()
        Me.Gioi_tinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ten_phong_thi = New DevExpress.XtraReports.UI.XRLabel()
        Me.So_bao_danh = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ten_khoa = New DevExpress.XtraReports.UI.XRLabel()
        Me.Du_thi_nganh1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ho_ten = New DevExpress.XtraReports.UI.XRLabel()
        Me.Title1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel1})
        Me.Detail.Dpi = 100.0!
        Me.Detail.HeightF = 353.5417!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPanel1
        '
        Me.XrPanel1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.picAnh, Me.Uu_tien, Me.XrLabel3, Me.THPT, Me.XrLine1, Me.Title2, Me.Tieu_de_ten_truong, Me.XrLabel7, Me.Du_thi_nganh, Me.XrLabel8, Me.Khu_vuc, Me.Gioi_tinh, Me.XrLabel6, Me.Ten_phong_thi, Me.So_bao_danh, Me.Tieu_de_ten_bo, Me.XrLabel2, Me.Ma_sv, Me.Ten_khoa, Me.Du_thi_nganh1, Me.Ngay_sinh, Me.Ho_ten, Me.Title1, Me.XrLabel1})
        Me.XrPanel1.Dpi = 100.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(4.166686!, 10.00001!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(545.0!, 337.5!)
        Me.XrPanel1.StylePriority.UseBorders = False
        '
        'picAnh
        '
        Me.picAnh.BorderDashStyle = DevExpress.XtraPrinting.BorderDashStyle.Dot
        Me.picAnh.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.picAnh.Dpi = 100.0!
        Me.picAnh.Image = CType(resources.GetObject("picAnh.Image"), System.Drawing.Image)
        Me.picAnh.LocationFloat = New DevExpress.Utils.PointFloat(7.04168!, 78.16665!)
        Me.picAnh.Name = "picAnh"
        Me.picAnh.SizeF = New System.Drawing.SizeF(119.67!, 153.875!)
        Me.picAnh.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage
        Me.picAnh.StylePriority.UseBorderDashStyle = False
        Me.picAnh.StylePriority.UseBorders = False
        '
        'Uu_tien
        '
        Me.Uu_tien.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Uu_tien.Dpi = 100.0!
        Me.Uu_tien.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Uu_tien.LocationFloat = New DevExpress.Utils.PointFloat(411.5828!, 152.6667!)
        Me.Uu_tien.Name = "Uu_tien"
        Me.Uu_tien.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Uu_tien.SizeF = New System.Drawing.SizeF(131.2538!, 22.99994!)
        Me.Uu_tien.StylePriority.UseBorders = False
        Me.Uu_tien.StylePriority.UseFont = False
        Me.Uu_tien.StylePriority.UseTextAlignment = False
        Me.Uu_tien.Text = "Ưu tiên ĐT: Không"
        Me.Uu_tien.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel3
        '
        Me.XrLabel3.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel3.Dpi = 100.0!
        Me.XrLabel3.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(133.8398!, 175.6666!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(98.66341!, 22.99998!)
        Me.XrLabel3.StylePriority.UseBorders = False
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Trường THPT:"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'THPT
        '
        Me.THPT.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.THPT.Dpi = 100.0!
        Me.THPT.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.THPT.LocationFloat = New DevExpress.Utils.PointFloat(232.6699!, 175.6666!)
        Me.THPT.Name = "THPT"
        Me.THPT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.THPT.SizeF = New System.Drawing.SizeF(307.6666!, 23.0!)
        Me.THPT.StylePriority.UseBorders = False
        Me.THPT.StylePriority.UseFont = False
        Me.THPT.StylePriority.UseTextAlignment = False
        Me.THPT.Text = "THPT HOA LƯ A"
        Me.THPT.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLine1
        '
        Me.XrLine1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLine1.Dpi = 100.0!
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(311.0031!, 52.58332!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(161.0!, 2.0!)
        Me.XrLine1.StylePriority.UseBorders = False
        '
        'Title2
        '
        Me.Title2.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Title2.Dpi = 100.0!
        Me.Title2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Title2.LocationFloat = New DevExpress.Utils.PointFloat(175.5417!, 103.1666!)
        Me.Title2.Name = "Title2"
        Me.Title2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Title2.SizeF = New System.Drawing.SizeF(312.6316!, 24.58335!)
        Me.Title2.StylePriority.UseBorders = False
        Me.Title2.StylePriority.UseFont = False
        Me.Title2.StylePriority.UseTextAlignment = False
        Me.Title2.Text = "ĐẠI HỌC HỆ CHÍNH QUY 2021"
        Me.Title2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de_ten_truong
        '
        Me.Tieu_de_ten_truong.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Tieu_de_ten_truong.Dpi = 100.0!
        Me.Tieu_de_ten_truong.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_ten_truong.LocationFloat = New DevExpress.Utils.PointFloat(2.875017!, 36.58332!)
        Me.Tieu_de_ten_truong.Name = "Tieu_de_ten_truong"
        Me.Tieu_de_ten_truong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_truong.SizeF = New System.Drawing.SizeF(239.2948!, 24.58335!)
        Me.Tieu_de_ten_truong.StylePriority.UseBorders = False
        Me.Tieu_de_ten_truong.StylePriority.UseFont = False
        Me.Tieu_de_ten_truong.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_truong.Text = "(XYZ)"
        Me.Tieu_de_ten_truong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'XrLabel7
        '
        Me.XrLabel7.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel7.Dpi = 100.0!
        Me.XrLabel7.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(133.6732!, 129.6667!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(78.49652!, 23.00001!)
        Me.XrLabel7.StylePriority.UseBorders = False
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "Họ và tên:"
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Du_thi_nganh
        '
        Me.Du_thi_nganh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Du_thi_nganh.Dpi = 100.0!
        Me.Du_thi_nganh.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Du_thi_nganh.LocationFloat = New DevExpress.Utils.PointFloat(212.8364!, 221.6666!)
        Me.Du_thi_nganh.Name = "Du_thi_nganh"
        Me.Du_thi_nganh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Du_thi_nganh.SizeF = New System.Drawing.SizeF(327.3334!, 23.00002!)
        Me.Du_thi_nganh.StylePriority.UseBorders = False
        Me.Du_thi_nganh.StylePriority.UseFont = False
        Me.Du_thi_nganh.StylePriority.UseTextAlignment = False
        Me.Du_thi_nganh.Text = "XDDD & CN"
        Me.Du_thi_nganh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel8
        '
        Me.XrLabel8.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel8.Dpi = 100.0!
        Me.XrLabel8.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(204.7949!, 282.2501!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(335.2083!, 21.0!)
        Me.XrLabel8.StylePriority.UseBorders = False
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "TRƯỜNG ĐẠI HỌC MẪU"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Khu_vuc
        '
        Me.Khu_vuc.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Khu_vuc.Dpi = 100.0!
        Me.Khu_vuc.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Khu_vuc.LocationFloat = New DevExpress.Utils.PointFloat(288.0031!, 152.6668!)
        Me.Khu_vuc.Name = "Khu_vuc"
        Me.Khu_vuc.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Khu_vuc.SizeF = New System.Drawing.SizeF(121.5797!, 22.99994!)
        Me.Khu_vuc.StylePriority.UseBorders = False
        Me.Khu_vuc.StylePriority.UseFont = False
        Me.Khu_vuc.StylePriority.UseTextAlignment = False
        Me.Khu_vuc.Text = "Khu vực: 2NT-NT"
        Me.Khu_vuc.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Gioi_tinh
        '
        Me.Gioi_tinh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Gioi_tinh.Dpi = 100.0!
        Me.Gioi_tinh.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Gioi_tinh.LocationFloat = New DevExpress.Utils.PointFloat(36.1382!, 244.6666!)
        Me.Gioi_tinh.Name = "Gioi_tinh"
        Me.Gioi_tinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Gioi_tinh.SizeF = New System.Drawing.SizeF(124.6567!, 23.00003!)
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
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(323.2529!, 198.6666!)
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
        Me.Ten_phong_thi.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Ten_phong_thi.LocationFloat = New DevExpress.Utils.PointFloat(402.0828!, 198.6666!)
        Me.Ten_phong_thi.Name = "Ten_phong_thi"
        Me.Ten_phong_thi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ten_phong_thi.SizeF = New System.Drawing.SizeF(138.2537!, 23.00002!)
        Me.Ten_phong_thi.StylePriority.UseBorders = False
        Me.Ten_phong_thi.StylePriority.UseFont = False
        Me.Ten_phong_thi.StylePriority.UseTextAlignment = False
        Me.Ten_phong_thi.Text = "01"
        Me.Ten_phong_thi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'So_bao_danh
        '
        Me.So_bao_danh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.So_bao_danh.Dpi = 100.0!
        Me.So_bao_danh.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.So_bao_danh.LocationFloat = New DevExpress.Utils.PointFloat(226.2113!, 198.6666!)
        Me.So_bao_danh.Name = "So_bao_danh"
        Me.So_bao_danh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.So_bao_danh.SizeF = New System.Drawing.SizeF(96.87489!, 23.00002!)
        Me.So_bao_danh.StylePriority.UseBorders = False
        Me.So_bao_danh.StylePriority.UseFont = False
        Me.So_bao_danh.StylePriority.UseTextAlignment = False
        Me.So_bao_danh.Text = "083"
        Me.So_bao_danh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieu_de_ten_bo
        '
        Me.Tieu_de_ten_bo.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Tieu_de_ten_bo.Dpi = 100.0!
        Me.Tieu_de_ten_bo.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_ten_bo.LocationFloat = New DevExpress.Utils.PointFloat(2.875004!, 11.99999!)
        Me.Tieu_de_ten_bo.Name = "Tieu_de_ten_bo"
        Me.Tieu_de_ten_bo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_bo.SizeF = New System.Drawing.SizeF(239.295!, 24.58334!)
        Me.Tieu_de_ten_bo.StylePriority.UseBorders = False
        Me.Tieu_de_ten_bo.StylePriority.UseFont = False
        Me.Tieu_de_ten_bo.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC MẪU"
        Me.Tieu_de_ten_bo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel2
        '
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel2.Dpi = 100.0!
        Me.XrLabel2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(263.4198!, 36.58333!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(256.1666!, 23.0!)
        Me.XrLabel2.StylePriority.UseBorders = False
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Độc lập - Tự do - Hạnh phúc"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'Ma_sv
        '
        Me.Ma_sv.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ma_sv.Dpi = 100.0!
        Me.Ma_sv.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Ma_sv.LocationFloat = New DevExpress.Utils.PointFloat(204.7949!, 261.2501!)
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ma_sv.SizeF = New System.Drawing.SizeF(335.2083!, 21.0!)
        Me.Ma_sv.StylePriority.UseBorders = False
        Me.Ma_sv.StylePriority.UseFont = False
        Me.Ma_sv.StylePriority.UseTextAlignment = False
        Me.Ma_sv.Text = "HỘI ĐỒNG TUYỂN SINH"
        Me.Ma_sv.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Ten_khoa
        '
        Me.Ten_khoa.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ten_khoa.Dpi = 100.0!
        Me.Ten_khoa.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Ten_khoa.LocationFloat = New DevExpress.Utils.PointFloat(134.0065!, 198.6666!)
        Me.Ten_khoa.Name = "Ten_khoa"
        Me.Ten_khoa.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ten_khoa.SizeF = New System.Drawing.SizeF(91.87151!, 23.0!)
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
        Me.Du_thi_nganh1.LocationFloat = New DevExpress.Utils.PointFloat(133.6732!, 221.6666!)
        Me.Du_thi_nganh1.Name = "Du_thi_nganh1"
        Me.Du_thi_nganh1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Du_thi_nganh1.SizeF = New System.Drawing.SizeF(78.66318!, 23.00002!)
        Me.Du_thi_nganh1.StylePriority.UseBorders = False
        Me.Du_thi_nganh1.StylePriority.UseFont = False
        Me.Du_thi_nganh1.StylePriority.UseTextAlignment = False
        Me.Du_thi_nganh1.Text = "Ngành thi:"
        Me.Du_thi_nganh1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ngay_sinh
        '
        Me.Ngay_sinh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ngay_sinh.Dpi = 100.0!
        Me.Ngay_sinh.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Ngay_sinh.LocationFloat = New DevExpress.Utils.PointFloat(133.6732!, 152.6666!)
        Me.Ngay_sinh.Name = "Ngay_sinh"
        Me.Ngay_sinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay_sinh.SizeF = New System.Drawing.SizeF(154.3299!, 23.00002!)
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
        Me.Ho_ten.LocationFloat = New DevExpress.Utils.PointFloat(212.6698!, 129.6667!)
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ho_ten.SizeF = New System.Drawing.SizeF(325.3302!, 23.0!)
        Me.Ho_ten.StylePriority.UseBorders = False
        Me.Ho_ten.StylePriority.UseFont = False
        Me.Ho_ten.StylePriority.UseTextAlignment = False
        Me.Ho_ten.Text = "Nguyễn Văn A"
        Me.Ho_ten.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Title1
        '
        Me.Title1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Title1.Dpi = 100.0!
        Me.Title1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Title1.ForeColor = System.Drawing.Color.Black
        Me.Title1.LocationFloat = New DevExpress.Utils.PointFloat(137.2117!, 76.16665!)
        Me.Title1.Name = "Title1"
        Me.Title1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Title1.SizeF = New System.Drawing.SizeF(389.2916!, 27.0!)
        Me.Title1.StylePriority.UseBorderColor = False
        Me.Title1.StylePriority.UseBorders = False
        Me.Title1.StylePriority.UseFont = False
        Me.Title1.StylePriority.UseForeColor = False
        Me.Title1.StylePriority.UseTextAlignment = False
        Me.Title1.Text = "THẺ DỰ THI TUYỂN SINH"
        Me.Title1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel1
        '
        Me.XrLabel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel1.Dpi = 100.0!
        Me.XrLabel1.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel1.ForeColor = System.Drawing.Color.Black
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(242.4199!, 11.99998!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(298.1665!, 24.58334!)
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
        Me.TopMargin.HeightF = 24.49999!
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
        'rptTheDuThi_PRITERA_Sub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Margins = New System.Drawing.Printing.Margins(11, 287, 24, 24)
        Me.Version = "16.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Title1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_khoa As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Du_thi_nganh1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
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
    Friend WithEvents Title2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents THPT As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Uu_tien As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents picAnh As DevExpress.XtraReports.UI.XRPictureBox
End Class
