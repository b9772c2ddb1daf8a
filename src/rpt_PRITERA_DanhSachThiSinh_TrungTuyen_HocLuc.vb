' Builds a DevExpress report that lists candidates grouped by major code, with each group header
' numbered in print order. The constructor sets the title texts, copies the view into a table as
' the data source, binds the controls to its columns, and then adds the grouping. The report-level
' and group-header print handlers share the group counter.
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Public Class rpt_PRITERA_DanhSachThiSinh_TrungTuyen_HocLuc
    Dim count As Integer = 0
    Dim mTA As Boolean = False
    Sub New(ByVal dv As DataView, Tieu_de1 As String, Tieu_de3 As String)
        InitializeComponent()
        Quyet_dinh.Text = Tieu_de3
        Me.Tieu_de1.Text = Tieu_de1

        ' binding() passes Me.DataSource to every control, so it must run after this assignment.
        Me.DataSource = dv.ToTable()
        binding()
        ' A group header prints each time the Ma_nganh value changes between rows.
        GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ma_nganh"))
    End Sub

    Sub binding()
        Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        CMTND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Hanh_kiem_L12.DataBindings.Add("Text", Me.DataSource, "Hanh_kiem")
        Hoc_luc_L12.DataBindings.Add("Text", Me.DataSource, "Hoc_luc")
        ' The n2 format shows two decimals, so 8.5 prints as 8.50.
        Diem_tong_ket_Lop12.DataBindings.Add("Text", Me.DataSource, "Diem", "{0:n2}")
        Diem_khu_vuc.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Diem_uu_tien_doituong.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")
        Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Ten_truong_THPT.DataBindings.Add("Text", Me.DataSource, "Truong_THPT")
        Group_ten_nganh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_Group")
        Nganh_tuyen_sinh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh")
        Ma_nganh.DataBindings.Add("Text", Me.DataSource, "Ma_nganh")
    End Sub

    Private Sub GroupHeader1_BeforePrint(sender As Object, e As PrintEventArgs) Handles GroupHeader1.BeforePrint
        count = count + 1
        ' Majors are numbered in print order, so the third group prints "(3)". The count is
        ' reset each time the report document is generated.
        TT_G.Text = "(" + count.ToString + ")"
    End Sub

    ''' <summary>
    ''' This runs before any group header, so the first major printed is numbered (1).
    ''' </summary>
    Private Sub Report_BeforePrint(sender As Object, e As PrintEventArgs) Handles MyBase.BeforePrint
        count = 0
    End Sub
End Class
