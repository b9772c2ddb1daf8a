' Builds a report of candidates grouped by major from a DataView: the constructor fills the three
' header labels, binds the view's table to the detail and group labels, then groups rows by
' Ma_nganh. A shared counter is reset by the report-level BeforePrint handler and incremented by
' each group header to label its group.
Imports System.Drawing.Printing
Public Class rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocBa
    Private count As Integer = 0
    Sub New(ByVal dv As DataView, ByVal Tieu_de1 As String, ByVal Tieu_de3 As String, ByVal mGhi_chu As String)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Quyet_dinh.Text = Tieu_de3
        Me.Tieu_de1.Text = Tieu_de1
        Ghi_chu.Text = mGhi_chu

        ' The copied table becomes the DataSource that binding() passes to every label binding, so
        ' it must be set before binding() is called.
        Me.DataSource = dv.ToTable
        Call binding()

        GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ma_nganh"))
    End Sub
    Dim mTA As Boolean = False
    Sub binding()
        Ma_ho_so.DataBindings.Add("Text", DataSource, "Ma_ho_so")
        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        ' Format strings apply per row; a date prints as day/month/year, and the n2 fields below
        ' show two decimals, so 25.5 prints as 25.50.
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        CMTND.DataBindings.Add("Text", DataSource, "CMND")

        To_hop_mon.DataBindings.Add("Text", DataSource, "Diem_chi_tiet")
        Diem_to_hop_mon.DataBindings.Add("Text", DataSource, "Diem_to_hop", "{0:n2}")
        Diem_khu_vuc.DataBindings.Add("Text", DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Diem_uu_tien_doituong.DataBindings.Add("Text", DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Tong_diem.DataBindings.Add("Text", DataSource, "Tong_diem", "{0:n2}")
        Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        To_hop_ten_mon.DataBindings.Add("Text", DataSource, "To_hop_mon")


        Group_ten_nganh.DataBindings.Add("Text", DataSource, "Ten_nganh_Group")


        Nganh_tuyen_sinh.DataBindings.Add("Text", DataSource, "Ten_nganh")
        Ma_nganh.DataBindings.Add("Text", DataSource, "Ma_nganh")
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub

    Private Sub GroupHeader1_BeforePrint(sender As Object, e As PrintEventArgs) Handles GroupHeader1.BeforePrint
        ' Numbers majors (1), (2)... in print order; count restarts each time the document is built.
        count = count + 1
        TT_G.Text = "(" + count.ToString + ")"
    End Sub

End Class
