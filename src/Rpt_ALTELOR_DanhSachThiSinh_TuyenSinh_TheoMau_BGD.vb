''' <summary>
''' Prints a list of admitted candidates, one band per row of the supplied view. The constructor
''' fills the fixed header labels and the optional title, then snapshots the view into a table that
''' becomes the report's DataSource. Only after that does it call binding, which reads Me.DataSource
''' to tie each label's Text to a column of the same name.
''' </summary>
Public Class rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_TheoMau_BGD

    Dim count As Integer = 0
    Dim mTA As Boolean = False


    ''' <summary>
    ''' Tieu_de1 is optional; when it is omitted the title label is left empty.
    ''' </summary>
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "")

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Tieu_de_ten_bo.Text = "EXAMPLE UNIVERSITY"
        Me.Tieu_de_ten_truong.Text = "PHÒNG QUẢN LÝ ĐÀO TẠO"
        Me.Tieu_de1.Text = Tieu_de1
        ' ToTable copies only the rows and order the view currently exposes, so later changes to
        ' the view's filter or sort do not change the report. This must run before binding, which
        ' binds to Me.DataSource.
        Me.DataSource = dv.ToTable
        binding()
    End Sub
    ''' <summary>
    ''' Every column named here must exist in the table, one per label.
    ''' </summary>
    Public Sub binding()

        Me.Ten_dot.DataBindings.Add("Text", Me.DataSource, "Ten_dot")
        Me.Phuong_thuc_xet.DataBindings.Add("Text", Me.DataSource, "Phuong_thuc_xet")

        ' The format string puts the day first, so a birth date of 5 September 2003 prints as
        ' 05/09/2003.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.SBD.DataBindings.Add("Text", Me.DataSource, "SBD")
        Me.CMND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.Dan_toc.DataBindings.Add("Text", Me.DataSource, "Dan_toc")
        Me.Email.DataBindings.Add("Text", Me.DataSource, "Email")
        Me.Ma_tinh.DataBindings.Add("Text", Me.DataSource, "Ma_tinh")
        Me.Ma_huyen.DataBindings.Add("Text", Me.DataSource, "Ma_huyen")
        Me.Ten_kv.DataBindings.Add("Text", Me.DataSource, "Ten_kv")
        Me.Ten_dt.DataBindings.Add("Text", Me.DataSource, "Ten_dt")
        Me.Ma_truong.DataBindings.Add("Text", Me.DataSource, "Ma_truong")
        Me.Ma_chuyen_nganh.DataBindings.Add("Text", Me.DataSource, "Ma_chuyen_nganh")
        Me.Chuyen_nganh.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        Me.Ma_nganh_chuan.DataBindings.Add("Text", Me.DataSource, "Ma_nganh_chuan")
        Me.Ma_To_hop.DataBindings.Add("Text", Me.DataSource, "Ma_To_hop")
        Me.To_hop_mon.DataBindings.Add("Text", Me.DataSource, "To_hop_mon")
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem")
        Me.Diem_chuan.DataBindings.Add("Text", Me.DataSource, "Diem_chuan")
        Me.Muc_tieu_chi_phu.DataBindings.Add("Text", Me.DataSource, "Muc_tieu_chi_phu")
        Me.Thang_diem.DataBindings.Add("Text", Me.DataSource, "Thang_diem")
        Me.NamTotNghiep_THPT.DataBindings.Add("Text", Me.DataSource, "NamTotNghiep_THPT")
        Me.Diem_nang_khieu1.DataBindings.Add("Text", Me.DataSource, "Diem_nang_khieu1")
        Me.Diem_nang_khieu2.DataBindings.Add("Text", Me.DataSource, "Diem_nang_khieu2")
        Me.Hoc_luc.DataBindings.Add("Text", Me.DataSource, "Hoc_luc")
        Me.Hanh_kiem.DataBindings.Add("Text", Me.DataSource, "Hanh_kiem")
        ' Same day-first format as Ngay_sinh.
        Me.Ngay_nhap_hoc.DataBindings.Add("Text", Me.DataSource, "Ngay_nhap_hoc", "{0:dd/MM/yyyy}")
        Me.Ten_he.DataBindings.Add("Text", Me.DataSource, "Ten_he")
        Me.Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Me.Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")


    End Sub

End Class
