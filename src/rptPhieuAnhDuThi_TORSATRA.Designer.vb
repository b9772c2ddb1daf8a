<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptPhieuAnhDuThi_TORSATRA
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrSubreport6 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport7 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport8 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport9 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport10 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport5 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport4 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport3 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport2 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrSubreport1 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrSubreport6, Me.XrSubreport7, Me.XrSubreport8, Me.XrSubreport9, Me.XrSubreport10, Me.XrSubreport5, Me.XrSubreport4, Me.XrSubreport3, Me.XrSubreport2, Me.XrSubreport1})
        Me.Detail.HeightF = 31.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrSubreport6
        '
        Me.XrSubreport6.LocationFloat = New DevExpress.Utils.PointFloat(563.25!, 3.0!)
        Me.XrSubreport6.Name = "XrSubreport6"
        Me.XrSubreport6.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport6.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport7
        '
        Me.XrSubreport7.LocationFloat = New DevExpress.Utils.PointFloat(672.9166!, 3.0!)
        Me.XrSubreport7.Name = "XrSubreport7"
        Me.XrSubreport7.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport7.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport8
        '
        Me.XrSubreport8.LocationFloat = New DevExpress.Utils.PointFloat(781.5833!, 3.000015!)
        Me.XrSubreport8.Name = "XrSubreport8"
        Me.XrSubreport8.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport8.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport9
        '
        Me.XrSubreport9.LocationFloat = New DevExpress.Utils.PointFloat(891.9999!, 3.0!)
        Me.XrSubreport9.Name = "XrSubreport9"
        Me.XrSubreport9.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport9.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport10
        '
        Me.XrSubreport10.LocationFloat = New DevExpress.Utils.PointFloat(1004.833!, 3.000015!)
        Me.XrSubreport10.Name = "XrSubreport10"
        Me.XrSubreport10.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport10.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport5
        '
        Me.XrSubreport5.LocationFloat = New DevExpress.Utils.PointFloat(451.0!, 3.000015!)
        Me.XrSubreport5.Name = "XrSubreport5"
        Me.XrSubreport5.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport5.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport4
        '
        Me.XrSubreport4.LocationFloat = New DevExpress.Utils.PointFloat(340.75!, 3.0!)
        Me.XrSubreport4.Name = "XrSubreport4"
        Me.XrSubreport4.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport4.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport3
        '
        Me.XrSubreport3.LocationFloat = New DevExpress.Utils.PointFloat(231.3333!, 3.000015!)
        Me.XrSubreport3.Name = "XrSubreport3"
        Me.XrSubreport3.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport3.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport2
        '
        Me.XrSubreport2.LocationFloat = New DevExpress.Utils.PointFloat(122.6666!, 3.0!)
        Me.XrSubreport2.Name = "XrSubreport2"
        Me.XrSubreport2.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport2.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'XrSubreport1
        '
        Me.XrSubreport1.LocationFloat = New DevExpress.Utils.PointFloat(12.0!, 3.0!)
        Me.XrSubreport1.Name = "XrSubreport1"
        Me.XrSubreport1.ReportSource = New Admission_TuyenSinh.rptPhieuAnhDuThi_TORSATRA_Sub()
        Me.XrSubreport1.SizeF = New System.Drawing.SizeF(104.1666!, 22.99998!)
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de2, Me.Tieu_de_ten_bo, Me.Tieu_de_ten_truong, Me.Tieu_de1})
        Me.TopMargin.HeightF = 81.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'Tieu_de2
        '
        Me.Tieu_de2.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Tieu_de2.LocationFloat = New DevExpress.Utils.PointFloat(380.2083!, 57.70833!)
        Me.Tieu_de2.Name = "Tieu_de2"
        Me.Tieu_de2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de2.SizeF = New System.Drawing.SizeF(721.7916!, 23.0!)
        Me.Tieu_de2.StylePriority.UseFont = False
        Me.Tieu_de2.StylePriority.UseTextAlignment = False
        Me.Tieu_de2.Text = "Địa điểm: Trường Đại học Sao Mai"
        Me.Tieu_de2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de_ten_bo
        '
        Me.Tieu_de_ten_bo.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_ten_bo.LocationFloat = New DevExpress.Utils.PointFloat(14.0!, 34.70832!)
        Me.Tieu_de_ten_bo.Name = "Tieu_de_ten_bo"
        Me.Tieu_de_ten_bo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_bo.SizeF = New System.Drawing.SizeF(366.2084!, 23.0!)
        Me.Tieu_de_ten_bo.StylePriority.UseFont = False
        Me.Tieu_de_ten_bo.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC SAO MAI"
        Me.Tieu_de_ten_bo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de_ten_truong
        '
        Me.Tieu_de_ten_truong.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_ten_truong.LocationFloat = New DevExpress.Utils.PointFloat(14.0!, 57.70833!)
        Me.Tieu_de_ten_truong.Name = "Tieu_de_ten_truong"
        Me.Tieu_de_ten_truong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_truong.SizeF = New System.Drawing.SizeF(366.2084!, 23.0!)
        Me.Tieu_de_ten_truong.StylePriority.UseFont = False
        Me.Tieu_de_ten_truong.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_truong.Text = "HỘI ĐỒNG TUYỂN SINH NĂM 2021"
        Me.Tieu_de_ten_truong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de1
        '
        Me.Tieu_de1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de1.LocationFloat = New DevExpress.Utils.PointFloat(380.2083!, 34.70832!)
        Me.Tieu_de1.Name = "Tieu_de1"
        Me.Tieu_de1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de1.SizeF = New System.Drawing.SizeF(721.7916!, 23.0!)
        Me.Tieu_de1.StylePriority.UseFont = False
        Me.Tieu_de1.StylePriority.UseTextAlignment = False
        Me.Tieu_de1.Text = "PHIẾU ẢNH THÍ SINH DỰ THI TUYỂN SINH NĂM 2019"
        Me.Tieu_de1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1})
        Me.BottomMargin.HeightF = 32.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(1004.0!, 4.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(100.0!, 18.0!)
        Me.XrPageInfo1.StylePriority.UseFont = False
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'rptPhieuAnhDuThi_TORSATRA
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(20, 28, 81, 32)
        Me.PageHeight = 827
        Me.PageWidth = 1169
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "15.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrSubreport2 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport1 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport5 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport4 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport3 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport6 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport7 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport8 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport9 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrSubreport10 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
End Class
