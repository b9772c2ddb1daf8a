' Builds a printable exam notice report: the constructor fills header labels from optional title
' strings, sets the given DataView as the data source, stamps today's date, then binds each detail
' control to a column so one notice prints per row.
Imports DevExpress.XtraReports.UI

Public Class rpt_ALTELOR_VHVL_GiayBaoDuThi
    Dim dvSub As DataView
    Public Sub New(ByVal dv As DataView, ByVal dvMon_thi As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "")
        InitializeComponent()

        Me.Tieu_de1.Text = Tieu_de1
        Thoi_gian_thu_tuc.Text = Tieu_de2
        Dia_diem_thi_truong.Text = Tieu_de4
        ' Tieu_de3 feeds the school address and Tieu_de4 the exam venue, out of parameter order.
        Dia_chi_truong.Text = Tieu_de3

        ' Must precede Binding, which binds every control to Me.DataSource.
        Me.DataSource = dv
        ' Parts are not zero-padded, so 5 March prints "ngày 5  tháng 3".
        Ngay_in.Text = "Lam Điền, ngày " + Date.Now.Day.ToString + "  tháng " + Date.Now.Month.ToString + " năm " + Date.Now.Year.ToString
        Binding()
    End Sub
    Public Sub Binding()
        Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")


        Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        MienThiNN.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")
        Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")


        ' A date like 7 March 2001 prints as 07/03/2001.
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")

        Ho_khau_tt.DataBindings.Add("Text", Me.DataSource, "Ten_tinh")
        Khu_vuc.DataBindings.Add("Text", Me.DataSource, "Ma_kv")
        Doi_tuong.DataBindings.Add("Text", Me.DataSource, "Uu_tien")
        ' Both labels show the same Uu_tien column.
        Doi_tuong_uu_tien.DataBindings.Add("Text", Me.DataSource, "Uu_tien")
        Chuyen_nganh.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        Phong_thi.DataBindings.Add("Text", Me.DataSource, "Ten_phong_thi")
        ' The signature image is loaded from the path stored in each row.
        picChuKy.DataBindings.Add("ImageUrl", Me.DataSource, "filePath_ChuKySo")
    End Sub


End Class
