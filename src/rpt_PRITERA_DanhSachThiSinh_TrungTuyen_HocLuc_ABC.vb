Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports ESS.Bussines
Imports ESS.Objects
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocLuc_ABC
    Dim count As Integer = 0
    Dim mTA As Boolean = False

    Public Sub New(dv As DataView, Tieu_de1 As String, Tieu_de3 As String)

        ' This call is required by the designer.
        InitializeComponent()
        Quyet_dinh.Text = Tieu_de3
        Me.Tieu_de1.Text = Tieu_de1
        ' binding() reads DataSource, so the table must be assigned before it runs.
        DataSource = dv.ToTable()

        ' Add any initialization after the InitializeComponent() call.
        'Lần lượt Binding giá trị của cột tương ứng với các bảng đã kéo ra thiết kế
        binding()
        ' Each change of Ma_nganh starts a new group, and the TT running sum in the detail row
        ' restarts per group.
        GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ma_nganh"))


    End Sub
    'Thêm đoạn code này để giải quyết vấn đề binding lại thông tin với Datasource truyền vào

    Sub binding()
        ' Every column named below must exist in the table passed in; the CMTND cell reads "CMND".
        Ma_ho_so.DataBindings.Add("Text", DataSource, "Ma_ho_so")
        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        CMTND.DataBindings.Add("Text", DataSource, "CMND")
        Hanh_kiem_L12.DataBindings.Add("Text", DataSource, "Hanh_kiem")
        Hoc_luc_L12.DataBindings.Add("Text", DataSource, "Hoc_luc")
        ' n2 prints two decimals, so 8.5 shows as 8.50.
        Diem_tong_ket_Lop12.DataBindings.Add("Text", DataSource, "Diem", "{0:n2}")
        Diem_khu_vuc.DataBindings.Add("Text", DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Diem_uu_tien_doituong.DataBindings.Add("Text", DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Tong_diem.DataBindings.Add("Text", DataSource, "Tong_diem", "{0:n2}")
        Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        Ten_truong_THPT.DataBindings.Add("Text", DataSource, "Truong_THPT")
        Group_ten_nganh.DataBindings.Add("Text", DataSource, "Ten_nganh_Group")
        Nganh_tuyen_sinh.DataBindings.Add("Text", DataSource, "Ten_nganh")
        Ma_nganh.DataBindings.Add("Text", DataSource, "Ma_nganh")

    End Sub


    Private Sub Report_BeforePrint(sender As Object, e As PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub

    Private Sub GroupHeader1_BeforePrint(sender As Object, e As PrintEventArgs) Handles GroupHeader1.BeforePrint

        ' Groups are numbered in print order, so the third major shows "(3)".
        count += 1
        TT_G.Text = "(" + count.ToString() + ")"
    End Sub


End Class
