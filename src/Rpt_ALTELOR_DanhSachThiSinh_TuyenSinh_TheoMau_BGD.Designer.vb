Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_TheoMau_BGD
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the XtraReport designer
    'It can be modified using the XtraReport designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrTable2 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.TT = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ten_dot = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Phuong_thuc_xet = New DevExpress.XtraReports.UI.XRTableCell()
        Me.SBD = New DevExpress.XtraReports.UI.XRTableCell()
        Me.CMND = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ho_ten = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Gioi_tinh = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Dan_toc = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Email = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ma_tinh = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ma_huyen = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ten_kv = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ten_dt = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ma_truong = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ma_chuyen_nganh = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chuyen_nganh = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ma_nganh_chuan = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ma_To_hop = New DevExpress.XtraReports.UI.XRTableCell()
        Me.To_hop_mon = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Tong_diem = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Diem_chuan = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Muc_tieu_chi_phu = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Thang_diem = New DevExpress.XtraReports.UI.XRTableCell()
        Me.NamTotNghiep_THPT = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Diem_nang_khieu1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Diem_nang_khieu2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Hoc_luc = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Hanh_kiem = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ngay_nhap_hoc = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ten_he = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ten_lop = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell45 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de0 = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell17 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell18 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell19 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell20 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell21 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell22 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell23 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell25 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell26 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell27 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell28 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell29 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell30 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell31 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell32 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell33 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell34 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell35 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell36 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell38 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell37 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel28 = New DevExpress.XtraReports.UI.XRLabel()
        Me.FormattingRule1 = New DevExpress.XtraReports.UI.FormattingRule()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable2})
        Me.Detail.Dpi = 100.0!
        Me.Detail.HeightF = 23.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTable2
        '
        Me.XrTable2.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        Me.XrTable2.Dpi = 100.0!
        Me.XrTable2.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrTable2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable2.Name = "XrTable2"
        Me.XrTable2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.XrTable2.SizeF = New System.Drawing.SizeF(2285.001!, 23.0!)
        Me.XrTable2.StylePriority.UseBorders = False
        Me.XrTable2.StylePriority.UseFont = False
        Me.XrTable2.StylePriority.UseTextAlignment = False
        Me.XrTable2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.TT, Me.Ten_dot, Me.Phuong_thuc_xet, Me.SBD, Me.CMND, Me.Ho_ten, Me.Ngay_sinh, Me.Gioi_tinh, Me.Dan_toc, Me.Email, Me.Ma_tinh, Me.Ma_huyen, Me.Ten_kv, Me.Ten_dt, Me.Ma_truong, Me.Ma_chuyen_nganh, Me.Chuyen_nganh, Me.Ma_nganh_chuan, Me.Ma_To_hop, Me.To_hop_mon, Me.Tong_diem, Me.Diem_chuan, Me.Muc_tieu_chi_phu, Me.Thang_diem, Me.NamTotNghiep_THPT, Me.Diem_nang_khieu1, Me.Diem_nang_khieu2, Me.Hoc_luc, Me.Hanh_kiem, Me.Ngay_nhap_hoc, Me.Ten_he, Me.Ma_sv, Me.Ten_lop, Me.XrTableCell45})
        Me.XrTableRow2.Dpi = 100.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'TT
        '
        Me.TT.Dpi = 100.0!
        Me.TT.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TT.Name = "TT"
        Me.TT.StylePriority.UseBorders = False
        Me.TT.StylePriority.UseFont = False
        XrSummary2.Func = DevExpress.XtraReports.UI.SummaryFunc.RunningSum
        XrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.TT.Summary = XrSummary2
        Me.TT.Weight = 0.13830678087508608R
        '
        'Ten_dot
        '
        Me.Ten_dot.Dpi = 100.0!
        Me.Ten_dot.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten_dot.Name = "Ten_dot"
        Me.Ten_dot.StylePriority.UseFont = False
        Me.Ten_dot.Weight = 0.28102750946870636R
        '
        'Phuong_thuc_xet
        '
        Me.Phuong_thuc_xet.Dpi = 100.0!
        Me.Phuong_thuc_xet.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phuong_thuc_xet.Name = "Phuong_thuc_xet"
        Me.Phuong_thuc_xet.StylePriority.UseBorders = False
        Me.Phuong_thuc_xet.StylePriority.UseFont = False
        Me.Phuong_thuc_xet.StylePriority.UseTextAlignment = False
        Me.Phuong_thuc_xet.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Phuong_thuc_xet.Weight = 0.25521883593867073R
        '
        'SBD
        '
        Me.SBD.Dpi = 100.0!
        Me.SBD.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SBD.Name = "SBD"
        Me.SBD.StylePriority.UseFont = False
        Me.SBD.Weight = 0.2433291416600436R
        '
        'CMND
        '
        Me.CMND.Dpi = 100.0!
        Me.CMND.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMND.Name = "CMND"
        Me.CMND.StylePriority.UseFont = False
        Me.CMND.Weight = 0.32925277583411827R
        '
        'Ho_ten
        '
        Me.Ho_ten.Dpi = 100.0!
        Me.Ho_ten.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.StylePriority.UseFont = False
        Me.Ho_ten.Weight = 0.6719493933565903R
        '
        'Ngay_sinh
        '
        Me.Ngay_sinh.Dpi = 100.0!
        Me.Ngay_sinh.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ngay_sinh.Name = "Ngay_sinh"
        Me.Ngay_sinh.StylePriority.UseFont = False
        Me.Ngay_sinh.Weight = 0.336272784762502R
        '
        'Gioi_tinh
        '
        Me.Gioi_tinh.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.Gioi_tinh.Dpi = 100.0!
        Me.Gioi_tinh.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gioi_tinh.Name = "Gioi_tinh"
        Me.Gioi_tinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 100.0!)
        Me.Gioi_tinh.StylePriority.UseBorders = False
        Me.Gioi_tinh.StylePriority.UseFont = False
        Me.Gioi_tinh.StylePriority.UsePadding = False
        Me.Gioi_tinh.StylePriority.UseTextAlignment = False
        Me.Gioi_tinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Gioi_tinh.Weight = 0.2969697581539126R
        '
        'Dan_toc
        '
        Me.Dan_toc.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.Dan_toc.Dpi = 100.0!
        Me.Dan_toc.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dan_toc.Name = "Dan_toc"
        Me.Dan_toc.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 100.0!)
        Me.Dan_toc.StylePriority.UseBorders = False
        Me.Dan_toc.StylePriority.UseFont = False
        Me.Dan_toc.StylePriority.UsePadding = False
        Me.Dan_toc.StylePriority.UseTextAlignment = False
        Me.Dan_toc.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Dan_toc.Weight = 0.27272802141698227R
        '
        'Email
        '
        Me.Email.Dpi = 100.0!
        Me.Email.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email.Name = "Email"
        Me.Email.StylePriority.UseBorders = False
        Me.Email.StylePriority.UseFont = False
        Me.Email.Weight = 0.4176367076588332R
        '
        'Ma_tinh
        '
        Me.Ma_tinh.Dpi = 100.0!
        Me.Ma_tinh.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ma_tinh.Name = "Ma_tinh"
        Me.Ma_tinh.StylePriority.UseBorders = False
        Me.Ma_tinh.StylePriority.UseFont = False
        Me.Ma_tinh.Weight = 0.23869888374825132R
        '
        'Ma_huyen
        '
        Me.Ma_huyen.Dpi = 100.0!
        Me.Ma_huyen.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ma_huyen.Name = "Ma_huyen"
        Me.Ma_huyen.StylePriority.UseBorders = False
        Me.Ma_huyen.StylePriority.UseFont = False
        Me.Ma_huyen.Weight = 0.2319657737633296R
        '
        'Ten_kv
        '
        Me.Ten_kv.Dpi = 100.0!
        Me.Ten_kv.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten_kv.Name = "Ten_kv"
        Me.Ten_kv.StylePriority.UseFont = False
        Me.Ten_kv.Weight = 0.2296340351945072R
        '
        'Ten_dt
        '
        Me.Ten_dt.Dpi = 100.0!
        Me.Ten_dt.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten_dt.Name = "Ten_dt"
        Me.Ten_dt.StylePriority.UseFont = False
        Me.Ten_dt.Weight = 0.2469137880392296R
        '
        'Ma_truong
        '
        Me.Ma_truong.Dpi = 100.0!
        Me.Ma_truong.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ma_truong.Name = "Ma_truong"
        Me.Ma_truong.StylePriority.UseFont = False
        Me.Ma_truong.Weight = 0.27960402719337685R
        '
        'Ma_chuyen_nganh
        '
        Me.Ma_chuyen_nganh.Dpi = 100.0!
        Me.Ma_chuyen_nganh.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ma_chuyen_nganh.Name = "Ma_chuyen_nganh"
        Me.Ma_chuyen_nganh.StylePriority.UseFont = False
        Me.Ma_chuyen_nganh.Weight = 0.3705712821640237R
        '
        'Chuyen_nganh
        '
        Me.Chuyen_nganh.Dpi = 100.0!
        Me.Chuyen_nganh.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chuyen_nganh.Name = "Chuyen_nganh"
        Me.Chuyen_nganh.StylePriority.UseFont = False
        Me.Chuyen_nganh.Weight = 0.4623328422939954R
        '
        'Ma_nganh_chuan
        '
        Me.Ma_nganh_chuan.Dpi = 100.0!
        Me.Ma_nganh_chuan.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ma_nganh_chuan.Name = "Ma_nganh_chuan"
        Me.Ma_nganh_chuan.StylePriority.UseFont = False
        Me.Ma_nganh_chuan.Weight = 0.39481419114428784R
        '
        'Ma_To_hop
        '
        Me.Ma_To_hop.Dpi = 100.0!
        Me.Ma_To_hop.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ma_To_hop.Name = "Ma_To_hop"
        Me.Ma_To_hop.StylePriority.UseFont = False
        Me.Ma_To_hop.Weight = 0.25518077355808444R
        '
        'To_hop_mon
        '
        Me.To_hop_mon.Dpi = 100.0!
        Me.To_hop_mon.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.To_hop_mon.Name = "To_hop_mon"
        Me.To_hop_mon.StylePriority.UseFont = False
        Me.To_hop_mon.Weight = 0.3276894023445518R
        '
        'Tong_diem
        '
        Me.Tong_diem.Dpi = 100.0!
        Me.Tong_diem.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tong_diem.Name = "Tong_diem"
        Me.Tong_diem.StylePriority.UseFont = False
        Me.Tong_diem.Weight = 0.260183429378126R
        '
        'Diem_chuan
        '
        Me.Diem_chuan.Dpi = 100.0!
        Me.Diem_chuan.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Diem_chuan.Name = "Diem_chuan"
        Me.Diem_chuan.StylePriority.UseFont = False
        Me.Diem_chuan.Weight = 0.26018173895368824R
        '
        'Muc_tieu_chi_phu
        '
        Me.Muc_tieu_chi_phu.Dpi = 100.0!
        Me.Muc_tieu_chi_phu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Muc_tieu_chi_phu.Name = "Muc_tieu_chi_phu"
        Me.Muc_tieu_chi_phu.StylePriority.UseFont = False
        Me.Muc_tieu_chi_phu.Weight = 0.31288008688708957R
        '
        'Thang_diem
        '
        Me.Thang_diem.Dpi = 100.0!
        Me.Thang_diem.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Thang_diem.Name = "Thang_diem"
        Me.Thang_diem.StylePriority.UseFont = False
        Me.Thang_diem.Weight = 0.31288008688708957R
        '
        'NamTotNghiep_THPT
        '
        Me.NamTotNghiep_THPT.Dpi = 100.0!
        Me.NamTotNghiep_THPT.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NamTotNghiep_THPT.Name = "NamTotNghiep_THPT"
        Me.NamTotNghiep_THPT.StylePriority.UseFont = False
        Me.NamTotNghiep_THPT.Weight = 0.2653756999741363R
        '
        'Diem_nang_khieu1
        '
        Me.Diem_nang_khieu1.Dpi = 100.0!
        Me.Diem_nang_khieu1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Diem_nang_khieu1.Name = "Diem_nang_khieu1"
        Me.Diem_nang_khieu1.StylePriority.UseFont = False
        Me.Diem_nang_khieu1.Weight = 0.24094800574193204R
        '
        'Diem_nang_khieu2
        '
        Me.Diem_nang_khieu2.Dpi = 100.0!
        Me.Diem_nang_khieu2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Diem_nang_khieu2.Name = "Diem_nang_khieu2"
        Me.Diem_nang_khieu2.StylePriority.UseFont = False
        Me.Diem_nang_khieu2.Weight = 0.2601801334985653R
        '
        'Hoc_luc
        '
        Me.Hoc_luc.Dpi = 100.0!
        Me.Hoc_luc.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hoc_luc.Name = "Hoc_luc"
        Me.Hoc_luc.StylePriority.UseFont = False
        Me.Hoc_luc.Weight = 0.24094923030184984R
        '
        'Hanh_kiem
        '
        Me.Hanh_kiem.Dpi = 100.0!
        Me.Hanh_kiem.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hanh_kiem.Name = "Hanh_kiem"
        Me.Hanh_kiem.StylePriority.UseFont = False
        Me.Hanh_kiem.Weight = 0.341922230932303R
        '
        'Ngay_nhap_hoc
        '
        Me.Ngay_nhap_hoc.Dpi = 100.0!
        Me.Ngay_nhap_hoc.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ngay_nhap_hoc.Name = "Ngay_nhap_hoc"
        Me.Ngay_nhap_hoc.StylePriority.UseFont = False
        Me.Ngay_nhap_hoc.Weight = 0.3419238509224637R
        '
        'Ten_he
        '
        Me.Ten_he.Dpi = 100.0!
        Me.Ten_he.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten_he.Name = "Ten_he"
        Me.Ten_he.StylePriority.UseFont = False
        Me.Ten_he.Weight = 0.47155292779447994R
        '
        'Ma_sv
        '
        Me.Ma_sv.Dpi = 100.0!
        Me.Ma_sv.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.StylePriority.UseFont = False
        Me.Ma_sv.Weight = 0.39981694618773544R
        '
        'Ten_lop
        '
        Me.Ten_lop.Dpi = 100.0!
        Me.Ten_lop.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.StylePriority.UseFont = False
        Me.Ten_lop.Weight = 0.40923937242122904R
        '
        'XrTableCell45
        '
        Me.XrTableCell45.Dpi = 100.0!
        Me.XrTableCell45.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell45.Name = "XrTableCell45"
        Me.XrTableCell45.StylePriority.UseFont = False
        Me.XrTableCell45.Weight = 0.1494006435236227R
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 100.0!
        Me.TopMargin.HeightF = 32.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1})
        Me.BottomMargin.Dpi = 100.0!
        Me.BottomMargin.HeightF = 33.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Dpi = 100.0!
        Me.XrPageInfo1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(2063.978!, 0.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(100.0!, 16.0!)
        Me.XrPageInfo1.StylePriority.UseFont = False
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de1, Me.Tieu_de_ten_bo, Me.Tieu_de_ten_truong, Me.Tieu_de0})
        Me.ReportHeader.Dpi = 100.0!
        Me.ReportHeader.HeightF = 107.1667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Tieu_de1
        '
        Me.Tieu_de1.Dpi = 100.0!
        Me.Tieu_de1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de1.LocationFloat = New DevExpress.Utils.PointFloat(647.8073!, 73.00002!)
        Me.Tieu_de1.Name = "Tieu_de1"
        Me.Tieu_de1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de1.SizeF = New System.Drawing.SizeF(787.2446!, 23.0!)
        Me.Tieu_de1.StylePriority.UseFont = False
        Me.Tieu_de1.StylePriority.UseTextAlignment = False
        Me.Tieu_de1.Text = "PHƯƠNG ÁN TUYẾN SINH"
        Me.Tieu_de1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de_ten_bo
        '
        Me.Tieu_de_ten_bo.Dpi = 100.0!
        Me.Tieu_de_ten_bo.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_ten_bo.LocationFloat = New DevExpress.Utils.PointFloat(4.604181!, 4.000012!)
        Me.Tieu_de_ten_bo.Name = "Tieu_de_ten_bo"
        Me.Tieu_de_ten_bo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_bo.SizeF = New System.Drawing.SizeF(399.7345!, 23.0!)
        Me.Tieu_de_ten_bo.StylePriority.UseFont = False
        Me.Tieu_de_ten_bo.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_bo.Text = "EXAMPLE UNIVERSITY"
        Me.Tieu_de_ten_bo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de_ten_truong
        '
        Me.Tieu_de_ten_truong.Dpi = 100.0!
        Me.Tieu_de_ten_truong.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_ten_truong.LocationFloat = New DevExpress.Utils.PointFloat(4.604181!, 27.00001!)
        Me.Tieu_de_ten_truong.Name = "Tieu_de_ten_truong"
        Me.Tieu_de_ten_truong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_truong.SizeF = New System.Drawing.SizeF(399.7345!, 23.0!)
        Me.Tieu_de_ten_truong.StylePriority.UseFont = False
        Me.Tieu_de_ten_truong.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_truong.Text = "HỘI ĐỒNG TUYỂN SINH SAU ĐẠI HỌC"
        Me.Tieu_de_ten_truong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de0
        '
        Me.Tieu_de0.Dpi = 100.0!
        Me.Tieu_de0.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de0.LocationFloat = New DevExpress.Utils.PointFloat(592.4323!, 50.0!)
        Me.Tieu_de0.Name = "Tieu_de0"
        Me.Tieu_de0.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de0.SizeF = New System.Drawing.SizeF(917.8054!, 23.0!)
        Me.Tieu_de0.StylePriority.UseFont = False
        Me.Tieu_de0.StylePriority.UseTextAlignment = False
        Me.Tieu_de0.Text = "DANH SÁCH THÍ SINH TRÚNG TUYỂN"
        Me.Tieu_de0.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable1})
        Me.PageHeader.Dpi = 100.0!
        Me.PageHeader.HeightF = 97.70831!
        Me.PageHeader.Name = "PageHeader"
        '
        'XrTable1
        '
        Me.XrTable1.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom
        Me.XrTable1.Dpi = 100.0!
        Me.XrTable1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(2285.001!, 97.70831!)
        Me.XrTable1.StylePriority.UseBorders = False
        Me.XrTable1.StylePriority.UseFont = False
        Me.XrTable1.StylePriority.UseTextAlignment = False
        Me.XrTable1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell6, Me.XrTableCell7, Me.XrTableCell3, Me.XrTableCell9, Me.XrTableCell12, Me.XrTableCell4, Me.XrTableCell11, Me.XrTableCell10, Me.XrTableCell8, Me.XrTableCell5, Me.XrTableCell15, Me.XrTableCell17, Me.XrTableCell18, Me.XrTableCell19, Me.XrTableCell20, Me.XrTableCell21, Me.XrTableCell22, Me.XrTableCell23, Me.XrTableCell25, Me.XrTableCell26, Me.XrTableCell27, Me.XrTableCell28, Me.XrTableCell29, Me.XrTableCell30, Me.XrTableCell31, Me.XrTableCell32, Me.XrTableCell33, Me.XrTableCell34, Me.XrTableCell35, Me.XrTableCell36, Me.XrTableCell38, Me.XrTableCell37})
        Me.XrTableRow1.Dpi = 100.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 100.0!
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Text = "TT"
        Me.XrTableCell1.Weight = 0.4199193919599696R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Dpi = 100.0!
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Text = "Đợt xét tuyển (*) "
        Me.XrTableCell2.Weight = 0.8550138661965676R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Dpi = 100.0!
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.Text = "Phương thức xét tuyển (*)"
        Me.XrTableCell6.Weight = 0.7753750313097315R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Dpi = 100.0!
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "Số báo danh thi THPTQG 2020 (nếu có)"
        Me.XrTableCell7.Weight = 0.7398117335204635R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Dpi = 100.0!
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "Số CMND (*)"
        Me.XrTableCell3.Weight = 1.0010514930241647R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Dpi = 100.0!
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Text = "Họ tên (*)"
        Me.XrTableCell9.Weight = 2.0429754291158906R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Dpi = 100.0!
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.Text = "Ngày sinh (*)"
        Me.XrTableCell12.Weight = 1.0223940348399565R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Dpi = 100.0!
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Text = "Giới tính (*)"
        Me.XrTableCell4.Weight = 0.902900166114604R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Dpi = 100.0!
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Text = "Dân tộc (*)"
        Me.XrTableCell11.Weight = 0.8291929217697681R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Dpi = 100.0!
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Text = "Email (*)"
        Me.XrTableCell10.Weight = 1.2697710206902575R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Dpi = 100.0!
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Text = "Mã Tỉnh (*)"
        Me.XrTableCell8.Weight = 0.7257348135602276R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Dpi = 100.0!
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Text = "Mã Quận/Huyện (*)"
        Me.XrTableCell5.Weight = 0.7058475359124059R
        '
        'XrTableCell15
        '
        Me.XrTableCell15.Dpi = 100.0!
        Me.XrTableCell15.Name = "XrTableCell15"
        Me.XrTableCell15.Text = "Khu vực ưu tiên (*)"
        Me.XrTableCell15.Weight = 0.697586614082145R
        '
        'XrTableCell17
        '
        Me.XrTableCell17.Dpi = 100.0!
        Me.XrTableCell17.Name = "XrTableCell17"
        Me.XrTableCell17.Text = "Đối tượng ưu tiên (nếu có)"
        Me.XrTableCell17.Weight = 0.7507094959609987R
        '
        'XrTableCell18
        '
        Me.XrTableCell18.Dpi = 100.0!
        Me.XrTableCell18.Name = "XrTableCell18"
        Me.XrTableCell18.Text = "Mã trường ĐH, CĐ (*)"
        Me.XrTableCell18.Weight = 0.8501051361313345R
        '
        'XrTableCell19
        '
        Me.XrTableCell19.Dpi = 100.0!
        Me.XrTableCell19.Name = "XrTableCell19"
        Me.XrTableCell19.Text = "Mã ngành (*)"
        Me.XrTableCell19.Weight = 1.126673094011379R
        '
        'XrTableCell20
        '
        Me.XrTableCell20.Dpi = 100.0!
        Me.XrTableCell20.Name = "XrTableCell20"
        Me.XrTableCell20.Text = "Tên ngành (*)"
        Me.XrTableCell20.Weight = 1.405665941676392R
        '
        'XrTableCell21
        '
        Me.XrTableCell21.Dpi = 100.0!
        Me.XrTableCell21.Name = "XrTableCell21"
        Me.XrTableCell21.Text = "Mã ngành chuẩn (*)"
        Me.XrTableCell21.Weight = 1.2003815202424137R
        '
        'XrTableCell22
        '
        Me.XrTableCell22.Dpi = 100.0!
        Me.XrTableCell22.Name = "XrTableCell22"
        Me.XrTableCell22.Text = "Mã tổ hợp (nếu có)"
        Me.XrTableCell22.Weight = 0.7758431407658325R
        '
        'XrTableCell23
        '
        Me.XrTableCell23.Dpi = 100.0!
        Me.XrTableCell23.Name = "XrTableCell23"
        Me.XrTableCell23.Text = "Môn xét tuyển (nếu có)"
        Me.XrTableCell23.Weight = 0.9963032263742397R
        '
        'XrTableCell25
        '
        Me.XrTableCell25.Dpi = 100.0!
        Me.XrTableCell25.Name = "XrTableCell25"
        Me.XrTableCell25.Text = "Điểm xét tuyển (thí sinh) (*)"
        Me.XrTableCell25.Weight = 0.7910495885236584R
        '
        'XrTableCell26
        '
        Me.XrTableCell26.Dpi = 100.0!
        Me.XrTableCell26.Name = "XrTableCell26"
        Me.XrTableCell26.Text = "Mức điểm trúng tuyển (ngành) (*) "
        Me.XrTableCell26.Weight = 0.7910495885236585R
        '
        'XrTableCell27
        '
        Me.XrTableCell27.Dpi = 100.0!
        Me.XrTableCell27.Name = "XrTableCell27"
        Me.XrTableCell27.Text = "Mức tiêu chí phụ (nếu có)"
        Me.XrTableCell27.Weight = 0.9518583169598356R
        '
        'XrTableCell28
        '
        Me.XrTableCell28.Dpi = 100.0!
        Me.XrTableCell28.Name = "XrTableCell28"
        Me.XrTableCell28.Text = "Thang điểm (*)"
        Me.XrTableCell28.Weight = 0.9080010795366351R
        '
        'XrTableCell29
        '
        Me.XrTableCell29.Dpi = 100.0!
        Me.XrTableCell29.Name = "XrTableCell29"
        Me.XrTableCell29.Text = "Năm tốt nghiệp (*)"
        Me.XrTableCell29.Weight = 0.8495270472034835R
        '
        'XrTableCell30
        '
        Me.XrTableCell30.Dpi = 100.0!
        Me.XrTableCell30.Name = "XrTableCell30"
        Me.XrTableCell30.Text = "Điểm năng khiếu 1 (nếu có)"
        Me.XrTableCell30.Weight = 0.7325721298438332R
        '
        'XrTableCell31
        '
        Me.XrTableCell31.Dpi = 100.0!
        Me.XrTableCell31.Name = "XrTableCell31"
        Me.XrTableCell31.Text = "Điểm năng khiếu 2 (nếu có)"
        Me.XrTableCell31.Weight = 0.7910444490036477R
        '
        'XrTableCell32
        '
        Me.XrTableCell32.Dpi = 100.0!
        Me.XrTableCell32.Name = "XrTableCell32"
        Me.XrTableCell32.Text = "Học lực lớp 12 (*) "
        Me.XrTableCell32.Weight = 0.7325772693638437R
        '
        'XrTableCell33
        '
        Me.XrTableCell33.Dpi = 100.0!
        Me.XrTableCell33.Name = "XrTableCell33"
        Me.XrTableCell33.Text = "Hạnh kiểm lớp 12 (*)"
        Me.XrTableCell33.Weight = 1.0395710786328993R
        '
        'XrTableCell34
        '
        Me.XrTableCell34.Dpi = 100.0!
        Me.XrTableCell34.Name = "XrTableCell34"
        Me.XrTableCell34.Text = "Tháng (đợt nhập) (*)"
        Me.XrTableCell34.Weight = 1.0395762181529102R
        '
        'XrTableCell35
        '
        Me.XrTableCell35.Dpi = 100.0!
        Me.XrTableCell35.Name = "XrTableCell35"
        Me.XrTableCell35.Text = "Hình thức đào tạo (*)"
        Me.XrTableCell35.Weight = 1.4336968302771629R
        '
        'XrTableCell36
        '
        Me.XrTableCell36.Dpi = 100.0!
        Me.XrTableCell36.Name = "XrTableCell36"
        Me.XrTableCell36.Text = "Mã Sinh viên (*)"
        Me.XrTableCell36.Weight = 1.2155924115435819R
        '
        'XrTableCell38
        '
        Me.XrTableCell38.Dpi = 100.0!
        Me.XrTableCell38.Name = "XrTableCell38"
        Me.XrTableCell38.Text = "Lớp Sinh viên (*)"
        Me.XrTableCell38.Weight = 1.244240470838951R
        '
        'XrTableCell37
        '
        Me.XrTableCell37.Dpi = 100.0!
        Me.XrTableCell37.Name = "XrTableCell37"
        Me.XrTableCell37.Text = "Ghi chú"
        Me.XrTableCell37.Weight = 0.45481019722134264R
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel1, Me.XrLabel28})
        Me.ReportFooter.Dpi = 100.0!
        Me.ReportFooter.HeightF = 105.0417!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'XrPanel1
        '
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel2, Me.Tieu_de6, Me.XrLabel4})
        Me.XrPanel1.Dpi = 100.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(4.604181!, 0.0!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(753.5804!, 96.54171!)
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 100.0!
        Me.XrLabel2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(169.5716!, 5.041695!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(110.6545!, 22.99995!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "thí sinh"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieu_de6
        '
        Me.Tieu_de6.Dpi = 100.0!
        Me.Tieu_de6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tieu_de6.LocationFloat = New DevExpress.Utils.PointFloat(86.1981!, 5.041695!)
        Me.Tieu_de6.Name = "Tieu_de6"
        Me.Tieu_de6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de6.SizeF = New System.Drawing.SizeF(83.37347!, 22.99995!)
        Me.Tieu_de6.StylePriority.UseFont = False
        Me.Tieu_de6.StylePriority.UseTextAlignment = False
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.Count
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.Tieu_de6.Summary = XrSummary1
        Me.Tieu_de6.Text = "40"
        Me.Tieu_de6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 100.0!
        Me.XrLabel4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(5.395826!, 5.041695!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(80.80228!, 22.99995!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "* Tổng số:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel28
        '
        Me.XrLabel28.Dpi = 100.0!
        Me.XrLabel28.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel28.LocationFloat = New DevExpress.Utils.PointFloat(1666.296!, 10.00001!)
        Me.XrLabel28.Name = "XrLabel28"
        Me.XrLabel28.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel28.SizeF = New System.Drawing.SizeF(289.1455!, 22.99995!)
        Me.XrLabel28.StylePriority.UseFont = False
        Me.XrLabel28.StylePriority.UseTextAlignment = False
        Me.XrLabel28.Text = "NGƯỜI TỔNG HỢP"
        Me.XrLabel28.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'FormattingRule1
        '
        Me.FormattingRule1.Formatting.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.FormattingRule1.Name = "FormattingRule1"
        '
        'rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_TheoMau_BGD
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.PageHeader, Me.ReportFooter})
        Me.FormattingRuleSheet.AddRange(New DevExpress.XtraReports.UI.FormattingRule() {Me.FormattingRule1})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(24, 30, 32, 33)
        Me.PageHeight = 1654
        Me.PageWidth = 2339
        Me.PaperKind = System.Drawing.Printing.PaperKind.A2
        Me.Version = "16.1"
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents Tieu_de0 As XRLabel
    Friend WithEvents Tieu_de_ten_bo As XRLabel
    Friend WithEvents Tieu_de_ten_truong As XRLabel
    Friend WithEvents XrTable1 As XRTable
    Friend WithEvents XrTableRow1 As XRTableRow
    Friend WithEvents XrTableCell1 As XRTableCell
    Friend WithEvents XrTableCell2 As XRTableCell
    Friend WithEvents XrTableCell3 As XRTableCell
    Friend WithEvents XrTableCell4 As XRTableCell
    Friend WithEvents XrTableCell5 As XRTableCell
    Friend WithEvents XrTable2 As XRTable
    Friend WithEvents XrTableRow2 As XRTableRow
    Friend WithEvents TT As XRTableCell
    Friend WithEvents Phuong_thuc_xet As XRTableCell
    Friend WithEvents Email As XRTableCell
    Friend WithEvents Ma_huyen As XRTableCell
    Friend WithEvents FormattingRule1 As DevExpress.XtraReports.UI.FormattingRule
    Friend WithEvents Tieu_de1 As XRLabel
    Friend WithEvents XrTableCell8 As XRTableCell
    Friend WithEvents Ma_tinh As XRTableCell
    Friend WithEvents XrPanel1 As XRPanel
    Friend WithEvents Gioi_tinh As XRTableCell
    Friend WithEvents XrPageInfo1 As XRPageInfo
    Friend WithEvents Dan_toc As XRTableCell
    Friend WithEvents XrTableCell6 As XRTableCell
    Friend WithEvents XrLabel28 As XRLabel
    Friend WithEvents XrLabel2 As XRLabel
    Friend WithEvents Tieu_de6 As XRLabel
    Friend WithEvents XrLabel4 As XRLabel
    Friend WithEvents XrTableCell7 As XRTableCell
    Friend WithEvents XrTableCell9 As XRTableCell
    Friend WithEvents XrTableCell11 As XRTableCell
    Friend WithEvents XrTableCell10 As XRTableCell
    Friend WithEvents XrTableCell12 As XRTableCell
    Friend WithEvents Ten_dot As XRTableCell
    Friend WithEvents SBD As XRTableCell
    Friend WithEvents CMND As XRTableCell
    Friend WithEvents Ho_ten As XRTableCell
    Friend WithEvents Ngay_sinh As XRTableCell
    Friend WithEvents Ten_kv As XRTableCell
    Friend WithEvents XrTableCell15 As XRTableCell
    Friend WithEvents XrTableCell17 As XRTableCell
    Friend WithEvents XrTableCell18 As XRTableCell
    Friend WithEvents XrTableCell19 As XRTableCell
    Friend WithEvents XrTableCell20 As XRTableCell
    Friend WithEvents XrTableCell21 As XRTableCell
    Friend WithEvents XrTableCell22 As XRTableCell
    Friend WithEvents XrTableCell23 As XRTableCell
    Friend WithEvents XrTableCell25 As XRTableCell
    Friend WithEvents XrTableCell26 As XRTableCell
    Friend WithEvents XrTableCell27 As XRTableCell
    Friend WithEvents XrTableCell28 As XRTableCell
    Friend WithEvents XrTableCell29 As XRTableCell
    Friend WithEvents XrTableCell30 As XRTableCell
    Friend WithEvents XrTableCell31 As XRTableCell
    Friend WithEvents XrTableCell32 As XRTableCell
    Friend WithEvents XrTableCell33 As XRTableCell
    Friend WithEvents XrTableCell34 As XRTableCell
    Friend WithEvents XrTableCell35 As XRTableCell
    Friend WithEvents XrTableCell36 As XRTableCell
    Friend WithEvents XrTableCell38 As XRTableCell
    Friend WithEvents XrTableCell37 As XRTableCell
    Friend WithEvents Ten_dt As XRTableCell
    Friend WithEvents Ma_truong As XRTableCell
    Friend WithEvents Ma_chuyen_nganh As XRTableCell
    Friend WithEvents Chuyen_nganh As XRTableCell
    Friend WithEvents Ma_nganh_chuan As XRTableCell
    Friend WithEvents Ma_To_hop As XRTableCell
    Friend WithEvents To_hop_mon As XRTableCell
    Friend WithEvents Tong_diem As XRTableCell
    Friend WithEvents Diem_chuan As XRTableCell
    Friend WithEvents Muc_tieu_chi_phu As XRTableCell
    Friend WithEvents Thang_diem As XRTableCell
    Friend WithEvents NamTotNghiep_THPT As XRTableCell
    Friend WithEvents Diem_nang_khieu1 As XRTableCell
    Friend WithEvents Diem_nang_khieu2 As XRTableCell
    Friend WithEvents Hoc_luc As XRTableCell
    Friend WithEvents Hanh_kiem As XRTableCell
    Friend WithEvents Ngay_nhap_hoc As XRTableCell
    Friend WithEvents Ten_he As XRTableCell
    Friend WithEvents Ma_sv As XRTableCell
    Friend WithEvents Ten_lop As XRTableCell
    Friend WithEvents XrTableCell45 As XRTableCell
End Class
