' Builds a report of applicants: the constructor copies the given DataView into a table used as
' the data source, binds each label to a column of that table, and groups rows by Ten_nganh.
Imports DevExpress.XtraReports.UI

Public Class rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa
    Dim count As Integer = 0
    Dim mTA As Boolean = False
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "")
        InitializeComponent()
        Me.Tieu_de_ten_bo.Text = "VIỆN ĐÀO TẠO MẪU"
        Me.Tieu_de_ten_truong.Text = "PHÒNG QUẢN LÝ ĐÀO TẠO"
        Me.Tieu_de1.Text = Tieu_de1
        ' ToTable makes a new table from the view's current rows, so binding() must run after this
        ' line, since it binds to Me.DataSource.
        Me.DataSource = dv.ToTable
        binding()
        ' Each distinct Ten_nganh value gets its own group header.
        GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ten_nganh"))
    End Sub
    Sub binding()
        Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        CMTND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Nguyen_vong.DataBindings.Add("Text", Me.DataSource, "Nguyen_vong")
        To_hop_mon.DataBindings.Add("Text", Me.DataSource, "Diem_chi_tiet")
        ' "{0:n2}" gives two decimals, so a score of 7.5 shows as 7.50.
        Diem_to_hop_mon.DataBindings.Add("Text", Me.DataSource, "Diem", "{0:n2}")
        Diem_khu_vuc.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Diem_uu_tien_doituong.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")
        Nam_tot_nghiep.DataBindings.Add("Text", Me.DataSource, "NamTotNghiep_THPT")
        So_trung_tuyen.DataBindings.Add("Text", Me.DataSource, "So_trung_tuyen")
        Nganh_tuyen_sinh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh")
    End Sub     
End Class
