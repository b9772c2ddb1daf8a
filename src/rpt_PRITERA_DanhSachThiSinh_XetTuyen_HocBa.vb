' Produces a DevExpress report listing candidates from a DataView copied into a table, with its
' title texts taken from the constructor arguments, its cells bound to named columns, and its rows
' grouped by Ma_nganh. Each group header shows a running number in parentheses, which is reset
' whenever the report starts printing.
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Public Class rpt_PRITERA_DanhSachThiSinh_XetTuyen_HocBa
    Dim count As Integer = 0
    Private mTA As Boolean = False

    Public Sub New(dv As DataView, Tieu_de1 As String, Tieu_de2 As String, mGhi_chu As String)
        InitializeComponent()
        Me.Quyet_dinh.Text = Tieu_de2
        Me.Tieu_de1.Text = Tieu_de1
        Me.Ghi_chu.Text = mGhi_chu
        ' DataSource must be set before binding() runs, because each binding reads Me.DataSource;
        ' ToTable copies the rows, so later changes to dv do not appear.
        Me.DataSource = dv.ToTable
        binding()
        Me.GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ma_nganh"))
    End Sub

    Public Sub binding()
        Me.Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.CMTND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Me.To_hop_mon.DataBindings.Add("Text", Me.DataSource, "Diem_chi_tiet")
        ' The n2 format keeps two decimals, so a score of 24.5 prints as 24.50.
        Me.Diem_to_hop_mon.DataBindings.Add("Text", Me.DataSource, "Diem_to_hop", "{0:n2}")
        Me.Diem_khu_vuc.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Me.Diem_uu_tien_doituong.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.To_hop_ten_mon.DataBindings.Add("Text", Me.DataSource, "To_hop_mon")
        Me.Dien_thoai_di_dong.DataBindings.Add("Text", Me.DataSource, "Dien_thoai_di_dong")
        Me.Group_ten_nganh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_Group")
        Me.Nganh_tuyen_sinh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh")
        Me.Ma_nganh.DataBindings.Add("Text", Me.DataSource, "Ma_nganh")

    End Sub
    
    Private Sub GroupHeader1_BeforePrint(sender As Object, e As PrintEventArgs) Handles GroupHeader1.BeforePrint
        ' Each group header adds one, so the third group shows (3).
        count = count + 1
        TT_G.Text = "(" & count.ToString & ")"
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As PrintEventArgs) Handles Me.BeforePrint
        ' Without this reset, regenerating the document would continue numbering from the previous
        ' run.
        count = 0
    End Sub
End Class
