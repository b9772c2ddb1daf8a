' Prints admission notices by filling one subreport with rows built from a DataView passed to the
' constructor. The constructor stores the view and two caption strings in fields. Just before the
' subreport prints, its handler builds a new DataTable of display strings, one row per view row.
' Each row gets Vietnamese field labels and fallbacks for blank values. The handler then gives the
' table to the subreport and calls its Binding method, so the view must be supplied before
' printing starts.
Imports DevExpress.XtraReports.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptGiayBaoDuThi_TORSATRA_SDH
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Source rows for the subreport, set once in the constructor and read on every BeforePrint.
    ''' </summary>
    Dim dvSub As DataView
    ''' <summary>
    ''' Both captions are copied unchanged into every generated row, so all notices in one print
    ''' share the same note and exam location.
    ''' </summary>
    Dim Ghi_chu As String = ""
    Dim Dia_diem_thi As String = ""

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
        Me.XrSubreport1 = New DevExpress.XtraReports.UI.XRSubreport()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrSubreport1})
        Me.Detail.HeightF = 40.24998!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrSubreport1
        '
        Me.XrSubreport1.LocationFloat = New DevExpress.Utils.PointFloat(5.541674!, 6.00001!)
        Me.XrSubreport1.Name = "XrSubreport1"
        Me.XrSubreport1.ReportSource = New Admission_TuyenSinh.rptGiayBaoDuThi_TORSATRA_SDH_Sub_Left()
        Me.XrSubreport1.SizeF = New System.Drawing.SizeF(730.0!, 22.99998!)
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 22.50001!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1})
        Me.BottomMargin.HeightF = 34.12501!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(635.5417!, 6.12501!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(100.0!, 15.0!)
        Me.XrPageInfo1.StylePriority.UseFont = False
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'rptGiayBaoDuThi_TORSATRA_SDH
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Margins = New System.Drawing.Printing.Margins(27, 36, 23, 34)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "15.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrSubreport1 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo

    Sub New(ByVal dv As DataView, Optional Tieu_de As String = "", Optional Tieu_de1 As String = "", Optional Tieu_de2 As String = "")
        InitializeComponent()
        dvSub = dv
        ' The second and third optional arguments fill the captions; the first one is not stored.
        Ghi_chu = Tieu_de1
        Dia_diem_thi = Tieu_de2
    End Sub

    ''' <summary>
    ''' Runs each time the subreport is about to print, so the table is rebuilt from dvSub on every
    ''' pass rather than cached.
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        Dim Obj As rptGiayBaoDuThi_TORSATRA_SDH_Sub_Left
        Obj = CType(XrSubreport1.ReportSource, rptGiayBaoDuThi_TORSATRA_SDH_Sub_Left)
        Dim dt As New DataTable
        dt.Columns.Add("Ma_ho_so", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))
        dt.Columns.Add("Ngay_sinh", GetType(String))
        dt.Columns.Add("Gioi_tinh", GetType(String))
        dt.Columns.Add("Uu_tien", GetType(String))
        dt.Columns.Add("Khu_vuc", GetType(String))
        dt.Columns.Add("Ho_khau", GetType(String))
        dt.Columns.Add("Du_thi_nganh", GetType(String))
        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ten_phong_thi", GetType(String))
        dt.Columns.Add("Ghi_chu", GetType(String))
        dt.Columns.Add("Truong_dh_tn", GetType(String))
        dt.Columns.Add("Dia_diem_thi", GetType(String))
        dt.Columns.Add("Ngoai_ngu", GetType(String))
        ' An empty view skips the loop, and the subreport is still bound to a table with all
        ' columns and no rows.
        If dvSub.Count > 0 Then
            For j = 0 To dvSub.Count - 1
                Dim dr As DataRow = dt.NewRow
                dr("Ma_ho_so") = dvSub(j)("Ma_ho_so").ToString
                dr("Ho_ten") = dvSub(j)("Ho_ten").ToString
                ' ToString of a DBNull value is empty, so this catches both null and blank dates,
                ' and the label is still printed with nothing after it.
                If dvSub(j)("Ngay_sinh").ToString <> "" Then
                    dr("Ngay_sinh") = "Ngày sinh: " & Format(dvSub(j)("Ngay_sinh"), "dd/MM/yyyy")
                Else
                    dr("Ngay_sinh") = "Ngày sinh: "
                End If
                If dvSub(j)("Ho_khau").ToString <> "" Then
                    ' The value is upper-cased first and then passed to ConvertToUper_Firt.
                    dr("Ho_khau") = "Hộ khẩu: " & ConvertToUper_Firt(dvSub(j)("Ho_khau").ToString.ToUpper)
                Else
                    dr("Ho_khau") = "Hộ khẩu: "
                End If
                If dvSub(j)("Gioi_tinh").ToString <> "" Then
                    dr("Gioi_tinh") = "Giới tính: " & dvSub(j)("Gioi_tinh").ToString
                Else
                    dr("Gioi_tinh") = "Giới tính: "
                End If
                If dvSub(j)("Chuyen_nganh").ToString <> "" Then
                    dr("Du_thi_nganh") = dvSub(j)("Chuyen_nganh").ToString.ToUpper
                Else
                    ' A blank major becomes a single space rather than an empty string;
                    ' So_bao_danh and Ten_phong_thi below do the same.
                    dr("Du_thi_nganh") = " "
                End If
                If dvSub(j)("Ma_kv").ToString <> "" Then
                    dr("Khu_vuc") = "Khu vực: " & dvSub(j)("Ma_kv").ToString
                Else
                    dr("Khu_vuc") = "Khu vực: "
                End If
                If dvSub(j)("So_bao_danh").ToString <> "" Then
                    dr("So_bao_danh") = dvSub(j)("So_bao_danh").ToString
                Else
                    dr("So_bao_danh") = " "
                End If
                If dvSub(j)("Ten_phong_thi").ToString <> "" Then
                    dr("Ten_phong_thi") = dvSub(j)("Ten_phong_thi").ToString
                Else
                    dr("Ten_phong_thi") = " "
                End If
                dr("Ghi_chu") = Ghi_chu
                dr("Dia_diem_thi") = Dia_diem_thi
                ' The separator is always added, so a school "X" with an empty graduation major
                ' gives "X/ Ngành ".
                Dim truong_dh_tn = dvSub(j)("Ten_co_so_dao_tao").ToString & "/ Ngành " & dvSub(j)("Chuyen_nganh_tot_nghiep").ToString
                dr("Truong_dh_tn") = truong_dh_tn
                ' The empty-string test keeps DBNull out of the Boolean conversion, so a null flag
                ' prints "Tiếng Anh" just as False does.
                If dvSub(j)("isMienThiNN").ToString <> "" AndAlso dvSub(j)("isMienThiNN") Then
                    dr("Ngoai_ngu") = "Miễn thi"
                Else
                    dr("Ngoai_ngu") = "Tiếng Anh"
                End If
                dt.Rows.Add(dr)
            Next
        End If
        ' The subreport reads the rebuilt table through its default view, then Binding is called
        ' with four empty strings.
        Obj.DataSource = dt.DefaultView
        Obj.Binding("", "", "", "")
    End Sub
End Class
