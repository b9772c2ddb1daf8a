<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptGiayBaoDiemDuThi_TORSATRA_SDH_Sub_Left
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose method to clean up the component list.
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
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Chu_chot = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Toan = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ma_ho_so = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Du_thi_nganh = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.So_bao_danh = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ten_khoa = New DevExpress.XtraReports.UI.XRLabel()
        Me.Du_thi_nganh1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ho_ten = New DevExpress.XtraReports.UI.XRLabel()
        Me.The_du_thi_title = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngoai_ngu = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieng_anh = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel1})
        Me.Detail.Dpi = 100.0!
        Me.Detail.HeightF = 359.5834!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPanel1
        '
        Me.XrPanel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine2, Me.XrLabel11, Me.Chu_chot, Me.XrLabel10, Me.Toan, Me.XrLabel6, Me.XrLabel3, Me.XrLabel4, Me.Ma_ho_so, Me.XrLine1, Me.XrLabel5, Me.Tieu_de_ten_truong, Me.XrLabel7, Me.Du_thi_nganh, Me.XrLabel8, Me.So_bao_danh, Me.Tieu_de_ten_bo, Me.XrLabel2, Me.Ma_sv, Me.Ten_khoa, Me.Du_thi_nganh1, Me.Ngay_sinh, Me.Ho_ten, Me.The_du_thi_title, Me.XrLabel1, Me.Ngoai_ngu, Me.Tieng_anh})
        Me.XrPanel1.Dpi = 100.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(7.000003!, 12.0834!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(734.0!, 337.5!)
        Me.XrPanel1.StylePriority.UseBorders = False
        '
        'XrLine2
        '
        Me.XrLine2.BorderDashStyle = DevExpress.XtraPrinting.BorderDashStyle.DashDotDot
        Me.XrLine2.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrLine2.Dpi = 100.0!
        Me.XrLine2.LocationFloat = New DevExpress.Utils.PointFloat(0.1666641!, 343.5834!)
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.SizeF = New System.Drawing.SizeF(734.0!, 2.0!)
        Me.XrLine2.StylePriority.UseBorderDashStyle = False
        Me.XrLine2.StylePriority.UseBorders = False
        '
        'XrLabel11
        '
        Me.XrLabel11.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel11.Dpi = 100.0!
        Me.XrLabel11.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.XrLabel11.LocationFloat = New DevExpress.Utils.PointFloat(520.1046!, 199.9585!)
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel11.SizeF = New System.Drawing.SizeF(95.01378!, 23.00002!)
        Me.XrLabel11.StylePriority.UseBorders = False
        Me.XrLabel11.StylePriority.UseFont = False
        Me.XrLabel11.StylePriority.UseTextAlignment = False
        Me.XrLabel11.Text = "Tiếng Anh:"
        Me.XrLabel11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Chu_chot
        '
        Me.Chu_chot.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chu_chot.Dpi = 100.0!
        Me.Chu_chot.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Chu_chot.LocationFloat = New DevExpress.Utils.PointFloat(472.2296!, 199.9587!)
        Me.Chu_chot.Name = "Chu_chot"
        Me.Chu_chot.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Chu_chot.SizeF = New System.Drawing.SizeF(47.875!, 23.0!)
        Me.Chu_chot.StylePriority.UseBorders = False
        Me.Chu_chot.StylePriority.UseFont = False
        Me.Chu_chot.StylePriority.UseTextAlignment = False
        Me.Chu_chot.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel10
        '
        Me.XrLabel10.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel10.Dpi = 100.0!
        Me.XrLabel10.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(247.7621!, 199.9585!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(224.4674!, 23.0!)
        Me.XrLabel10.StylePriority.UseBorders = False
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UseTextAlignment = False
        Me.XrLabel10.Text = "Môn chủ chốt (Chuyên ngành):"
        Me.XrLabel10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Toan
        '
        Me.Toan.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Toan.Dpi = 100.0!
        Me.Toan.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Toan.LocationFloat = New DevExpress.Utils.PointFloat(195.09!, 199.9585!)
        Me.Toan.Name = "Toan"
        Me.Toan.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Toan.SizeF = New System.Drawing.SizeF(52.02791!, 23.00002!)
        Me.Toan.StylePriority.UseBorders = False
        Me.Toan.StylePriority.UseFont = False
        Me.Toan.StylePriority.UseTextAlignment = False
        Me.Toan.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel6
        '
        Me.XrLabel6.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel6.Dpi = 100.0!
        Me.XrLabel6.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(72.7012!, 199.9585!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(122.3887!, 23.00002!)
        Me.XrLabel6.StylePriority.UseBorders = False
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "Môn CB (Toán):"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel3
        '
        Me.XrLabel3.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel3.Dpi = 100.0!
        Me.XrLabel3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(58.33347!, 171.9583!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(195.3815!, 23.00002!)
        Me.XrLabel3.StylePriority.UseBorders = False
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Điểm các môn thi:"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel4
        '
        Me.XrLabel4.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel4.Dpi = 100.0!
        Me.XrLabel4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(58.33347!, 94.37498!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(406.4098!, 23.00001!)
        Me.XrLabel4.StylePriority.UseBorders = False
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "HỌC VIỆN SAO MAI"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ma_ho_so
        '
        Me.Ma_ho_so.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ma_ho_so.Dpi = 100.0!
        Me.Ma_ho_so.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Ma_ho_so.LocationFloat = New DevExpress.Utils.PointFloat(525.1046!, 94.37498!)
        Me.Ma_ho_so.Name = "Ma_ho_so"
        Me.Ma_ho_so.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ma_ho_so.SizeF = New System.Drawing.SizeF(165.0225!, 22.99998!)
        Me.Ma_ho_so.StylePriority.UseBorders = False
        Me.Ma_ho_so.StylePriority.UseFont = False
        Me.Ma_ho_so.StylePriority.UseTextAlignment = False
        Me.Ma_ho_so.Text = "Số: CQL  .01"
        Me.Ma_ho_so.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLine1
        '
        Me.XrLine1.Dpi = 100.0!
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(464.7693!, 52.58332!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(185.1667!, 2.0!)
        '
        'XrLabel5
        '
        Me.XrLabel5.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel5.Dpi = 100.0!
        Me.XrLabel5.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(72.7012!, 229.0!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(98.14087!, 23.00002!)
        Me.XrLabel5.StylePriority.UseBorders = False
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "Ngoại ngữ:"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrLabel5.Visible = False
        '
        'Tieu_de_ten_truong
        '
        Me.Tieu_de_ten_truong.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Tieu_de_ten_truong.Dpi = 100.0!
        Me.Tieu_de_ten_truong.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_ten_truong.LocationFloat = New DevExpress.Utils.PointFloat(2.16667!, 29.58332!)
        Me.Tieu_de_ten_truong.Name = "Tieu_de_ten_truong"
        Me.Tieu_de_ten_truong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_truong.SizeF = New System.Drawing.SizeF(402.7694!, 24.58335!)
        Me.Tieu_de_ten_truong.StylePriority.UseBorders = False
        Me.Tieu_de_ten_truong.StylePriority.UseFont = False
        Me.Tieu_de_ten_truong.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_truong.Text = "HỌC VIỆN SAO MAI"
        Me.Tieu_de_ten_truong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel7
        '
        Me.XrLabel7.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel7.Dpi = 100.0!
        Me.XrLabel7.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(58.33347!, 117.375!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(143.2981!, 22.99998!)
        Me.XrLabel7.StylePriority.UseBorders = False
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "Báo cho Anh (Chị): "
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Du_thi_nganh
        '
        Me.Du_thi_nganh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Du_thi_nganh.Dpi = 100.0!
        Me.Du_thi_nganh.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Du_thi_nganh.LocationFloat = New DevExpress.Utils.PointFloat(213.3816!, 140.375!)
        Me.Du_thi_nganh.Name = "Du_thi_nganh"
        Me.Du_thi_nganh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Du_thi_nganh.SizeF = New System.Drawing.SizeF(306.8897!, 23.0!)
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
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(327.6022!, 263.0!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(370.2083!, 20.99997!)
        Me.XrLabel8.StylePriority.UseBorders = False
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "HỌC VIỆN SAO MAI"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrLabel8.Visible = False
        '
        'So_bao_danh
        '
        Me.So_bao_danh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.So_bao_danh.Dpi = 100.0!
        Me.So_bao_danh.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.So_bao_danh.LocationFloat = New DevExpress.Utils.PointFloat(626.8961!, 140.375!)
        Me.So_bao_danh.Name = "So_bao_danh"
        Me.So_bao_danh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.So_bao_danh.SizeF = New System.Drawing.SizeF(101.0811!, 23.0!)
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
        Me.Tieu_de_ten_bo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_ten_bo.LocationFloat = New DevExpress.Utils.PointFloat(31.37679!, 4.999987!)
        Me.Tieu_de_ten_bo.Name = "Tieu_de_ten_bo"
        Me.Tieu_de_ten_bo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_bo.SizeF = New System.Drawing.SizeF(344.3492!, 24.58334!)
        Me.Tieu_de_ten_bo.StylePriority.UseBorders = False
        Me.Tieu_de_ten_bo.StylePriority.UseFont = False
        Me.Tieu_de_ten_bo.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_bo.Text = "CƠ QUAN CHỦ QUẢN"
        Me.Tieu_de_ten_bo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel2
        '
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel2.Dpi = 100.0!
        Me.XrLabel2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(412.7694!, 29.58332!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(289.1666!, 23.0!)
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
        Me.Ma_sv.LocationFloat = New DevExpress.Utils.PointFloat(327.6022!, 242.0!)
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ma_sv.SizeF = New System.Drawing.SizeF(370.2083!, 21.00002!)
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
        Me.Ten_khoa.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Ten_khoa.LocationFloat = New DevExpress.Utils.PointFloat(525.1046!, 140.375!)
        Me.Ten_khoa.Name = "Ten_khoa"
        Me.Ten_khoa.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ten_khoa.SizeF = New System.Drawing.SizeF(101.7914!, 23.0!)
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
        Me.Du_thi_nganh1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Du_thi_nganh1.LocationFloat = New DevExpress.Utils.PointFloat(58.33337!, 140.375!)
        Me.Du_thi_nganh1.Name = "Du_thi_nganh1"
        Me.Du_thi_nganh1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Du_thi_nganh1.SizeF = New System.Drawing.SizeF(155.0482!, 23.0!)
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
        Me.Ngay_sinh.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Ngay_sinh.LocationFloat = New DevExpress.Utils.PointFloat(525.1046!, 117.375!)
        Me.Ngay_sinh.Name = "Ngay_sinh"
        Me.Ngay_sinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay_sinh.SizeF = New System.Drawing.SizeF(165.0223!, 23.00002!)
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
        Me.Ho_ten.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Ho_ten.LocationFloat = New DevExpress.Utils.PointFloat(201.6316!, 117.375!)
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ho_ten.SizeF = New System.Drawing.SizeF(232.3368!, 22.99998!)
        Me.Ho_ten.StylePriority.UseBorders = False
        Me.Ho_ten.StylePriority.UseFont = False
        Me.Ho_ten.StylePriority.UseTextAlignment = False
        Me.Ho_ten.Text = "Trần Minh Khoa"
        Me.Ho_ten.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'The_du_thi_title
        '
        Me.The_du_thi_title.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.The_du_thi_title.Dpi = 100.0!
        Me.The_du_thi_title.Font = New System.Drawing.Font("Times New Roman", 15.0!)
        Me.The_du_thi_title.ForeColor = System.Drawing.Color.Red
        Me.The_du_thi_title.LocationFloat = New DevExpress.Utils.PointFloat(107.3334!, 62.58332!)
        Me.The_du_thi_title.Name = "The_du_thi_title"
        Me.The_du_thi_title.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.The_du_thi_title.SizeF = New System.Drawing.SizeF(587.0414!, 27.0!)
        Me.The_du_thi_title.StylePriority.UseBorderColor = False
        Me.The_du_thi_title.StylePriority.UseBorders = False
        Me.The_du_thi_title.StylePriority.UseFont = False
        Me.The_du_thi_title.StylePriority.UseForeColor = False
        Me.The_du_thi_title.StylePriority.UseTextAlignment = False
        Me.The_du_thi_title.Text = "PHIẾU BÁO ĐIỂM THI CAO HỌC NĂM 2019"
        Me.The_du_thi_title.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel1
        '
        Me.XrLabel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel1.Dpi = 100.0!
        Me.XrLabel1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.XrLabel1.ForeColor = System.Drawing.Color.Black
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(383.3719!, 4.999987!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(340.7948!, 24.58334!)
        Me.XrLabel1.StylePriority.UseBorderColor = False
        Me.XrLabel1.StylePriority.UseBorders = False
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseForeColor = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "CỘNG HÒA XÃ HỘI CHỦ NGHĨA VIỆT NAM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Ngoai_ngu
        '
        Me.Ngoai_ngu.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Ngoai_ngu.Dpi = 100.0!
        Me.Ngoai_ngu.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Ngoai_ngu.LocationFloat = New DevExpress.Utils.PointFloat(615.4745!, 199.9585!)
        Me.Ngoai_ngu.Name = "Ngoai_ngu"
        Me.Ngoai_ngu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngoai_ngu.SizeF = New System.Drawing.SizeF(116.6921!, 23.00002!)
        Me.Ngoai_ngu.StylePriority.UseBorders = False
        Me.Ngoai_ngu.StylePriority.UseFont = False
        Me.Ngoai_ngu.StylePriority.UseTextAlignment = False
        Me.Ngoai_ngu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieng_anh
        '
        Me.Tieng_anh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Tieng_anh.Dpi = 100.0!
        Me.Tieng_anh.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieng_anh.LocationFloat = New DevExpress.Utils.PointFloat(615.4745!, 199.9585!)
        Me.Tieng_anh.Name = "Tieng_anh"
        Me.Tieng_anh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieng_anh.SizeF = New System.Drawing.SizeF(116.6922!, 23.00002!)
        Me.Tieng_anh.StylePriority.UseBorders = False
        Me.Tieng_anh.StylePriority.UseFont = False
        Me.Tieng_anh.StylePriority.UseTextAlignment = False
        Me.Tieng_anh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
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
        'rptGiayBaoDiemDuThi_TORSATRA_SDH_Sub_Left
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Margins = New System.Drawing.Printing.Margins(11, 90, 22, 24)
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
    Friend WithEvents Ho_ten As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents So_bao_danh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Du_thi_nganh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngoai_ngu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents Ma_ho_so As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Chu_chot As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Toan As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieng_anh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
End Class
