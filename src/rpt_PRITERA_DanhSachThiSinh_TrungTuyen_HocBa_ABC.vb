' Builds a DevExpress report listing candidates grouped by the Ma_nganh column, from a copy of the
' given DataView. The constructor fills the header texts, sets the data source, binds each cell to
' a column and then adds the grouping. Group headers are numbered by a counter that the report's
' own BeforePrint resets.
Imports DevExpress.XtraReports.UI
Imports ESS.Objects.Tuyen_sinh.Tuyen_sinh_dai_hoc_hanh_van
Imports DevExpress.XtraPrinting

Public Class rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocBa_ABC
    ''' <summary>
    ''' Running number shown in each group header; it restarts at zero whenever the whole report
    ''' begins printing, so a regenerated document again starts at (1).
    ''' </summary>
    Private count As Integer = 0
    Private mTA As Boolean = False

    Public Sub New(ByVal dv As DataView, ByVal Tieu_de1 As String, ByVal Tieu_de3 As String, ByVal mGhi_chu As String)
        ' This call is required by the designer.
        InitializeComponent()
        Me.Quyet_dinh.Text = Tieu_de3
        Me.Tieu_de1.Text = Tieu_de1
        Me.Ghi_chu.Text = mGhi_chu
        ' Add any initialization after the InitializeComponent() call.
        'Gan nguon du lieu'
        Me.DataSource = dv.ToTable()
        'binding'
        binding()
        ' Consecutive rows sharing a Ma_nganh value form one group, each getting its own header.
        GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ma_nganh"))
    End Sub

    Sub binding()
        Me.Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.CMTND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Me.To_hop_mon.DataBindings.Add("Text", Me.DataSource, "Diem_chi_tiet")
        ' The n2 format shows two decimals, so 7.5 prints as 7.50.
        Me.Diem_to_hop_mon.DataBindings.Add("Text", Me.DataSource, "Diem", "{0:n2}")
        Me.Diem_khu_vuc.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Me.Diem_uu_tien_doituong.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.To_hop_ten_mon.DataBindings.Add("Text", Me.DataSource, "To_hop_mon")
        Me.Group_ten_nganh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_Group")
        Me.Nganh_tuyen_sinh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh")
        Me.Ma_nganh.DataBindings.Add("Text", Me.DataSource, "Ma_nganh")
    End Sub

    Private Sub GroupHeader1_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles GroupHeader1.BeforePrint
        count += 1
        ' The third group printed shows "(3)".
        Me.TT_G.Text = "(" + count.ToString + ")"
    End Sub

    Private Sub rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocBa_ABC_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub
End Class
