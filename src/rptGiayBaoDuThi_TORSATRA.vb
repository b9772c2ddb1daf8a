''' <summary>
''' Builds an exam notice report whose header labels come from shared values in mdlCommon and from
''' the two optional constructor strings. The passed DataView becomes the report's data source, and
''' each detail control's Text is then bound to one column of it. The constructor must set
''' DataSource before calling Binding, because every binding reads Me.DataSource.
''' </summary>
Public Class rptGiayBaoDuThi_TORSATRA
    Dim dvSub As DataView
    Public Sub New(dv As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "")
        InitializeComponent()
        Me.Tieu_de_ten_bo.Text = mdlCommon.gTieu_de_ten_bo 'BO O TRUOC SO LIEN THONG'
        Me.Tieu_de_ten_truong.Text = mdlCommon.gTieu_de_ten_truong 'TRUONG O TIEP THEO'

        Me.Tieu_de1.Text = Tieu_de1 'GIAY BAO DU THI O DUOI UY BAN'
        Me.Ngay__du_thi.Text = Tieu_de2

        Me.DataSource = dv
        ' The print line reads the current day, month and year separately, without zero-padding,
        ' so single-digit days and months print as one digit.
        Me.Ngay_in.Text = "Example City, ngày " + System.DateTime.Now.Day.ToString + "  tháng " + System.DateTime.Now.Month.ToString + " năm " + System.DateTime.Now.Year.ToString
        Me.Binding()

    End Sub
    Sub Binding()
        Me.Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Me.So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")

        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        ' The format string shows the birth date as day/month/four-digit year.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        ' Control and column names differ here and below, for example CMTND shows the CMND column.
        Me.Ho_khau_tt.DataBindings.Add("Text", Me.DataSource, "Ho_khau")
        Me.CMTND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Me.Lop10.DataBindings.Add("Text", Me.DataSource, "Dia_chi_lop_10")
        Me.Lop11.DataBindings.Add("Text", Me.DataSource, "Dia_chi_lop_11")
        Me.Lop12.DataBindings.Add("Text", Me.DataSource, "Dia_chi_lop_12")
        Me.Ma_lop10.DataBindings.Add("Text", Me.DataSource, "Ma_truong_lop_10")
        Me.Ma_lop11.DataBindings.Add("Text", Me.DataSource, "Ma_truong_lop_11")
        Me.Ma_lop12.DataBindings.Add("Text", Me.DataSource, "Ma_truong_lop_12")
        Me.Khu_vuc.DataBindings.Add("Text", Me.DataSource, "Ma_kv")
        Me.Khoi_thi.DataBindings.Add("Text", Me.DataSource, "Khoi_thi")
        Me.Nhom_nganh.DataBindings.Add("Text", Me.DataSource, "Nhom_nganh")
        Me.Chuyen_nganh.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        ' The room control shows the room name column.
        Me.Phong_thi.DataBindings.Add("Text", Me.DataSource, "Ten_phong_thi")

    End Sub
End Class
