' Builds a DevExpress report listing admission candidates from a DataView. The constructor fills
' fixed header labels and an optional title, then copies the view into a table that becomes the
' data source. After that, binding ties each label to a column, and rows are grouped by Ten_nganh.
Imports DevExpress.XtraReports.UI

Public Class rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_CacLoaiXet
    Private count As Integer = 0
    Private mTA As Boolean = False
    Public Sub New(dv As DataView, Optional Tieu_de1 As String = "")
        InitializeComponent()
        Me.Tieu_de_ten_bo.Text = "VIỆN ĐÀO TẠO MẪU"
        Me.Tieu_de_ten_truong.Text = "PHÒNG QUẢN LÝ ĐÀO TẠO"
        Me.Tieu_de1.Text = Tieu_de1
        ' ToTable copies the view's current rows into a new DataTable. This must happen before
        ' binding, which reads Me.DataSource.
        Me.DataSource = dv.ToTable()
        binding()
        ' Groups rows by the Ten_nganh column, which Nganh_tuyen_sinh also displays.
        Me.GroupHeader1.GroupFields.Add(New GroupField("Ten_nganh"))

    End Sub

    ''' <summary>
    ''' Binds each control's Text to a source column by name, so every column named here must exist
    ''' in the table passed to New.
    ''' </summary>
    Sub binding()

        Me.Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' Shows day/month/year, for example 5 March 2001 prints as 05/03/2001.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.CMTND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Me.Nguyen_vong.DataBindings.Add("Text", Me.DataSource, "Nguyen_vong")
        Me.To_hop_mon.DataBindings.Add("Text", Me.DataSource, "Diem_chi_tiet")
        ' n2 gives two decimals with group separators, for example 23.5 prints as 23.50.
        Me.Diem_to_hop_mon.DataBindings.Add("Text", Me.DataSource, "Diem", "{0:n2}")
        Me.Diem_khu_vuc.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Me.Diem_uu_tien_doituong.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")
        Me.Nam_tot_nghiep.DataBindings.Add("Text", Me.DataSource, "NamTotNghiep_THPT")
        Me.Hoc_luc.DataBindings.Add("Text", Me.DataSource, "Hoc_luc")
        Me.Dien_thoai_di_dong.DataBindings.Add("Text", Me.DataSource, "Dien_thoai_di_dong")
        Me.Ten_hinh_thuc.DataBindings.Add("Text", Me.DataSource, "Ten_hinh_thuc")
        Me.So_trung_tuyen.DataBindings.Add("Text", Me.DataSource, "So_trung_tuyen")
        Me.Nganh_tuyen_sinh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh")
        Me.Diem_xettotnghiep_THPT.DataBindings.Add("Text", Me.DataSource, "Diem_xettotnghiep_THPT", "{0:n2}")

    End Sub
End Class
