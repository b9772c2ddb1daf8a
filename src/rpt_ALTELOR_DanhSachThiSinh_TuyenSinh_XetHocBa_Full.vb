''' <summary>
''' Builds a DevExpress report that lists admission candidates grouped by major. The constructor
''' fills fixed header labels and the optional title, copies the view into a table as the
''' DataSource, binds each detail label to a column, then groups rows on Ten_nganh.
''' </summary>
Public Class rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full
    Dim count As Integer = 0
    Dim mTA As Boolean = False
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "")
        ' This call is required by the designer.
        InitializeComponent()
        Tieu_de_ten_bo.Text = "VIỆN MẪU"
        Tieu_de_ten_truong.Text = "PHÒNG QUẢN LÝ ĐÀO TẠO"
        Me.Tieu_de1.Text = Tieu_de1

        ' ToTable copies only the rows the view currently exposes, in its sort order.
        Me.DataSource = dv.ToTable
        ' Each binding passes the DataSource value as it is at that moment, so the table must be
        ' assigned first.
        Call binding()
        ' Ten_nganh is also shown per row through Nganh_tuyen_sinh.
        GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ten_nganh"))
    End Sub
    Sub binding()
        Ma_ho_so.DataBindings.Add("Text", DataSource, "Ma_ho_so")
        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        ' A birth date of 5 March 2001 prints as 05/03/2001.
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        CMTND.DataBindings.Add("Text", DataSource, "CMND")
        Nguyen_vong.DataBindings.Add("Text", DataSource, "Nguyen_vong")
        To_hop_mon.DataBindings.Add("Text", DataSource, "Diem_chi_tiet")
        ' The n2 format rounds to two decimals, so 7.456 prints as 7.46.
        Diem_to_hop_mon.DataBindings.Add("Text", DataSource, "Diem", "{0:n2}")
        Diem_khu_vuc.DataBindings.Add("Text", DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Diem_uu_tien_doituong.DataBindings.Add("Text", DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Tong_diem.DataBindings.Add("Text", DataSource, "Tong_diem", "{0:n2}")
        Nam_tot_nghiep.DataBindings.Add("Text", DataSource, "NamTotNghiep_THPT")
        Hoc_luc.DataBindings.Add("Text", DataSource, "Hoc_luc")
        Dien_thoai_di_dong.DataBindings.Add("Text", DataSource, "Dien_thoai_di_dong")
        Email.DataBindings.Add("Text", DataSource, "Email")
        So_trung_tuyen.DataBindings.Add("Text", DataSource, "So_trung_tuyen")
        Nganh_tuyen_sinh.DataBindings.Add("Text", DataSource, "Ten_nganh")
        Diem_xettotnghiep_THPT.DataBindings.Add("Text", DataSource, "Diem_xettotnghiep_THPT", "{0:n2}")
    End Sub
End Class
